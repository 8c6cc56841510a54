''' <summary>
''' Holds a gbReadEvents group box whose Enter handler is empty.
''' </summary>
Public Class frmProgressBar

    Private Sub gbReadEvents_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbReadEvents.Enter

    End Sub
End Class
