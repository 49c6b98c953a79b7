Option Explicit On

''' <summary>
''' A panel frame of a panel type: the SIF data of cSifData, with the frame's options, its door and
''' top cap settings, and (on the base frame) the stack-on count and the type's description.
''' </summary>
Public Class cPanelInfo
    Inherits cSifData

    Public DoorKnob As Boolean
    Public DoorSwingRight As Boolean
    Public Complete As Boolean
    Public TopCap As String
    Public TopTrimON_Counter As Integer
    Public TopTrimOptions As String
    Public StackOnCount As Integer
    Public FrameOptions As String
    Public FrameOptionDescriptions As String
    Public TypeDescription As String
End Class
