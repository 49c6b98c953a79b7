' Groups a part's SIF fields as strings, and the four two-dimensional arrays stay Nothing until
' something sizes and assigns them.
Option Explicit On

Public Class cSifDataStructure

    Public Structure SIFDataStructure
        Public PD As String
        Public PL As String
        Public WT As String
        Public PZ As String
        Public IM As String
        Public CG As String
        Public VO As String
        Public ONs(,) As String
        Public ODs(,) As String
        Public OGs(,) As String
        Public OLs(,) As String
    End Structure

End Class
