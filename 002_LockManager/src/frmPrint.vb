' Shows the Crystal report held in rpt in a viewer, translating its labels from resources on load
' and closing the report when the form closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class frmPrint

    Private Sub frmPrintReport_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing rpt after closing keeps the report from being closed twice.
        If Not IsNothing(rpt) Then
            rpt.Close()
            rpt = Nothing
            Dispose()
        End If
    End Sub

    Private Sub frmPrintReport_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Text = My.Resources.frmPrint
        CrystalReportViewer1.ReportSource = rpt
        Dim tb As TextObject
        For Each tb In rpt.ReportDefinition.ReportObjects.OfType(Of TextObject)
            ' A text object's name doubles as its resource key, so only objects named with the
            ' "rep" prefix are replaced.
            If tb.Name Like "rep*" Then
                tb.Text = My.Resources.ResourceManager.GetString(tb.Name)
            End If
        Next

    End Sub

End Class
