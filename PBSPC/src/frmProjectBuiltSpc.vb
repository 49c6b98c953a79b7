' Shows a small launcher window that lets the user design panel types for the loaded project or
' choose one to place. On load it checks for another running copy, sizes the window by catalog
' code, loads the project through PbPrj and starts a timer. Each tick polls shared flags
' (PbPrj.ClosePanelBuilder, PrintPreview) to exit the application, show the window again after the
' panel builder closes, or refresh the buttons. Design hides the window and hands control to
' PanelBuilder.Design. Place reads the selected .pty file into panelinfo, writes a temporary
' key=value file and closes the form, and FormClosed deletes that file unless Place wrote it.
Imports System.IO
Imports System.Windows.Forms
Imports ProjectPanel
Imports PBComm

Public Class frmProjectBuiltSpc

#Region "Form Events"

    ''' <summary>
    ''' Set only by cmdPlace_Click after the temp file is written; FormClosed reads it to decide
    ''' whether sTempFilePath is kept or deleted.
    ''' </summary>
    Private Placed As Boolean

    ''' <summary>
    ''' The branches are checked in order, so a pending close request wins over a pending print
    ''' preview, and buttons are refreshed only when neither is pending.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The flag is cleared before closing so the request is acted on once; the timer is also
        ' stopped so no further ticks run this path.
        If PbPrj.ClosePanelBuilder = True Then
            PbPrj.ClosePanelBuilder = False
            Visible = False
            Me.Close()
            Application.Exit()
            Timer1.Enabled = False
        ElseIf PrintPreview = True Then
            Dim PB As New ProjectPanel.PanelBuilder
            If PB.PanelBuilderClosed(iniFileName) Then
                PrintPreview = False
                UpdateUI()
                Visible = True
            End If
        Else
            UpdateButtons()
        End If
    End Sub

    ''' <summary>
    ''' Design needs a loaded project name, and Place also needs at least one panel type; Plan,
    ''' Build and Assign are switched off on every call, including the call at the end of Load.
    ''' </summary>
    Private Sub UpdateButtons()

        If PbPrj.ProjectName <> "" Then
            cmdDesign.Enabled = True
            If PbPrj.PanelTypes > 0 Then cmdPlace.Enabled = True Else cmdPlace.Enabled = False
        Else
            cmdDesign.Enabled = False
            cmdPlace.Enabled = False
        End If
        cmdPlan.Enabled = False
        cmdBuild.Enabled = False
        cmdAssign.Enabled = False

    End Sub

    ''' <summary>
    ''' Order matters here: LoadProject must fill PbPrj before GetProjectDir and UpdateUI read its
    ''' fields, and the flags are cleared before the timer starts.
    ''' </summary>
    Private Sub frmProjectBuilt_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' make sure that the App isn't already running

        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ' GetProcessesByName includes this process, so an upper bound above zero means at
            ' least one other process has the same name; Load then stops early.
            MsgBox("This program has already been run.", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub
        End If


        Me.Icon = PanelIcon

        ' disable X-close button

        Dim X As New cDisableCloseButton
        X.DisableCloseButton(Me.Handle)
        X = Nothing

        ' ---------------------

        With PbPrj

            Dim PB As New ProjectPanel.PanelBuilder
            Me.Text = PB.SetFormCaption(CatalogCode)

            ' For these catalogs, disable the Plan and Assign buttons and shorten the Form
            If CatalogCode = "RSS" Or CatalogCode = "TFF" Or CatalogCode = "HPT" Then
                cmdAssign.Enabled = False
                cmdPlan.Enabled = False
                Me.Height = 280
            Else
                Me.Height = 560
                cmdAssign.Enabled = True
                cmdPlan.Enabled = True
            End If

            .LoadProject(strINIPath, iniFileName, PanelIcon)
            GetProjectDir()
            UpdateUI()
        End With

        ' With the flags cleared, the first timer tick takes the UpdateButtons branch instead of
        ' closing or waiting for a preview.
        PrintPreview = False
        DesignPanel = False
        ClosePanelBuilder = False

        Timer1.Enabled = True
        UpdateButtons()
    End Sub
    ''' <summary>
    ''' Rebuilds the type list first, then restores the type saved under "Current Selected Type"
    ''' (empty if absent) and writes the project INI back, so the selection survives Design clearing
    ''' PbPrj.CurrentSelectedType.
    ''' </summary>
    Private Sub UpdateUI()

        With PbPrj

            .UpdateTypeList()
            Dim tmpComm1 As New cComm()
            strPanelTypeName = tmpComm1.INI_Read(iniFileName, "Current Selected Type", strINIPath, "")
            .UpdateUI(strPanelTypeName)
            .UpdateProject_INIFile()
        End With
    End Sub

    Private Sub ProjectBuilt_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Errors are ignored here; if widths exist and none has been chosen, the first one becomes
        ' the default so Place has a width to substitute.
        On Error Resume Next
        If PbPrj.lstTypeWidths.Items.Count > 0 Then
            If PbPrj.LastWidthSelected = "" Then
                PbPrj.LastWidthSelected = PbPrj.lstTypeWidths.Items(0)
            End If
        End If
    End Sub

    Private Sub frmProjectBuilt_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        ' Each activation brings the window to the top and makes the 3DSym directory the current
        ' directory; an unusable path is skipped by On Error Resume Next.
        Me.TopMost = True
        ChDir(PbPrj.the3DSym_Dir)
    End Sub

    ''' <summary>
    ''' Each path prefers the value PbPrj already holds and falls back to the INI key when that is
    ''' empty; IIf evaluates both branches, so every INI key is read even when PbPrj supplies the
    ''' value.
    ''' </summary>
    Private Sub GetProjectDir()

        Dim tmpComm As New cComm()

        With PbPrj

            strTheProjectName = IIf(PbPrj.ProjectName <> "", PbPrj.ProjectName, tmpComm.INI_Read(iniFileName, "Project Name", strINIPath, ""))
            strTheProjectPath = IIf(.ProjectPath <> "", .ProjectPath, tmpComm.INI_Read(iniFileName, "Project Path", strINIPath, ""))
            strThe3DSym_Dir = IIf(.the3DSym_Dir <> "", .the3DSym_Dir, tmpComm.INI_Read(iniFileName, "3DSym Path", strINIPath, ""))
            strTheDrawings_Dir = IIf(.Drawings_Dir <> "", .Drawings_Dir, tmpComm.INI_Read(iniFileName, "Drawing Path", strINIPath, ""))
            strTheSIFFiles_Dir = IIf(.SIFFiles_Dir <> "", .SIFFiles_Dir, tmpComm.INI_Read(iniFileName, "SIF Path", strINIPath, ""))
        End With

    End Sub

    Private Sub cmdDesign_Click(sender As Object, e As System.EventArgs) Handles cmdDesign.Click

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        GetProjectDir()

        If strTheProjectPath = "" Or strTheProjectName = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("There is currently no project selected to work on." & vbCr & "Click ""Open Project"" to work on an existing project, or click ""New Project"" to create a new project.", MsgBoxStyle.Exclamation, "  No Project Selected")
            Exit Sub
        End If

        ' The subfolders are rebuilt from the project path, so a path P gives P\3DSYM, P\DRAWINGS
        ' and P\SIFFILES, replacing what GetProjectDir just set.
        strThe3DSym_Dir = strTheProjectPath & "\3DSYM"
        strTheDrawings_Dir = strTheProjectPath & "\DRAWINGS"
        strTheSIFFiles_Dir = strTheProjectPath & "\SIFFILES"

        bmpPanelType = Nothing
        PbPrj.UpdatePicPanelType(Nothing)
        strPanelTypeName = PbPrj.CurrentSelectedType

        Dim Comm As New cComm()
        ' For RSS, TFF and HPT the saved selection is blanked, so UpdateUI later restores no type;
        ' other catalogs save the current type.
        If CatalogCode = "RSS" Or CatalogCode = "TFF" Or CatalogCode = "HPT" Then
            Comm.INI_Write(iniFileName, "Current Selected Type", "", strINIPath)
        Else
            Comm.INI_Write(iniFileName, "Current Selected Type", PbPrj.CurrentSelectedType, strINIPath)
        End If


        Me.Hide()

        ' Cleared only after being saved, so the INI copy is what UpdateUI uses to restore it.
        PbPrj.CurrentSelectedType = ""

        DesignPanel = True

        Dim PB As New ProjectPanel.PanelBuilder
        PB.Design(True, iniFileName, True)
        PB = Nothing

        Me.Cursor = Cursors.Default

        ' The "MeVisible" entry read under "Print" chooses the return path: "True" shows the
        ' window at once unless a close was requested meanwhile; any other value sets PrintPreview
        ' so the timer shows the window once the panel builder reports it has closed.
        If Comm.INI_Read("Print", "MeVisible", strINIPath, "") = "True" Then
            PrintPreview = False
            If ClosePanelBuilder = False AndAlso DesignPanel = True Then
                UpdateUI()
                Me.Show()
            End If
        Else
            PrintPreview = True
            Visible = False
        End If
        Comm = Nothing
    End Sub

    ''' <summary>
    ''' The temp file survives only if Place wrote it; the selected type is blanked in the INI, and
    ''' the unqualified ClosePanelBuilder flag is set.
    ''' </summary>
    Private Sub frmProjectBuilt_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bmpPanelType = Nothing

        If Placed = False Then
            If File.Exists(sTempFilePath) Then
                File.Delete(sTempFilePath)
            End If
        End If

        Placed = False

        CatalogCode = Nothing

        strPanelTypeName = ""
        Dim Comm As New cComm()
        Comm.INI_Write(iniFileName, "Current Selected Type", strPanelTypeName, strINIPath)
        Comm = Nothing

        ClosePanelBuilder = True
    End Sub

#End Region

    Private Sub cmdPlace_Click(sender As Object, e As System.EventArgs) Handles cmdPlace.Click

        Dim Comm As New cComm()

        GetProjectDir()

        strPanelTypeName = PbPrj.CurrentSelectedType

        ' Both a type and a width are required because the width is substituted into the part
        ' number and the PN line below.
        If strPanelTypeName = "" Or PbPrj.LastWidthSelected = "" Then
            MsgBox("Please select a panel type to place.", MsgBoxStyle.Information, sTITLE)
            Exit Sub
        End If

        ' ----------------------------
        ' SCP - read the current panel type's ini file

        Dim sPanelPath As String = strTheProjectPath & "\" & strPanelTypeName & ".pty"

        ' Slot "0" is used when its Visible key is "True", otherwise slot "1" is tried; if neither
        ' is visible, panelinfo keeps its earlier contents.
        If File.Exists(sPanelPath) Then
            Dim x As Integer

            If Comm.INI_Read("Panels", "0_Visible", sPanelPath, "") = "True" Then
                With panelinfo
                    .visible = True
                    .PartNumber = Comm.INI_Read("Panels", "0_pPartNumber", sPanelPath, "")
                    .FrameON_Counter = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "0_pONCounter", sPanelPath, ""))
                    .GTable_Counter = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "0_pGtableCounter", sPanelPath, ""))

                    ' first array is the # of GTables

                    If .GTable_Counter > 0 Then

                        ' Indexed from 1 to GTable_Counter with index 0 unused; each entry is how
                        ' many ON strings that table holds.
                        ReDim .FrameON_Level(.GTable_Counter)

                        For x = 1 To .GTable_Counter
                            .FrameON_Level(x) = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "0_" & x & "_pONGtableCounter", sPanelPath, ""))
                        Next
                    End If

                    'second array is the # of ONs (a range on the Note type list forms in this case)

                    If .FrameON_Counter > 0 Then
                        ' The loop below fits only if FrameON_Counter is at least every
                        ' FrameON_Level value; e.g. two tables with levels 3 and 1 read keys
                        ' 0_1_1_pON, 0_1_2_pON, 0_1_3_pON and 0_2_1_pON.
                        ReDim .sifData.ONs(.GTable_Counter, .FrameON_Counter)
                    End If

                    For y = 1 To .GTable_Counter
                        For x = 1 To .FrameON_Level(y)
                            .sifData.ONs(y, x) = Comm.INI_Read("Panels", "0_" & y & "_" & x & "_pON", sPanelPath, "")
                        Next
                    Next
                End With
            ElseIf Comm.INI_Read("Panels", "1_Visible", sPanelPath, "") = "True" Then
                With panelinfo
                    .visible = True
                    .PartNumber = Comm.INI_Read("Panels", "1_pPartNumber", sPanelPath, "")
                    .FrameON_Counter = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "1_pONCounter", sPanelPath, ""))
                    .GTable_Counter = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "1_pGtableCounter", sPanelPath, ""))

                    ' first array is the # of GTables

                    If .GTable_Counter > 0 Then

                        ReDim .FrameON_Level(.GTable_Counter)

                        For x = 1 To .GTable_Counter
                            .FrameON_Level(x) = Comm.ConvertStrToInt(Comm.INI_Read("Panels", "1_" & x & "_pONGtableCounter", sPanelPath, ""))
                        Next
                    End If

                    'second array is the # of ONs (a range on the Note type list forms in this case)

                    If .FrameON_Counter > 0 Then
                        ReDim .sifData.ONs(.GTable_Counter, .FrameON_Counter)
                    End If

                    For y = 1 To .GTable_Counter
                        For x = 1 To .FrameON_Level(y)
                            .sifData.ONs(y, x) = Comm.INI_Read("Panels", "1_" & y & "_" & x & "_pON", sPanelPath, "")
                        Next
                    Next
                End With
            End If
        Else
            MsgBox("There is no panel type to place.", MsgBoxStyle.Information, sTITLE)
            Exit Sub
        End If

        ' ----------------------------

        If File.Exists(sTempFilePath) Then
            File.Delete(sTempFilePath)
        End If

        Dim fs As New FileStream(sTempFilePath, FileMode.Create, FileAccess.Write)

        Dim sw As New StreamWriter(fs)

        Try

            sw.BaseStream.Seek(0, SeekOrigin.End)

            With panelinfo

                ' With a part number, writes PN, MC, EC and ON lines; e.g. width "24", type "T1"
                ' and catalog "RSS" give PN=24T1.sif, MC=RSS, EC=RSS, then one ON= line per stored
                ' ON in table order.
                If .PartNumber <> "" Then

                    ' The "XX" placeholder takes the chosen width, e.g. "AB-XX" with width "24"
                    ' becomes "AB-24".
                    .PartNumber = Replace(.PartNumber, "XX", PbPrj.LastWidthSelected)

                    sw.WriteLine("PN=" & PbPrj.LastWidthSelected & strPanelTypeName & ".sif")

                    sw.WriteLine("MC=" & CatalogCode)
                    sw.WriteLine("EC=" & CatalogCode)

                    If .GTable_Counter > 0 Then
                        For x = 1 To .GTable_Counter
                            For y = 1 To .FrameON_Level(x)
                                sw.WriteLine("ON=" & .sifData.ONs(x, y))
                            Next
                        Next
                    End If
                End If
            End With

            ' Written whether or not a part number exists, as the file's closing line.
            sw.WriteLine("XX=" & "END")

        Catch ex As Exception
            ' A write error is shown to the user, and the method still sets Placed and closes the
            ' form.
            MsgBox(ex.Message, MsgBoxStyle.Information, "ProjectPanel - Error")
        Finally
            sw.Close()
            sw.Dispose()
        End Try

        ' Keeps FormClosed from deleting the file just written.
        Placed = True
        Visible = False

        Close()
    End Sub

    Private Sub PbPrj_Load(sender As Object, e As System.EventArgs) Handles PbPrj.Load

    End Sub

End Class
