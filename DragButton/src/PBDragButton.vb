Option Explicit On

''' <summary>
''' A tile of the panel designer: a button-like control that paints its colour, caption and picture
''' inside a one-pixel border, with an option marker (picOption) that shows whether its options are
''' complete, and that carries where the tile is placed and its catalog (SIF) data.
''' </summary>
Public Class PBDragButton
    Inherits UserControl

    ''' <summary>
    ''' The side of the panel a tile is on. Several names share a value: 1 is outside, 2 inside.
    ''' </summary>
    Public Enum PanelLocations
        NoPanelLocation = 0
        UNKNOWN = 0
        plOutside = 1
        OUTSIDE = 1
        Inside_Panel = 2
        INSIDE = 2
        InPanel = 2
    End Enum

    Public Enum PlacementConstants
        NoPlacement = 0
    End Enum

    Protected WithEvents picOption As New PictureBox
    Protected lnLeft As New Label
    Protected lnTop As New Label
    Protected lnRight As New Label
    Protected lnBottom As New Label

    Public ACADColor As String
    Public Placed As Boolean
    Public Placeable As PlacementConstants
    Public PanelLocation As PanelLocations
    Public Level As Integer
    Public StackOnLevel As Integer
    Public Index As Integer
    Public PartNumber As String
    Public TileON_Counter As Integer
    Public TileON_Level() As Integer
    Public TileOptions As String
    Public TileOptionDescriptions As String
    Public GTable_Counter As Integer
    Public sifData As PBComm.cSifDataStructure.SIFDataStructure

    Private m_Caption As String
    Private m_Picture As Image
    Private m_Complete As Boolean

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        For Each line As Label In {lnLeft, lnTop, lnRight, lnBottom}
            line.BackColor = Color.Black
            line.AutoSize = False
        Next
        lnLeft.Dock = DockStyle.Left
        lnTop.Dock = DockStyle.Top
        lnRight.Dock = DockStyle.Right
        lnBottom.Dock = DockStyle.Bottom
        picOption.BackColor = Color.Red
        Controls.AddRange(New Control() {picOption, lnLeft, lnTop, lnRight, lnBottom})
    End Sub

    Public Property ButtonColor() As Color
        Get
            Return BackColor
        End Get
        Set(ByVal value As Color)
            BackColor = value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return m_Caption
        End Get
        Set(ByVal value As String)
            m_Caption = value
            Invalidate()
        End Set
    End Property

    Public Property Picture() As Image
        Get
            Return m_Picture
        End Get
        Set(ByVal value As Image)
            m_Picture = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The option marker is green when the tile's options are complete and red when not.
    ''' </summary>
    Public Property Complete() As Boolean
        Get
            Return m_Complete
        End Get
        Set(ByVal value As Boolean)
            m_Complete = value
            picOption.BackColor = If(value, Color.LimeGreen, Color.Red)
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If m_Picture IsNot Nothing Then e.Graphics.DrawImage(m_Picture, ClientRectangle)
        TextRenderer.DrawText(e.Graphics, m_Caption, Font, ClientRectangle, ForeColor, _
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
    End Sub
End Class
