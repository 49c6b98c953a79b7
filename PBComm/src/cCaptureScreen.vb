Option Explicit On

''' <summary>
''' Pictures of what a control shows, for the print preview and the printout.
''' </summary>
Public Class cCaptureScreen
    ''' <summary>
    ''' A bitmap of what the control's client area shows on the screen, with its child controls,
    ''' once it is repainted.
    ''' </summary>
    Public Function GetFormImage(ByVal ctl As Control) As Bitmap
        ctl.Refresh()
        Dim bmp As New Bitmap(ctl.ClientSize.Width, ctl.ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(ctl.PointToScreen(Point.Empty), Point.Empty, bmp.Size)
        End Using
        Return bmp
    End Function
End Class
