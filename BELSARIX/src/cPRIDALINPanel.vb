' Holds a panel's height and type on top of cPanelInfo, with a read-only HeightSTR that turns the
' stored height into text through mPanelInfo on every read.
Option Strict Off
Option Explicit On

Imports PBComm

Public Class cPRIDALINPanel
    Inherits cPanelInfo

    Private Const PanelColorDefault = &HF1F1F1

    ''' <summary>
    ''' Values are not the numbers in the names: PH_2 = 5, PH_24 = 60 and PH_82 = 200.
    ''' </summary>
    Public Enum PanelHeights
        PH_0 = 0
        PH_2 = 5
        PH_8 = 20
        PH_16 = 40
        PH_24 = 60
        PH_34 = 80
        PH_42 = 100
        PH_50 = 120
        PH_58 = 140
        PH_66 = 160
        PH_82 = 200
    End Enum

    ''' <summary>
    ''' PT_None is -1, outside the 0 to 2 range, so an unset Panel_Type reads 0, which is
    ''' PT_Standard, not PT_None.
    ''' </summary>
    Public Enum PanelTypes
        PT_Standard = 0
        PT_Door = 1
        PT_StackOn = 2
        PT_None = -1
    End Enum

    ''' <summary>
    ''' Unlike the heights, each width value equals the number in its name.
    ''' </summary>
    Public Enum PanelWidths
        PW_0 = 0
        PW_24 = 24
        PW_30 = 30
        PW_36 = 36
        PW_42 = 42
        PW_48 = 48
    End Enum

    ''' <summary>
    ''' Starts at 0, which is PH_0, until Height is assigned.
    ''' </summary>
    Private Panel_Height As PanelHeights
    Private Panel_Type As PanelTypes

    Public Property Height() As PanelHeights
        Get
            Height = Panel_Height
        End Get
        Set(ByVal NewVal As PanelHeights)
            Panel_Height = NewVal
        End Set
    End Property

    Public Property Type() As PanelTypes
        Get
            Type = Panel_Type
        End Get
        Set(ByVal NewVal As PanelTypes)
            Panel_Type = NewVal
        End Set
    End Property

    Public ReadOnly Property HeightSTR() As String
        Get
            HeightSTR = mPanelInfo.ConvertPanelHeight_PH_STR(Panel_Height)
        End Get
    End Property

End Class
