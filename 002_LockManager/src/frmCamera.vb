' Shows a live DirectShow camera view, lets the user drag a portrait selection on it, and passes a
' photo sized to at most 124 by 148 pixels to the owning users form. Loading fills the camera
' list, and selecting the first entry opens that device through SetCamera. After that, the
' resolution list is filled. Mouse handlers keep _MouseSelectionRect in normalized frame
' coordinates and redraw a color-key overlay bitmap on each change. A good selection sets
' _bZoomed, so the snapshot handler crops to it. The clear button scales the shown image into
' frmUsers.PicFoto and closes the form, and the close handler then releases the camera.
Imports DirectShowLib
Imports Camera_NET
Imports System.Drawing.Drawing2D

Public Class frmCamera
#Region "Variables"

    ''' <summary>
    ''' Holds fractions of the frame from 0 to 1, not pixels. Mouse down sets left and top, and
    ''' mouse move sets right and bottom.
    ''' </summary>
    Private _MouseSelectionRect As New NormalizedRect(0, 0, 0, 0)       'User rectangle selection
    ''' <summary>
    ''' Only UnzoomCamera clears this, and only for one overlay redraw, so that the rectangle
    ''' disappears; it is set back to True right after.
    ''' </summary>
    Private _bDrawMouseSelection As Boolean = True                      'Is Rectangle for selection rectangle drawing needed
    ''' <summary>
    ''' Set on mouse up after a good selection. It makes the snapshot crop to the selection and
    ''' shows the unzoom button.
    ''' </summary>
    Private _bZoomed As Boolean = False                                 'Is our camera currently zoomed

    Private ReadOnly _CameraChoice As New CameraChoice                  'Camera helper object
    Private ReadOnly formUsers As frmUsers

    ''' <summary>
    ''' Keeps the users form so the finished photo can be written into its PicFoto.
    ''' </summary>
    Public Sub New(ByRef _formUsers As frmUsers)
        InitializeComponent()
        formUsers = _formUsers
    End Sub
#End Region

#Region "Form initialization events"

    'Initial form setup
    Private Sub FormCameraControlTool_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Camera list filling
        Try
            FillCameraList()
            ' Setting SelectedIndex raises comboBoxCameraList_SelectedIndexChanged, which opens
            ' the camera. Because of this, FillResolutionList on the next line finds a created
            ' camera.
            If comboBoxCameraList.Items.Count > 0 AndAlso comboBoxCameraList.Text = "" Then comboBoxCameraList.SelectedIndex = 0
            FillResolutionList()
        Catch
            'Return silently
        End Try
    End Sub

    'Form closing event
    Private Sub FormMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The order matters: the user-set camera is closed first, then the control's own camera,
        ' and only then is the control disposed. The Finally disposes the form even if one of
        ' these steps throws.
        Try
            If Not IsNothing(cameraControl) Then
                'Closing control's camera which was used by user or created manually through Moniker property
                If Not IsNothing(cameraControl.Camera) Then cameraControl.Camera.CloseAll()

                'Closing control's internally created camera
                cameraControl.CloseCamera()

                'Freeing control
                cameraControl.Dispose()
            End If
        Catch
            'Return silently
        Finally
            'Closing current form
            MyBase.Dispose()
        End Try
    End Sub

#End Region

#Region "Main functions"

    'Setting camera
    Private Sub SetCamera(ByVal camera_moniker As System.Runtime.InteropServices.ComTypes.IMoniker, ByVal resolution As Resolution)
        ' Any failure inside the camera library is swallowed, so callers cannot tell a failed open
        ' apart from success.
        Try
            'Camera setting
            cameraControl.SetCamera(camera_moniker, resolution)
            If Not cameraControl.CameraCreated Then Return

            'If camera was created, then enabling mixer functionality
            cameraControl.MixerEnabled = True
            ' Removing the handler before adding it keeps one subscription, even though SetCamera
            ' runs again on every camera or resolution change.
            RemoveHandler cameraControl.OutputVideoSizeChanged, AddressOf Camera_OutputVideoSizeChanged
            AddHandler cameraControl.OutputVideoSizeChanged, AddressOf Camera_OutputVideoSizeChanged
            UpdateCameraBitmap()
        Catch
            'Return silently
        End Try
    End Sub

#End Region

#Region "Image functions"

#Region "Snapshot button functions"

    'Creating snapshot
    Private Sub buttonSnapshotOutputFrame_Click(sender As System.Object, e As System.EventArgs) Handles buttonSnapshotOutputFrame.Click
        Try
            ' Leaves the current picture untouched when no camera is open or no frame could be
            ' taken.
            If Not cameraControl.CameraCreated Then Return
            Dim bmp As Bitmap = cameraControl.SnapshotSourceImage()
            If bmp Is Nothing Then Return

            Dim oldImage As Image = pictureBoxScreenshot.Image
            If _bZoomed Then
                Dim w As Integer = cameraControl.Resolution.Width
                Dim h As Integer = cameraControl.Resolution.Height
                If w <= 0 OrElse h <= 0 Then Return

                ' The crop height comes from the selection width times 148/124, not from its
                ' bottom edge. Example at 640x480 with left .25, top .2, right .5: x=160, y=96,
                ' width=160 and height 160*148/124=190.97, which rounds to 191. A rectangle that
                ' reaches past the frame makes Clone throw, and the catch then keeps the previous
                ' picture.
                Dim rect As New Rectangle(CInt(_MouseSelectionRect.left * w), CInt(_MouseSelectionRect.top * h), CInt((_MouseSelectionRect.right - _MouseSelectionRect.left) * w), CInt((_MouseSelectionRect.right - _MouseSelectionRect.left) * w * 148 / 124))
                Dim bmpCropped As Bitmap = bmp.Clone(rect, bmp.PixelFormat)
                bmp.Dispose()
                pictureBoxScreenshot.Image = bmpCropped
            Else
                pictureBoxScreenshot.Image = bmp
            End If
            ' Disposes the replaced picture only when it is a different object from the one now
            ' shown.
            If oldImage IsNot Nothing AndAlso oldImage IsNot pictureBoxScreenshot.Image Then oldImage.Dispose()

            pictureBoxScreenshot.Update()
        Catch
            'Return silently
        End Try
    End Sub

    ''' <summary>
    ''' Scales the shown picture to fit inside 124 wide by 148 high, then hands it to the users
    ''' form.
    ''' </summary>
    Private Sub buttonClearSnapshotFrame_Click(sender As Object, e As EventArgs) Handles buttonClearSnapshotFrame.Click
        If pictureBoxScreenshot.Image Is Nothing Then Return

        Try
            Dim pic As Image = pictureBoxScreenshot.Image
            Dim width As Double
            Dim height As Double

            ' The unzoom button is visible only when zoomed. In that case the picture was already
            ' cropped to the 124:148 ratio, so a fixed 124x148 keeps it undistorted.
            If buttonUnZoom.Visible Then
                width = 124
                height = 148
            Else
                ' The nested check tests the original width, so a wide picture ends up fitted by
                ' width. Example 640x480: the height step gives about 197x148, then 640/124=5.16
                ' gives 124 by 480/5.16=93, so the result is 124x93.
                If pic.Height > 148 Then
                    height = pic.Height / 148
                    width = pic.Width / height
                    height = 148
                    If pic.Width > 124 Then
                        width = pic.Width / 124
                        height = pic.Height / width
                        width = 124
                    End If
                ElseIf pic.Width > 124 Then
                    width = pic.Width / 124
                    height = pic.Height / width
                    width = 124
                    If pic.Height > 148 Then
                        height = pic.Height / 148
                        width = pic.Width / height
                        height = 148
                    End If
                Else
                    ' Pictures already inside the box keep their own size and are never enlarged.
                    width = pic.Width
                    height = pic.Height
                End If
            End If

            ' CInt rounds the fractional sizes from the divisions above to whole pixels.
            Dim newImage As New Bitmap(CInt(width), CInt(height))
            Dim gr As Graphics = Graphics.FromImage(newImage)
            gr.DrawImage(pic, 0, 0, newImage.Width, newImage.Height)
            gr.Dispose()

            formUsers.PicFoto.Image = newImage

            ' Closing the form runs FormMain_FormClosed, which releases the camera.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    'Displaying camera settings window
    Private Sub buttonCameraSettings_Click(sender As Object, e As EventArgs) Handles buttonCameraSettings.Click
        Try
            ' Opens the device's own property dialog, owned by this window, and only when a camera
            ' is open.
            If cameraControl.CameraCreated Then Camera.DisplayPropertyPage_Device(cameraControl.Moniker, Me.Handle)
        Catch
            'Return silently
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Wired up in SetCamera. When the displayed video size changes, the overlay is rebuilt to the
    ''' new size and the unzoom button is resynced.
    ''' </summary>
    Private Sub Camera_OutputVideoSizeChanged(sender As Object, e As EventArgs)
        UpdateCameraBitmap()
        UpdateUnzoomButton()
    End Sub

    Private Sub UpdateCameraBitmap()
        Try
            ' The overlay bitmap is only used by the mixer, so nothing is built without it.
            If Not cameraControl.MixerEnabled Then Return
            cameraControl.OverlayBitmap = GenerateColorKeyBitmap(False)
        Catch
            'Return silently
        End Try
    End Sub

    ''' <summary>
    ''' Returns an overlay the size of the displayed video, filled with the control's color key so
    ''' the video shows through. Only the selection lines are drawn on top. Callers pass False,
    ''' which turns off smoothing so that line edges are not blended into colors that differ from
    ''' the key.
    ''' </summary>
    Private Function GenerateColorKeyBitmap(ByVal useAntiAlias As Boolean) As Bitmap
        Try
            Dim w As Integer = cameraControl.OutputVideoSize.Width
            Dim h As Integer = cameraControl.OutputVideoSize.Height
            ' A zero-size output, for example before video starts, yields no overlay.
            If w <= 0 OrElse h <= 0 Then Return Nothing

            'Creating overlay mixer bitmap with our color key color
            Dim bmp As New Bitmap(w, h, Imaging.PixelFormat.Format24bppRgb) : Dim g As Graphics = Graphics.FromImage(bmp)
            If useAntiAlias Then
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Else
                g.SmoothingMode = SmoothingMode.None
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            End If
            g.Clear(cameraControl.GDIColorKey)

            'Drawing selection rectangle
            If _bDrawMouseSelection AndAlso IsMouseSelectionRectCorrect() Then
                Dim selectionRectColor As Color = Color.Gray
                ' Green means the selection is large enough to be accepted on mouse up; otherwise
                ' it is drawn in gray.
                If IsMouseSelectionRectCorrectAndGood() Then selectionRectColor = Color.Green
                Dim pen = New Pen(selectionRectColor, 2)
                ' The same width-times-148/124 height as the crop, but in output-video pixels. The
                ' width is truncated before the ratio: a .25 selection on a 640-wide output gives
                ' 160 and a height of 191. Each line extends 5 pixels past the corners.
                Dim rect As System.Drawing.Rectangle = New Rectangle(CInt(_MouseSelectionRect.left * w), CInt(_MouseSelectionRect.top * h), CInt((_MouseSelectionRect.right - _MouseSelectionRect.left) * w), CInt(Math.Truncate((_MouseSelectionRect.right - _MouseSelectionRect.left) * w) * 148 / 124))
                g.DrawLine(pen, rect.Left - 5, rect.Top, rect.Right + 5, rect.Top)
                g.DrawLine(pen, rect.Left - 5, rect.Bottom, rect.Right + 5, rect.Bottom)
                g.DrawLine(pen, rect.Left, rect.Top - 5, rect.Left, rect.Bottom + 5)
                g.DrawLine(pen, rect.Right, rect.Top - 5, rect.Right, rect.Bottom + 5)
                pen.Dispose()
            End If

            'Ending and returning bitmap
            g.Dispose()
            Return bmp
        Catch
            'Return nothing
            Return Nothing
        End Try
    End Function

#End Region

#Region "Zooming"

    ''' <summary>
    ''' A left press starts a new selection and leaves any zoom. The rectangle starts with zero
    ''' size, so nothing is drawn until the mouse moves.
    ''' </summary>
    Private Sub cameraControl_MouseDown(sender As Object, e As MouseEventArgs) Handles cameraControl.MouseDown
        Try
            'This can be used for camera zooming directly by user
            If (e.Button <> Windows.Forms.MouseButtons.Left) Then Return

            'Current camera checking
            If Not cameraControl.CameraCreated Then Return

            'Is camera not zoomed
            _bZoomed = False

            'Start zoomed rectangle in screen coordinated
            Dim prnPoint As PointF = cameraControl.ConvertWinToNorm(New PointF(e.X, e.Y))
            ' A fresh NormalizedRect replaces the old one, so an earlier selection never carries
            ' over.
            _MouseSelectionRect = New NormalizedRect(prnPoint.X, prnPoint.Y, prnPoint.X, prnPoint.Y)
            _bDrawMouseSelection = True
            UpdateCameraBitmap()

            'Unzoom button disabling
            UpdateUnzoomButton()
        Catch
            'Return silently
        End Try
    End Sub

    Private Sub cameraControl_MouseUp(sender As Object, e As MouseEventArgs) Handles cameraControl.MouseUp
        Try
            ' Once a selection has been accepted, further releases are ignored until a new press
            ' or an unzoom.
            If _bZoomed Then Return
            If Not _bDrawMouseSelection Then Return

            'Correct rectangle checking
            If Not IsMouseSelectionRectCorrectAndGood() Then
                _bDrawMouseSelection = True
                UpdateCameraBitmap()
                Return
            End If

            'Resolution checking
            Dim width As Integer = cameraControl.Resolution.Width
            Dim height As Integer = cameraControl.Resolution.Height

            'Final zoomed rectangle
            'resize image here to 124w*148h
            'Camera sizes and resolution
            Dim rect As System.Drawing.Rectangle = New Rectangle(CInt(_MouseSelectionRect.left * width), CInt(_MouseSelectionRect.top * height), CInt((_MouseSelectionRect.right - _MouseSelectionRect.left) * width), CInt(Math.Truncate((_MouseSelectionRect.right - _MouseSelectionRect.left) * width) * 148 / 124))

            'Zoom this rectangle
            _bZoomed = True
            _bDrawMouseSelection = True

            'Unzoom button enabling or disabling
            UpdateCameraBitmap()
            UpdateUnzoomButton()

            ' Runs the snapshot handler directly. Since _bZoomed is now True, it crops the frame
            ' to this selection.
            buttonSnapshotOutputFrame_Click(Nothing, Nothing)
        Catch
            'Return silently
        End Try
    End Sub

    Private Sub cameraControl_MouseMove(sender As Object, e As MouseEventArgs) Handles cameraControl.MouseMove
        Try
            If (e.Button <> Windows.Forms.MouseButtons.Left) Then Return

            'Current camera checking
            If Not cameraControl.CameraCreated Then Return

            'If not zoomed and if rectangle is selected
            If _bZoomed Then Return
            ' Dragging only resizes while no selection has been accepted.
            If Not _bDrawMouseSelection Then Return

            'Updating rectangle
            Dim prnPoint As PointF = cameraControl.ConvertWinToNorm(New PointF(e.X, e.Y))
            ' Only the far corner follows the mouse. Dragging up or to the left gives right<=left
            ' or bottom<=top, which the checks below reject.
            _MouseSelectionRect.right = prnPoint.X
            _MouseSelectionRect.bottom = prnPoint.Y
            UpdateCameraBitmap()
        Catch
            'Return silently
        End Try
    End Sub

    Private Function IsMouseSelectionRectCorrect() As Boolean
        Try
            'Width and height checking
            If Math.Abs(_MouseSelectionRect.right - _MouseSelectionRect.left) < 1.4E-44F Then Return False
            If Math.Abs(_MouseSelectionRect.bottom - _MouseSelectionRect.top) < 1.4E-44F Then Return False

            ' The rectangle must run from top-left to bottom-right and lie inside the frame. The
            ' bottom is checked here even though drawing and cropping derive the height from the
            ' width.
            If _MouseSelectionRect.left >= _MouseSelectionRect.right Then Return False
            If _MouseSelectionRect.top >= _MouseSelectionRect.bottom Then Return False

            'Checking if out of range
            If _MouseSelectionRect.left < 0 OrElse _MouseSelectionRect.top < 0 OrElse _MouseSelectionRect.right > 1 OrElse _MouseSelectionRect.bottom > 1 Then Return False

            Return True
        Catch
            Return False
        End Try
    End Function

    Private Function IsMouseSelectionRectCorrectAndGood() As Boolean
        Try
            If Not IsMouseSelectionRectCorrect() Then Return False

            'Too small rectangle checking
            If Math.Abs(_MouseSelectionRect.right - _MouseSelectionRect.left) < 0.1F Then Return False
            If Math.Abs(_MouseSelectionRect.bottom - _MouseSelectionRect.top) < 0.1F Then Return False

            Return True
        Catch
            Return False
        End Try
    End Function

    Private Sub cameraControl_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles cameraControl.MouseDoubleClick
        UnzoomCamera()
    End Sub

    Private Sub buttonUnZoom_Click(sender As Object, e As EventArgs) Handles buttonUnZoom.Click
        UnzoomCamera()
    End Sub

    ''' <summary>
    ''' Unzooming by zooming to the full camera resolution. The overlay is then redrawn once with
    ''' drawing disabled, which clears the rectangle.
    ''' </summary>
    Private Sub UnzoomCamera()
        Try
            'Unzooming through ZoomToRect function
            cameraControl.ZoomToRect(New Rectangle(0, 0, cameraControl.Resolution.Width, cameraControl.Resolution.Height))
            _bZoomed = False
            _bDrawMouseSelection = False
            UpdateCameraBitmap()
            UpdateUnzoomButton()
            ' Re-enabled so the next press-and-drag shows its rectangle again.
            _bDrawMouseSelection = True
        Catch
            'Return silently
        End Try
    End Sub

    Private Sub UpdateUnzoomButton()
        Try
            ' The button is visible exactly while a selection is accepted, which the clear button
            ' uses as its zoom test.
            If _bZoomed Then
                buttonUnZoom.Visible = True
            Else
                buttonUnZoom.Visible = False
            End If
        Catch
            'Return silently
        End Try
    End Sub

#End Region

#Region "Combo box items changes events"

    Private Sub comboBoxCameraList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBoxCameraList.SelectedIndexChanged
        Try
            'Camera setting
            If comboBoxCameraList.SelectedIndex < 0 Then
                cameraControl.CloseCamera()
            Else
                SetCamera(_CameraChoice.Devices(comboBoxCameraList.SelectedIndex).Mon, Nothing)
            End If

            'Updating resolution list
            FillResolutionList()
        Catch
            'Return silently
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the camera at the chosen resolution. The combo index maps to resList because
    ''' FillResolutionList adds the entries in the same order.
    ''' </summary>
    Private Sub comboBoxResolutionList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBoxResolutionList.SelectedIndexChanged
        Try
            If Not cameraControl.CameraCreated Then Return
            Dim currentResIndex As Integer = comboBoxResolutionList.SelectedIndex
            If currentResIndex < 0 Then Return

            Dim resList As ResolutionList = Camera.GetResolutionList(cameraControl.Moniker)
            If resList Is Nothing Then Return
            If currentResIndex >= resList.Count Then Return

            ' Choosing the current resolution does nothing. This also stops the programmatic
            ' selection in FillResolutionList from reopening the camera.
            If resList.Item(currentResIndex).CompareTo(cameraControl.Resolution) = 0 Then Return

            SetCamera(cameraControl.Moniker, resList.Item(currentResIndex))
        Catch
            'Return silently
        End Try
    End Sub

    Private Sub FillResolutionList()
        Try
            ' Cleared first, so with no open camera or no list the combo stays empty.
            comboBoxResolutionList.Items.Clear()
            If Not cameraControl.CameraCreated Then Return

            Dim resList As ResolutionList = Camera.GetResolutionList(cameraControl.Moniker)
            If resList Is Nothing Then Return

            Dim currentResIndex As Integer = -1

            For i As Integer = 0 To resList.Count - 1
                comboBoxResolutionList.Items.Add(resList.Item(i).ToString)
                If resList.Item(i).CompareTo(cameraControl.Resolution) = 0 Then currentResIndex = i
            Next

            ' Setting this raises comboBoxResolutionList_SelectedIndexChanged, which returns early
            ' because the resolution matches.
            If currentResIndex >= 0 Then comboBoxResolutionList.SelectedIndex = currentResIndex
        Catch
            'Return silently
        End Try
    End Sub

#End Region

#Region "Camera list filling"

    Private Sub FillCameraList()
        Try
            comboBoxCameraList.Items.Clear()
            ' Re-enumerates the capture devices before listing them. The per-item catch lets one
            ' bad name be skipped without stopping the loop.
            _CameraChoice.UpdateDeviceList()

            For Each info As DsDevice In _CameraChoice.Devices
                Try
                    comboBoxCameraList.Items.Add(info.Name)
                Catch
                    'Return silently
                End Try
            Next
        Catch
            'Return silently
        End Try
    End Sub

#End Region

End Class
