' Provides a COM-visible entry point that starts the application. It refuses to run when another
' process with the same name exists. It then runs StartApp and, only on success, shows the main
' form modally. The Boolean result tells the caller whether the form was shown.
Option Explicit On


Imports System.Diagnostics

<ComClass("3e79e68d-8b29-4098-ad92-603747cd7666", "e3c8c186-cee5-4052-b731-1d2f38f4e7a3", "b000f11f-92b4-4f35-888c-83edff64bd87")> _
Public Class cProjectPanel

    ''' <summary>
    ''' These GUIDs repeat the ComClass attribute values, and changing them breaks COM clients
    ''' registered against them.
    ''' </summary>
    Public Const ClassId As String = "3e79e68d-8b29-4098-ad92-603747cd7666"
    Public Const InterfaceId As String = "e3c8c186-cee5-4052-b731-1d2f38f4e7a3"
    Public Const EventsId As String = "b000f11f-92b4-4f35-888c-83edff64bd87"

    Public Function LaunchPanelBuilder(ByVal tmpFilePath As String, PanelBuilder As String) As Boolean
        Dim blnContinue As Boolean

        ' The returned array includes the current process, so an upper bound above zero means at
        ' least two instances are running.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("This program has already been run or has not been installed.", MsgBoxStyle.Information, "ProjectPanel")
            Return False
        End If 'more than one one process of this program already running
        Dim ProjectPanelEngine As New cPanelBuilder
        blnContinue = ProjectPanelEngine.StartApp(tmpFilePath, PanelBuilder)
        If blnContinue Then
            Dim frmProjectBuilt As New frmProjectBuiltSpc
            frmProjectBuilt.ShowDialog()
            Return blnContinue
        Else
            Return blnContinue
        End If 'blnContinue = True
    End Function
End Class
