Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Answers the modal windows (message boxes and dialogs) that a step opens, in order, as a user
''' would: a String presses the button with that text, an Action(Of Form) does more. Dispose fails
''' the test if a window opened that no answer was left for (it is cancelled) or an answer is unused.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New List(Of Form)
    Private ReadOnly unexpected As New List(Of String)
    Private WithEvents poll As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ByVal ParamArray answers() As Object)
        For Each answer As Object In answers
            Dim text As String = TryCast(answer, String)
            Dim act As [Delegate] = TryCast(answer, [Delegate])
            Me.answers.Enqueue(If(text Is Nothing, Sub(f) act.DynamicInvoke(f), Sub(f) Press(f, text)))
        Next
    End Sub

    ''' <summary>Clicks the button of the window whose text, without its "&amp;", is text.</summary>
    Public Shared Sub Press(ByVal window As Control, ByVal text As String)
        Find(Of Button)(window, Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal fits As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            Dim found As T = TryCast(child, T)
            If found IsNot Nothing AndAlso fits(found) Then Return found
            found = Find(Of T)(child, fits)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks a menu item, or a toolbar button with the mouse.</summary>
    Public Shared Sub Click(ByVal button As ToolStripItem)
        If TypeOf button.Owner Is ToolStripDropDown Then
            button.PerformClick()
            Exit Sub
        End If
        Dim centre As Point = button.Bounds.Location + New Size(button.Width \ 2, button.Height \ 2)
        For Each name As String In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            Raise(button.Owner, name, New MouseEventArgs(MouseButtons.Left, 1, centre.X, centre.Y, 0))
        Next
    End Sub

    ''' <summary>Raises the control's KeyDown event for key, as a key press on it does.</summary>
    Public Shared Sub KeyDown(ByVal target As Control, ByVal key As Keys)
        Raise(target, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Shared Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Lets the windows handle what is waiting, as the message loop would.</summary>
    Public Shared Sub Settle(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Private Sub poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If window.Modal AndAlso window.Visible AndAlso Not answered.Contains(window) Then
                answered.Add(window)
                If answers.Count > 0 Then
                    ' Answered from a tick of its own, not inside this one, so that a window the
                    ' answer opens is answered too.
                    Dim answer As Action(Of Form) = answers.Dequeue()
                    Dim once As New Timer With {.Interval = 1}
                    AddHandler once.Tick, Sub()
                                              once.Stop()
                                              Try
                                                  answer(window)
                                              Catch ex As Exception
                                                  unexpected.Add(ex.ToString())
                                              End Try
                                          End Sub
                    once.Start()
                Else
                    unexpected.Add(window.Text)
                    window.DialogResult = DialogResult.Cancel
                End If
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        poll.Stop()
        Assert.Empty(unexpected)
        Assert.Empty(answers)
    End Sub
End Class
