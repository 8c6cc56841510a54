''' <summary>
''' Lets the user pick a sheet to import. The captions come from resources, the combo lists each row
''' of the given table by its TABLE_NAME column, and the first row starts selected.
''' </summary>
Public Class frmSheetSelect
    Public Sub New(sheets As DataTable)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Text = My.Resources.ImportUsers
        Me.lblSelectSheet.Text = My.Resources.Sheet
        Me.btnContinue.Text = My.Resources.btnOpen
        Me.btnCancel.Text = My.Resources.btnCancel

        ComboSheets.DataSource = New BindingSource(sheets, Nothing)
        ComboSheets.DisplayMember = "TABLE_NAME"

        ComboSheets.SelectedIndex = 0

    End Sub
End Class
