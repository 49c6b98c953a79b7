Option Explicit On

''' <summary>
''' The screen size check of the start: the designer needs at least 1024 by 768 pixels.
''' </summary>
Public Class cResolution
    ''' <summary>
    ''' True, after telling the user, when the primary screen is smaller than 1024 by 768.
    ''' </summary>
    Public Function CheckScreenResolution() As Boolean
        Dim size As Size = Screen.PrimaryScreen.Bounds.Size
        If size.Width >= 1024 AndAlso size.Height >= 768 Then Return False
        MsgBox("ProjectPanel needs a screen resolution of at least 1024 by 768 pixels.", MsgBoxStyle.Exclamation, "ProjectPanel")
        Return True
    End Function
End Class
