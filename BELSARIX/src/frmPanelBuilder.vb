' Brings in the namespace of the docking tab and its pages that hold the panel types list and the
' property grids.
Imports C1.Win.C1Command

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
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
    ''' Bound by Handles to Timer_Tick, which acts only while the form is hidden for a print
    ''' preview.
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
    ''' Load puts these radio buttons into TabG in name order, so TabG(k) is TabG_k even though they
    ''' are declared here out of that order.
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
    ''' Load gathers the three part number panels, their labels and their option pictures into
    ''' arrays indexed by frame 0 to 2.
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
    ''' <summary>
    ''' Only three base frame boxes are declared here, but Load builds Ex_BaseFrame from seven of
    ''' them, indices 0 to 6.
    ''' </summary>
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
    ''' The three property grids sit on the c1dtpProperties page of the docking tab.
    ''' </summary>
    Friend WithEvents ToptrimPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents ElementPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents PanelPropertyGrid As System.Windows.Forms.PropertyGrid

    Private Const TILEDRIFTALLOWANCE As Integer = 3
    ''' <summary>
    ''' WithEvents like the designer fields, so assigning a new PRIDALINPad moves any Handles clauses
    ''' that name _AISPAD onto the new instance.
    ''' </summary>
    Friend WithEvents _AISPAD As PRIDALINPad
    Dim Dragging As Boolean
    Dim mouseX As Integer
    Dim mouseY As Integer
    Dim DragX As Integer
    Dim DragY As Integer
    Dim m_Drag As Boolean
    Dim CtrL_Down As Boolean
    Dim Ctrl_Insert As Boolean
    Dim selectedPanelIndex As Integer
    Dim HeightNoStatusbar As Integer
    Dim HeightStatusbar As Integer

    Dim bool_TAG1_IsColor As Boolean
    Dim strTag2 As String

    ''' <summary>
    ''' Load does not size these four arrays, so they stay Nothing until something ReDims them.
    ''' </summary>
    Dim FoundInside() As Boolean
    Dim FoundOutside() As Boolean
    Dim TileInside() As Integer
    Dim TileOutside() As Integer
    Dim PortedInside As Boolean
    Dim PortedOutside As Boolean

    '''Extrusion CopyItem'''
    Dim Door_Out_K As Bitmap
    Dim Door_In_K As Bitmap
    Dim Door_Out_L As Bitmap
    Dim Door_In_L As Bitmap
    '''Extrusion'''
    Dim base34_a As Bitmap
    Dim base42_a As Bitmap
    Dim base50_a As Bitmap
    Dim base58_a As Bitmap
    Dim base66_a As Bitmap
    Dim base82_a As Bitmap
    Dim Doora As Bitmap
    ''' <summary>
    ''' Sized in Load to seven entries, 0 to 6, one for each Ex_BaseFrame box.
    ''' </summary>
    Dim imgBaseFrame() As Bitmap
    Dim Ex_BaseFrame() As PictureBox
    ''' <summary>
    ''' Sized in Load to three entries, 0 to 2, and each entry is shown at once in the Ex_AddFrame
    ''' box of the same index.
    ''' </summary>
    Dim imgStackon() As Bitmap
    Dim Ex_AddFrame() As PictureBox

    ''' <summary>
    ''' Control arrays filled once in Load; an element's position in its initializer is its index.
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

    Dim myControlCounter As Short

    Dim wait As Boolean
    Dim stackOn_Ok As Boolean
    Dim insidePanelLeft As Integer
    Dim outsidePanelLeft As Integer
    Dim intcurrentTile As Int16
    Dim boolAlwaysOnTop As Boolean

    ''' <summary>
    ''' Three panels each, one per frame index 0 to 2, the same range as cPanel and pnlPartnumber.
    ''' </summary>
    Dim OutsidePanel() As Panel
    Dim InsidePanel() As Panel
    Dim boolViewStatusBar As Boolean
    Dim boolViewPartNumber As Boolean
    Dim boolViewImgOnTile As Boolean

    ''' <summary>
    ''' Sized in Load to three strings, 0 to 2, which start as Nothing.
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
    Dim lstTypeHeight As Integer
    ''' <summary>
    ''' Created in Load; its not being Nothing is also the mark that Load has already run.
    ''' </summary>
    Dim cmm As PBComm.cComm
    Dim cCursors As PBComm.cCursor
    ''' <summary>
    ''' Public, unlike the other helpers, and made in Load together with them.
    ''' </summary>
    Public cCopy As PBComm.cCaptureScreen

    Dim newProperty As Boolean
    Dim cPrint As PBPrint.cPanelTypePreview
    Private FileOpened As String

    ''' <summary>
    ''' Makes the frames and the 32 tiles, fills the control arrays, sets the tile level lines from
    ''' the layout, lists the project's panel types and applies the view settings.
    ''' </summary>
    Private Sub frmPanelBuilder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim Bottom As Integer
        Dim TypeFile As String

        ' Hidden for the print preview, the form ends its ShowDialog and loads again when it comes
        ' back: the design and the type list stay as they are.
        If cmm IsNot Nothing Then Exit Sub
        ' Both flags are reset, so the project window sees the designer open and no preview marked
        ' as closed.
        mDeclare.PanelBuilderClosed = False
        cPBAM.PrintPreviewClosed = False
        ' cmm is the object tested on the first line, so from here on a second Load returns at
        ' once.
        cmm = New PBComm.cComm
        cCursors = New PBComm.cCursor
        cCopy = New PBComm.cCaptureScreen
        cPrint = New PBPrint.cPanelTypePreview

        OutsidePanel = New Panel() {OutsidePanel_0, OutsidePanel_1, OutsidePanel_2}
        InsidePanel = New Panel() {InsidePanel_0, InsidePanel_1, InsidePanel_2}
        pnlPartnumber = New Panel() {pnlPartnumber0, pnlPartnumber1, pnlPartnumber2}
        lblFramePN = New Label() {lblFrame0PN, lblFrame1PN, lblFrame2PN}
        lblFrameOPT = New PictureBox() {lblFrame0OPT, lblFrame1OPT, lblFrame2OPT}
        ' TabG and Tab_Page pair up by index: TabG(k) and Tab_Page(k) both take the suffix k, 0 to
        ' 12.
        TabG = New RadioButton() {TabG_0, TabG_1, TabG_2, TabG_3, TabG_4, TabG_5, TabG_6, TabG_7, TabG_8, TabG_9, TabG_10, TabG_11, TabG_12}
        Tab_Page = New TabControl() {Tab_Page_0, Tab_Page_1, Tab_Page_2, Tab_Page_3, Tab_Page_4, Tab_Page_5, Tab_Page_6, Tab_Page_7,
                                     Tab_Page_8, Tab_Page_9, Tab_Page_10, Tab_Page_11, Tab_Page_12}
        Ex_BaseFrame = New PictureBox() {Ex_BaseFrame_0, Ex_BaseFrame_1, Ex_BaseFrame_2, Ex_BaseFrame_3, Ex_BaseFrame_4, Ex_BaseFrame_5, Ex_BaseFrame_6}
        Ex_AddFrame = New PictureBox() {Ex_AddFrame_0, Ex_AddFrame_1, Ex_AddFrame_2}
        panelOptions = New PictureBox() {PanelOptions_0, PanelOptions_1}
        Tackable = New Label() {Tackable1, Tackable2, Tackable3, Tackable4, Tackable5, Tackable6, Tackable7, Tackable8}
        Whiteboard = New Label() {WhiteBoard_2, WhiteBoard_3}
        ' Despite its name, the array holds four labels: 0 Quad_Fabric_1, 1 Dual_Fabric_1, 2
        ' Quad_Steel_1, 3 Dual_Steel_1.
        Dual_Fabric = New Label() {Quad_Fabric_1, Dual_Fabric_1, Quad_Steel_1, Dual_Steel_1}
        ' Twelve labels in blocks: 0 to 3 glass frames, 4 to 7 bottom glass, 8 and 9 open frames,
        ' 10 and 11 bottom open.
        GlassOpen = New Label() {Glass_Frame0, Glass_Frame1, Glass_Frame2, Glass_Frame3, Bottom_Glass0, Bottom_Glass1, Bottom_Glass2, Bottom_Glass3,
                                 Open_Frame0, Open_Frame1, Bottom_Open0, Bottom_Open1}
        Perforated = New Label() {Perforated_0, Perforated_1}
        Laminate = New Label() {Laminate_0, Laminate_1, Laminate_2}
        Steel = New Label() {Steel_0, Steel_1, Steel_2}
        Embossed = New Label() {Embossed_0, Embossed_1}
        ReDim Text_Note(2)

        ' Each frame picture, the chosen (_a) ones too, is the blank Surface picture.
        base34_a = My.Resources.Surface
        base42_a = My.Resources.Surface
        base50_a = My.Resources.Surface
        base58_a = My.Resources.Surface
        base66_a = My.Resources.Surface
        base82_a = My.Resources.Surface
        Doora = My.Resources.Surface
        Door_Out_K = My.Resources.Surface
        Door_In_K = My.Resources.Surface
        Door_Out_L = My.Resources.Surface
        Door_In_L = My.Resources.Surface
        ' The seven base frame images are only loaded here; unlike the stack-on images below, Load
        ' does not put them into the Ex_BaseFrame boxes.
        ReDim imgBaseFrame(6)
        For i = 0 To 6
            imgBaseFrame(i) = My.Resources.Surface
        Next
        ReDim imgStackon(2)
        For i = 0 To 2
            imgStackon(i) = My.Resources.Surface
            Ex_AddFrame(i).Image = imgStackon(i)
        Next

        ' One cPRIDALINPanel for each of the three frames, indices 0 to 2, to match the frame
        ' control arrays.
        ReDim cPanel(2)
        For i = 0 To 2
            cPanel(i) = New cPRIDALINPanel
        Next
        ' The tiles lie in pnlDesign, over pnltype that holds the frames.
        ReDim cTile(31)
        ' ReDim(31) gives 32 tiles, indices 0 to 31, all made at start and reused rather than
        ' created on demand.
        For i = 0 To 31
            cTile(i) = New PRIDALINPad
            pnlDesign.Controls.Add(cTile(i))
            ClearTile(i)
            ' All tiles share one popup menu; ContextMenuStrip.SourceControl tells which tile it
            ' was opened on.
            cTile(i).ContextMenuStrip = mnuPopupTile
            ' AddHandler is needed because these tiles are made at run time: a Handles clause on
            ' _AISPAD would bind only the one instance held in that field. Every tile goes to the
            ' same three handlers, and sender tells which tile raised the event.
            AddHandler cTile(i).MouseDown, AddressOf _AISPAD_MouseDown
            AddHandler cTile(i).MouseMove, AddressOf _AISPAD_MouseMove
            AddHandler cTile(i).MouseUp, AddressOf _AISPAD_MouseUp
        Next
        ' Stored before the level lines are worked out, because panelTop is part of Bottom below.
        panelLeft = pnltype.Left
        panelTop = pnltype.Top
        ' Level k's line is k rows of 8 inches above the base's bottom, which stands on the legs.
        Bottom = OutsidePanel_Lag.Top + panelTop
        ' Screen Y grows downward, so each higher level has a smaller value and Tile_Level16 is
        ' the topmost line. With Bottom 420 and a TH_8 of, say, 40, Level1 is 380 and Level3 is
        ' 300.
        Tile_Level1 = Bottom - PRIDALINPad.TileHeights.TH_8
        Tile_Level2 = Bottom - 2 * PRIDALINPad.TileHeights.TH_8
        Tile_Level3 = Bottom - 3 * PRIDALINPad.TileHeights.TH_8
        Tile_Level4 = Bottom - 4 * PRIDALINPad.TileHeights.TH_8
        Tile_Level5 = Bottom - 5 * PRIDALINPad.TileHeights.TH_8
        Tile_Level6 = Bottom - 6 * PRIDALINPad.TileHeights.TH_8
        Tile_Level7 = Bottom - 7 * PRIDALINPad.TileHeights.TH_8
        Tile_Level8 = Bottom - 8 * PRIDALINPad.TileHeights.TH_8
        Tile_Level9 = Bottom - 9 * PRIDALINPad.TileHeights.TH_8
        Tile_Level10 = Bottom - 10 * PRIDALINPad.TileHeights.TH_8
        Tile_Level11 = Bottom - 11 * PRIDALINPad.TileHeights.TH_8
        Tile_Level12 = Bottom - 12 * PRIDALINPad.TileHeights.TH_8
        Tile_Level13 = Bottom - 13 * PRIDALINPad.TileHeights.TH_8
        Tile_Level14 = Bottom - 14 * PRIDALINPad.TileHeights.TH_8
        Tile_Level15 = Bottom - 15 * PRIDALINPad.TileHeights.TH_8
        Tile_Level16 = Bottom - 16 * PRIDALINPad.TileHeights.TH_8
        ClearFrame()

        ' Dir with a pattern returns the first match and Dir() with no argument continues the same
        ' search, returning "" when no file is left. Any other Dir call inside the loop would
        ' restart the search. An empty project folder leaves both lists empty.
        TypeFile = Dir(strTheProjectPath & "\*.pty")
        Do While TypeFile <> ""
            ' Both lists get the files in the same order, so index i in lstTypesList and in
            ' cboTypes is the same file.
            lstTypesList.Items.Add(TypeFile)
            ' Drops the last four characters, the ".pty" extension, so for example "Office.pty"
            ' appears as "Office" in the combo box.
            cboTypes.Items.Add(Microsoft.VisualBasic.Left(TypeFile, Len(TypeFile) - 4))
            TypeFile = Dir()
        Loop

        picStatusBarColor.BackColor = My.Settings.FabricColor
        ' All three view flags must be set before ApplyViewSettings, which is called next, reads
        ' them.
        boolViewPartNumber = True
        boolViewImgOnTile = True
        boolViewStatusBar = True
        ApplyViewSettings()
        ' The first radio button starts checked, so one tab group is always selected when the form
        ' opens.
        TabG_0.Checked = True
        ' The panel types buttons that don't fit the page sit in the overflow drop-down, whose clicks
        ' Mono raises there, not on the toolbar.
        AddHandler tlbPanelType.OverflowButton.DropDown.ItemClicked, AddressOf tlbPanelType_ItemClicked
    End Sub

    ''' <summary>
    ''' The project window polls PanelBuilderClosed to come back once the designer is gone.
    ''' </summary>
    Private Sub frmPanelBuilder_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        mDeclare.PanelBuilderClosed = True
    End Sub

    ''' <summary>
    ''' While the designer is hidden for the print preview, it tells its callers whether the preview
    ''' has closed ([Print] PrintClosed, written by the preview) and then comes back.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' The tick does nothing while the form is shown or when no preview was started. Or
        ' evaluates both sides, which is harmless here because both are plain Boolean fields.
        If Me.Visible Or Not PrintPreview Then Exit Sub
        ' A missing key reads as the default "", so anything other than exactly "True" counts as
        ' still open and polling goes on.
        cPBAM.PrintPreviewClosed = cmm.INI_Read("Print", "PrintClosed", strPathINI, "") = "True"
        ' Once the form is visible again, the Visible test above makes later ticks return at once,
        ' and PrintPreviewClosed stays True.
        If cPBAM.PrintPreviewClosed Then Me.Visible = True
    End Sub
End Class
