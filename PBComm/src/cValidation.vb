Option Explicit On

''' <summary>
''' Keeps file and panel type names free of the characters that a Windows file name can't hold.
''' </summary>
Public Class cValidation
    ''' <summary>
    ''' True for a typed character that a file name can't hold; control keys (Backspace, Enter)
    ''' pass.
    ''' </summary>
    Public Shared Function InvalidKeyChar(ByVal e As KeyPressEventArgs) As Boolean
        Return Not Char.IsControl(e.KeyChar) AndAlso "\/:*?""<>|".IndexOf(e.KeyChar) >= 0
    End Function
End Class
