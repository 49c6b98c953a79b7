' Holds application-wide state as Shared fields: temp, Windows, INI and project paths, the INI
' file name, catalog code, title, icon and panel-type data. Every field is Shared, so all code in
' the process reads and writes one copy. Values stay empty until assigned, and StartApp sets most
' of the path fields before the main form opens.
Option Explicit On
Imports System.Environment
Imports System.Threading.Thread
Imports System.Drawing
Imports System.Windows.Forms
Public Class cDeclare
    ''' <summary>
    ''' Created once, when the class is first used, and then shared by every caller in the process.
    ''' </summary>
    Public Shared panelinfo As New cSifData
    Public Shared PanelIcon As Icon
    Public Shared iniFileName As String
    Public Shared strINIPath As String
    Public Shared strPathWin As String
    Public Shared strPathWinHelp As String
    Public Shared strPathWinSys As String
    Public Shared strAPPPath As String
    Public Shared strTheProjectName As String
    Public Shared strThe3DSym_Dir As String
    Public Shared strTheSIFFiles_Dir As String
    Public Shared strTheProjectPath As String
    Public Shared strTheDrawings_Dir As String
    Public Shared strTheMDBPath As String
    Public Shared CatalogCode As String
    Public Shared sTITLE As String
    Public Shared sTempFilePath As String
    Public Shared Design As Boolean

    Public Shared strPanelTypeName As String
    Public Shared bmpPanelType As Bitmap
    Public Shared TypeIndex As Integer
End Class
