Option Explicit On

''' <summary>
''' What the parts share about the running panel builder: its icon and bitmap, set by PBSPC's
''' StartApp, and the option rows of a panel type for the print preview.
''' </summary>
Public Class cPanelBuilder
    Public Shared PanelIcon As Icon
    Public Shared PanelBitmap As Bitmap

    ''' <summary>
    ''' The option rows of one panel type: ItemCount is the last row's index; each row has its part
    ''' number, side ("In", "Out" or " "), option codes, descriptions, lines and level.
    ''' </summary>
    Public Structure PanelOptionPreviewType
        Public ItemCount As Integer
        Public Side() As String
        Public PN() As String
        Public OC() As String
        Public OD() As String
        Public UL() As String
        Public IndexLevel() As Integer
    End Structure
End Class
