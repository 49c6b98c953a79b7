' Stand-in for Excel and Word, which can't be had here: a workbook or document that keeps the
' pictures pasted into it (where each went, and the picture as PNG) and writes them to its file on
' Save and SaveAs, one line each: place, a tab, the picture in base64. Open reads such a file back.
Imports System.Reflection

Public MustInherit Class OfficeFile
    Private ReadOnly extension As String
    Private fullName As String
    Private ReadOnly pictures As New List(Of String)

    Protected Sub New(ByVal name As String, ByVal extension As String)
        Me.Name = name
        Me.extension = extension
    End Sub

    Public Property Name() As String

    Protected Sub Open(ByVal fileName As String)
        SetFileName(fileName)
        pictures.AddRange(File.ReadAllLines(fileName).Where(Function(line) line.Contains(vbTab)))
    End Sub

    Public Sub Save()
        File.WriteAllLines(If(fullName, Name), pictures)
    End Sub

    ''' <summary>A name without an extension gets the program's own, as the program does.</summary>
    Public Sub SaveAs(ByVal fileName As String)
        SetFileName(fileName)
        If Not Name.Contains(".") Then SetFileName(fileName & extension)
        Save()
    End Sub

    Private Sub SetFileName(ByVal fileName As String)
        fullName = fileName
        Name = fileName.Substring(fileName.LastIndexOfAny({"\"c, "/"c}) + 1)
    End Sub

    ''' <summary>Pastes the clipboard's picture at place; with none there, nothing is pasted.</summary>
    Friend Sub PastePicture(ByVal place As String)
        Dim picture As Image = Clipboard.GetImage()
        If picture Is Nothing Then
            ' Mono's X11 clipboard keeps an image it was given but does not hand it back to its
            ' own process, so it is read where Mono keeps it.
            Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic
            Dim x11 As Type = GetType(Clipboard).Assembly.GetType("System.Windows.Forms.XplatUIX11")
            Dim store As Object = x11?.GetField("Clipboard", flags Or BindingFlags.Static)?.GetValue(Nothing)
            picture = TryCast(store?.GetType().GetField("image_source", flags Or BindingFlags.Instance)?.GetValue(store), Image)
        End If
        If picture Is Nothing Then Exit Sub
        Dim png As New MemoryStream
        picture.Save(png, Imaging.ImageFormat.Png)
        pictures.Add(place & vbTab & Convert.ToBase64String(png.ToArray()))
    End Sub

End Class

''' <summary>
''' The program's files: Add makes a new one (Book1, Document1, ...), Open reads one; either becomes
''' the active one.
''' </summary>
Public Class OfficeFiles(Of T As OfficeFile)
    Private ReadOnly prefix As String
    Private ReadOnly make As Func(Of String, String, T)
    Private count As Integer
    Friend Active As T

    Friend Sub New(ByVal prefix As String, ByVal make As Func(Of String, String, T))
        Me.prefix = prefix
        Me.make = make
    End Sub

    Public Function Add() As T
        count += 1
        Active = make(prefix & count, Nothing)
        Return Active
    End Function

    Public Function Open(ByVal fileName As String) As T
        Active = make("", fileName)
        Return Active
    End Function
End Class
