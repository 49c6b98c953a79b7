Imports PBComm

Module mDeclare

    Public cColor As New cColorACAD
    ''' <summary>
    ''' Index 0 is unused by FabricColorLegend, which reads ColorText(1) to ColorText(10).
    ''' </summary>
    Public ColorColor(10) As Color
    Public ColorText(10) As String

    ''' <summary>
    ''' This is passed as the catalog code on every GetCatalogReader call.
    ''' </summary>
    Public CatalogCode As String = "MTX"
    Public STITLE As String = "ProjectPanel for PRIDALIN Matrix"
    Public iniFileName As String = "BELSARIX"

    'ini path
	Public strPathINI As String
	Public strTheProjectName As String
    Public strTheProjectPath As String


    Public strThe3DSym_Dir As String
    Public strTheSIFFiles_Dir As String

	'tile levels and statement options for match
    Public Tile_Level1 As Short
    Public Tile_Level2 As Short
    Public Tile_Level3 As Short
    Public Tile_Level4 As Short
    Public Tile_Level5 As Short
    Public Tile_Level6 As Short
    Public Tile_Level7 As Short
    Public Tile_Level8 As Short
    Public Tile_Level9 As Short
    Public Tile_Level10 As Short
    Public Tile_Level11 As Short
    Public Tile_Level12 As Short
    Public Tile_Level13 As Short
    Public Tile_Level14 As Short
    Public Tile_Level15 As Short
    Public Tile_Level16 As Short


	Public planSymbol2D As String
	Public planName2D As String
	Public strPanelTypeName As String
	Public bmpPanelType As Bitmap
    Public SelectedTypes() As String        'panel type is black,none selection is "" 
	Public Panel_type As String         'Porch Level ... Left Outside(2) ... #4A "Standard" or "Door"
    Public str_Prj_Pnl_Name() As String
    ''' <summary>
    ''' ShowPrintPreview joins entries 0 to count-1 of this array and TileColorTextLabelTop, so both
    ''' must hold at least that many.
    ''' </summary>
    Public TileColorTextLabel() As String
    Public TileColorTextLabelTop() As String
    Public PanelTypeBitmap() As Bitmap
    Public strFabricLegend(,) As String
    Public SelectedListIndex As Integer
    Public SelectionOk As Boolean
    Public TotalPanelType As Integer
    Public Text_Notes(,) As String
    Public strVersion As String
    Public pbCADVersion As String

	'True while a tile is captured, for Ctrl and a click on a panel to insert a copy of it
	Public Captured As Boolean
	Public typeChanged As Boolean
	Public Cancel As Boolean
	Public panelTop As Integer

    Public boolCatalogView As Boolean
    Public TypeDescription() As String
	Public runInsideProjectSpec As Boolean

	''' <summary>
	''' cPanel(0) supplies the door knob, swing and top cap settings for part numbers. cPanel(1) and
	''' cPanel(2) supply the stack-on heights.
	''' </summary>
	Public cPanel() As cPRIDALINPanel    'create object of catelog type cPanel()    "catelog type -input file"
	'for tile also use the cTile
    Public cTile() As PRIDALINPad

    Public PanelBuilderClosed As Boolean
    Public PMRegistered As Boolean
    Public PreviewPanelType() As String
    Public PreviewPanelTypeDescription() As String

End Module
