' Stand-in for the CAD host (AutoCAD's in-process API), which can't be had here: only the members
' PBPrint calls. The host's active document writes every command it is sent to standard output.
Namespace ApplicationServices

    Public NotInheritable Class Application
        Private Shared ReadOnly app As New Interop.AcadApplication
        Private Shared ReadOnly documents As New DocumentCollection

        Public Shared ReadOnly Property AcadApplication() As Object
            Get
                Return app
            End Get
        End Property

        Public Shared ReadOnly Property DocumentManager() As DocumentCollection
            Get
                Return documents
            End Get
        End Property
    End Class

    Public Class DocumentCollection
        Public ReadOnly Property MdiActiveDocument() As Document = New Document
    End Class

    Public Class Document
        Public Sub SendStringToExecute(ByVal command As String, ByVal activate As Boolean, ByVal wrapUpInactiveDoc As Boolean, ByVal echoCommand As Boolean)
            Console.WriteLine("AutoCAD command: " & command.TrimEnd(ControlChars.Cr))
        End Sub
    End Class

End Namespace

Namespace Interop

    Public Class AcadApplication
        Public ReadOnly Property Caption() As String = "AutoCAD"
    End Class

End Namespace
