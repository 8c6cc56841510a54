Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a row for the card side itself and one for each item on it. Zorder is the item's
    ''' place in the panel (0 on top); the side's row comes below all of its items.
    ''' </summary>
    Private Function fnSavePanelControlsToTable(dt As DataTable, panel As ShapedPanel) As Boolean
        Try
            Dim blnFront As Boolean = panel Is spanelFront

            Dim drPanel As DataRow = dt.NewRow
            drPanel("Name") = panel.Name
            drPanel("Tip") = CInt(ControlTypes.ShapedPanel)
            drPanel("FrontSide") = blnFront
            drPanel("Left") = 0
            drPanel("Top") = 0
            drPanel("Width") = panel.Width
            drPanel("Height") = panel.Height
            drPanel("BackColor") = panel.BackColor.ToArgb
            If panel.BackgroundImage IsNot Nothing Then drPanel("BackgroundImage") = fnImageToBytes(panel.BackgroundImage)
            drPanel("DisplayText") = panel.Tag
            drPanel("Zorder") = panel.Controls.Count
            dt.Rows.Add(drPanel)

            For Each c As Control In panel.Controls
                Dim dr As DataRow = dt.NewRow
                dr("Name") = c.Name
                dr("FrontSide") = blnFront
                dr("Left") = c.Left
                dr("Top") = c.Top
                dr("Width") = c.Width
                dr("Height") = c.Height
                dr("Text") = c.Text
                dr("FontName") = c.Font.Name
                dr("FontSize") = c.Font.Size
                dr("FontStyle") = CInt(c.Font.Style)
                dr("FontForeColor") = c.ForeColor.ToArgb
                dr("BackColor") = c.BackColor.ToArgb
                dr("Zorder") = panel.Controls.GetChildIndex(c)
                If c.BackgroundImage IsNot Nothing AndAlso TypeOf c Is FreePictureBox Then dr("BackgroundImage") = fnImageToBytes(c.BackgroundImage)

                Select Case True
                    Case TypeOf c Is DataLabel
                        Dim l As DataLabel = DirectCast(c, DataLabel)
                        dr("Tip") = CInt(ControlTypes.DataLabel)
                        dr("DataItem") = l.DataItem
                        dr("DisplayText") = l.DisplayText
                        dr("TextAlign") = CInt(l.TextAlign)
                        dr("Expand") = l.Expand
                    Case TypeOf c Is DateTimeLabel
                        Dim l As DateTimeLabel = DirectCast(c, DateTimeLabel)
                        dr("Tip") = CInt(ControlTypes.DateTimeLabel)
                        dr("DataItem") = l.DataItem
                        dr("DisplayText") = l.DisplayText
                        dr("TextAlign") = CInt(l.TextAlign)
                        dr("Expand") = l.Expand
                        dr("DateTimeFormat") = l.DateTimeFormat
                        dr("DateSeparator") = l.DateSeparator
                        dr("DateFormat") = l.DateFormat1 & "," & l.DateFormat2 & "," & l.DateFormat3
                    Case TypeOf c Is TextLabel
                        Dim l As TextLabel = DirectCast(c, TextLabel)
                        dr("Tip") = CInt(ControlTypes.TextLabel)
                        dr("DisplayText") = l.DisplayText
                        dr("TextAlign") = CInt(l.TextAlign)
                    Case TypeOf c Is DataPictureBox
                        dr("Tip") = CInt(ControlTypes.DataPictureBox)
                        dr("DisplayText") = DirectCast(c, DataPictureBox).DisplayText
                    Case TypeOf c Is FreePictureBox
                        dr("Tip") = CInt(ControlTypes.FreePictureBox)
                        dr("DisplayText") = DirectCast(c, FreePictureBox).DisplayText
                    Case Else
                        Continue For
                End Select
                dt.Rows.Add(dr)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    ' Mono's print preview gives its print button no action (it only writes "do print here" to the
    ' console), so that button is given one here: it prints the previewed document to the printer,
    ' not to the preview's controller that the preview leaves on the document. The .NET preview
    ' has no ToolBar, so nothing is added there.
    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs) Handles PrintPreviewDialog1.Load
        For Each bar As ToolBar In PrintPreviewDialog1.Controls.OfType(Of ToolBar)()
            RemoveHandler bar.ButtonClick, AddressOf subPreviewButtonClick
            AddHandler bar.ButtonClick, AddressOf subPreviewButtonClick
        Next
    End Sub

    Private Sub subPreviewButtonClick(sender As Object, e As ToolBarButtonClickEventArgs)
        If TypeOf e.Button.Tag Is Integer AndAlso CInt(e.Button.Tag) = 0 Then
            PrintPreviewDialog1.Document.PrintController = New Printing.StandardPrintController
            PrintPreviewDialog1.Document.Print()
        End If
    End Sub

End Class
