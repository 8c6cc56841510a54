<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Multiplies the card's millimetre sizes into screen units. The two dblCard fields below read
    ''' it only in their initializers, so changing it later does not resize them on its own.
    ''' </summary>
    Private FaktorNaZgolemuvanje As Double = 1.5

    ''' <summary>
    ''' Long side maps to width and short side to height below, so the design surface is laid out
    ''' with the long edge horizontal.
    ''' </summary>
    Private Const CardLong As Double = 86 '86mm
    Private Const CardShort As Double = 55.5 '55.5mm

    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so
    ''' FaktorNaZgolemuvanje is still 1.5 here: 86 * 1.5 = 129 and 55.5 * 1.5 = 83.25. These are
    ''' scaled millimetres, not pixels.
    ''' </summary>
    Private dblCardWidthScreen As Double = CardLong * FaktorNaZgolemuvanje
    Private dblCardHeigthScreen As Double = CardShort * FaktorNaZgolemuvanje

    ''' <summary>
    ''' Pixels-per-millimetre factors and integer card sizes default to 0 until assigned, so any
    ''' size derived from them is 0 before then.
    ''' </summary>
    Private ScreenX_ppmm As Double
    Private ScreenY_ppmm As Double
    Private intCardWidhtScreen As Integer
    Private intCardHeightScreen As Integer


    Private strProjectName As String
    Private dtDesign As DataTable
    ''' <summary>
    ''' Built once at construction from the executable's folder, giving a "Card designs" subfolder
    ''' beside the program.
    ''' </summary>
    Private strTemplatiesDir As String = My.Application.Info.DirectoryPath & "\Card designs"

    ''' <summary>
    ''' One selection reference per control class lets members of that specific type be used without
    ''' casting; SelectedControlType starts at 0.
    ''' </summary>
    Private SelectedLabel As Label
    Private SelectedPic As PictureBox
    Private SelectedPanel As Panel
    Private SelectedsPanel As ShapedPanel
    Private SelectedDataLabel As DataLabel
    Private SelectedDataPictureBox As DataPictureBox
    Private SelectedTextLabel As TextLabel
    Private SelectedFreePictureBox As FreePictureBox
    Private SelectedDateTimeLabel As DateTimeLabel

    Private SelectedControlType As Integer = 0


    Private blnUpdateFont As Boolean = True

    ''' <summary>
    ''' Print settings default to False and 0 until set.
    ''' </summary>
    Private Duplex As Boolean
    Private Landscape As Boolean
    Private PageToPrint As Integer
    Private TotalPages As Integer

    Private InitPrinter As String
    Private InitProject As String



    ''' <summary>
    ''' Colours are kept as ARGB integers so they can be compared with plain integer equality. White
    ''' is 0xFFFFFFFF, which is -1 as a signed Integer. Transparent is 0x00FFFFFF, which is
    ''' 16777215, so the two differ only in alpha.
    ''' </summary>
    Private white As Integer = System.Drawing.Color.White.ToArgb()
    Private transparent As Integer = System.Drawing.Color.Transparent.ToArgb


    ''' <summary>
    ''' Uses only the major and minor version numbers plus two trailing spaces. For example, version
    ''' 2.3 gives "Card Designer 2.3  ", so any appended text follows after the spaces.
    ''' </summary>
    Private strTitle As String = "Card Designer " _
    & My.Application.Info.Version.Major.ToString & "." _
    & My.Application.Info.Version.Minor.ToString & "  "

    ''' <summary>
    ''' Container the form designer uses to hold non-visual components so they are disposed together
    ''' with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures declared with Handles clauses attach to these controls' events
    ''' automatically.
    ''' </summary>
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tabControlCard As System.Windows.Forms.TabControl
    Friend WithEvents tabFront As System.Windows.Forms.TabPage
    Friend WithEvents tabBack As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The front and back tabs each host a ShapedPanel that serves as that side's card surface.
    ''' </summary>
    Friend WithEvents spanelFront As Card_designer.ShapedPanel
    Friend WithEvents spanelBack As Card_designer.ShapedPanel
    Friend WithEvents dialogSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dialogOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents toolstripFont As System.Windows.Forms.ToolStrip
    Friend WithEvents tscomboboxFontName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscomboboxFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsButtonBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsButtonUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsButtonAlignLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonAlignCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonAlignRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsButtonFontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstextLabelText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents dialogFontColor As System.Windows.Forms.ColorDialog
    Friend WithEvents toolstripControl As System.Windows.Forms.ToolStrip
    Friend WithEvents tsLabelControlName As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents toolstripImage As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbuttonLoadPic As System.Windows.Forms.ToolStripButton
    Friend WithEvents dialogOpenPicture As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tsbuttonBackgroundColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripBasic As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbuttonDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonBringToFront As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsButtonSendToBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolstripPrinter As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscomboPrinters As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbuttonLandscape As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents tscomboSides As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' PrintDocument1 is the object that PrintDialog1, PageSetupDialog1 and PrintPreviewDialog1
    ''' would normally share to print and preview pages.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tsbuttonRemoveImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonRemoveBackgroundColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolstripAddItems As System.Windows.Forms.ToolStrip
    Friend WithEvents tsdropbuttonAddUserItem As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiUserName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDetail1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDetail2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDetail3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbuttonUserImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbuttonfreetext As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls and wires their handlers; the field
    ''' initializers above have already run by this point.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
