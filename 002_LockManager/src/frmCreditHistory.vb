''' <summary>
''' Shows the current user's credit records in a grid with a running balance and the final total,
''' after the Load handler sets the shared command text, calls FillTable and reads tblCredit.
''' </summary>
Public Class frmCreditHistory

	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()
		Call subResourcesInitialization(Me, 0, Me.Name)
		' Add any initialization after the InitializeComponent() call.

	End Sub

	Private Sub frmCreditHistory_Load(sender As Object, e As EventArgs) Handles Me.Load
		Call g_FormSettings(Me)

		cmd.CommandText = "SELECT * FROM CREDIT WHERE USERID = " & intUserID & ""
		Call FillTable("CREDIT")

		dgvCredit.Rows.Clear()
		Dim dblTotal As Integer = 0
		For Each dtrow As DataRow In tblCredit.Rows
			' A nonzero Dolzi is subtracted and that row's Pobaruva is ignored; otherwise Pobaruva
			' is added. So rows 100/0 then 0/40 give -100 and then -60.
			If Not dtrow("dolzi").ToString() = "0" Then
				dblTotal -= CInt(dtrow("dolzi").ToString())
			Else
				dblTotal += CInt(dtrow("pobaruva").ToString())
			End If
			dgvCredit.Rows.Add(dtrow("Datum").ToString(), dtrow("Dolzi").ToString(), dtrow("Pobaruva").ToString(), dblTotal)
		Next
		lblTotal1.Text = dblTotal.ToString()

		Call subTekstVo_dgv()
	End Sub

	Private Sub subTekstVo_dgv()
		' Any header assignment that fails is skipped and the loop continues with the next column
		' index.
		On Error Resume Next
		For i As Integer = 0 To dgvCredit.Columns.Count - 1
			dgvCredit.Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmCreditHistory_dgvCreditCol" & i.ToString())
		Next
	End Sub

	Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub

End Class
