Imports C1.Win.C1Command

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marked designer-generated, so the Windows Forms designer may rewrite its own control
    ''' declarations in this class when the form is edited. Hand-added fields below that line are
    ''' visible to every other part of this partial class.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend WithEvents fields can be reached from anywhere in the assembly. Assigning a new
    ''' object to one moves every Handles clause that names it onto the new object, and assigning
    ''' Nothing drops them.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPN As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCatalogView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btGraphic As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btOnTop As System.Windows.Forms.ToolStripButton
    Friend WithEvents btStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btExit As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This is the Windows Forms timer, so Tick runs on the UI thread and handlers may touch
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatusbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSIFOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSifSideLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSIFColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSifTag2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPanelOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemoveTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTileColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTileToDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultToTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCatalogView_Tile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtPanelTypeDescription As System.Windows.Forms.TextBox
    Friend WithEvents lstTypesList As System.Windows.Forms.ListBox
    Friend WithEvents cboTypes As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons that share a parent and keep AutoCheck on clear each other when one is checked.
    ''' </summary>
    Friend WithEvents TabG_11 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_10 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_12 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_7 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_4 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_2 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_3 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_9 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_6 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_8 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_5 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_0 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDesign As System.Windows.Forms.Panel
    ''' <summary>
    ''' The numbered designer fields here and the pnlPartnumber, lblFramePN and lblFrameOPT arrays
    ''' further down are separate variables. Filling an array does not change these fields, and
    ''' replacing a control in one does not update the other.
    ''' </summary>
    Friend WithEvents pnlPartnumber0 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame0PN As System.Windows.Forms.Label
    Friend WithEvents lblFrame0OPT As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPartnumber2 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame2OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame2PN As System.Windows.Forms.Label
    Friend WithEvents pnlPartnumber1 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame1OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame1PN As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStackOn As System.Windows.Forms.Label
    Friend WithEvents lblTotalHeight As System.Windows.Forms.Label
    Friend WithEvents lblStackHeight As System.Windows.Forms.Label
    Friend WithEvents lblBaseHeight As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnltype As System.Windows.Forms.Panel
    Friend WithEvents InsidePanel_Lag As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_BaseFrame_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_BaseFrame_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_BaseFrame_0 As System.Windows.Forms.PictureBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents tlbPanelType As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSavePanelType As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpenPanelType As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPreviewPanelType As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuDeleteType As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuRefreshType As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Laminate_0 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents C1DockingTab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents c1dtpPanelTypes As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents c1dtpProperties As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblProperties As System.Windows.Forms.Label
    ''' <summary>
    ''' The three property grids are independent. Each shows only the object placed in its
    ''' SelectedObject.
    ''' </summary>
    Friend WithEvents ToptrimPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents ElementPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents PanelPropertyGrid As System.Windows.Forms.PropertyGrid

    ''' <summary>
    ''' A Const, so it is fixed and cannot be changed at run time. Its unit is not stated here.
    ''' </summary>
    Private Const TILEDRIFTALLOWANCE As Integer = 3
    ''' <summary>
    ''' WithEvents like the designer fields, so assigning a new PRIDALINPad moves any Handles clauses
    ''' that name _AISPAD onto the new instance.
    ''' </summary>
    Friend WithEvents _AISPAD As PRIDALINPad
    ''' <summary>
    ''' Class-level Dim fields are Private to this class. Booleans start False and Integers start 0
    ''' until code sets them.
    ''' </summary>
    Dim Dragging As Boolean
    Dim mouseX As Integer
    Dim mouseY As Integer
    Dim DragX As Integer
    Dim DragY As Integer
    ''' <summary>
    ''' Dragging and m_Drag are separate flags, so setting one leaves the other unchanged.
    ''' </summary>
    Dim m_Drag As Boolean
    Dim CtrL_Down As Boolean
    Dim Ctrl_Insert As Boolean
    ''' <summary>
    ''' Starts at 0, which is also the first index of every array here, so the default alone does
    ''' not mean that nothing is selected.
    ''' </summary>
    Dim selectedPanelIndex As Integer
    ''' <summary>
    ''' Both heights are 0 until assigned, so any layout that uses them before then gets a zero
    ''' height.
    ''' </summary>
    Dim HeightNoStatusbar As Integer
    Dim HeightStatusbar As Integer

    Dim bool_TAG1_IsColor As Boolean
    ''' <summary>
    ''' Starts as Nothing, not an empty string.
    ''' </summary>
    Dim strTag2 As String

    ''' <summary>
    ''' Declared without bounds, so these arrays are Nothing until ReDim or an assignment gives them
    ''' storage. Indexing them before that throws NullReferenceException, and nothing here keeps
    ''' their lengths equal.
    ''' </summary>
    Dim FoundInside() As Boolean
    Dim FoundOutside() As Boolean
    Dim TileInside() As Integer
    Dim TileOutside() As Integer
    Dim PortedInside As Boolean
    Dim PortedOutside As Boolean

    '''Extrusion CopyItem'''
    Dim Door_Out_K As Bitmap
    ''' <summary>
    ''' Bitmaps hold GDI+ resources until they are disposed. Replacing one of these without
    ''' disposing the old image keeps those resources until finalization. If the same image is also
    ''' assigned to a PictureBox.Image, disposing it while it is shown makes the next paint fail.
    ''' </summary>
    Dim Door_In_K As Bitmap
    Dim Door_Out_L As Bitmap
    Dim Door_In_L As Bitmap
    '''Extrusion'''
    Dim base34_a As Bitmap
    ''' <summary>
    ''' Each base bitmap is Nothing until it is loaded. Drawing or assigning one before that shows
    ''' no image or throws, depending on the call.
    ''' </summary>
    Dim base42_a As Bitmap
    Dim base50_a As Bitmap
    Dim base58_a As Bitmap
    Dim base66_a As Bitmap
    Dim base82_a As Bitmap
    Dim Doora As Bitmap
    ''' <summary>
    ''' imgBaseFrame and Ex_BaseFrame are separate arrays. Nothing here ties their lengths or order
    ''' to the numbered Ex_BaseFrame_0 to _6 designer fields.
    ''' </summary>
    Dim imgBaseFrame() As Bitmap
    Dim Ex_BaseFrame() As PictureBox
    ''' <summary>
    ''' Like imgBaseFrame, this array and Ex_AddFrame are separate, and neither is tied to the
    ''' numbered Ex_AddFrame_0 to _2 designer fields.
    ''' </summary>
    Dim imgStackon() As Bitmap
    Dim Ex_AddFrame() As PictureBox

    ''' <summary>
    ''' These control arrays start as Nothing. A loop over one before it is filled fails, so any
    ''' code that uses them must run after they are assigned.
    ''' </summary>
    Dim TabG() As RadioButton
    Dim Tab_Page() As TabControl
    Dim panelOptions() As PictureBox
    Dim Tackable() As Label
    Dim Whiteboard() As Label
    Dim Dual_Fabric() As Label
    Dim GlassOpen() As Label
    Dim Perforated() As Label
    Dim Laminate() As Label
    Dim Steel() As Label
    Dim Embossed() As Label
    Dim EditColor As Boolean

    Dim PrintPreview As Boolean
    Dim IconGreen As Boolean
    Dim IconRed As Boolean
    Dim newType As Boolean

    ''' <summary>
    ''' Short ranges from -32768 to 32767. VB checks integer overflow by default, so counting past
    ''' the top throws OverflowException instead of wrapping.
    ''' </summary>
    Dim myControlCounter As Short

    Dim wait As Boolean
    Dim stackOn_Ok As Boolean
    Dim insidePanelLeft As Integer
    Dim outsidePanelLeft As Integer
    ''' <summary>
    ''' Int16 has the same range and overflow rule as Short above. An index kept here cannot pass
    ''' 32767.
    ''' </summary>
    Dim intcurrentTile As Int16
    Dim boolAlwaysOnTop As Boolean

    ''' <summary>
    ''' OutsidePanel and InsidePanel are separate from the numbered OutsidePanel_0 to _2 and
    ''' InsidePanel_0 to _2 designer fields. Until the arrays are filled, only the numbered fields
    ''' point at controls.
    ''' </summary>
    Dim OutsidePanel() As Panel
    Dim InsidePanel() As Panel
    Dim boolViewStatusBar As Boolean
    Dim boolViewPartNumber As Boolean
    Dim boolViewImgOnTile As Boolean

    ''' <summary>
    ''' Nothing until allocated. Each element is Nothing until written, so joining or measuring an
    ''' element needs a check first.
    ''' </summary>
    Dim Text_Note() As String

    Dim Captured_index As Integer

    Dim Insert_Level As Short
    Dim CurrentSelectedType As String

    Dim BuiltPanel As Boolean
    Dim panelLeft As Integer
    Dim pnlPartnumber() As Panel
    Dim lblFramePN() As Label
    Dim lblFrameOPT() As PictureBox
    Dim OptionEditing As Boolean
    Dim Tips As String
    Dim GlazedBackIndex As Integer
    Dim GlazedFrontIndex As Integer
    Dim OpenBackIndex As Integer
    Dim boolReplaceExistFile As Boolean
    ''' <summary>
    ''' 0 until assigned, so a layout based on it before that gives the list no height.
    ''' </summary>
    Dim lstTypeHeight As Integer
    Dim cmm As PBComm.cComm
    Dim cCursors As PBComm.cCursor
    ''' <summary>
    ''' Public, so code outside this form can read this field or replace it.
    ''' </summary>
    Public cCopy As PBComm.cCaptureScreen

    Dim newProperty As Boolean
    Dim cPrint As PBPrint.cPanelTypePreview
    ''' <summary>
    ''' Nothing until a file is opened or saved. String.IsNullOrEmpty covers both Nothing and an
    ''' empty path, where comparing with "" alone treats Nothing as equal in VB but not through
    ''' String.Equals.
    ''' </summary>
    Private FileOpened As String

    Private Sub frmPanelBuilder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mDeclare.PanelBuilderClosed = False
    End Sub

    ''' <summary>
    ''' The project window polls PanelBuilderClosed to come back once the designer is gone.
    ''' </summary>
    Private Sub frmPanelBuilder_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        mDeclare.PanelBuilderClosed = True
    End Sub
End Class
