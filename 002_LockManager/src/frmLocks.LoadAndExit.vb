' Sets up and tears down the lock editing form. The constructor fills every caption and column
' header from localized resources and builds the auto-open grid's time and action columns. The
' Load handler loads holidays and locks and starts with every editing panel disabled. editEnd
' returns the form to that read-only state and clears the AddNew and Edit flags, which decide
' whether the Exit button closes the form or only leaves editing. Both the FormClosing handler and
' the Exit button in edit mode go through editEnd.
Partial Public Class frmLocks
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' True during construction and Load; the last step of Load sets it to False.
	''' </summary>
	Private firstStart As Boolean = True
	Private ReadOnly XY As Integer = 0

	''' <summary>
	''' Running editEnd here clears AddNew and Edit whichever way the form closes, including the
	''' Close call from the Exit button.
	''' </summary>
	Private Sub frmLocks_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		editEnd()
	End Sub

	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

		Me.Text = My.Resources.Resources.frmLocks_Text
		LockName.HeaderText = My.Resources.Resources.gbLockName
		lblLockName.Text = My.Resources.Resources.lblLockName
		lblDescription.Text = My.Resources.Resources.lblDescription
		cbBacklight.Text = My.Resources.Resources.cbBacklight
		cbTimeAlarm.Text = My.Resources.Resources.cbTimeAlarm
		lblLockRelay.Text = My.Resources.Resources.lblLockRelay
		lblToggle.Text = My.Resources.Resources.lblToggle
		cbCredit.Text = My.Resources.Resources.cbCredit
		lblCreditReduce.Text = My.Resources.Resources.lblCreditReduce
		gbDays.Text = My.Resources.Resources.gbDays
		cbMonday.Text = My.Resources.Resources.cbMonday
		cbTuesday.Text = My.Resources.Resources.cbTuesday
		cbWednesday.Text = My.Resources.Resources.cbWednesday
		cbThursday.Text = My.Resources.Resources.cbThursday
		cbFriday.Text = My.Resources.Resources.cbFriday
		cbSaturday.Text = My.Resources.Resources.cbSaturday
		cbSunday.Text = My.Resources.Resources.cbSunday
		cbHolidays.Text = My.Resources.Resources.cbHolidays
		btnCheckDays.Text = My.Resources.Resources.btnCheckDays
		btnUncheckDays.Text = My.Resources.Resources.btnUncheckDays
		gbHours.Text = My.Resources.Resources.gbHours
		btnCheckHours.Text = My.Resources.Resources.btnCheckHours
		btnUncheckHours.Text = My.Resources.Resources.btnUncheckHours
		gbEvents.Text = My.Resources.Resources.gbEvents
		cbRelayActivated.Text = My.Resources.Resources.cbRelayActivated
		cbPushButton.Text = My.Resources.Resources.cbPushButton
		cbDND.Text = My.Resources.Resources.Privacy
		cbSchedule.Text = My.Resources.Resources.cbSchedule
		cbPowerCard.Text = My.Resources.Resources.cbPowerCard
		cbCleanRoomInput.Text = My.Resources.Resources.cbCleanRoomInput
		cbKeyLock.Text = My.Resources.Resources.cbKeyLock
		cbHandleLock.Text = My.Resources.Resources.cbHandleLock
		gbInit.Text = My.Resources.Resources.gbInit
		rbAddMinutes.Text = My.Resources.Resources.rbAddMinutes
		rbSpecificTime.Text = My.Resources.Resources.rbSpecificTime
		cbUpdateTime.Text = My.Resources.Resources.cbUpdateTime
		gbAutoOpen.Text = My.Resources.Resources.gbAutoOpen
		' The time column is a TimeColumn built in code and inserted at index 0, so it comes
		' before colAction and the day columns already in the grid.
		Dim colTime As New TimeColumn
		colTime.Name = "colTime"
		colTime.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol0
		Me.dgvAutoOpen.Columns.Insert(0, colTime)
		colAction.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol1
		colM.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol2
		colTu.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol3
		colW.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol4
		colTh.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol5
		colF.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol6
		colSa.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol7
		colSu.HeaderText = My.Resources.Resources.frmLocks_dgvAutoOpenCol8
		colHol.HeaderText = My.Resources.Resources.Hol

		' The action combo column lists only the dictionary's string values, in its enumeration
		' order; the Byte keys are not stored in the column.
		For Each item As KeyValuePair(Of Byte, String) In modVarijabli.dicAutomaticActions
			CType(dgvAutoOpen.Columns("colAction"), DataGridViewComboBoxColumn).Items.Add(item.Value)
		Next

		btnInitCard.Text = My.Resources.Resources.btnInitCard
		btnConfigCard.Text = My.Resources.Resources.btnConfigCard
		btnExit.Text = My.Resources.Resources.btnExit
		btnSave.Text = My.Resources.Resources.btnSave
		btnEdit.Text = My.Resources.Resources.btnEdit

	End Sub

	Private Sub frmLocks_Load(sender As Object, e As System.EventArgs) Handles Me.Load
		' Mono makes the form's BindingContext at its first use (the first combo edit) and then moves
		' every grid's current cell; made here, before the grids are filled, it moves nothing.
		Dim bindings As BindingContext = BindingContext
		' The query goes on the shared cmd before FillTable("HOLIDAYS") is called, and it sorts
		' holidays by their start date, earliest first.
		cmd.CommandText = "select * from holidays order by datefrom asc"
		FillTable("HOLIDAYS")
		RefreshLocks()
		ResetFields()

		dgvLocks.Columns("LockName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
		dgvAutoOpen.Columns("colAction").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
		dgvAutoOpen.Columns("colTime").Width = 70

		subTekstVo_dgv()

		' These are the same panels and Save button that editEnd disables, so editing stays off
		' until the user starts adding or editing.
		flpLockInfo.Enabled = False
		flpBasicOptions.Enabled = False
		flpRelay.Enabled = False
		flpCredit.Enabled = False
		gbDays.Enabled = False
		gbHours.Enabled = False
		gbEvents.Enabled = False
		gbAutoOpen.Enabled = False
		btnSave.Enabled = False

		' With no locks nothing is shown; otherwise the first row, which the grid selects by
		' default, is deselected so no lock starts highlighted.
		If tblLocks.Rows.Count = 0 Then
		Else
			dgvLocks.Show()
			dgvLocks.Rows(0).Selected = False
		End If
		firstStart = False
	End Sub

	''' <summary>
	''' The button does two jobs. In add or edit mode it leaves edit mode and shows the saved lock
	''' again, and the form stays open; otherwise it closes the form.
	''' </summary>
	Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
		If AddNew = True Or Edit = True Then
			editEnd()
			' Calls the grid's CurrentCellChanged handler directly with Nothing for sender and
			' arguments, after editEnd has already cleared both mode flags.
			dgvLocks_CurrentCellChanged(Nothing, Nothing)
		Else
			Close()
		End If
	End Sub

	''' <summary>
	''' Undoes edit mode. It puts back the Exit caption, disables every editor and Save, re-enables
	''' the lock grid, Edit and card buttons, and clears both flags. Nothing here checks the current
	''' mode, so calling it when not editing leaves the form read-only.
	''' </summary>
	Private Sub editEnd()
		btnExit.Text = My.Resources.Resources.btnExit
		btnEdit.Enabled = True
		flpBasicOptions.Enabled = False
		flpLockInfo.Enabled = False
		flpRelay.Enabled = False
		flpCredit.Enabled = False
		gbDays.Enabled = False
		gbHours.Enabled = False
		gbEvents.Enabled = False
		gbAutoOpen.Enabled = False
		btnSave.Enabled = False
		dgvLocks.Enabled = True
		btnInitCard.Enabled = True
		btnConfigCard.Enabled = True
		Edit = False
		AddNew = False
	End Sub

End Class
