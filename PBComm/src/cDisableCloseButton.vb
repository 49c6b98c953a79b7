Option Explicit On

''' <summary>
''' Takes the close command (the title bar's X, Alt+F4) away from a form; closing it from code
''' still works.
''' </summary>
Public Class cDisableCloseButton
    Inherits NativeWindow

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_CLOSE As Integer = &HF060
    Private closeCommand As Boolean

    Public Sub DisableCloseButton(ByVal hWnd As IntPtr)
        AssignHandle(hWnd)
        Dim form As Form = CType(Control.FromHandle(hWnd), Form)
        AddHandler form.FormClosing, AddressOf Form_Closing
        ' Let go of the handle with the form, or a closed form's handle would still find this window.
        AddHandler form.HandleDestroyed, Sub() ReleaseHandle()
    End Sub

    ' The close command goes on to the form as a close message, which Form_Closing then refuses.
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then closeCommand = True
        MyBase.WndProc(m)
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If closeCommand Then e.Cancel = True
        closeCommand = False
    End Sub
End Class
