' Stands in for Crystal Reports' Windows Forms viewer (CrystalDecisions.Windows.Forms): it shows
' the report it is given, the report's name, the texts of its text objects and the rows of its
' data source in a grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
        GroupTree
        ParameterPanel
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblReportName As New Label With {.Name = "lblReportName", .Dock = DockStyle.Top, .Height = 32, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly lblTexts As New Label With {.Name = "lblTexts", .Dock = DockStyle.Top}
        Private ReadOnly dgvRows As New DataGridView With {.Name = "dgvRows", .Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Private m_ReportSource As Object

        Public Property ActiveViewIndex As Integer
        ''' <summary>
        ''' This value is only stored here, whereas Crystal Reports' viewer shows or hides its group
        ''' tree or parameter panel by it.
        ''' </summary>
        Public Property ToolPanelView As ToolPanelViewType

        Public Sub New()
            lblReportName.Font = New Font(Font.FontFamily, 14, FontStyle.Bold)
            Controls.Add(dgvRows)
            Controls.Add(lblTexts)
            Controls.Add(lblReportName)
        End Sub

        Public Property ReportSource As Object
            Get
                Return m_ReportSource
            End Get
            Set(ByVal value As Object)
                m_ReportSource = value
                ShowReport()
            End Set
        End Property

        ' Texts set after ReportSource show once the viewer is shown.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then ShowReport()
        End Sub

        Protected Overrides Sub OnParentVisibleChanged(ByVal e As EventArgs)
            MyBase.OnParentVisibleChanged(e)
            If Visible Then ShowReport()
        End Sub

        Private Sub ShowReport()
            ' A report file's path, or any source other than a ReportDocument, leaves the viewer
            ' blank here, whereas Crystal Reports' viewer loads a path it is given.
            Dim report = TryCast(m_ReportSource, ReportDocument)
            If report Is Nothing Then
                lblReportName.Text = ""
                lblTexts.Text = ""
                dgvRows.DataSource = Nothing
                Return
            End If
            lblReportName.Text = report.Name
            lblTexts.Text = String.Join(vbNewLine, report.ReportDefinition.ReportObjects.OfType(Of TextObject).
                Select(Function(t) t.Text).Where(Function(t) Not String.IsNullOrEmpty(t)))
            lblTexts.Height = TextRenderer.MeasureText(lblTexts.Text, lblTexts.Font).Height + 8
            If report.DataSource IsNot Nothing AndAlso report.DataSource.Tables.Count > 0 Then
                dgvRows.DataSource = report.DataSource.Tables(0)
            Else
                dgvRows.DataSource = Nothing
            End If
        End Sub

    End Class

End Namespace
