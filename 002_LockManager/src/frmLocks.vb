' Declares, as fields of a designer-generated partial Windows Forms class, the form's buttons,
' check boxes, date and time pickers, layout panels and grid columns, plus a private DataRow and
' String. Each control is declared WithEvents, so methods with Handles clauses receive its events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLocks
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private rowTask As DataRow
    Private editLock As String
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different Button to it detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnInitCard As Button
    Friend WithEvents cbUpdateTime As CheckBox
    Friend WithEvents btnConfigCard As Button
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents dtpTime As DateTimePicker
    Friend WithEvents rbAddMinutes As RadioButton
    Friend WithEvents rbSpecificTime As RadioButton
    ''' <summary>
    ''' A NumericUpDown keeps its Decimal Value between its Minimum and Maximum properties.
    ''' </summary>
    Friend WithEvents nudAddMin As NumericUpDown
    Friend WithEvents gbInit As GroupBox
    Friend WithEvents cbTimeAlarm As CheckBox
    Friend WithEvents cbHolidays As CheckBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FlowLayoutPanelCardButtons As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents flpLockInfo As FlowLayoutPanel
    Friend WithEvents flpBasicOptions As FlowLayoutPanel
    Friend WithEvents flpRelay As FlowLayoutPanel
    ''' <summary>
    ''' Column fields let code reach cells by column, as in row.Cells(colActive.Index), instead of
    ''' by a fixed position.
    ''' </summary>
    Friend WithEvents LockID As DataGridViewTextBoxColumn
    Friend WithEvents LockName As DataGridViewTextBoxColumn
    Friend WithEvents colActive As DataGridViewCheckBoxColumn
    Friend WithEvents Desc As DataGridViewTextBoxColumn
    Friend WithEvents flpCredit As FlowLayoutPanel
    Friend WithEvents flpDays As FlowLayoutPanel
    Friend WithEvents flpHours As FlowLayoutPanel
    Friend WithEvents flpEventType As FlowLayoutPanel
    ''' <summary>
    ''' A combo box column's cells accept only values found in its Items or DataSource; any other
    ''' value makes the grid raise a DataError event.
    ''' </summary>
    Friend WithEvents colAction As DataGridViewComboBoxColumn
    ''' <summary>
    ''' Check box cells hold Boolean values, but an unset cell's Value can be Nothing, so code that
    ''' reads these cells must allow for that case.
    ''' </summary>
    Friend WithEvents colM As DataGridViewCheckBoxColumn
    Friend WithEvents colTu As DataGridViewCheckBoxColumn
    Friend WithEvents colW As DataGridViewCheckBoxColumn
    Friend WithEvents colTh As DataGridViewCheckBoxColumn
    Friend WithEvents colF As DataGridViewCheckBoxColumn
    Friend WithEvents colSa As DataGridViewCheckBoxColumn
    Friend WithEvents colSu As DataGridViewCheckBoxColumn
    Friend WithEvents colHol As DataGridViewCheckBoxColumn
End Class
