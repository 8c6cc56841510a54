Imports System.Reflection
Imports LockManager

''' <summary>
''' frmCamera: a snapshot of the camera, once used, becomes the picture of the users form.
''' </summary>
Public Class CameraTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    Private Shared Sub Click(ByVal form As Form, ByVal button As String)
        CType(form.GetType().GetField("_" & button, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Button).PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub SnapshotBecomesTheUsersPicture()
        Dim users As New frmUsers
        Dim camera As New frmCamera(users)
        camera.Show()
        Application.DoEvents()

        Click(camera, "buttonSnapshotOutputFrame")
        Click(camera, "buttonClearSnapshotFrame")

        ' The camera opens at 640x480; the picture is scaled to fit 124 pixels wide.
        Assert.NotNull(users.PicFoto.Image)
        Assert.Equal(New Size(124, 93), users.PicFoto.Image.Size)
        Assert.True(camera.IsDisposed)
    End Sub
End Class
