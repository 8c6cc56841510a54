Public Class frmReadCard
    ''' <summary>
    ''' Called after InitializeComponent so the form's controls already exist when it runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

End Class
