Option Explicit On
Imports System.IO
Imports System.Text

''' <summary>
''' The hand-off to the catalog reader, which looks up a part number and writes its data and
''' options to an out file (PN=, PD=, ... PO=, OG=, ON=, OD=, OL= lines; empty when cancelled).
''' </summary>
Public Class cCatalogReader
    ''' <summary>
    ''' Writes the options already chosen (option codes, Chr(160) in place of spaces) as the one line
    ''' of the options file that the reader reads.
    ''' </summary>
    Public Shared Sub WriteOptionToTempFile(ByVal options As String, ByVal path As String)
        File.WriteAllText(path, options & Environment.NewLine, Encoding.Default)
    End Sub

    ''' <summary>
    ''' Asks the catalog reader of catalogCode for partNumber, with the options in optionsFile, and
    ''' returns when outFile is written; an empty out file reads as cancelled.
    ''' </summary>
    Public Shared Sub GetCatalogReader(ByVal catalogCode As String, ByVal partNumber As String, ByVal outFile As String, ByVal optionsFile As String, ByVal inProjectSpec As Boolean)
        CatalogReader.Reader.Read(catalogCode, partNumber, outFile, optionsFile)
    End Sub
End Class
