''' <summary>
''' Dialog that builds a filter string in modDB.strUsersFilter for the users list and then closes.
''' Applying clears the string, then adds one AND condition for each chosen access level and
''' department, plus a card expiry cutoff when the validity box is ticked. It then shows
''' frmUsers.lblSearchFilter only if any condition was added. The expiry picker panel is editable
''' only while that box is ticked.
''' </summary>
Public Class frmUsersFilter

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        subResourcesInitialization(Me, 0, Me.Name)



        ' Add any initialization after the InitializeComponent() call.
        lblAL.Text = My.Resources.cbAL

    End Sub

    Private Sub frmUsersFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpExpired.MinDate = New Date(2017, 1, 1)
        ' The expiry cutoff defaults to one week ahead.
        dtpExpired.Value = Date.Now.AddDays(7)


    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnApplyFilter.Click
        Try
            modDB.strUsersFilter = ""
            ' Drops the time of day so the cutoff compares dates only.
            Dim dt As New Date(dtpExpired.Value.Year, dtpExpired.Value.Month, dtpExpired.Value.Day)
            If Not IsNothing(cboAL.SelectedValue) Then
                modDB.strUsersFilter = modDB.strUsersFilter & "AND ACCESSLEVEL = " & cboAL.SelectedValue.ToString
            End If
            If Not IsNothing(cboDepartment.SelectedValue) Then
                modDB.strUsersFilter = modDB.strUsersFilter & " AND DEPARTMENT = " & cboDepartment.SelectedValue.ToString
            End If
            If (cbCardValidity.Checked) Then
                ' Invariant culture puts the month before the day whatever the system culture,
                ' inside # delimiters.
                modDB.strUsersFilter = modDB.strUsersFilter & " AND VALIDTO <= #" & dt.ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"

            End If
            If modDB.strUsersFilter <> "" Then
                frmUsers.lblSearchFilter.Visible = True
            Else
                frmUsers.lblSearchFilter.Visible = False
            End If

        Catch ex As Exception
            ' After an error the form still closes, keeping any conditions added before the
            ' failure.
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try

        Me.Close()

    End Sub

    Private Sub cbCardExpired_CheckedChanged(sender As Object, e As EventArgs) Handles cbCardValidity.CheckedChanged

        ' The panel's enabled state follows the checkbox.
        If (cbCardValidity.Checked) Then
            pnlExpired.Enabled = True
        Else
            pnlExpired.Enabled = False
        End If


    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        cboAL.Text = Nothing
        cboDepartment.Text = Nothing
        cbCardValidity.Checked = False


    End Sub
End Class
