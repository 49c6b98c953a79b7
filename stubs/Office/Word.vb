' Stand-in for Word's automation objects, which can't be had here: only the members PBPrint calls.
' CreateObject("Word.Application") makes the Application. See OfficeFile.vb for what a document keeps.
Imports System.Runtime.InteropServices

Namespace Word

    Public Enum WdAlertLevel
        wdAlertsNone = 0
    End Enum

    <ProgId("Word.Application")>
    Public Class Application
        Public Property DisplayAlerts() As WdAlertLevel
        Public ReadOnly Property Documents() As New OfficeFiles(Of Document)("Document", Function(name, fileName) New Document(name, fileName))

        Public ReadOnly Property ActiveDocument() As Document
            Get
                Return Documents.Active
            End Get
        End Property
    End Class

    Public Class Document
        Inherits OfficeFile
        Public ReadOnly Property Bookmarks() As Bookmarks

        Friend Sub New(ByVal name As String, ByVal fileName As String)
            MyBase.New(name, ".doc")
            Bookmarks = New Bookmarks(Me)
            If fileName IsNot Nothing Then Open(fileName)
        End Sub

        Public Function Range() As Range
            Return New Range(Me)
        End Function
    End Class

    Public Class Bookmarks
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        ''' <summary>
        ''' The one bookmark asked for, \EndOfSel, ends where the document does, so the document
        ''' stands for it: its Range is the bookmark's.
        ''' </summary>
        Public Function Item(ByVal name As String) As Document
            Return doc
        End Function
    End Class

    Public Class Range
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        ''' <summary>Pictures follow one another, so each goes at the end of the document.</summary>
        Public Sub Paste()
            doc.PastePicture("end")
        End Sub
    End Class

End Namespace
