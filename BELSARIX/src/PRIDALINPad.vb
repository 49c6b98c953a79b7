' Represents one tile as a control whose look follows its tile type. Assigning Type records the
' type and, in one step, sets the button colour, a text CAD colour code, the caption, the fabric
' tag and the enabled state. Changing Enabled fires the EnabledChanged handler, which shows or
' hides the option picture, so the two types that switch the pad off also hide that picture.
' TileHeight stores a height enum whose value becomes the control's pixel height. Hovering over
' the option picture builds a tooltip from the tile's selected options, taken in the order of the
' graphic options form.
Option Strict Off
Option Explicit On

Imports PBComm

Public Class PRIDALINPad

    ''' <summary>
    ''' Each value is the pixel height the control takes when TileHeight is set, at 2.5 pixels per
    ''' unit in the name: TH_24 = 60 and TH_80 = 200. TH_0 is 1, not 0, so a zero tile still leaves
    ''' the control 1 pixel tall.
    ''' </summary>
    Public Enum TileHeights
        TH_0 = 1
        TH_8 = 20
        TH_16 = 40
        TH_24 = 60
        TH_32 = 80
        TH_40 = 100
        TH_48 = 120
        TH_56 = 140
        TH_64 = 160
        TH_72 = 180
        TH_80 = 200
    End Enum

    ''' <summary>
    ''' Values run 0 to 23 without gaps, and None_PT is 0, so an unset Tile_Type or Tile_PlaceType
    ''' reads as None_PT.
    ''' </summary>
    Public Enum TileTypes
        None_PT = 0
        Tackable = 1
        Steel = 2
        Quad_Elect_Fab = 3
        Quad_Elect_Paint = 4
        White_Board = 5
        Laminate = 6
        Perforated = 7
        Bottom_Glass = 8
        Front_Glass = 9
        Open_Frame = 10
        Bottom_Open = 11
        Embossed = 12
        Utility = 13
        Front_Glass_Back = 14
        Bottom_Glass_Back = 15
        Open_Back = 16
        Bottom_Open_Back = 17
        Dual_Elect_Fab = 18
        Dual_Elect_Paint = 19
        Off_Modular_MID = 20
        Off_Modular_TOP = 21
        Special = 22
        Veneer = 23
    End Enum

    ''' <summary>
    ''' Starts at TH_8, but the control is only resized once TileHeight is assigned; this
    ''' initializer alone changes no height.
    ''' </summary>
    Private Tile_Height As TileHeights = TileHeights.TH_8

    ''' <summary>
    ''' Tile_PlaceType is kept apart from Tile_Type: setting it through PlacedType changes no
    ''' colour, caption, tag or enabled state.
    ''' </summary>
    Private Tile_PlaceType As TileTypes
    Private Tile_Type As TileTypes
    Private Tile_LinearTrim As Boolean

    ''' <summary>
    ''' Hidden from the designer's property grid; the text is worked out from Tile_Type on every
    ''' read, so it always follows the latest Type assignment.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public ReadOnly Property TypeSTR() As String
        Get
            TypeSTR = mTileInfo.ConvertTileType_TT_STR(Tile_Type)
        End Get
    End Property

    Public Property lineartrim() As Boolean
        Get
            lineartrim = Tile_LinearTrim
        End Get
        Set(ByVal NewVal As Boolean)
            Tile_LinearTrim = NewVal
        End Set
    End Property

    Public Property Type() As TileTypes
        Get
            Type = Tile_Type
        End Get
        Set(ByVal NewVal As TileTypes)
            Tile_Type = NewVal
            ' All 24 types have a case. A value outside the enum leaves colour, CAD code and
            ' caption as they were. The CAD codes are text, and several types share one, e.g.
            ' Open_Frame, Bottom_Open and White_Board all use "255". Every type starts enabled and
            ' without the fabric tag, which only the cases below set.
            Tag = ""
            ' Setting Enabled raises EnabledChanged whenever the value actually changes, and that
            ' handler makes picOption.Visible match it, so types that later set Enabled = False
            ' also hide the picture.
            Enabled = True
            Select Case Tile_Type
                Case TileTypes.None_PT
                    ButtonColor = mDeclare.cColor.tileColorNone
                    ACADColor = "250"
                    Caption = "None"
                Case TileTypes.Tackable
                    ButtonColor = mDeclare.cColor.tileColorTackable
                    ACADColor = "153"
                    Caption = "Tackable"
                    Tag = "Fabric"  'This is used by the nest sheet to determine if the tile needs material
                Case TileTypes.Steel
                    ButtonColor = mDeclare.cColor.tileColorSteel
                    ACADColor = "137"
                    Caption = "Steel"
                ' Laminate and Veneer share CAD code "036" but get different button colours.
                Case TileTypes.Laminate
                    ButtonColor = mDeclare.cColor.tileColorLaminate
                    ACADColor = "036"
                    Caption = "Laminate"
                Case TileTypes.Front_Glass
                    ButtonColor = mDeclare.cColor.tileColorGlazed
                    ACADColor = "131"
                    Caption = "Glass Frame"
                Case TileTypes.Bottom_Glass
                    ButtonColor = mDeclare.cColor.tileColorGlazed
                    ACADColor = "131"
                    Caption = "Botom Glass"
                ' The _Back glass types keep the glazed button colour but use CAD code "111"
                ' instead of the "131" of the front glass types.
                Case TileTypes.Front_Glass_Back
                    ButtonColor = mDeclare.cColor.tileColorGlazed
                    ACADColor = "111"
                    Caption = "Front_Glass_Bk"
                Case TileTypes.Bottom_Glass_Back
                    ButtonColor = mDeclare.cColor.tileColorGlazed
                    ACADColor = "111"
                    Caption = "Bottom_Glass_Bk"
                Case TileTypes.Open_Frame
                    ButtonColor = mDeclare.cColor.tileColorOpen
                    ACADColor = "255"
                    Caption = "Open Frame"
                ' Open_Back and Bottom_Open_Back are the only types that leave the pad disabled,
                ' and through EnabledChanged they also hide picOption.
                Case TileTypes.Open_Back
                    ButtonColor = mDeclare.cColor.tileColorOpen
                    ACADColor = "255"
                    Caption = "Open_Bk"
                    Enabled = False
                Case TileTypes.Bottom_Open
                    ButtonColor = mDeclare.cColor.tileColorOpen
                    ACADColor = "255"
                    Caption = "Bottom Open"
                Case TileTypes.Bottom_Open_Back
                    ButtonColor = mDeclare.cColor.tileColorOpen
                    ACADColor = "255"
                    Caption = "Bottom_Open_Bk"
                    Enabled = False
                Case TileTypes.Utility
                    ButtonColor = mDeclare.cColor.tileColorOpen
                    ACADColor = "254"
                    Caption = "Utility"
                Case TileTypes.White_Board
                    ButtonColor = mDeclare.cColor.tileColorWhiteboard
                    ACADColor = "255"
                    Caption = "White Board"
                Case TileTypes.Perforated
                    ButtonColor = mDeclare.cColor.tileColorPerforated
                    ACADColor = "9"
                    Caption = "Perforated"
                ' The electrical types copy the colour and CAD code of a base finish. The Fab ones
                ' match Tackable and carry the fabric tag, and the Paint ones match Steel.
                Case TileTypes.Quad_Elect_Fab
                    ButtonColor = mDeclare.cColor.tileColorTackable
                    ACADColor = "153"
                    Caption = "Quad_Elect_Fab"
                    Tag = "Fabric"  'This is used by the nest sheet to determine if the tile needs material
                Case TileTypes.Quad_Elect_Paint
                    ButtonColor = mDeclare.cColor.tileColorSteel
                    ACADColor = "137"
                    Caption = "Quad_Elect_Paint"
                Case TileTypes.Embossed
                    ButtonColor = mDeclare.cColor.tileColorPerforated
                    ACADColor = "9"
                    Caption = "Embossed"
                Case TileTypes.Dual_Elect_Fab
                    ButtonColor = mDeclare.cColor.tileColorTackable
                    ACADColor = "153"
                    Caption = "Dual_Elect_Fab"
                    Tag = "Fabric"  'This is used by the nest sheet to determine if the tile needs material
                Case TileTypes.Dual_Elect_Paint
                    ButtonColor = mDeclare.cColor.tileColorSteel
                    ACADColor = "137"
                    Caption = "Dual_Elect_Paint"
                ' Both off-modular types are styled and tagged exactly like Tackable, differing
                ' only in caption.
                Case TileTypes.Off_Modular_MID
                    ButtonColor = mDeclare.cColor.tileColorTackable
                    ACADColor = "153"
                    Caption = "Mid Off Modular"
                    Tag = "Fabric"  'This is used by the nest sheet to determine if the tile needs material
                Case TileTypes.Off_Modular_TOP
                    ButtonColor = mDeclare.cColor.tileColorTackable
                    ACADColor = "153"
                    Caption = "Top Off Modular"
                    Tag = "Fabric"  'This is used by the nest sheet to determine if the tile needs material
                Case TileTypes.Special
                    ButtonColor = mDeclare.cColor.tileColorSpecial
                    ACADColor = "050"
                    Caption = "Special"
                Case TileTypes.Veneer
                    ButtonColor = mDeclare.cColor.tileColorWood
                    ACADColor = "036"
                    Caption = "Veneer"
            End Select
        End Set
    End Property

    Public Property PlacedType As TileTypes
        Get
            PlacedType = Tile_PlaceType
        End Get
        Set(ByVal NewVal As TileTypes)
            Tile_PlaceType = NewVal
        End Set
    End Property

    Public Property TileHeight() As TileHeights
        Get
            TileHeight = Tile_Height
        End Get
        Set(ByVal NewVal As TileHeights)
            Tile_Height = NewVal
            ' Me.Height is the control's height in pixels, so the enum value is used directly as
            ' pixels; for example, TH_40 gives 100.
            Me.Height = Tile_Height
        End Set
    End Property

    Private Sub picOption_MouseHover(sender As Object, e As EventArgs) Handles picOption.MouseHover
        ' TileON_Counter above zero means there are options to list. Otherwise the tooltip is set
        ' to an empty string, so no text from an earlier hover stays attached.
        If TileON_Counter > 0 Then
            ToolTip.ToolTipTitle = PartNumber
            '********************************************************
            '* Build the option about information to diaplay in 
            '* the tooltip control.
            '********************************************************
            Dim tooltipSTR, tooltipTitle As String
            ' The header row goes through the same OptionsOnToolTip call as the option rows, but
            ' with 1 as the first argument and the column titles as its texts, followed by a
            ' dashed rule. The body starts with sifData.PD and a blank line.
            tooltipTitle = mComm.OptionsOnToolTip(1, "Option", "Description")
            tooltipTitle = tooltipTitle & "-----------------------------------------------------"
            tooltipSTR = sifData.PD & vbCr & vbCr
            tooltipSTR = tooltipSTR & tooltipTitle & vbCr
            Dim GCount, OCount, OLevel As Integer
            '********************************************************
            '*  Now display them in the order they appear in on the 
            '*  Graphic options screen/form.
            '********************************************************
            For GCount = 1 To cTile(Index).GTable_Counter
                ' Both loops are 1-based. GCount runs over the graphic groups of cTile(Index), and
                ' TileON_Level(GCount) bounds how many entries of sifData.ONs and ODs that group
                ' adds. A level of 0 adds nothing; levels 2 and 1 give three rows, in group order
                ' and then option order.
                OLevel = cTile(Index).TileON_Level(GCount)
                For OCount = 1 To OLevel
                    tooltipSTR = tooltipSTR & mComm.OptionsOnToolTip(TileON_Counter, sifData.ONs(GCount, OCount), sifData.ODs(GCount, OCount))
                Next OCount
            Next GCount
            ' The tooltip is attached to the control cast from sender, which for this handler is
            ' always picOption.
            ToolTip.SetToolTip(CType(sender, Control), tooltipSTR)
        Else
            ToolTip.SetToolTip(CType(sender, Control), "")
        End If
    End Sub


    Private Sub PRIDALINPad_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Mirrors the pad's enabled state onto the option picture, so a disabled pad never shows
        ' it.
        If CType(sender, Control).Enabled = True Then
            picOption.Visible = True
        Else
            picOption.Visible = False
        End If
    End Sub

    Private Sub PRIDALINPad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
