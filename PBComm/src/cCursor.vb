Option Explicit On

''' <summary>
''' The designer's cursors by number: 5 insertion refused, 6 stack-on refused, 7 insertion allowed.
''' Their own art is missing, so standard cursors stand in for it.
''' </summary>
Public Class cCursor
    Public customCursors As New Dictionary(Of Integer, Cursor) From {{5, Cursors.No}, {6, Cursors.No}, {7, Cursors.Cross}}
End Class
