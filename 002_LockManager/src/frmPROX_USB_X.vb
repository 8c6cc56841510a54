' Lists the firmware image files (.xha) found in the Firmware\43 folder under the application
' directory and offers them by version in a combo box. On load the folder is scanned, the names
' are sorted and the last one is preselected. The update button rebuilds the full path from the
' chosen version and passes it with the progress bar to PROX_USB_X_Reader.UpdateFirmware.
' FirmwareUpdateON is set only while that call runs.
Imports System.IO
Imports System.Reflection

Public Class frmPROX_USB_X
    Dim fwfolder As String = String.Format("{0}\Firmware\43", My.Application.Info.DirectoryPath)
    Dim filePrefix As String = "p263_v"
    Dim fileName As String = String.Format("{0}*.xha", filePrefix)

    Public Sub New()
        InitializeComponent()

        lblVersion.Text = My.Resources.Resources.Firmware

    End Sub

    Private Sub frmPROX_USB_X_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If Not Directory.Exists(fwfolder) Then
                btnUpdate.Enabled = False
                Exit Sub
            End If

            Dim files = Directory.GetFiles(String.Format("{0}\", fwfolder), fileName, SearchOption.TopDirectoryOnly)
            Dim fileNames = Array.ConvertAll(files, Function(q) Path.GetFileNameWithoutExtension(q))
            ' This is a plain string sort, so "p263_v1.10" comes before "p263_v1.2". The item
            ' preselected at the end is the last one in text order.
            Array.Sort(fileNames)

            For Each fileN In fileNames
                ' Stripping the prefix leaves just the version text. The update button adds the
                ' prefix and the extension back, so this text must rebuild the exact file name.
                comboFirmware.Items.Add(Replace(fileN, filePrefix, ""))
            Next

            If comboFirmware.Items.Count > 0 Then
                comboFirmware.SelectedIndex = comboFirmware.Items.Count - 1
            Else
                btnUpdate.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}, Exception: {1}", MethodBase.GetCurrentMethod().Name, ex.Message), OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The button stays disabled and the cursor stays busy until UpdateFirmware returns, which
        ' blocks a second click during the update.
        btnUpdate.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        PROX_USB_X_Reader.FirmwareUpdateON = True
        PROX_USB_X_Reader.UpdateFirmware(String.Format("{0}\Firmware\43\{1}{2}.xha", My.Application.Info.DirectoryPath, filePrefix, comboFirmware.Text), pbFirmware)
        PROX_USB_X_Reader.FirmwareUpdateON = False
        Me.Cursor = Cursors.Default
        btnUpdate.Enabled = True
    End Sub
End Class
