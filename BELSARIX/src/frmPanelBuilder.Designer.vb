Partial Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPath = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatusbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSIFOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPanelOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRemoveTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSifSideLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSIFColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSifTag2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuToolBar = New System.Windows.Forms.ToolStrip()
        Me.btNew = New System.Windows.Forms.ToolStripButton()
        Me.btOpen = New System.Windows.Forms.ToolStripButton()
        Me.btSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPrint = New System.Windows.Forms.ToolStripButton()
        Me.btPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPN = New System.Windows.Forms.ToolStripButton()
        Me.btCatalogView = New System.Windows.Forms.ToolStripButton()
        Me.btGraphic = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btOnTop = New System.Windows.Forms.ToolStripButton()
        Me.btStatus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExit = New System.Windows.Forms.ToolStripButton()
        Me.btHelp = New System.Windows.Forms.ToolStripButton()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel0 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picStatusBarColor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuPopupPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCatalogView_Panel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCRemoveTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCClearAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCMatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPopupTile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuInsertTile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteTile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTileProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTileColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCatalogView_Tile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTileToDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultToTile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlGroup = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabG_0 = New System.Windows.Forms.RadioButton()
        Me.TabG_1 = New System.Windows.Forms.RadioButton()
        Me.TabG_2 = New System.Windows.Forms.RadioButton()
        Me.TabG_3 = New System.Windows.Forms.RadioButton()
        Me.TabG_4 = New System.Windows.Forms.RadioButton()
        Me.TabG_5 = New System.Windows.Forms.RadioButton()
        Me.TabG_6 = New System.Windows.Forms.RadioButton()
        Me.TabG_7 = New System.Windows.Forms.RadioButton()
        Me.TabG_8 = New System.Windows.Forms.RadioButton()
        Me.TabG_9 = New System.Windows.Forms.RadioButton()
        Me.TabG_10 = New System.Windows.Forms.RadioButton()
        Me.TabG_11 = New System.Windows.Forms.RadioButton()
        Me.TabG_12 = New System.Windows.Forms.RadioButton()
        Me.Tab_Page_0 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_1 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_2 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_3 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_4 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_5 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_6 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_7 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_8 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_9 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_10 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_11 = New System.Windows.Forms.TabControl()
        Me.Tab_Page_12 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Tackable1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tackable2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tackable3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Tackable4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Tackable5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Tackable6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Tackable7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Tackable8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Quad_Fabric_1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Dual_Fabric_1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Quad_Steel_1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Dual_Steel_1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Laminate_0 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Laminate_1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Laminate_2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Ex_Veneer_0 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Ex_Veneer_1 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Ex_Veneer_2 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Steel_0 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Steel_1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Steel_2 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Perforated_0 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Perforated_1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Embossed_0 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Embossed_1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Utility_1 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.WhiteBoard_2 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.WhiteBoard_3 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Off_Modular_MID_1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_2 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_3 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_5 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_6 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_7 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Off_Modular_MID_8 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Off_Modular_Top1 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top2 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top3 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top4 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top5 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top6 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top7 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Off_Modular_Top8 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.Glass_Frame0 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Glass_Frame1 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Glass_Frame2 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Glass_Frame3 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Bottom_Glass0 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Bottom_Glass1 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Bottom_Glass2 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Bottom_Glass3 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Open_Frame0 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Open_Frame1 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Bottom_Open0 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Bottom_Open1 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Ex_BaseFrame_0 = New System.Windows.Forms.PictureBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Ex_BaseFrame_1 = New System.Windows.Forms.PictureBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Ex_BaseFrame_2 = New System.Windows.Forms.PictureBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Ex_BaseFrame_3 = New System.Windows.Forms.PictureBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Ex_BaseFrame_4 = New System.Windows.Forms.PictureBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Ex_BaseFrame_5 = New System.Windows.Forms.PictureBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.PanelOptions_0 = New System.Windows.Forms.PictureBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Ex_AddFrame_0 = New System.Windows.Forms.PictureBox()
        Me.lblStackNumber_0 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Ex_AddFrame_1 = New System.Windows.Forms.PictureBox()
        Me.lblStackNumber_1 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Ex_AddFrame_2 = New System.Windows.Forms.PictureBox()
        Me.lblStackNumber_2 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Ex_BaseFrame_6 = New System.Windows.Forms.PictureBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.PanelOptions_1 = New System.Windows.Forms.PictureBox()
        Me.pnlDesign = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBaseHeight = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStackHeight = New System.Windows.Forms.Label()
        Me.lblStackOn = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotalHeight = New System.Windows.Forms.Label()
        Me.pnlSideLabel = New System.Windows.Forms.Panel()
        Me.lblOutside = New System.Windows.Forms.Label()
        Me.lblInside = New System.Windows.Forms.Label()
        Me.pnltype = New System.Windows.Forms.Panel()
        Me.lblTopcap = New System.Windows.Forms.Label()
        Me.OutsidePanel_0 = New System.Windows.Forms.Panel()
        Me.OutsidePanel_1 = New System.Windows.Forms.Panel()
        Me.OutsidePanel_2 = New System.Windows.Forms.Panel()
        Me.OutsidePanel_Lag = New System.Windows.Forms.PictureBox()
        Me.InsidePanel_0 = New System.Windows.Forms.Panel()
        Me.InsidePanel_1 = New System.Windows.Forms.Panel()
        Me.InsidePanel_2 = New System.Windows.Forms.Panel()
        Me.InsidePanel_Lag = New System.Windows.Forms.PictureBox()
        Me.MarkOutside_0 = New System.Windows.Forms.Label()
        Me.MarkOutside_1 = New System.Windows.Forms.Label()
        Me.MarkOutside_2 = New System.Windows.Forms.Label()
        Me.MarkOutside_3 = New System.Windows.Forms.Label()
        Me.MarkOutside_4 = New System.Windows.Forms.Label()
        Me.MarkOutside_5 = New System.Windows.Forms.Label()
        Me.MarkOutside_6 = New System.Windows.Forms.Label()
        Me.MarkOutside_7 = New System.Windows.Forms.Label()
        Me.MarkOutside_8 = New System.Windows.Forms.Label()
        Me.MarkInside_0 = New System.Windows.Forms.Label()
        Me.MarkInside_1 = New System.Windows.Forms.Label()
        Me.MarkInside_2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.picDoorO = New System.Windows.Forms.PictureBox()
        Me.picDoorI = New System.Windows.Forms.PictureBox()
        Me.OutsideStackOn_1 = New System.Windows.Forms.Label()
        Me.OutsideStackOn_2 = New System.Windows.Forms.Label()
        Me.OutsideStackOn_4 = New System.Windows.Forms.Label()
        Me.OutsideStackOn_5 = New System.Windows.Forms.Label()
        Me.InsideStackOn_1 = New System.Windows.Forms.Label()
        Me.InsideStackOn_4 = New System.Windows.Forms.Label()
        Me.InsideStackOn_5 = New System.Windows.Forms.Label()
        Me.pnlPartnumber0 = New System.Windows.Forms.Panel()
        Me.lblFrame0PN = New System.Windows.Forms.Label()
        Me.lblFrame0OPT = New System.Windows.Forms.PictureBox()
        Me.pnlPartnumber1 = New System.Windows.Forms.Panel()
        Me.lblFrame1PN = New System.Windows.Forms.Label()
        Me.lblFrame1OPT = New System.Windows.Forms.PictureBox()
        Me.pnlPartnumber2 = New System.Windows.Forms.Panel()
        Me.lblFrame2PN = New System.Windows.Forms.Label()
        Me.lblFrame2OPT = New System.Windows.Forms.PictureBox()
        Me.lblDoorSwingIndicator = New System.Windows.Forms.Label()
        Me.C1DockingTab = New C1.Win.C1Command.C1DockingTab()
        Me.c1dtpPanelTypes = New C1.Win.C1Command.C1DockingTabPage()
        Me.tlbPanelType = New System.Windows.Forms.ToolStrip()
        Me.btnSavePanelType = New System.Windows.Forms.ToolStripButton()
        Me.btnOpenPanelType = New System.Windows.Forms.ToolStripButton()
        Me.btnPreviewPanelType = New System.Windows.Forms.ToolStripButton()
        Me.mnuDeleteType = New System.Windows.Forms.ToolStripButton()
        Me.mnuRefreshType = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtPanelTypeDescription = New System.Windows.Forms.TextBox()
        Me.lstTypesList = New System.Windows.Forms.ListBox()
        Me.c1dtpProperties = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblProperties = New System.Windows.Forms.Label()
        Me.ToptrimPropertyGrid = New System.Windows.Forms.PropertyGrid()
        Me.ElementPropertyGrid = New System.Windows.Forms.PropertyGrid()
        Me.PanelPropertyGrid = New System.Windows.Forms.PropertyGrid()
        Me.mnuMain.SuspendLayout()
        Me.MnuToolBar.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.mnuPopupPanel.SuspendLayout()
        Me.mnuPopupTile.SuspendLayout()
        Me.pnlGroup.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tab_Page_0.SuspendLayout()
        Me.Tab_Page_1.SuspendLayout()
        Me.Tab_Page_2.SuspendLayout()
        Me.Tab_Page_3.SuspendLayout()
        Me.Tab_Page_4.SuspendLayout()
        Me.Tab_Page_5.SuspendLayout()
        Me.Tab_Page_6.SuspendLayout()
        Me.Tab_Page_7.SuspendLayout()
        Me.Tab_Page_8.SuspendLayout()
        Me.Tab_Page_9.SuspendLayout()
        Me.Tab_Page_10.SuspendLayout()
        Me.Tab_Page_11.SuspendLayout()
        Me.Tab_Page_12.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.pnlDesign.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlSideLabel.SuspendLayout()
        Me.pnltype.SuspendLayout()
        Me.OutsidePanel_0.SuspendLayout()
        Me.OutsidePanel_1.SuspendLayout()
        Me.OutsidePanel_2.SuspendLayout()
        Me.InsidePanel_0.SuspendLayout()
        Me.InsidePanel_1.SuspendLayout()
        Me.InsidePanel_2.SuspendLayout()
        Me.pnlPartnumber0.SuspendLayout()
        Me.pnlPartnumber1.SuspendLayout()
        Me.pnlPartnumber2.SuspendLayout()
        Me.C1DockingTab.SuspendLayout()
        Me.c1dtpPanelTypes.SuspendLayout()
        Me.tlbPanelType.SuspendLayout()
        Me.c1dtpProperties.SuspendLayout()
        CType(Me.Ex_BaseFrame_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelOptions_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_AddFrame_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_AddFrame_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_AddFrame_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ex_BaseFrame_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelOptions_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutsidePanel_Lag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsidePanel_Lag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDoorO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDoorI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrame0OPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrame1OPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrame2OPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1235, 24)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.ToolStripSeparator1, Me.mnuPrintPreview, Me.mnuPrint, Me.ToolStripSeparator2, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Text = "&New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "&Open"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Text = "Print Pre&view"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Text = "&Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "&Close"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPN, Me.mnuGraphic, Me.ToolStripSeparator3, Me.mnuOnTop, Me.mnuPath, Me.mnuStatusbar})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "&View"
        '
        'mnuPN
        '
        Me.mnuPN.Name = "mnuPN"
        Me.mnuPN.Text = "&Part Numbers"
        '
        'mnuGraphic
        '
        Me.mnuGraphic.Name = "mnuGraphic"
        Me.mnuGraphic.Text = "&Graphics on Tiles"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'mnuOnTop
        '
        Me.mnuOnTop.Name = "mnuOnTop"
        Me.mnuOnTop.Text = "Always on &Top"
        '
        'mnuPath
        '
        Me.mnuPath.Name = "mnuPath"
        Me.mnuPath.Text = "P&ath"
        '
        'mnuStatusbar
        '
        Me.mnuStatusbar.Name = "mnuStatusbar"
        Me.mnuStatusbar.Text = "&Status Bar"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSIFOptions, Me.mnuPanelOptions, Me.ToolStripSeparator4, Me.mnuRemoveTop, Me.mnuRemoveAll, Me.mnuClearAll, Me.ToolStripSeparator5, Me.mnuMatch, Me.mnuProperties})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "&Options"
        '
        'mnuSIFOptions
        '
        Me.mnuSIFOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSifSideLevel, Me.mnuSIFColor, Me.ToolStripSeparator6, Me.mnuSifTag2})
        Me.mnuSIFOptions.Name = "mnuSIFOptions"
        Me.mnuSIFOptions.Text = "&SIF Options"
        '
        'mnuPanelOptions
        '
        Me.mnuPanelOptions.Name = "mnuPanelOptions"
        Me.mnuPanelOptions.Text = "&Panel Options"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'mnuRemoveTop
        '
        Me.mnuRemoveTop.Name = "mnuRemoveTop"
        Me.mnuRemoveTop.Text = "Remove &Top"
        '
        'mnuRemoveAll
        '
        Me.mnuRemoveAll.Name = "mnuRemoveAll"
        Me.mnuRemoveAll.Text = "Remove &All"
        '
        'mnuClearAll
        '
        Me.mnuClearAll.Name = "mnuClearAll"
        Me.mnuClearAll.Text = "&Clear All"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'mnuMatch
        '
        Me.mnuMatch.Name = "mnuMatch"
        Me.mnuMatch.Text = "&Match"
        '
        'mnuProperties
        '
        Me.mnuProperties.Name = "mnuProperties"
        Me.mnuProperties.Text = "P&roperties"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Text = "&About"
        '
        'mnuSifSideLevel
        '
        Me.mnuSifSideLevel.Name = "mnuSifSideLevel"
        Me.mnuSifSideLevel.Checked = True
        Me.mnuSifSideLevel.Text = "Side/&Level as Tag 1"
        '
        'mnuSIFColor
        '
        Me.mnuSIFColor.Name = "mnuSIFColor"
        Me.mnuSIFColor.Text = "&Color as Tag 1"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'mnuSifTag2
        '
        Me.mnuSifTag2.Name = "mnuSifTag2"
        Me.mnuSifTag2.Text = "Tag &2..."
        '
        'MnuToolBar
        '
        Me.MnuToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNew, Me.btOpen, Me.btSave, Me.ToolStripSeparator13, Me.btPrint, Me.btPrintPreview, Me.ToolStripSeparator14, Me.btPN, Me.btCatalogView, Me.btGraphic, Me.ToolStripSeparator15, Me.btOnTop, Me.btStatus, Me.ToolStripSeparator16, Me.btExit, Me.btHelp})
        Me.MnuToolBar.Location = New System.Drawing.Point(0, 24)
        Me.MnuToolBar.Name = "MnuToolBar"
        Me.MnuToolBar.Size = New System.Drawing.Size(1235, 25)
        '
        'btNew
        '
        Me.btNew.Name = "btNew"
        Me.btNew.Text = "New"
        '
        'btOpen
        '
        Me.btOpen.Name = "btOpen"
        Me.btOpen.Text = "Open"
        '
        'btSave
        '
        Me.btSave.Name = "btSave"
        Me.btSave.Text = "Save"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'btPrint
        '
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Text = "Print"
        '
        'btPrintPreview
        '
        Me.btPrintPreview.Name = "btPrintPreview"
        Me.btPrintPreview.Text = "Print Preview"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'btPN
        '
        Me.btPN.Name = "btPN"
        Me.btPN.Text = "Part Numbers"
        '
        'btCatalogView
        '
        Me.btCatalogView.Name = "btCatalogView"
        Me.btCatalogView.Text = "Catalog View"
        '
        'btGraphic
        '
        Me.btGraphic.Name = "btGraphic"
        Me.btGraphic.Text = "Graphics"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'btOnTop
        '
        Me.btOnTop.Name = "btOnTop"
        Me.btOnTop.Text = "On Top"
        '
        'btStatus
        '
        Me.btStatus.Name = "btStatus"
        Me.btStatus.Text = "Status Bar"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'btExit
        '
        Me.btExit.Name = "btExit"
        Me.btExit.Text = "Exit"
        '
        'btHelp
        '
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Text = "Help"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel0, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel2, Me.picStatusBarColor})
        Me.StatusBar.Location = New System.Drawing.Point(0, 668)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1235, 22)
        '
        'ToolStripStatusLabel0
        '
        Me.ToolStripStatusLabel0.Name = "ToolStripStatusLabel0"
        Me.ToolStripStatusLabel0.AutoSize = False
        Me.ToolStripStatusLabel0.Width = 900
        Me.ToolStripStatusLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel0.Text = ""
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.AutoSize = False
        Me.ToolStripStatusLabel7.Width = 70
        Me.ToolStripStatusLabel7.Text = ""
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.AutoSize = False
        Me.ToolStripStatusLabel8.Width = 40
        Me.ToolStripStatusLabel8.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = "Fabric Color"
        '
        'picStatusBarColor
        '
        Me.picStatusBarColor.Name = "picStatusBarColor"
        Me.picStatusBarColor.AutoSize = False
        Me.picStatusBarColor.Width = 30
        Me.picStatusBarColor.Text = ""
        '
        'mnuPopupPanel
        '
        Me.mnuPopupPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCPanel, Me.mnuCatalogView_Panel, Me.ToolStripSeparator10, Me.mnuCRemoveTop, Me.mnuCRemoveAll, Me.mnuCClearAll, Me.ToolStripSeparator8, Me.mnuCMatch, Me.ToolStripSeparator9, Me.mnuCProperties})
        Me.mnuPopupPanel.Name = "mnuPopupPanel"
        Me.mnuPopupPanel.Size = New System.Drawing.Size(180, 176)
        '
        'mnuCPanel
        '
        Me.mnuCPanel.Name = "mnuCPanel"
        Me.mnuCPanel.Text = "Panel Options"
        '
        'mnuCatalogView_Panel
        '
        Me.mnuCatalogView_Panel.Name = "mnuCatalogView_Panel"
        Me.mnuCatalogView_Panel.Text = "Catalog View"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'mnuCRemoveTop
        '
        Me.mnuCRemoveTop.Name = "mnuCRemoveTop"
        Me.mnuCRemoveTop.Text = "Remove Top"
        '
        'mnuCRemoveAll
        '
        Me.mnuCRemoveAll.Name = "mnuCRemoveAll"
        Me.mnuCRemoveAll.Text = "Remove All"
        '
        'mnuCClearAll
        '
        Me.mnuCClearAll.Name = "mnuCClearAll"
        Me.mnuCClearAll.Text = "Clear All"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'mnuCMatch
        '
        Me.mnuCMatch.Name = "mnuCMatch"
        Me.mnuCMatch.Text = "Match"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'mnuCProperties
        '
        Me.mnuCProperties.Name = "mnuCProperties"
        Me.mnuCProperties.Text = "Properties"
        '
        'mnuPopupTile
        '
        Me.mnuPopupTile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertTile, Me.mnuDeleteTile, Me.ToolStripSeparator11, Me.mnuTileProperties, Me.mnuTileColor, Me.mnuCatalogView_Tile})
        Me.mnuPopupTile.Name = "mnuPopupTile"
        Me.mnuPopupTile.Size = New System.Drawing.Size(180, 120)
        '
        'mnuInsertTile
        '
        Me.mnuInsertTile.Name = "mnuInsertTile"
        Me.mnuInsertTile.Text = "Insert Tile"
        '
        'mnuDeleteTile
        '
        Me.mnuDeleteTile.Name = "mnuDeleteTile"
        Me.mnuDeleteTile.Text = "Delete Tile"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'mnuTileProperties
        '
        Me.mnuTileProperties.Name = "mnuTileProperties"
        Me.mnuTileProperties.Text = "Tile Properties"
        '
        'mnuTileColor
        '
        Me.mnuTileColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTileToDefault, Me.mnuDefaultToTile, Me.ToolStripSeparator12, Me.mnuEditColor})
        Me.mnuTileColor.Name = "mnuTileColor"
        Me.mnuTileColor.Text = "Tile Color"
        '
        'mnuCatalogView_Tile
        '
        Me.mnuCatalogView_Tile.Name = "mnuCatalogView_Tile"
        Me.mnuCatalogView_Tile.Text = "Catalog View"
        '
        'mnuTileToDefault
        '
        Me.mnuTileToDefault.Name = "mnuTileToDefault"
        Me.mnuTileToDefault.Text = "Tile To Default"
        '
        'mnuDefaultToTile
        '
        Me.mnuDefaultToTile.Name = "mnuDefaultToTile"
        Me.mnuDefaultToTile.Text = "Default To Tile"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'mnuEditColor
        '
        Me.mnuEditColor.Name = "mnuEditColor"
        Me.mnuEditColor.Text = "Edit Color..."
        '
        'pnlGroup
        '
        Me.pnlGroup.Controls.Add(Me.FlowLayoutPanel1)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_0)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_1)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_2)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_3)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_4)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_5)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_6)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_7)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_8)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_9)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_10)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_11)
        Me.pnlGroup.Controls.Add(Me.Tab_Page_12)
        Me.pnlGroup.Location = New System.Drawing.Point(5, 55)
        Me.pnlGroup.Name = "pnlGroup"
        Me.pnlGroup.Size = New System.Drawing.Size(360, 385)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_0)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_3)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_4)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_5)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_6)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_7)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_8)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_9)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_10)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_11)
        Me.FlowLayoutPanel1.Controls.Add(Me.TabG_12)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(360, 120)
        '
        'TabG_0
        '
        Me.TabG_0.Name = "TabG_0"
        Me.TabG_0.Size = New System.Drawing.Size(84, 24)
        Me.TabG_0.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_0.Text = "Tackable"
        Me.TabG_0.Tag = 0
        '
        'TabG_1
        '
        Me.TabG_1.Name = "TabG_1"
        Me.TabG_1.Size = New System.Drawing.Size(84, 24)
        Me.TabG_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_1.Text = "Ported"
        Me.TabG_1.Tag = 1
        '
        'TabG_2
        '
        Me.TabG_2.Name = "TabG_2"
        Me.TabG_2.Size = New System.Drawing.Size(84, 24)
        Me.TabG_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_2.Text = "Laminate"
        Me.TabG_2.Tag = 2
        '
        'TabG_3
        '
        Me.TabG_3.Name = "TabG_3"
        Me.TabG_3.Size = New System.Drawing.Size(84, 24)
        Me.TabG_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_3.Text = "Steel"
        Me.TabG_3.Tag = 3
        '
        'TabG_4
        '
        Me.TabG_4.Name = "TabG_4"
        Me.TabG_4.Size = New System.Drawing.Size(84, 24)
        Me.TabG_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_4.Text = "Perforated"
        Me.TabG_4.Tag = 4
        '
        'TabG_5
        '
        Me.TabG_5.Name = "TabG_5"
        Me.TabG_5.Size = New System.Drawing.Size(84, 24)
        Me.TabG_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_5.Text = "Embossed"
        Me.TabG_5.Tag = 5
        '
        'TabG_6
        '
        Me.TabG_6.Name = "TabG_6"
        Me.TabG_6.Size = New System.Drawing.Size(84, 24)
        Me.TabG_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_6.Text = "Utility"
        Me.TabG_6.Tag = 6
        '
        'TabG_7
        '
        Me.TabG_7.Name = "TabG_7"
        Me.TabG_7.Size = New System.Drawing.Size(84, 24)
        Me.TabG_7.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_7.Text = "Whiteboard"
        Me.TabG_7.Tag = 7
        '
        'TabG_8
        '
        Me.TabG_8.Name = "TabG_8"
        Me.TabG_8.Size = New System.Drawing.Size(84, 24)
        Me.TabG_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_8.Text = "Off-Modular"
        Me.TabG_8.Tag = 8
        '
        'TabG_9
        '
        Me.TabG_9.Name = "TabG_9"
        Me.TabG_9.Size = New System.Drawing.Size(84, 24)
        Me.TabG_9.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_9.Text = "Glass/Open"
        Me.TabG_9.Tag = 9
        '
        'TabG_10
        '
        Me.TabG_10.Name = "TabG_10"
        Me.TabG_10.Size = New System.Drawing.Size(84, 24)
        Me.TabG_10.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_10.Text = "Base"
        Me.TabG_10.Tag = 10
        '
        'TabG_11
        '
        Me.TabG_11.Name = "TabG_11"
        Me.TabG_11.Size = New System.Drawing.Size(84, 24)
        Me.TabG_11.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_11.Text = "Stacker"
        Me.TabG_11.Tag = 11
        '
        'TabG_12
        '
        Me.TabG_12.Name = "TabG_12"
        Me.TabG_12.Size = New System.Drawing.Size(84, 24)
        Me.TabG_12.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_12.Text = "Door"
        Me.TabG_12.Tag = 12
        '
        'Tab_Page_0
        '
        Me.Tab_Page_0.Controls.Add(Me.TabPage1)
        Me.Tab_Page_0.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_0.Name = "Tab_Page_0"
        Me.Tab_Page_0.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_1
        '
        Me.Tab_Page_1.Controls.Add(Me.TabPage4)
        Me.Tab_Page_1.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_1.Name = "Tab_Page_1"
        Me.Tab_Page_1.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_2
        '
        Me.Tab_Page_2.Controls.Add(Me.TabPage3)
        Me.Tab_Page_2.Controls.Add(Me.TabPage15)
        Me.Tab_Page_2.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_2.Name = "Tab_Page_2"
        Me.Tab_Page_2.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_3
        '
        Me.Tab_Page_3.Controls.Add(Me.TabPage5)
        Me.Tab_Page_3.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_3.Name = "Tab_Page_3"
        Me.Tab_Page_3.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_4
        '
        Me.Tab_Page_4.Controls.Add(Me.TabPage2)
        Me.Tab_Page_4.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_4.Name = "Tab_Page_4"
        Me.Tab_Page_4.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_5
        '
        Me.Tab_Page_5.Controls.Add(Me.TabPage13)
        Me.Tab_Page_5.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_5.Name = "Tab_Page_5"
        Me.Tab_Page_5.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_6
        '
        Me.Tab_Page_6.Controls.Add(Me.TabPage16)
        Me.Tab_Page_6.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_6.Name = "Tab_Page_6"
        Me.Tab_Page_6.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_7
        '
        Me.Tab_Page_7.Controls.Add(Me.TabPage8)
        Me.Tab_Page_7.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_7.Name = "Tab_Page_7"
        Me.Tab_Page_7.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_8
        '
        Me.Tab_Page_8.Controls.Add(Me.TabPage9)
        Me.Tab_Page_8.Controls.Add(Me.TabPage14)
        Me.Tab_Page_8.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_8.Name = "Tab_Page_8"
        Me.Tab_Page_8.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_9
        '
        Me.Tab_Page_9.Controls.Add(Me.TabPage0)
        Me.Tab_Page_9.Controls.Add(Me.TabPage6)
        Me.Tab_Page_9.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_9.Name = "Tab_Page_9"
        Me.Tab_Page_9.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_10
        '
        Me.Tab_Page_10.Controls.Add(Me.TabPage10)
        Me.Tab_Page_10.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_10.Name = "Tab_Page_10"
        Me.Tab_Page_10.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_11
        '
        Me.Tab_Page_11.Controls.Add(Me.TabPage11)
        Me.Tab_Page_11.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_11.Name = "Tab_Page_11"
        Me.Tab_Page_11.Size = New System.Drawing.Size(360, 260)
        '
        'Tab_Page_12
        '
        Me.Tab_Page_12.Controls.Add(Me.TabPage12)
        Me.Tab_Page_12.Location = New System.Drawing.Point(0, 122)
        Me.Tab_Page_12.Name = "Tab_Page_12"
        Me.Tab_Page_12.Size = New System.Drawing.Size(360, 260)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Tackable1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Tackable2)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Tackable3)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Tackable4)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Tackable5)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Tackable6)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Tackable7)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Tackable8)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(352, 234)
        Me.TabPage1.Text = "Tackable"
        '
        'Tackable1
        '
        Me.Tackable1.Location = New System.Drawing.Point(10, 175)
        Me.Tackable1.Name = "Tackable1"
        Me.Tackable1.Size = New System.Drawing.Size(34, 20)
        Me.Tackable1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable1.Text = "Tackable"
        Me.Tackable1.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.Text = "8"""
        '
        'Tackable2
        '
        Me.Tackable2.Location = New System.Drawing.Point(52, 155)
        Me.Tackable2.Name = "Tackable2"
        Me.Tackable2.Size = New System.Drawing.Size(34, 40)
        Me.Tackable2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable2.Text = "Tackable"
        Me.Tackable2.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(52, 198)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.Text = "16"""
        '
        'Tackable3
        '
        Me.Tackable3.Location = New System.Drawing.Point(94, 135)
        Me.Tackable3.Name = "Tackable3"
        Me.Tackable3.Size = New System.Drawing.Size(34, 60)
        Me.Tackable3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable3.Text = "Tackable"
        Me.Tackable3.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(94, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.Text = "24"""
        '
        'Tackable4
        '
        Me.Tackable4.Location = New System.Drawing.Point(136, 115)
        Me.Tackable4.Name = "Tackable4"
        Me.Tackable4.Size = New System.Drawing.Size(34, 80)
        Me.Tackable4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable4.Text = "Tackable"
        Me.Tackable4.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(136, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 15)
        Me.Label12.Text = "32"""
        '
        'Tackable5
        '
        Me.Tackable5.Location = New System.Drawing.Point(178, 95)
        Me.Tackable5.Name = "Tackable5"
        Me.Tackable5.Size = New System.Drawing.Size(34, 100)
        Me.Tackable5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable5.Text = "Tackable"
        Me.Tackable5.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(178, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.Text = "40"""
        '
        'Tackable6
        '
        Me.Tackable6.Location = New System.Drawing.Point(220, 75)
        Me.Tackable6.Name = "Tackable6"
        Me.Tackable6.Size = New System.Drawing.Size(34, 120)
        Me.Tackable6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable6.Text = "Tackable"
        Me.Tackable6.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(220, 198)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 15)
        Me.Label14.Text = "48"""
        '
        'Tackable7
        '
        Me.Tackable7.Location = New System.Drawing.Point(262, 55)
        Me.Tackable7.Name = "Tackable7"
        Me.Tackable7.Size = New System.Drawing.Size(34, 140)
        Me.Tackable7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable7.Text = "Tackable"
        Me.Tackable7.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(262, 198)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 15)
        Me.Label15.Text = "56"""
        '
        'Tackable8
        '
        Me.Tackable8.Location = New System.Drawing.Point(304, 35)
        Me.Tackable8.Name = "Tackable8"
        Me.Tackable8.Size = New System.Drawing.Size(34, 160)
        Me.Tackable8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tackable8.Text = "Tackable"
        Me.Tackable8.Tag = PRIDALINPad.TileTypes.Tackable
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(304, 198)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 15)
        Me.Label16.Text = "64"""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Quad_Fabric_1)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.Dual_Fabric_1)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Quad_Steel_1)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Dual_Steel_1)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(352, 234)
        Me.TabPage4.Text = "Ported"
        '
        'Quad_Fabric_1
        '
        Me.Quad_Fabric_1.Location = New System.Drawing.Point(10, 175)
        Me.Quad_Fabric_1.Name = "Quad_Fabric_1"
        Me.Quad_Fabric_1.Size = New System.Drawing.Size(70, 20)
        Me.Quad_Fabric_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Quad_Fabric_1.Text = "Quad Fabric"
        Me.Quad_Fabric_1.Tag = PRIDALINPad.TileTypes.Quad_Elect_Fab
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.Text = "8"""
        '
        'Dual_Fabric_1
        '
        Me.Dual_Fabric_1.Location = New System.Drawing.Point(90, 175)
        Me.Dual_Fabric_1.Name = "Dual_Fabric_1"
        Me.Dual_Fabric_1.Size = New System.Drawing.Size(70, 20)
        Me.Dual_Fabric_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dual_Fabric_1.Text = "Dual Fabric"
        Me.Dual_Fabric_1.Tag = PRIDALINPad.TileTypes.Dual_Elect_Fab
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(90, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.Text = "8"""
        '
        'Quad_Steel_1
        '
        Me.Quad_Steel_1.Location = New System.Drawing.Point(170, 175)
        Me.Quad_Steel_1.Name = "Quad_Steel_1"
        Me.Quad_Steel_1.Size = New System.Drawing.Size(70, 20)
        Me.Quad_Steel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Quad_Steel_1.Text = "Quad Steel"
        Me.Quad_Steel_1.Tag = PRIDALINPad.TileTypes.Quad_Elect_Paint
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(170, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.Text = "8"""
        '
        'Dual_Steel_1
        '
        Me.Dual_Steel_1.Location = New System.Drawing.Point(250, 175)
        Me.Dual_Steel_1.Name = "Dual_Steel_1"
        Me.Dual_Steel_1.Size = New System.Drawing.Size(70, 20)
        Me.Dual_Steel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dual_Steel_1.Text = "Dual Steel"
        Me.Dual_Steel_1.Tag = PRIDALINPad.TileTypes.Dual_Elect_Paint
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(250, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 15)
        Me.Label5.Text = "8"""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Laminate_0)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Laminate_1)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Laminate_2)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(352, 234)
        Me.TabPage3.Text = "Laminate"
        '
        'Laminate_0
        '
        Me.Laminate_0.Location = New System.Drawing.Point(10, 175)
        Me.Laminate_0.Name = "Laminate_0"
        Me.Laminate_0.Size = New System.Drawing.Size(34, 20)
        Me.Laminate_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Laminate_0.Text = "Laminate"
        Me.Laminate_0.Tag = PRIDALINPad.TileTypes.Laminate
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 198)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 15)
        Me.Label27.Text = "8"""
        '
        'Laminate_1
        '
        Me.Laminate_1.Location = New System.Drawing.Point(52, 155)
        Me.Laminate_1.Name = "Laminate_1"
        Me.Laminate_1.Size = New System.Drawing.Size(34, 40)
        Me.Laminate_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Laminate_1.Text = "Laminate"
        Me.Laminate_1.Tag = PRIDALINPad.TileTypes.Laminate
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(52, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 15)
        Me.Label17.Text = "16"""
        '
        'Laminate_2
        '
        Me.Laminate_2.Location = New System.Drawing.Point(94, 135)
        Me.Laminate_2.Name = "Laminate_2"
        Me.Laminate_2.Size = New System.Drawing.Size(34, 60)
        Me.Laminate_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Laminate_2.Text = "Laminate"
        Me.Laminate_2.Tag = PRIDALINPad.TileTypes.Laminate
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(94, 198)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 15)
        Me.Label18.Text = "24"""
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Ex_Veneer_0)
        Me.TabPage15.Controls.Add(Me.Label90)
        Me.TabPage15.Controls.Add(Me.Ex_Veneer_1)
        Me.TabPage15.Controls.Add(Me.Label86)
        Me.TabPage15.Controls.Add(Me.Ex_Veneer_2)
        Me.TabPage15.Controls.Add(Me.Label87)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(352, 234)
        Me.TabPage15.Text = "Veneer"
        '
        'Ex_Veneer_0
        '
        Me.Ex_Veneer_0.Location = New System.Drawing.Point(10, 175)
        Me.Ex_Veneer_0.Name = "Ex_Veneer_0"
        Me.Ex_Veneer_0.Size = New System.Drawing.Size(34, 20)
        Me.Ex_Veneer_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ex_Veneer_0.Text = "Veneer"
        Me.Ex_Veneer_0.Tag = PRIDALINPad.TileTypes.Veneer
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(10, 198)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(38, 15)
        Me.Label90.Text = "8"""
        '
        'Ex_Veneer_1
        '
        Me.Ex_Veneer_1.Location = New System.Drawing.Point(52, 155)
        Me.Ex_Veneer_1.Name = "Ex_Veneer_1"
        Me.Ex_Veneer_1.Size = New System.Drawing.Size(34, 40)
        Me.Ex_Veneer_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ex_Veneer_1.Text = "Veneer"
        Me.Ex_Veneer_1.Tag = PRIDALINPad.TileTypes.Veneer
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(52, 198)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(38, 15)
        Me.Label86.Text = "16"""
        '
        'Ex_Veneer_2
        '
        Me.Ex_Veneer_2.Location = New System.Drawing.Point(94, 135)
        Me.Ex_Veneer_2.Name = "Ex_Veneer_2"
        Me.Ex_Veneer_2.Size = New System.Drawing.Size(34, 60)
        Me.Ex_Veneer_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ex_Veneer_2.Text = "Veneer"
        Me.Ex_Veneer_2.Tag = PRIDALINPad.TileTypes.Veneer
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(94, 198)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(38, 15)
        Me.Label87.Text = "24"""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Steel_0)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Steel_1)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Steel_2)
        Me.TabPage5.Controls.Add(Me.Label89)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(352, 234)
        Me.TabPage5.Text = "Steel"
        '
        'Steel_0
        '
        Me.Steel_0.Location = New System.Drawing.Point(10, 175)
        Me.Steel_0.Name = "Steel_0"
        Me.Steel_0.Size = New System.Drawing.Size(34, 20)
        Me.Steel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Steel_0.Text = "Steel"
        Me.Steel_0.Tag = PRIDALINPad.TileTypes.Steel
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 198)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 15)
        Me.Label22.Text = "8"""
        '
        'Steel_1
        '
        Me.Steel_1.Location = New System.Drawing.Point(52, 155)
        Me.Steel_1.Name = "Steel_1"
        Me.Steel_1.Size = New System.Drawing.Size(34, 40)
        Me.Steel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Steel_1.Text = "Steel"
        Me.Steel_1.Tag = PRIDALINPad.TileTypes.Steel
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(52, 198)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.Text = "16"""
        '
        'Steel_2
        '
        Me.Steel_2.Location = New System.Drawing.Point(94, 135)
        Me.Steel_2.Name = "Steel_2"
        Me.Steel_2.Size = New System.Drawing.Size(34, 60)
        Me.Steel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Steel_2.Text = "Steel"
        Me.Steel_2.Tag = PRIDALINPad.TileTypes.Steel
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(94, 198)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(38, 15)
        Me.Label89.Text = "24"""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Perforated_0)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Perforated_1)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(352, 234)
        Me.TabPage2.Text = "Perforated"
        '
        'Perforated_0
        '
        Me.Perforated_0.Location = New System.Drawing.Point(10, 175)
        Me.Perforated_0.Name = "Perforated_0"
        Me.Perforated_0.Size = New System.Drawing.Size(34, 20)
        Me.Perforated_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Perforated_0.Text = "Perforated"
        Me.Perforated_0.Tag = PRIDALINPad.TileTypes.Perforated
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 198)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 15)
        Me.Label24.Text = "8"""
        '
        'Perforated_1
        '
        Me.Perforated_1.Location = New System.Drawing.Point(52, 155)
        Me.Perforated_1.Name = "Perforated_1"
        Me.Perforated_1.Size = New System.Drawing.Size(34, 40)
        Me.Perforated_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Perforated_1.Text = "Perforated"
        Me.Perforated_1.Tag = PRIDALINPad.TileTypes.Perforated
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(52, 198)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 15)
        Me.Label23.Text = "16"""
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Embossed_0)
        Me.TabPage13.Controls.Add(Me.Label26)
        Me.TabPage13.Controls.Add(Me.Embossed_1)
        Me.TabPage13.Controls.Add(Me.Label25)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(352, 234)
        Me.TabPage13.Text = "Embossed"
        '
        'Embossed_0
        '
        Me.Embossed_0.Location = New System.Drawing.Point(10, 175)
        Me.Embossed_0.Name = "Embossed_0"
        Me.Embossed_0.Size = New System.Drawing.Size(34, 20)
        Me.Embossed_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Embossed_0.Text = "Embossed"
        Me.Embossed_0.Tag = PRIDALINPad.TileTypes.Embossed
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 198)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 15)
        Me.Label26.Text = "8"""
        '
        'Embossed_1
        '
        Me.Embossed_1.Location = New System.Drawing.Point(52, 155)
        Me.Embossed_1.Name = "Embossed_1"
        Me.Embossed_1.Size = New System.Drawing.Size(34, 40)
        Me.Embossed_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Embossed_1.Text = "Embossed"
        Me.Embossed_1.Tag = PRIDALINPad.TileTypes.Embossed
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(52, 198)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 15)
        Me.Label25.Text = "16"""
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Utility_1)
        Me.TabPage16.Controls.Add(Me.Label88)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(352, 234)
        Me.TabPage16.Text = "Utility"
        '
        'Utility_1
        '
        Me.Utility_1.Location = New System.Drawing.Point(10, 175)
        Me.Utility_1.Name = "Utility_1"
        Me.Utility_1.Size = New System.Drawing.Size(34, 20)
        Me.Utility_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Utility_1.Text = "Utility"
        Me.Utility_1.Tag = PRIDALINPad.TileTypes.Utility
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(10, 198)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(38, 15)
        Me.Label88.Text = "8"""
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.WhiteBoard_2)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.WhiteBoard_3)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(352, 234)
        Me.TabPage8.Text = "Whiteboard"
        '
        'WhiteBoard_2
        '
        Me.WhiteBoard_2.Location = New System.Drawing.Point(10, 155)
        Me.WhiteBoard_2.Name = "WhiteBoard_2"
        Me.WhiteBoard_2.Size = New System.Drawing.Size(34, 40)
        Me.WhiteBoard_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WhiteBoard_2.Text = "WhiteBoard"
        Me.WhiteBoard_2.Tag = PRIDALINPad.TileTypes.White_Board
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 198)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 15)
        Me.Label29.Text = "16"""
        '
        'WhiteBoard_3
        '
        Me.WhiteBoard_3.Location = New System.Drawing.Point(52, 135)
        Me.WhiteBoard_3.Name = "WhiteBoard_3"
        Me.WhiteBoard_3.Size = New System.Drawing.Size(34, 60)
        Me.WhiteBoard_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WhiteBoard_3.Text = "WhiteBoard"
        Me.WhiteBoard_3.Tag = PRIDALINPad.TileTypes.White_Board
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(52, 198)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 15)
        Me.Label28.Text = "24"""
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_1)
        Me.TabPage9.Controls.Add(Me.Label37)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_2)
        Me.TabPage9.Controls.Add(Me.Label36)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_3)
        Me.TabPage9.Controls.Add(Me.Label35)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_4)
        Me.TabPage9.Controls.Add(Me.Label34)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_5)
        Me.TabPage9.Controls.Add(Me.Label33)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_6)
        Me.TabPage9.Controls.Add(Me.Label32)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_7)
        Me.TabPage9.Controls.Add(Me.Label45)
        Me.TabPage9.Controls.Add(Me.Off_Modular_MID_8)
        Me.TabPage9.Controls.Add(Me.Label44)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(352, 234)
        Me.TabPage9.Text = "Mid Off-Modular"
        '
        'Off_Modular_MID_1
        '
        Me.Off_Modular_MID_1.Location = New System.Drawing.Point(10, 175)
        Me.Off_Modular_MID_1.Name = "Off_Modular_MID_1"
        Me.Off_Modular_MID_1.Size = New System.Drawing.Size(34, 20)
        Me.Off_Modular_MID_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_1.Text = "Off Modular MID"
        Me.Off_Modular_MID_1.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(10, 198)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 15)
        Me.Label37.Text = "8"""
        '
        'Off_Modular_MID_2
        '
        Me.Off_Modular_MID_2.Location = New System.Drawing.Point(52, 155)
        Me.Off_Modular_MID_2.Name = "Off_Modular_MID_2"
        Me.Off_Modular_MID_2.Size = New System.Drawing.Size(34, 40)
        Me.Off_Modular_MID_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_2.Text = "Off Modular MID"
        Me.Off_Modular_MID_2.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(52, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(38, 15)
        Me.Label36.Text = "16"""
        '
        'Off_Modular_MID_3
        '
        Me.Off_Modular_MID_3.Location = New System.Drawing.Point(94, 135)
        Me.Off_Modular_MID_3.Name = "Off_Modular_MID_3"
        Me.Off_Modular_MID_3.Size = New System.Drawing.Size(34, 60)
        Me.Off_Modular_MID_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_3.Text = "Off Modular MID"
        Me.Off_Modular_MID_3.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(94, 198)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 15)
        Me.Label35.Text = "24"""
        '
        'Off_Modular_MID_4
        '
        Me.Off_Modular_MID_4.Location = New System.Drawing.Point(136, 115)
        Me.Off_Modular_MID_4.Name = "Off_Modular_MID_4"
        Me.Off_Modular_MID_4.Size = New System.Drawing.Size(34, 80)
        Me.Off_Modular_MID_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_4.Text = "Off Modular MID"
        Me.Off_Modular_MID_4.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(136, 198)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 15)
        Me.Label34.Text = "32"""
        '
        'Off_Modular_MID_5
        '
        Me.Off_Modular_MID_5.Location = New System.Drawing.Point(178, 95)
        Me.Off_Modular_MID_5.Name = "Off_Modular_MID_5"
        Me.Off_Modular_MID_5.Size = New System.Drawing.Size(34, 100)
        Me.Off_Modular_MID_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_5.Text = "Off Modular MID"
        Me.Off_Modular_MID_5.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(178, 198)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 15)
        Me.Label33.Text = "40"""
        '
        'Off_Modular_MID_6
        '
        Me.Off_Modular_MID_6.Location = New System.Drawing.Point(220, 75)
        Me.Off_Modular_MID_6.Name = "Off_Modular_MID_6"
        Me.Off_Modular_MID_6.Size = New System.Drawing.Size(34, 120)
        Me.Off_Modular_MID_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_6.Text = "Off Modular MID"
        Me.Off_Modular_MID_6.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(220, 198)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 15)
        Me.Label32.Text = "48"""
        '
        'Off_Modular_MID_7
        '
        Me.Off_Modular_MID_7.Location = New System.Drawing.Point(262, 55)
        Me.Off_Modular_MID_7.Name = "Off_Modular_MID_7"
        Me.Off_Modular_MID_7.Size = New System.Drawing.Size(34, 140)
        Me.Off_Modular_MID_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_7.Text = "Off Modular MID"
        Me.Off_Modular_MID_7.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(262, 198)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(38, 15)
        Me.Label45.Text = "56"""
        '
        'Off_Modular_MID_8
        '
        Me.Off_Modular_MID_8.Location = New System.Drawing.Point(304, 35)
        Me.Off_Modular_MID_8.Name = "Off_Modular_MID_8"
        Me.Off_Modular_MID_8.Size = New System.Drawing.Size(34, 160)
        Me.Off_Modular_MID_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_MID_8.Text = "Off Modular MID"
        Me.Off_Modular_MID_8.Tag = PRIDALINPad.TileTypes.Off_Modular_MID
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(304, 198)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(38, 15)
        Me.Label44.Text = "64"""
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top1)
        Me.TabPage14.Controls.Add(Me.Label55)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top2)
        Me.TabPage14.Controls.Add(Me.Label54)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top3)
        Me.TabPage14.Controls.Add(Me.Label53)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top4)
        Me.TabPage14.Controls.Add(Me.Label52)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top5)
        Me.TabPage14.Controls.Add(Me.Label51)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top6)
        Me.TabPage14.Controls.Add(Me.Label50)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top7)
        Me.TabPage14.Controls.Add(Me.Label48)
        Me.TabPage14.Controls.Add(Me.Off_Modular_Top8)
        Me.TabPage14.Controls.Add(Me.Label62)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(352, 234)
        Me.TabPage14.Text = "Top Off-Modular"
        '
        'Off_Modular_Top1
        '
        Me.Off_Modular_Top1.Location = New System.Drawing.Point(10, 175)
        Me.Off_Modular_Top1.Name = "Off_Modular_Top1"
        Me.Off_Modular_Top1.Size = New System.Drawing.Size(34, 20)
        Me.Off_Modular_Top1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top1.Text = "Off Modular Top"
        Me.Off_Modular_Top1.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(10, 198)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(38, 15)
        Me.Label55.Text = "8"""
        '
        'Off_Modular_Top2
        '
        Me.Off_Modular_Top2.Location = New System.Drawing.Point(52, 155)
        Me.Off_Modular_Top2.Name = "Off_Modular_Top2"
        Me.Off_Modular_Top2.Size = New System.Drawing.Size(34, 40)
        Me.Off_Modular_Top2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top2.Text = "Off Modular Top"
        Me.Off_Modular_Top2.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(52, 198)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(38, 15)
        Me.Label54.Text = "16"""
        '
        'Off_Modular_Top3
        '
        Me.Off_Modular_Top3.Location = New System.Drawing.Point(94, 135)
        Me.Off_Modular_Top3.Name = "Off_Modular_Top3"
        Me.Off_Modular_Top3.Size = New System.Drawing.Size(34, 60)
        Me.Off_Modular_Top3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top3.Text = "Off Modular Top"
        Me.Off_Modular_Top3.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(94, 198)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(38, 15)
        Me.Label53.Text = "24"""
        '
        'Off_Modular_Top4
        '
        Me.Off_Modular_Top4.Location = New System.Drawing.Point(136, 115)
        Me.Off_Modular_Top4.Name = "Off_Modular_Top4"
        Me.Off_Modular_Top4.Size = New System.Drawing.Size(34, 80)
        Me.Off_Modular_Top4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top4.Text = "Off Modular Top"
        Me.Off_Modular_Top4.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(136, 198)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(38, 15)
        Me.Label52.Text = "32"""
        '
        'Off_Modular_Top5
        '
        Me.Off_Modular_Top5.Location = New System.Drawing.Point(178, 95)
        Me.Off_Modular_Top5.Name = "Off_Modular_Top5"
        Me.Off_Modular_Top5.Size = New System.Drawing.Size(34, 100)
        Me.Off_Modular_Top5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top5.Text = "Off Modular Top"
        Me.Off_Modular_Top5.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(178, 198)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(38, 15)
        Me.Label51.Text = "40"""
        '
        'Off_Modular_Top6
        '
        Me.Off_Modular_Top6.Location = New System.Drawing.Point(220, 75)
        Me.Off_Modular_Top6.Name = "Off_Modular_Top6"
        Me.Off_Modular_Top6.Size = New System.Drawing.Size(34, 120)
        Me.Off_Modular_Top6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top6.Text = "Off Modular Top"
        Me.Off_Modular_Top6.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(220, 198)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(38, 15)
        Me.Label50.Text = "48"""
        '
        'Off_Modular_Top7
        '
        Me.Off_Modular_Top7.Location = New System.Drawing.Point(262, 55)
        Me.Off_Modular_Top7.Name = "Off_Modular_Top7"
        Me.Off_Modular_Top7.Size = New System.Drawing.Size(34, 140)
        Me.Off_Modular_Top7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top7.Text = "Off Modular Top"
        Me.Off_Modular_Top7.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(262, 198)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(38, 15)
        Me.Label48.Text = "56"""
        '
        'Off_Modular_Top8
        '
        Me.Off_Modular_Top8.Location = New System.Drawing.Point(304, 35)
        Me.Off_Modular_Top8.Name = "Off_Modular_Top8"
        Me.Off_Modular_Top8.Size = New System.Drawing.Size(34, 160)
        Me.Off_Modular_Top8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Off_Modular_Top8.Text = "Off Modular Top"
        Me.Off_Modular_Top8.Tag = PRIDALINPad.TileTypes.Off_Modular_TOP
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(304, 198)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(38, 15)
        Me.Label62.Text = "64"""
        '
        'TabPage0
        '
        Me.TabPage0.Controls.Add(Me.Glass_Frame0)
        Me.TabPage0.Controls.Add(Me.Label38)
        Me.TabPage0.Controls.Add(Me.Glass_Frame1)
        Me.TabPage0.Controls.Add(Me.Label93)
        Me.TabPage0.Controls.Add(Me.Glass_Frame2)
        Me.TabPage0.Controls.Add(Me.Label101)
        Me.TabPage0.Controls.Add(Me.Glass_Frame3)
        Me.TabPage0.Controls.Add(Me.Label97)
        Me.TabPage0.Controls.Add(Me.Bottom_Glass0)
        Me.TabPage0.Controls.Add(Me.Label40)
        Me.TabPage0.Controls.Add(Me.Bottom_Glass1)
        Me.TabPage0.Controls.Add(Me.Label91)
        Me.TabPage0.Controls.Add(Me.Bottom_Glass2)
        Me.TabPage0.Controls.Add(Me.Label99)
        Me.TabPage0.Controls.Add(Me.Bottom_Glass3)
        Me.TabPage0.Controls.Add(Me.Label95)
        Me.TabPage0.Controls.Add(Me.Label103)
        Me.TabPage0.Controls.Add(Me.Label104)
        Me.TabPage0.Controls.Add(Me.Label112)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(352, 234)
        Me.TabPage0.Text = "Glass"
        '
        'Glass_Frame0
        '
        Me.Glass_Frame0.Location = New System.Drawing.Point(10, 175)
        Me.Glass_Frame0.Name = "Glass_Frame0"
        Me.Glass_Frame0.Size = New System.Drawing.Size(34, 20)
        Me.Glass_Frame0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Glass_Frame0.Text = "Glass Frame"
        Me.Glass_Frame0.Tag = PRIDALINPad.TileTypes.Front_Glass
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 198)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(38, 15)
        Me.Label38.Text = "8"""
        '
        'Glass_Frame1
        '
        Me.Glass_Frame1.Location = New System.Drawing.Point(52, 155)
        Me.Glass_Frame1.Name = "Glass_Frame1"
        Me.Glass_Frame1.Size = New System.Drawing.Size(34, 40)
        Me.Glass_Frame1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Glass_Frame1.Text = "Glass Frame"
        Me.Glass_Frame1.Tag = PRIDALINPad.TileTypes.Front_Glass
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(52, 198)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(38, 15)
        Me.Label93.Text = "16"""
        '
        'Glass_Frame2
        '
        Me.Glass_Frame2.Location = New System.Drawing.Point(94, 135)
        Me.Glass_Frame2.Name = "Glass_Frame2"
        Me.Glass_Frame2.Size = New System.Drawing.Size(34, 60)
        Me.Glass_Frame2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Glass_Frame2.Text = "Glass Frame"
        Me.Glass_Frame2.Tag = PRIDALINPad.TileTypes.Front_Glass
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(94, 198)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(38, 15)
        Me.Label101.Text = "24"""
        '
        'Glass_Frame3
        '
        Me.Glass_Frame3.Location = New System.Drawing.Point(136, 115)
        Me.Glass_Frame3.Name = "Glass_Frame3"
        Me.Glass_Frame3.Size = New System.Drawing.Size(34, 80)
        Me.Glass_Frame3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Glass_Frame3.Text = "Glass Frame"
        Me.Glass_Frame3.Tag = PRIDALINPad.TileTypes.Front_Glass
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(136, 198)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(38, 15)
        Me.Label97.Text = "32"""
        '
        'Bottom_Glass0
        '
        Me.Bottom_Glass0.Location = New System.Drawing.Point(178, 175)
        Me.Bottom_Glass0.Name = "Bottom_Glass0"
        Me.Bottom_Glass0.Size = New System.Drawing.Size(34, 20)
        Me.Bottom_Glass0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Glass0.Text = "Bottom Glass"
        Me.Bottom_Glass0.Tag = PRIDALINPad.TileTypes.Bottom_Glass
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(178, 198)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(38, 15)
        Me.Label40.Text = "8"""
        '
        'Bottom_Glass1
        '
        Me.Bottom_Glass1.Location = New System.Drawing.Point(220, 155)
        Me.Bottom_Glass1.Name = "Bottom_Glass1"
        Me.Bottom_Glass1.Size = New System.Drawing.Size(34, 40)
        Me.Bottom_Glass1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Glass1.Text = "Bottom Glass"
        Me.Bottom_Glass1.Tag = PRIDALINPad.TileTypes.Bottom_Glass
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(220, 198)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(38, 15)
        Me.Label91.Text = "16"""
        '
        'Bottom_Glass2
        '
        Me.Bottom_Glass2.Location = New System.Drawing.Point(262, 135)
        Me.Bottom_Glass2.Name = "Bottom_Glass2"
        Me.Bottom_Glass2.Size = New System.Drawing.Size(34, 60)
        Me.Bottom_Glass2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Glass2.Text = "Bottom Glass"
        Me.Bottom_Glass2.Tag = PRIDALINPad.TileTypes.Bottom_Glass
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(262, 198)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(38, 15)
        Me.Label99.Text = "24"""
        '
        'Bottom_Glass3
        '
        Me.Bottom_Glass3.Location = New System.Drawing.Point(304, 115)
        Me.Bottom_Glass3.Name = "Bottom_Glass3"
        Me.Bottom_Glass3.Size = New System.Drawing.Size(34, 80)
        Me.Bottom_Glass3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Glass3.Text = "Bottom Glass"
        Me.Bottom_Glass3.Tag = PRIDALINPad.TileTypes.Bottom_Glass
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(304, 198)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(38, 15)
        Me.Label95.Text = "32"""
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(10, 215)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(160, 15)
        Me.Label103.Text = "Glass Frame"
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(178, 215)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(160, 15)
        Me.Label104.Text = "Bottom Glass"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Open_Frame0)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.Open_Frame1)
        Me.TabPage6.Controls.Add(Me.Label107)
        Me.TabPage6.Controls.Add(Me.Bottom_Open0)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.Bottom_Open1)
        Me.TabPage6.Controls.Add(Me.Label105)
        Me.TabPage6.Controls.Add(Me.Label110)
        Me.TabPage6.Controls.Add(Me.Label111)
        Me.TabPage6.Controls.Add(Me.Label109)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(352, 234)
        Me.TabPage6.Text = "Open"
        '
        'Open_Frame0
        '
        Me.Open_Frame0.Location = New System.Drawing.Point(10, 175)
        Me.Open_Frame0.Name = "Open_Frame0"
        Me.Open_Frame0.Size = New System.Drawing.Size(34, 20)
        Me.Open_Frame0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Open_Frame0.Text = "Open Frame"
        Me.Open_Frame0.Tag = PRIDALINPad.TileTypes.Open_Frame
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(10, 198)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 15)
        Me.Label46.Text = "8"""
        '
        'Open_Frame1
        '
        Me.Open_Frame1.Location = New System.Drawing.Point(52, 155)
        Me.Open_Frame1.Name = "Open_Frame1"
        Me.Open_Frame1.Size = New System.Drawing.Size(34, 40)
        Me.Open_Frame1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Open_Frame1.Text = "Open Frame"
        Me.Open_Frame1.Tag = PRIDALINPad.TileTypes.Open_Frame
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(52, 198)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(38, 15)
        Me.Label107.Text = "16"""
        '
        'Bottom_Open0
        '
        Me.Bottom_Open0.Location = New System.Drawing.Point(94, 175)
        Me.Bottom_Open0.Name = "Bottom_Open0"
        Me.Bottom_Open0.Size = New System.Drawing.Size(34, 20)
        Me.Bottom_Open0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Open0.Text = "Bottom Open"
        Me.Bottom_Open0.Tag = PRIDALINPad.TileTypes.Bottom_Open
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(94, 198)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(38, 15)
        Me.Label42.Text = "8"""
        '
        'Bottom_Open1
        '
        Me.Bottom_Open1.Location = New System.Drawing.Point(136, 155)
        Me.Bottom_Open1.Name = "Bottom_Open1"
        Me.Bottom_Open1.Size = New System.Drawing.Size(34, 40)
        Me.Bottom_Open1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bottom_Open1.Text = "Bottom Open"
        Me.Bottom_Open1.Tag = PRIDALINPad.TileTypes.Bottom_Open
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(136, 198)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(38, 15)
        Me.Label105.Text = "16"""
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(10, 215)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(160, 15)
        Me.Label110.Text = "Open Frame"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(94, 215)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(160, 15)
        Me.Label111.Text = "Bottom Open"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(10, 5)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(330, 15)
        Me.Label112.Text = "Glass tiles go outside; the inside back follows."
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(10, 5)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(330, 15)
        Me.Label109.Text = "Open tiles go outside; the inside back follows."
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_0)
        Me.TabPage10.Controls.Add(Me.Label39)
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_1)
        Me.TabPage10.Controls.Add(Me.Label41)
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_2)
        Me.TabPage10.Controls.Add(Me.Label43)
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_3)
        Me.TabPage10.Controls.Add(Me.Label47)
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_4)
        Me.TabPage10.Controls.Add(Me.Label49)
        Me.TabPage10.Controls.Add(Me.Ex_BaseFrame_5)
        Me.TabPage10.Controls.Add(Me.Label56)
        Me.TabPage10.Controls.Add(Me.PanelOptions_0)
        Me.TabPage10.Controls.Add(Me.Label94)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(352, 234)
        Me.TabPage10.Text = "Base"
        '
        'Ex_BaseFrame_0
        '
        Me.Ex_BaseFrame_0.Location = New System.Drawing.Point(10, 120)
        Me.Ex_BaseFrame_0.Name = "Ex_BaseFrame_0"
        Me.Ex_BaseFrame_0.Size = New System.Drawing.Size(40, 85)
        Me.Ex_BaseFrame_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 208)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 15)
        Me.Label39.Text = "34"""
        '
        'Ex_BaseFrame_1
        '
        Me.Ex_BaseFrame_1.Location = New System.Drawing.Point(56, 100)
        Me.Ex_BaseFrame_1.Name = "Ex_BaseFrame_1"
        Me.Ex_BaseFrame_1.Size = New System.Drawing.Size(40, 105)
        Me.Ex_BaseFrame_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(56, 208)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 15)
        Me.Label41.Text = "42"""
        '
        'Ex_BaseFrame_2
        '
        Me.Ex_BaseFrame_2.Location = New System.Drawing.Point(102, 80)
        Me.Ex_BaseFrame_2.Name = "Ex_BaseFrame_2"
        Me.Ex_BaseFrame_2.Size = New System.Drawing.Size(40, 125)
        Me.Ex_BaseFrame_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(102, 208)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 15)
        Me.Label43.Text = "50"""
        '
        'Ex_BaseFrame_3
        '
        Me.Ex_BaseFrame_3.Location = New System.Drawing.Point(148, 60)
        Me.Ex_BaseFrame_3.Name = "Ex_BaseFrame_3"
        Me.Ex_BaseFrame_3.Size = New System.Drawing.Size(40, 145)
        Me.Ex_BaseFrame_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(148, 208)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 15)
        Me.Label47.Text = "58"""
        '
        'Ex_BaseFrame_4
        '
        Me.Ex_BaseFrame_4.Location = New System.Drawing.Point(194, 40)
        Me.Ex_BaseFrame_4.Name = "Ex_BaseFrame_4"
        Me.Ex_BaseFrame_4.Size = New System.Drawing.Size(40, 165)
        Me.Ex_BaseFrame_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(194, 208)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 15)
        Me.Label49.Text = "66"""
        '
        'Ex_BaseFrame_5
        '
        Me.Ex_BaseFrame_5.Location = New System.Drawing.Point(240, 0)
        Me.Ex_BaseFrame_5.Name = "Ex_BaseFrame_5"
        Me.Ex_BaseFrame_5.Size = New System.Drawing.Size(40, 205)
        Me.Ex_BaseFrame_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(240, 208)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 15)
        Me.Label56.Text = "82"""
        '
        'PanelOptions_0
        '
        Me.PanelOptions_0.Location = New System.Drawing.Point(290, 20)
        Me.PanelOptions_0.Name = "PanelOptions_0"
        Me.PanelOptions_0.Size = New System.Drawing.Size(40, 40)
        Me.PanelOptions_0.Image = Global.BELSARIX.My.Resources.Resources.Splash
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(282, 62)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(64, 30)
        Me.Label94.Text = "Panel Options"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Ex_AddFrame_0)
        Me.TabPage11.Controls.Add(Me.lblStackNumber_0)
        Me.TabPage11.Controls.Add(Me.Label60)
        Me.TabPage11.Controls.Add(Me.Ex_AddFrame_1)
        Me.TabPage11.Controls.Add(Me.lblStackNumber_1)
        Me.TabPage11.Controls.Add(Me.Label59)
        Me.TabPage11.Controls.Add(Me.Ex_AddFrame_2)
        Me.TabPage11.Controls.Add(Me.lblStackNumber_2)
        Me.TabPage11.Controls.Add(Me.Label58)
        Me.TabPage11.Controls.Add(Me.Label19)
        Me.TabPage11.Controls.Add(Me.Label20)
        Me.TabPage11.Controls.Add(Me.Label61)
        Me.TabPage11.Controls.Add(Me.Label79)
        Me.TabPage11.Controls.Add(Me.Label80)
        Me.TabPage11.Controls.Add(Me.Label81)
        Me.TabPage11.Controls.Add(Me.Label82)
        Me.TabPage11.Controls.Add(Me.Label83)
        Me.TabPage11.Controls.Add(Me.Label84)
        Me.TabPage11.Controls.Add(Me.Label85)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(352, 234)
        Me.TabPage11.Text = "Stacker"
        '
        'Ex_AddFrame_0
        '
        Me.Ex_AddFrame_0.Location = New System.Drawing.Point(10, 90)
        Me.Ex_AddFrame_0.Name = "Ex_AddFrame_0"
        Me.Ex_AddFrame_0.Size = New System.Drawing.Size(50, 60)
        Me.Ex_AddFrame_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblStackNumber_0
        '
        Me.lblStackNumber_0.Location = New System.Drawing.Point(10, 153)
        Me.lblStackNumber_0.Name = "lblStackNumber_0"
        Me.lblStackNumber_0.Size = New System.Drawing.Size(50, 15)
        Me.lblStackNumber_0.Text = "24"""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(10, 168)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(50, 15)
        Me.Label60.Text = "Stack-On"
        '
        'Ex_AddFrame_1
        '
        Me.Ex_AddFrame_1.Location = New System.Drawing.Point(70, 110)
        Me.Ex_AddFrame_1.Name = "Ex_AddFrame_1"
        Me.Ex_AddFrame_1.Size = New System.Drawing.Size(50, 40)
        Me.Ex_AddFrame_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblStackNumber_1
        '
        Me.lblStackNumber_1.Location = New System.Drawing.Point(70, 153)
        Me.lblStackNumber_1.Name = "lblStackNumber_1"
        Me.lblStackNumber_1.Size = New System.Drawing.Size(50, 15)
        Me.lblStackNumber_1.Text = "16"""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(70, 168)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(50, 15)
        Me.Label59.Text = "Stack-On"
        '
        'Ex_AddFrame_2
        '
        Me.Ex_AddFrame_2.Location = New System.Drawing.Point(130, 130)
        Me.Ex_AddFrame_2.Name = "Ex_AddFrame_2"
        Me.Ex_AddFrame_2.Size = New System.Drawing.Size(50, 20)
        Me.Ex_AddFrame_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblStackNumber_2
        '
        Me.lblStackNumber_2.Location = New System.Drawing.Point(130, 153)
        Me.lblStackNumber_2.Name = "lblStackNumber_2"
        Me.lblStackNumber_2.Size = New System.Drawing.Size(50, 15)
        Me.lblStackNumber_2.Text = "8"""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(130, 168)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(50, 15)
        Me.Label58.Text = "Stack-On"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(330, 15)
        Me.Label19.Text = "Click a frame to stack it on the panel."
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 190)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(330, 15)
        Me.Label20.Text = "Stack-ons stand on the base frame."
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(190, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(160, 15)
        Me.Label61.Text = "Fits when the total is:"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(190, 48)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(160, 15)
        Me.Label79.Text = "24"" up to 106"""
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(190, 63)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(160, 15)
        Me.Label80.Text = "16"" up to 114"""
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(190, 78)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(160, 15)
        Me.Label81.Text = "8"" under 130"""
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(190, 93)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(160, 15)
        Me.Label82.Text = "At most 2 stack-ons."
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(190, 108)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(160, 15)
        Me.Label83.Text = "Options menu:"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(190, 123)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(160, 15)
        Me.Label84.Text = "Remove Top takes"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(190, 138)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(160, 15)
        Me.Label85.Text = "the top one off."
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Ex_BaseFrame_6)
        Me.TabPage12.Controls.Add(Me.Label63)
        Me.TabPage12.Controls.Add(Me.PanelOptions_1)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(352, 234)
        Me.TabPage12.Text = "Door"
        '
        'Ex_BaseFrame_6
        '
        Me.Ex_BaseFrame_6.Location = New System.Drawing.Point(10, 5)
        Me.Ex_BaseFrame_6.Name = "Ex_BaseFrame_6"
        Me.Ex_BaseFrame_6.Size = New System.Drawing.Size(40, 200)
        Me.Ex_BaseFrame_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(10, 208)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 15)
        Me.Label63.Text = "Door 82"""
        '
        'PanelOptions_1
        '
        Me.PanelOptions_1.Location = New System.Drawing.Point(290, 20)
        Me.PanelOptions_1.Name = "PanelOptions_1"
        Me.PanelOptions_1.Size = New System.Drawing.Size(40, 40)
        Me.PanelOptions_1.Image = Global.BELSARIX.My.Resources.Resources.Splash
        '
        'pnlDesign
        '
        Me.pnlDesign.Controls.Add(Me.Panel1)
        Me.pnlDesign.Controls.Add(Me.pnlSideLabel)
        Me.pnlDesign.Controls.Add(Me.pnltype)
        Me.pnlDesign.Location = New System.Drawing.Point(370, 55)
        Me.pnlDesign.Name = "pnlDesign"
        Me.pnlDesign.Size = New System.Drawing.Size(555, 610)
        Me.pnlDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblBaseHeight)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblStackHeight)
        Me.Panel1.Controls.Add(Me.lblStackOn)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblTotalHeight)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 25)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.Text = "Height"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(60, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.Text = "Base:"
        '
        'lblBaseHeight
        '
        Me.lblBaseHeight.Location = New System.Drawing.Point(100, 5)
        Me.lblBaseHeight.Name = "lblBaseHeight"
        Me.lblBaseHeight.Size = New System.Drawing.Size(30, 15)
        Me.lblBaseHeight.Text = "0"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(140, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.Text = "Stack-On:"
        '
        'lblStackHeight
        '
        Me.lblStackHeight.Location = New System.Drawing.Point(200, 5)
        Me.lblStackHeight.Name = "lblStackHeight"
        Me.lblStackHeight.Size = New System.Drawing.Size(30, 15)
        Me.lblStackHeight.Text = "0"
        '
        'lblStackOn
        '
        Me.lblStackOn.Location = New System.Drawing.Point(230, 5)
        Me.lblStackOn.Name = "lblStackOn"
        Me.lblStackOn.Size = New System.Drawing.Size(30, 15)
        Me.lblStackOn.Text = "(0)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(270, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.Text = "Total:"
        '
        'lblTotalHeight
        '
        Me.lblTotalHeight.Location = New System.Drawing.Point(310, 5)
        Me.lblTotalHeight.Name = "lblTotalHeight"
        Me.lblTotalHeight.Size = New System.Drawing.Size(30, 15)
        Me.lblTotalHeight.Text = "0"
        '
        'pnlSideLabel
        '
        Me.pnlSideLabel.Controls.Add(Me.lblOutside)
        Me.pnlSideLabel.Controls.Add(Me.lblInside)
        Me.pnlSideLabel.Location = New System.Drawing.Point(5, 35)
        Me.pnlSideLabel.Name = "pnlSideLabel"
        Me.pnlSideLabel.Size = New System.Drawing.Size(540, 20)
        '
        'lblOutside
        '
        Me.lblOutside.Location = New System.Drawing.Point(180, 2)
        Me.lblOutside.Name = "lblOutside"
        Me.lblOutside.Size = New System.Drawing.Size(115, 16)
        Me.lblOutside.Text = "Outside"
        '
        'lblInside
        '
        Me.lblInside.Location = New System.Drawing.Point(340, 2)
        Me.lblInside.Name = "lblInside"
        Me.lblInside.Size = New System.Drawing.Size(115, 16)
        Me.lblInside.Text = "Inside"
        '
        'pnltype
        '
        Me.pnltype.Controls.Add(Me.lblTopcap)
        Me.pnltype.Controls.Add(Me.OutsidePanel_0)
        Me.pnltype.Controls.Add(Me.OutsidePanel_1)
        Me.pnltype.Controls.Add(Me.OutsidePanel_2)
        Me.pnltype.Controls.Add(Me.OutsidePanel_Lag)
        Me.pnltype.Controls.Add(Me.InsidePanel_0)
        Me.pnltype.Controls.Add(Me.InsidePanel_1)
        Me.pnltype.Controls.Add(Me.InsidePanel_2)
        Me.pnltype.Controls.Add(Me.InsidePanel_Lag)
        Me.pnltype.Controls.Add(Me.pnlPartnumber0)
        Me.pnltype.Controls.Add(Me.pnlPartnumber1)
        Me.pnltype.Controls.Add(Me.pnlPartnumber2)
        Me.pnltype.Controls.Add(Me.lblDoorSwingIndicator)
        Me.pnltype.Location = New System.Drawing.Point(5, 60)
        Me.pnltype.Name = "pnltype"
        Me.pnltype.Size = New System.Drawing.Size(540, 420)
        '
        'lblTopcap
        '
        Me.lblTopcap.Location = New System.Drawing.Point(180, 2)
        Me.lblTopcap.Name = "lblTopcap"
        Me.lblTopcap.Size = New System.Drawing.Size(115, 15)
        Me.lblTopcap.Text = "Top Cap"
        '
        'OutsidePanel_0
        '
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_0)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_1)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_2)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_3)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_4)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_5)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_6)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_7)
        Me.OutsidePanel_0.Controls.Add(Me.MarkOutside_8)
        Me.OutsidePanel_0.Controls.Add(Me.picDoorO)
        Me.OutsidePanel_0.Location = New System.Drawing.Point(180, 180)
        Me.OutsidePanel_0.Name = "OutsidePanel_0"
        Me.OutsidePanel_0.Size = New System.Drawing.Size(115, 200)
        Me.OutsidePanel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutsidePanel_0.Tag = 0
        '
        'OutsidePanel_1
        '
        Me.OutsidePanel_1.Controls.Add(Me.OutsideStackOn_1)
        Me.OutsidePanel_1.Controls.Add(Me.OutsideStackOn_2)
        Me.OutsidePanel_1.Location = New System.Drawing.Point(180, 120)
        Me.OutsidePanel_1.Name = "OutsidePanel_1"
        Me.OutsidePanel_1.Size = New System.Drawing.Size(115, 60)
        Me.OutsidePanel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutsidePanel_1.Tag = 1
        '
        'OutsidePanel_2
        '
        Me.OutsidePanel_2.Controls.Add(Me.OutsideStackOn_4)
        Me.OutsidePanel_2.Controls.Add(Me.OutsideStackOn_5)
        Me.OutsidePanel_2.Location = New System.Drawing.Point(180, 60)
        Me.OutsidePanel_2.Name = "OutsidePanel_2"
        Me.OutsidePanel_2.Size = New System.Drawing.Size(115, 60)
        Me.OutsidePanel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutsidePanel_2.Tag = 2
        '
        'OutsidePanel_Lag
        '
        Me.OutsidePanel_Lag.Location = New System.Drawing.Point(180, 380)
        Me.OutsidePanel_Lag.Name = "OutsidePanel_Lag"
        Me.OutsidePanel_Lag.Size = New System.Drawing.Size(115, 10)
        Me.OutsidePanel_Lag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'InsidePanel_0
        '
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_0)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_1)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_2)
        Me.InsidePanel_0.Controls.Add(Me.Label30)
        Me.InsidePanel_0.Controls.Add(Me.Label31)
        Me.InsidePanel_0.Controls.Add(Me.Label75)
        Me.InsidePanel_0.Controls.Add(Me.Label76)
        Me.InsidePanel_0.Controls.Add(Me.Label77)
        Me.InsidePanel_0.Controls.Add(Me.Label78)
        Me.InsidePanel_0.Controls.Add(Me.picDoorI)
        Me.InsidePanel_0.Location = New System.Drawing.Point(340, 180)
        Me.InsidePanel_0.Name = "InsidePanel_0"
        Me.InsidePanel_0.Size = New System.Drawing.Size(115, 200)
        Me.InsidePanel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsidePanel_0.Tag = 0
        '
        'InsidePanel_1
        '
        Me.InsidePanel_1.Controls.Add(Me.InsideStackOn_1)
        Me.InsidePanel_1.Location = New System.Drawing.Point(340, 120)
        Me.InsidePanel_1.Name = "InsidePanel_1"
        Me.InsidePanel_1.Size = New System.Drawing.Size(115, 60)
        Me.InsidePanel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsidePanel_1.Tag = 1
        '
        'InsidePanel_2
        '
        Me.InsidePanel_2.Controls.Add(Me.InsideStackOn_4)
        Me.InsidePanel_2.Controls.Add(Me.InsideStackOn_5)
        Me.InsidePanel_2.Location = New System.Drawing.Point(340, 60)
        Me.InsidePanel_2.Name = "InsidePanel_2"
        Me.InsidePanel_2.Size = New System.Drawing.Size(115, 60)
        Me.InsidePanel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsidePanel_2.Tag = 2
        '
        'InsidePanel_Lag
        '
        Me.InsidePanel_Lag.Location = New System.Drawing.Point(340, 380)
        Me.InsidePanel_Lag.Name = "InsidePanel_Lag"
        Me.InsidePanel_Lag.Size = New System.Drawing.Size(115, 10)
        Me.InsidePanel_Lag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'MarkOutside_0
        '
        Me.MarkOutside_0.Location = New System.Drawing.Point(1, 183)
        Me.MarkOutside_0.Name = "MarkOutside_0"
        Me.MarkOutside_0.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_0.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_0.Text = "1"
        '
        'MarkOutside_1
        '
        Me.MarkOutside_1.Location = New System.Drawing.Point(1, 163)
        Me.MarkOutside_1.Name = "MarkOutside_1"
        Me.MarkOutside_1.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_1.Text = "2"
        '
        'MarkOutside_2
        '
        Me.MarkOutside_2.Location = New System.Drawing.Point(1, 143)
        Me.MarkOutside_2.Name = "MarkOutside_2"
        Me.MarkOutside_2.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_2.Text = "3"
        '
        'MarkOutside_3
        '
        Me.MarkOutside_3.Location = New System.Drawing.Point(1, 123)
        Me.MarkOutside_3.Name = "MarkOutside_3"
        Me.MarkOutside_3.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_3.Text = "4"
        '
        'MarkOutside_4
        '
        Me.MarkOutside_4.Location = New System.Drawing.Point(1, 103)
        Me.MarkOutside_4.Name = "MarkOutside_4"
        Me.MarkOutside_4.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_4.Text = "5"
        '
        'MarkOutside_5
        '
        Me.MarkOutside_5.Location = New System.Drawing.Point(1, 83)
        Me.MarkOutside_5.Name = "MarkOutside_5"
        Me.MarkOutside_5.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_5.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_5.Text = "6"
        '
        'MarkOutside_6
        '
        Me.MarkOutside_6.Location = New System.Drawing.Point(1, 63)
        Me.MarkOutside_6.Name = "MarkOutside_6"
        Me.MarkOutside_6.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_6.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_6.Text = "7"
        '
        'MarkOutside_7
        '
        Me.MarkOutside_7.Location = New System.Drawing.Point(1, 43)
        Me.MarkOutside_7.Name = "MarkOutside_7"
        Me.MarkOutside_7.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_7.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_7.Text = "8"
        '
        'MarkOutside_8
        '
        Me.MarkOutside_8.Location = New System.Drawing.Point(1, 23)
        Me.MarkOutside_8.Name = "MarkOutside_8"
        Me.MarkOutside_8.Size = New System.Drawing.Size(16, 14)
        Me.MarkOutside_8.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkOutside_8.Text = "9"
        '
        'MarkInside_0
        '
        Me.MarkInside_0.Location = New System.Drawing.Point(1, 183)
        Me.MarkInside_0.Name = "MarkInside_0"
        Me.MarkInside_0.Size = New System.Drawing.Size(16, 14)
        Me.MarkInside_0.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkInside_0.Text = "1"
        '
        'MarkInside_1
        '
        Me.MarkInside_1.Location = New System.Drawing.Point(1, 163)
        Me.MarkInside_1.Name = "MarkInside_1"
        Me.MarkInside_1.Size = New System.Drawing.Size(16, 14)
        Me.MarkInside_1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkInside_1.Text = "2"
        '
        'MarkInside_2
        '
        Me.MarkInside_2.Location = New System.Drawing.Point(1, 143)
        Me.MarkInside_2.Name = "MarkInside_2"
        Me.MarkInside_2.Size = New System.Drawing.Size(16, 14)
        Me.MarkInside_2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.MarkInside_2.Text = "3"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(1, 123)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(16, 14)
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label30.Text = "4"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(1, 103)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(16, 14)
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label31.Text = "5"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(1, 83)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(16, 14)
        Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label75.Text = "6"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(1, 63)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(16, 14)
        Me.Label76.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label76.Text = "7"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(1, 43)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(16, 14)
        Me.Label77.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label77.Text = "8"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(1, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(16, 14)
        Me.Label78.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label78.Text = "9"
        '
        'picDoorO
        '
        Me.picDoorO.Name = "picDoorO"
        Me.picDoorO.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'picDoorI
        '
        Me.picDoorI.Name = "picDoorI"
        Me.picDoorI.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'OutsideStackOn_1
        '
        Me.OutsideStackOn_1.Location = New System.Drawing.Point(1, 2)
        Me.OutsideStackOn_1.Name = "OutsideStackOn_1"
        Me.OutsideStackOn_1.Size = New System.Drawing.Size(60, 14)
        Me.OutsideStackOn_1.Text = "Stack-On"
        '
        'OutsideStackOn_2
        '
        Me.OutsideStackOn_2.Location = New System.Drawing.Point(1, 20)
        Me.OutsideStackOn_2.Name = "OutsideStackOn_2"
        Me.OutsideStackOn_2.Size = New System.Drawing.Size(60, 14)
        Me.OutsideStackOn_2.Text = "Stack-On"
        '
        'OutsideStackOn_4
        '
        Me.OutsideStackOn_4.Location = New System.Drawing.Point(1, 2)
        Me.OutsideStackOn_4.Name = "OutsideStackOn_4"
        Me.OutsideStackOn_4.Size = New System.Drawing.Size(60, 14)
        Me.OutsideStackOn_4.Text = "Stack-On"
        '
        'OutsideStackOn_5
        '
        Me.OutsideStackOn_5.Location = New System.Drawing.Point(1, 20)
        Me.OutsideStackOn_5.Name = "OutsideStackOn_5"
        Me.OutsideStackOn_5.Size = New System.Drawing.Size(60, 14)
        Me.OutsideStackOn_5.Text = "Stack-On"
        '
        'InsideStackOn_1
        '
        Me.InsideStackOn_1.Location = New System.Drawing.Point(1, 2)
        Me.InsideStackOn_1.Name = "InsideStackOn_1"
        Me.InsideStackOn_1.Size = New System.Drawing.Size(60, 14)
        Me.InsideStackOn_1.Text = "Stack-On"
        '
        'InsideStackOn_4
        '
        Me.InsideStackOn_4.Location = New System.Drawing.Point(1, 2)
        Me.InsideStackOn_4.Name = "InsideStackOn_4"
        Me.InsideStackOn_4.Size = New System.Drawing.Size(60, 14)
        Me.InsideStackOn_4.Text = "Stack-On"
        '
        'InsideStackOn_5
        '
        Me.InsideStackOn_5.Location = New System.Drawing.Point(1, 20)
        Me.InsideStackOn_5.Name = "InsideStackOn_5"
        Me.InsideStackOn_5.Size = New System.Drawing.Size(60, 14)
        Me.InsideStackOn_5.Text = "Stack-On"
        '
        'pnlPartnumber0
        '
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0PN)
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0OPT)
        Me.pnlPartnumber0.Location = New System.Drawing.Point(10, 180)
        Me.pnlPartnumber0.Name = "pnlPartnumber0"
        Me.pnlPartnumber0.Size = New System.Drawing.Size(160, 200)
        Me.pnlPartnumber0.Tag = "0"
        '
        'lblFrame0PN
        '
        Me.lblFrame0PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame0PN.Name = "lblFrame0PN"
        Me.lblFrame0PN.Size = New System.Drawing.Size(140, 15)
        Me.lblFrame0PN.Text = ""
        Me.lblFrame0PN.Tag = "0"
        '
        'lblFrame0OPT
        '
        Me.lblFrame0OPT.Location = New System.Drawing.Point(142, 0)
        Me.lblFrame0OPT.Name = "lblFrame0OPT"
        Me.lblFrame0OPT.Size = New System.Drawing.Size(15, 15)
        Me.lblFrame0OPT.Tag = "0"
        '
        'pnlPartnumber1
        '
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1PN)
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1OPT)
        Me.pnlPartnumber1.Location = New System.Drawing.Point(10, 120)
        Me.pnlPartnumber1.Name = "pnlPartnumber1"
        Me.pnlPartnumber1.Size = New System.Drawing.Size(160, 60)
        Me.pnlPartnumber1.Tag = "1"
        '
        'lblFrame1PN
        '
        Me.lblFrame1PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame1PN.Name = "lblFrame1PN"
        Me.lblFrame1PN.Size = New System.Drawing.Size(140, 15)
        Me.lblFrame1PN.Text = ""
        Me.lblFrame1PN.Tag = "1"
        '
        'lblFrame1OPT
        '
        Me.lblFrame1OPT.Location = New System.Drawing.Point(142, 0)
        Me.lblFrame1OPT.Name = "lblFrame1OPT"
        Me.lblFrame1OPT.Size = New System.Drawing.Size(15, 15)
        Me.lblFrame1OPT.Tag = "1"
        '
        'pnlPartnumber2
        '
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2PN)
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2OPT)
        Me.pnlPartnumber2.Location = New System.Drawing.Point(10, 60)
        Me.pnlPartnumber2.Name = "pnlPartnumber2"
        Me.pnlPartnumber2.Size = New System.Drawing.Size(160, 60)
        Me.pnlPartnumber2.Tag = "2"
        '
        'lblFrame2PN
        '
        Me.lblFrame2PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame2PN.Name = "lblFrame2PN"
        Me.lblFrame2PN.Size = New System.Drawing.Size(140, 15)
        Me.lblFrame2PN.Text = ""
        Me.lblFrame2PN.Tag = "2"
        '
        'lblFrame2OPT
        '
        Me.lblFrame2OPT.Location = New System.Drawing.Point(142, 0)
        Me.lblFrame2OPT.Name = "lblFrame2OPT"
        Me.lblFrame2OPT.Size = New System.Drawing.Size(15, 15)
        Me.lblFrame2OPT.Tag = "2"
        '
        'lblDoorSwingIndicator
        '
        Me.lblDoorSwingIndicator.Location = New System.Drawing.Point(180, 395)
        Me.lblDoorSwingIndicator.Name = "lblDoorSwingIndicator"
        Me.lblDoorSwingIndicator.Size = New System.Drawing.Size(115, 15)
        Me.lblDoorSwingIndicator.Text = "Left Swing"
        '
        'C1DockingTab
        '
        Me.C1DockingTab.Controls.Add(Me.c1dtpPanelTypes)
        Me.C1DockingTab.Controls.Add(Me.c1dtpProperties)
        Me.C1DockingTab.Location = New System.Drawing.Point(930, 55)
        Me.C1DockingTab.Name = "C1DockingTab"
        Me.C1DockingTab.Size = New System.Drawing.Size(300, 610)
        '
        'c1dtpPanelTypes
        '
        Me.c1dtpPanelTypes.Controls.Add(Me.tlbPanelType)
        Me.c1dtpPanelTypes.Controls.Add(Me.Label96)
        Me.c1dtpPanelTypes.Controls.Add(Me.cboTypes)
        Me.c1dtpPanelTypes.Controls.Add(Me.Label57)
        Me.c1dtpPanelTypes.Controls.Add(Me.txtPanelTypeDescription)
        Me.c1dtpPanelTypes.Controls.Add(Me.lstTypesList)
        Me.c1dtpPanelTypes.Location = New System.Drawing.Point(4, 22)
        Me.c1dtpPanelTypes.Name = "c1dtpPanelTypes"
        Me.c1dtpPanelTypes.Size = New System.Drawing.Size(292, 584)
        Me.c1dtpPanelTypes.Text = "Panel Types"
        '
        'tlbPanelType
        '
        Me.tlbPanelType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSavePanelType, Me.btnOpenPanelType, Me.btnPreviewPanelType, Me.mnuDeleteType, Me.mnuRefreshType, Me.ToolStripButton6})
        Me.tlbPanelType.Location = New System.Drawing.Point(0, 0)
        Me.tlbPanelType.Name = "tlbPanelType"
        Me.tlbPanelType.Size = New System.Drawing.Size(292, 25)
        '
        'btnSavePanelType
        '
        Me.btnSavePanelType.Name = "btnSavePanelType"
        Me.btnSavePanelType.Text = "Save"
        Me.btnSavePanelType.Tag = "Save"
        '
        'btnOpenPanelType
        '
        Me.btnOpenPanelType.Name = "btnOpenPanelType"
        Me.btnOpenPanelType.Text = "Open"
        Me.btnOpenPanelType.Tag = "Open"
        '
        'btnPreviewPanelType
        '
        Me.btnPreviewPanelType.Name = "btnPreviewPanelType"
        Me.btnPreviewPanelType.Text = "Preview"
        Me.btnPreviewPanelType.Tag = "Preview"
        '
        'mnuDeleteType
        '
        Me.mnuDeleteType.Name = "mnuDeleteType"
        Me.mnuDeleteType.Text = "Delete"
        Me.mnuDeleteType.Tag = "Delete"
        '
        'mnuRefreshType
        '
        Me.mnuRefreshType.Name = "mnuRefreshType"
        Me.mnuRefreshType.Text = "Refresh"
        Me.mnuRefreshType.Tag = "Refresh"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Select"
        Me.ToolStripButton6.Tag = "Select"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(5, 30)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(280, 15)
        Me.Label96.Text = "Panel Type"
        '
        'cboTypes
        '
        Me.cboTypes.Location = New System.Drawing.Point(5, 48)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(280, 21)
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboTypes.Sorted = True
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(5, 75)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(280, 15)
        Me.Label57.Text = "Description"
        '
        'txtPanelTypeDescription
        '
        Me.txtPanelTypeDescription.Location = New System.Drawing.Point(5, 93)
        Me.txtPanelTypeDescription.Name = "txtPanelTypeDescription"
        Me.txtPanelTypeDescription.Size = New System.Drawing.Size(280, 20)
        '
        'lstTypesList
        '
        Me.lstTypesList.Location = New System.Drawing.Point(5, 150)
        Me.lstTypesList.Name = "lstTypesList"
        Me.lstTypesList.Size = New System.Drawing.Size(280, 420)
        Me.lstTypesList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstTypesList.Sorted = True
        '
        'c1dtpProperties
        '
        Me.c1dtpProperties.Controls.Add(Me.lblProperties)
        Me.c1dtpProperties.Controls.Add(Me.ToptrimPropertyGrid)
        Me.c1dtpProperties.Controls.Add(Me.ElementPropertyGrid)
        Me.c1dtpProperties.Controls.Add(Me.PanelPropertyGrid)
        Me.c1dtpProperties.Location = New System.Drawing.Point(4, 22)
        Me.c1dtpProperties.Name = "c1dtpProperties"
        Me.c1dtpProperties.Size = New System.Drawing.Size(292, 584)
        Me.c1dtpProperties.Text = "Properties"
        '
        'lblProperties
        '
        Me.lblProperties.Location = New System.Drawing.Point(5, 5)
        Me.lblProperties.Name = "lblProperties"
        Me.lblProperties.Size = New System.Drawing.Size(280, 16)
        Me.lblProperties.Text = "Properties"
        '
        'ToptrimPropertyGrid
        '
        Me.ToptrimPropertyGrid.Location = New System.Drawing.Point(5, 25)
        Me.ToptrimPropertyGrid.Name = "ToptrimPropertyGrid"
        Me.ToptrimPropertyGrid.Size = New System.Drawing.Size(282, 550)
        '
        'ElementPropertyGrid
        '
        Me.ElementPropertyGrid.Location = New System.Drawing.Point(5, 25)
        Me.ElementPropertyGrid.Name = "ElementPropertyGrid"
        Me.ElementPropertyGrid.Size = New System.Drawing.Size(282, 550)
        '
        'PanelPropertyGrid
        '
        Me.PanelPropertyGrid.Location = New System.Drawing.Point(5, 25)
        Me.PanelPropertyGrid.Name = "PanelPropertyGrid"
        Me.PanelPropertyGrid.Size = New System.Drawing.Size(282, 550)
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 500
        '
        'frmPanelBuilder
        '
        Me.ClientSize = New System.Drawing.Size(1235, 690)
        Me.Controls.Add(Me.C1DockingTab)
        Me.Controls.Add(Me.pnlDesign)
        Me.Controls.Add(Me.pnlGroup)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MnuToolBar)
        Me.Controls.Add(Me.mnuMain)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmPanelBuilder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ProjectPanel for PRIDALIN Matrix"
        CType(Me.Ex_BaseFrame_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelOptions_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_AddFrame_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_AddFrame_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_AddFrame_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ex_BaseFrame_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelOptions_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutsidePanel_Lag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsidePanel_Lag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDoorO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDoorI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrame0OPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrame1OPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrame2OPT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.c1dtpProperties.ResumeLayout(False)
        Me.tlbPanelType.ResumeLayout(False)
        Me.tlbPanelType.PerformLayout()
        Me.c1dtpPanelTypes.ResumeLayout(False)
        Me.C1DockingTab.ResumeLayout(False)
        Me.pnlPartnumber2.ResumeLayout(False)
        Me.pnlPartnumber1.ResumeLayout(False)
        Me.pnlPartnumber0.ResumeLayout(False)
        Me.InsidePanel_2.ResumeLayout(False)
        Me.InsidePanel_1.ResumeLayout(False)
        Me.InsidePanel_0.ResumeLayout(False)
        Me.OutsidePanel_2.ResumeLayout(False)
        Me.OutsidePanel_1.ResumeLayout(False)
        Me.OutsidePanel_0.ResumeLayout(False)
        Me.pnltype.ResumeLayout(False)
        Me.pnlSideLabel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlDesign.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Tab_Page_12.ResumeLayout(False)
        Me.Tab_Page_11.ResumeLayout(False)
        Me.Tab_Page_10.ResumeLayout(False)
        Me.Tab_Page_9.ResumeLayout(False)
        Me.Tab_Page_8.ResumeLayout(False)
        Me.Tab_Page_7.ResumeLayout(False)
        Me.Tab_Page_6.ResumeLayout(False)
        Me.Tab_Page_5.ResumeLayout(False)
        Me.Tab_Page_4.ResumeLayout(False)
        Me.Tab_Page_3.ResumeLayout(False)
        Me.Tab_Page_2.ResumeLayout(False)
        Me.Tab_Page_1.ResumeLayout(False)
        Me.Tab_Page_0.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlGroup.ResumeLayout(False)
        Me.mnuPopupTile.ResumeLayout(False)
        Me.mnuPopupTile.PerformLayout()
        Me.mnuPopupPanel.ResumeLayout(False)
        Me.mnuPopupPanel.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MnuToolBar.ResumeLayout(False)
        Me.MnuToolBar.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuInsertTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTileProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel0 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picStatusBarColor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Protected WithEvents mnuPopupPanel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCatalogView_Panel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCRemoveTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRemoveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlGroup As System.Windows.Forms.Panel
    Friend WithEvents Tab_Page_1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Quad_Fabric_1 As System.Windows.Forms.Label
    Friend WithEvents Dual_Fabric_1 As System.Windows.Forms.Label
    Friend WithEvents Quad_Steel_1 As System.Windows.Forms.Label
    Friend WithEvents Dual_Steel_1 As System.Windows.Forms.Label
    Friend WithEvents Tab_Page_11 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblStackNumber_2 As System.Windows.Forms.Label
    Friend WithEvents Ex_AddFrame_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lblStackNumber_1 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Ex_AddFrame_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lblStackNumber_0 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Ex_AddFrame_0 As System.Windows.Forms.PictureBox
End Class
