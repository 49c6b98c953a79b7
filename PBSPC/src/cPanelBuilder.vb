' Prepares the application before its main form opens, and later writes project settings back to
' the INI file. StartApp fills cDeclare with the temp, Windows and INI paths. It stops on a
' large-font setting or when CheckScreenResolution reports True. It then has
' ProjectPanel.PanelBuilder create the INI file, validates the catalog code, and hands the icon
' and bitmap to PBComm.cPanelBuilder. UpdateProject_INIFile depends on the iniFileName and
' strINIPath values that StartApp sets, so it must run afterwards.
Option Explicit On

Imports System.Threading.Thread
Imports System.Diagnostics.Process
Imports System.Windows.Forms.Application
Imports System.IO

Public Class cPanelBuilder

    Public Shared PrintPreview As Boolean
    Friend Shared ClosePanelBuilder As Boolean
    Friend Shared DesignPanel As Boolean

    Public Function StartApp(ByVal tmpPath As String, ByVal Panelbuilder As String) As Boolean


        Try
            cDeclare.sTempFilePath = tmpPath
            ' An empty or Nothing argument compares equal to "" in VB, so it falls back to the
            ' TEMP environment variable.
            If cDeclare.sTempFilePath = "" Then cDeclare.sTempFilePath = System.Environment.GetEnvironmentVariable("TEMP")

            cDeclare.iniFileName = Panelbuilder

            cDeclare.strPathWin = Environ("Windir")
            cDeclare.strPathWinHelp = cDeclare.strPathWin & "\Help"
            cDeclare.strPathWinSys = cDeclare.strPathWin & "\System"

            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\LanleVel\"

            ' For example, Panelbuilder "Demo" gives a path ending in "\LanleVel\Demo.ini" under
            ' the common application data folder.
            cDeclare.strINIPath = sPath & cDeclare.iniFileName & ".ini"

            cDeclare.strAPPPath = System.AppDomain.CurrentDomain.BaseDirectory
            Dim objFont As PBComm.cFont = New PBComm.cFont
            ' These early exits return False without a message from this method, so the caller
            ' never opens the form.
            If objFont.UsingLargFont Then
                Return False
            End If
            Dim objResolution As New PBComm.cResolution

            If objResolution.CheckScreenResolution Then
                Return False
            End If

            Dim objPanelbuilder As New ProjectPanel.PanelBuilder
            objPanelbuilder.CreateIniFile(cDeclare.iniFileName, cDeclare.strAPPPath, cDeclare.strINIPath, Panelbuilder, cDeclare.CatalogCode)

            ' After CreateIniFile, an empty or "???" catalog code ends startup with a warning and
            ' a False result.
            If (cDeclare.CatalogCode = "" Or cDeclare.CatalogCode = "???") Then
                MsgBox("The Catalog Code in the ini file was incorrect." & Chr(13) & "ProjectPanel will stop run.", MsgBoxStyle.Exclamation, "ProjectPanel - Error")
                objPanelbuilder = Nothing
                Return False
            End If


            cDeclare.PanelIcon = objPanelbuilder.PanelBuilderIcon(Panelbuilder)
            PBComm.cPanelBuilder.PanelIcon = cDeclare.PanelIcon

            PBComm.cPanelBuilder.PanelBitmap = objPanelbuilder.PanelBuilderBitmap(Panelbuilder)

            objPanelbuilder = Nothing
            ' The short pause and DoEvents let pending window messages be processed before the
            ' caller shows its dialog.
            Sleep(100)
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            ' Any exception along the way is shown in a message box titled with sTITLE and turns
            ' into a False result.
            MsgBox(ex.Message, MsgBoxStyle.Critical, cDeclare.sTITLE)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes five project settings into the INI section named by iniFileName, at strINIPath, using
    ''' the current cDeclare values.
    ''' </summary>
    Public Sub UpdateProject_INIFile()

        Dim myPBComm As New PBComm.cComm
        myPBComm.INI_Write(cDeclare.iniFileName, "Project Path", cDeclare.strTheProjectPath, cDeclare.strINIPath)
        myPBComm.INI_Write(cDeclare.iniFileName, "Project Name", cDeclare.strTheProjectName, cDeclare.strINIPath)
        myPBComm.INI_Write(cDeclare.iniFileName, "3DSym Path", cDeclare.strThe3DSym_Dir, cDeclare.strINIPath)
        myPBComm.INI_Write(cDeclare.iniFileName, "Drawing Path", cDeclare.strTheDrawings_Dir, cDeclare.strINIPath)
        myPBComm.INI_Write(cDeclare.iniFileName, "SIF Path", cDeclare.strTheSIFFiles_Dir, cDeclare.strINIPath)

        myPBComm = Nothing
    End Sub




End Class
