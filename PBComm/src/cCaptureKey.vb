Option Explicit On

''' <summary>
''' The state of the mouse buttons and modifier keys at the time of the call.
''' </summary>
Public Class cCaptureKey
    ''' <summary>
    ''' Negative while the key (Keys.LButton, RButton, MButton, ShiftKey, ControlKey or Menu) is
    ''' down, else 0.
    ''' </summary>
    Public Shared Function GetAsyncKeyState(ByVal vKey As Integer) As Short
        Dim down As Boolean
        Select Case CType(vKey, Keys)
            Case Keys.LButton : down = (Control.MouseButtons And MouseButtons.Left) <> 0
            Case Keys.RButton : down = (Control.MouseButtons And MouseButtons.Right) <> 0
            Case Keys.MButton : down = (Control.MouseButtons And MouseButtons.Middle) <> 0
            Case Keys.ShiftKey : down = (Control.ModifierKeys And Keys.Shift) <> 0
            Case Keys.ControlKey : down = (Control.ModifierKeys And Keys.Control) <> 0
            Case Keys.Menu : down = (Control.ModifierKeys And Keys.Alt) <> 0
        End Select
        Return If(down, Short.MinValue, 0S)
    End Function
End Class
