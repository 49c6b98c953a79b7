Imports System
Imports System.IO
Imports System.Drawing

Public Class PanelBuilder

    ' Globally declare a message title for the MsgBox and MsgBoxResult calls.
    Dim msgTitle As String = "ProjectPanel"
    ' Globally declare the name of the specific ProjectPanel instantiated.
    Private PanelBuilderName As String
    Private _pbClosed As Boolean = False

    ''' <summary>
    ''' Only "BELSARIX" is recognized. Any other name returns Nothing, which a Boolean function delivers
    ''' as False, so an unknown builder reads as not closed.
    ''' </summary>
    Public Function PanelBuilderClosed(ByVal pb As String) As Boolean

        Select Case pb
            Case "BELSARIX"
                Dim PC = New BELSARIX.cPBAM
                Return PC.PanelClosed
            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Shared, so no instance is needed. A name other than "BELSARIX" falls through and returns False,
    ''' the Boolean default.
    ''' </summary>
    Public Shared Function printPreviewClosed(ByVal Pb As String) As Boolean

        Select Case Pb
            Case "BELSARIX"
                Return BELSARIX.cPBAM.PrintPreviewClosed
        End Select

    End Function

    ''' <summary>
    ''' Errors from the refresh are shown in a critical message box and do not reach the caller.
    ''' </summary>
    Public Sub Refresh(ByVal pb As String)
        Try
            Select Case pb
                Case "BELSARIX"
                    Dim PC = New BELSARIX.cPBAM()
                    PC.RefreshPanelBuilder()
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, msgTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Names other than "BELSARIX" are ignored without error. The parameter shadows the field of the
    ''' same name, so this does not set that field.
    ''' </summary>
    Public Sub Design(ByVal bRegistered As Boolean, ByVal PanelBuilderName As String, ByVal isForSPec As Boolean)

        Select Case PanelBuilderName
            Case "BELSARIX"
                Dim PC = New BELSARIX.cPBAM()
                PC.LaunchPanelBuilder(bRegistered, isForSPec)
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Returns Nothing both for unknown names and when getting the icon throws, so callers must
    ''' check for Nothing.
    ''' </summary>
    Public Function PanelBuilderIcon(ByVal PanelBuilderName As String) As Icon
        Try
            Select Case PanelBuilderName
                Case "BELSARIX"
                    Dim Pbl = New BELSARIX.cPBAM
                    Return Pbl.PanelBuilderIcon
                Case Else
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same Nothing rules as the icon lookup.
    ''' </summary>
    Public Function PanelBuilderBitmap(ByVal PanelBuilderName As String) As Bitmap
        Try
            Select Case PanelBuilderName
                Case "BELSARIX"
                    Dim Pbl = New BELSARIX.cPBAM
                    Return Pbl.PanelBuilderBitmap
                Case Else
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' RootDir is rewritten on every call. The catalog code is written only when the file has none,
    ''' and catalogCode hands the stored or default value back to the caller.
    ''' </summary>
    Public Sub CreateIniFile(ByVal iniFileName As String, ByVal strAppPath As String, ByVal strIniPath As String, ByVal productName As String, ByRef catalogCode As String)
        ' Create an object of the Ini Handling class and load all the INI variables using the needed Setup method.
        Dim objIniFile As New PBComm.cComm

        ' Define the application root as the installation directory in the INI file.  This is primarily used for developers 
        ' to change between the master (check-in) and their current development project file set.
        objIniFile.INI_Write(iniFileName, "RootDir", strAppPath, strIniPath)

        ' Set the catalog code and write it to the INI file if it is missing.
        catalogCode = objIniFile.INI_Read(iniFileName, "Catalog Code", strIniPath, "")

        ' Empty means the key is missing or blank. "BELSARIX" defaults to "MTX" and any other product
        ' stores "???".
        If catalogCode = "" Then
            Select Case productName
                Case "BELSARIX"
                    catalogCode = "MTX"
                Case Else
                    catalogCode = "???"
            End Select


            objIniFile.INI_Write(iniFileName, "Catalog Code", catalogCode, strIniPath)
        End If

        objIniFile = Nothing

    End Sub


    ''' <summary>
    ''' Unknown codes return "???" without the prefix. For example, "MTX" gives "ProjectPanel for
    ''' PRIDALIN Matrix".
    ''' </summary>
    Public Function SetFormCaption(ByVal CatalogCode As String) As String

        Dim CaptionPrefix As String = "ProjectPanel for "

        Select Case CatalogCode
            Case "TOS"
                Return CaptionPrefix + "T/O/S"
            Case "TLE"
                Return CaptionPrefix + "TLE - Leverage"
            Case "TQL"
                Return CaptionPrefix + "TQL - Express Leverage"
            Case "TST"
                Return CaptionPrefix + "Transit"
            Case "RIE"
                Return CaptionPrefix + "IE"
            Case "TDI"
                Return CaptionPrefix + "District"
            Case "TAL"
                Return CaptionPrefix + "Altos"
            Case "TFF"
                Return CaptionPrefix + "Ledger"
            Case "RSS"
                Return CaptionPrefix + "Beside Storage"
            Case "HHN"
                Return CaptionPrefix + "Compose"
            Case "HAW"
                Return CaptionPrefix + "UniGroup Too"
            Case "HAN"
                Return CaptionPrefix + "Premise"
            Case "HPT"
                Return CaptionPrefix + "Patterns"
            Case "A47"
                Return CaptionPrefix + "DNA"
            Case "A70"
                Return CaptionPrefix + "DNA California"
            Case "A44"
                Return CaptionPrefix + "Stride"
            Case "HND"
                Return CaptionPrefix + "HON Abound"
            Case "MTX"
                Return CaptionPrefix + "PRIDALIN Matrix"
            Case "HFT"
                Return CaptionPrefix + "Canvas"
            Case "HEI"
                Return CaptionPrefix + "Ethospace"
            Case Else
                Return "???"
        End Select
    End Function
End Class
