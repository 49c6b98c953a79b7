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
        Public Property ActiveDocument() As Document
        Public ReadOnly Property Documents() As Documents

        Public Sub New()
            Documents = New Documents(Me)
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly app As Application
        Private count As Integer

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Document
            count += 1
            app.ActiveDocument = New Document("Document" & count, Nothing)
            Return app.ActiveDocument
        End Function

        Public Function Open(ByVal fileName As String) As Document
            app.ActiveDocument = New Document("", fileName)
            Return app.ActiveDocument
        End Function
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

        ''' <summary>Pictures follow one another, so each goes at the end of the document.</summary>
        Friend Sub PasteAtEnd()
            PastePicture("end")
        End Sub
    End Class

    Public Class Bookmarks
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Public Function Item(ByVal name As String) As Bookmark
            Return New Bookmark(doc)
        End Function
    End Class

    Public Class Bookmark
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Public Function Range() As Range
            Return New Range(doc)
        End Function
    End Class

    Public Class Range
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Public Sub Paste()
            doc.PasteAtEnd()
        End Sub
    End Class

End Namespace
