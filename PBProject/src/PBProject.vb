Option Explicit On

''' <summary>
''' The body of the project window. A project is a folder that holds the panel type files (*.pty),
''' with its 3DSYM, DRAWINGS and SIFFILES folders inside it; its keys are kept in the program's ini
''' file. The control opens or makes a project, lists its panel types and the widths that have a
''' .sif file for the selected type, and shows the type's picture. Exit asks the window to close.
''' </summary>
Public Class PBProject
    Inherits UserControl

    Private lblProject As New Label With {.Location = New Point(8, 10), .Size = New Size(307, 16)}
    Private WithEvents cmdNewProject As New Button With {.Text = "&New Project", .Location = New Point(8, 32), .Size = New Size(100, 25)}
    Private WithEvents cmdOpenProject As New Button With {.Text = "&Open Project", .Location = New Point(114, 32), .Size = New Size(100, 25)}
    Private WithEvents cmdExit As New Button With {.Text = "E&xit", .Location = New Point(250, 32), .Size = New Size(65, 25)}
    Private lblTypes As New Label With {.Text = "Panel Types", .Location = New Point(8, 64), .AutoSize = True}
    Private lblWidths As New Label With {.Text = "Widths", .Location = New Point(176, 64), .AutoSize = True}
    Private WithEvents lstTypes As New ListBox With {.Location = New Point(8, 80), .Size = New Size(160, 160)}
    Public lstTypeWidths As New ListBox With {.Location = New Point(176, 80), .Size = New Size(62, 160)}
    Private picPanelType As New PictureBox With {.Location = New Point(8, 250), .Size = New Size(307, 270), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Private iniPath As String
    Private iniSection As String

    Public Property ACAD As Boolean
    Public Property ProjectName As String
    Public Property ProjectPath As String
    Public Property ClosePanelBuilder As Boolean

    Public Sub New()
        Size = New Size(323, 529)
        Controls.AddRange(New Control() {lblProject, cmdNewProject, cmdOpenProject, cmdExit, lblTypes, lblWidths, lstTypes, lstTypeWidths, picPanelType})
    End Sub

    Public ReadOnly Property the3DSym_Dir() As String
        Get
            Return ProjectFolder("3DSYM")
        End Get
    End Property

    Public ReadOnly Property Drawings_Dir() As String
        Get
            Return ProjectFolder("DRAWINGS")
        End Get
    End Property

    Public ReadOnly Property SIFFiles_Dir() As String
        Get
            Return ProjectFolder("SIFFILES")
        End Get
    End Property

    Private Function ProjectFolder(ByVal name As String) As String
        If ProjectPath = "" Then Return ""
        Return ProjectPath & "\" & name
    End Function

    Public ReadOnly Property PanelTypes() As Integer
        Get
            Return lstTypes.Items.Count
        End Get
    End Property

    ''' <summary>
    ''' The type selected in the list, without ".pty"; "" when none is.
    ''' </summary>
    Public Property CurrentSelectedType() As String
        Get
            If lstTypes.SelectedItem Is Nothing Then Return ""
            Return lstTypes.SelectedItem.ToString()
        End Get
        Set(ByVal value As String)
            lstTypes.SelectedIndex = lstTypes.Items.IndexOf(value)
        End Set
    End Property

    ''' <summary>
    ''' The width selected in the widths list, e.g. "24"; it stays selected while the types change.
    ''' </summary>
    Public Property LastWidthSelected() As String
        Get
            If lstTypeWidths.SelectedItem Is Nothing Then Return ""
            Return lstTypeWidths.SelectedItem.ToString()
        End Get
        Set(ByVal value As String)
            lstTypeWidths.SelectedIndex = lstTypeWidths.Items.IndexOf(value)
        End Set
    End Property

    ''' <summary>
    ''' Opens the project that the ini file's section names, if its folder is there.
    ''' </summary>
    Public Sub LoadProject(ByVal iniPath As String, ByVal section As String, ByVal ico As Icon)
        Me.iniPath = iniPath
        iniSection = section
        Dim comm As New PBComm.cComm
        ProjectPath = comm.INI_Read(section, "Project Path", iniPath, "")
        ProjectName = comm.INI_Read(section, "Project Name", iniPath, "")
        If ProjectPath = "" OrElse Not Directory.Exists(ProjectPath) Then
            ProjectPath = ""
            ProjectName = ""
        End If
        UpdateTypeList()
    End Sub

    ''' <summary>
    ''' Lists the project's panel types again, keeping the selected one.
    ''' </summary>
    Public Sub UpdateTypeList()
        Dim selected As String = CurrentSelectedType
        lstTypes.Items.Clear()
        If ProjectPath <> "" AndAlso Directory.Exists(ProjectPath) Then
            For Each fileName As String In Directory.GetFiles(ProjectPath, "*.pty")
                lstTypes.Items.Add(Path.GetFileNameWithoutExtension(fileName))
            Next
        End If
        CurrentSelectedType = selected
    End Sub

    Public Sub UpdateUI(ByVal typeName As String)
        lblProject.Text = "Project: " & ProjectName
        CurrentSelectedType = typeName
    End Sub

    Public Sub UpdateProject_INIFile()
        Dim comm As New PBComm.cComm
        comm.INI_Write(iniSection, "Project Path", ProjectPath, iniPath)
        comm.INI_Write(iniSection, "Project Name", ProjectName, iniPath)
        comm.INI_Write(iniSection, "3DSym Path", the3DSym_Dir, iniPath)
        comm.INI_Write(iniSection, "Drawing Path", Drawings_Dir, iniPath)
        comm.INI_Write(iniSection, "SIF Path", SIFFiles_Dir, iniPath)
    End Sub

    ''' <summary>
    ''' Shows bmp, or nothing, and lets go of the picture shown before.
    ''' </summary>
    Public Sub UpdatePicPanelType(ByVal bmp As Bitmap)
        Dim old As Image = picPanelType.Image
        picPanelType.Image = bmp
        If old IsNot Nothing Then old.Dispose()
    End Sub

    ''' <summary>
    ''' The widths that have a .sif file for the selected type, and the picture that the print
    ''' preview saved for it (read into memory, so the file stays free).
    ''' </summary>
    Private Sub lstTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstTypes.SelectedIndexChanged
        Dim width As String = LastWidthSelected
        Dim typeName As String = CurrentSelectedType
        lstTypeWidths.Items.Clear()
        If typeName <> "" Then
            For w As Integer = 24 To 48 Step 6
                If File.Exists(SIFFiles_Dir & "\" & w & typeName & ".sif") Then lstTypeWidths.Items.Add(CStr(w))
            Next
        End If
        LastWidthSelected = width
        If lstTypeWidths.SelectedIndex < 0 AndAlso lstTypeWidths.Items.Count > 0 Then lstTypeWidths.SelectedIndex = 0

        Dim bmp As Bitmap = Nothing
        Dim picture As String = ProjectPath & "\" & typeName & ".bmp"
        If typeName <> "" AndAlso File.Exists(picture) Then
            Using stream As FileStream = File.OpenRead(picture), image As New Bitmap(stream)
                bmp = New Bitmap(image)
            End Using
        End If
        UpdatePicPanelType(bmp)
    End Sub

    Private Sub cmdOpenProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOpenProject.Click
        ChooseProject("Choose the project folder.", False)
    End Sub

    ''' <summary>
    ''' The chosen (or newly made) folder gets the project's 3DSYM, DRAWINGS and SIFFILES folders.
    ''' </summary>
    Private Sub cmdNewProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNewProject.Click
        ChooseProject("Choose or make the folder of the new project.", True)
    End Sub

    Private Sub ChooseProject(ByVal description As String, ByVal newProject As Boolean)
        Using dialog As New FolderBrowserDialog With {.Description = description, .ShowNewFolderButton = newProject, .SelectedPath = ProjectPath}
            If dialog.ShowDialog(Me) <> DialogResult.OK OrElse dialog.SelectedPath = "" Then Exit Sub
            ProjectPath = dialog.SelectedPath.TrimEnd("\"c, "/"c)
        End Using
        ProjectName = Path.GetFileName(ProjectPath)
        If newProject Then
            Directory.CreateDirectory(the3DSym_Dir)
            Directory.CreateDirectory(Drawings_Dir)
            Directory.CreateDirectory(SIFFiles_Dir)
        End If
        UpdateTypeList()
        UpdateUI("")
        UpdateProject_INIFile()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        ClosePanelBuilder = True
    End Sub
End Class
