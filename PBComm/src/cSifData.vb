' Holds one part's number, frame counters, frame levels, visibility and flattened flags, together
' with its SIF record.
Option Explicit On

Public Class cSifData
    Public PartNumber As String
    Public FrameON_Counter As Integer
    Public GTable_Counter As Integer
    Public FrameON_Level() As Integer
    Public sifData As New cSifDataStructure.SIFDataStructure
    Public visible As Boolean
    Public Flattened As Boolean
End Class
