' Stand-in for Excel's automation objects, which can't be had here: only the members PBPrint calls.
' CreateObject("Excel.Application") makes the Application. See OfficeFile.vb for what a workbook keeps.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public Property DisplayAlerts() As Boolean = True
        Public ReadOnly Property Workbooks() As New OfficeFiles(Of Workbook)("Book", Function(name, fileName) New Workbook(name, fileName))

        Public ReadOnly Property ActiveWorkbook() As Workbook
            Get
                Return Workbooks.Active
            End Get
        End Property

        Public ReadOnly Property ActiveCell() As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Selection
            End Get
        End Property
    End Class

    Public Class Workbook
        Inherits OfficeFile
        Public ReadOnly Property ActiveSheet() As Worksheet

        Friend Sub New(ByVal name As String, ByVal fileName As String)
            MyBase.New(name, ".xls")
            ActiveSheet = New Worksheet(Me)
            If fileName IsNot Nothing Then Open(fileName)
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly book As Workbook
        Friend Selection As Range

        Friend Sub New(ByVal book As Workbook)
            Me.book = book
            Selection = Range("A1")
        End Sub

        ''' <summary>
        ''' Always Sheet1 and read-only in this stub, unlike Excel, where a sheet's name can be set.
        ''' </summary>
        Public ReadOnly Property Name() As String = "Sheet1"

        Public Function Range(ByVal address As String) As Range
            Return New Range(Me, address)
        End Function

        ''' <summary>Pastes the clipboard's picture at the selected cell.</summary>
        Public Sub PasteSpecial(Optional ByVal Format As Object = Nothing)
            ' Format is ignored and only a picture is pasted, unlike Excel, where Format picks the
            ' clipboard format to paste.
            book.PastePicture(Selection.Address.Replace("$", ""))
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet, ByVal address As String)
            Me.sheet = sheet
            Me.Address = Regex.Replace(address.Replace("$", "").ToUpper(), "^([A-Z]+)(\d+)$", "$$$1$$$2")
        End Sub

        ''' <summary>The absolute address, such as $B$3.</summary>
        Public ReadOnly Property Address() As String

        Public Sub [Select]()
            sheet.Selection = Me
        End Sub
    End Class

End Namespace
