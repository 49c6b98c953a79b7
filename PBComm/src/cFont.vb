Option Explicit On

''' <summary>
''' The large-font check of the start: the forms are laid out for normal fonts (96 dots per inch).
''' </summary>
Public Class cFont
    ''' <summary>
    ''' True, after telling the user, when the screen runs at more than 96 dots per inch.
    ''' </summary>
    Public Function UsingLargFont() As Boolean
        Using probe As New Control, g As Graphics = probe.CreateGraphics()
            If g.DpiX <= 96 Then Return False
        End Using
        MsgBox("ProjectPanel needs normal size fonts (96 DPI)." & vbCrLf & "Please change the display settings and start it again.", MsgBoxStyle.Exclamation, "ProjectPanel")
        Return True
    End Function
End Class
