Option Explicit On
Imports System.Windows.Forms
Imports PBSPC

''' <summary>
''' The start and the project window's jobs, run as the host runs them: through
''' cProjectPanel.LaunchPanelBuilder with an exchange file, and the program's own ini file.
''' </summary>
Public Class PBSPCTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own temporary folder for the projects it makes, and Dispose deletes
    ''' the whole tree.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pbspc" & Guid.NewGuid().ToString("N"))
    Private ReadOnly comm As New PBComm.cComm
    Private ReadOnly ini As String = comm.iniPath("BELSARIX")
    ''' <summary>
    ''' Field initializers run in order and before the constructor body, so the user's existing ini
    ''' text is captured here before Sub New deletes the file; Dispose writes it back.
    ''' </summary>
    Private ReadOnly savedIni As String = If(File.Exists(ini), File.ReadAllText(ini), Nothing)
    ''' <summary>
    ''' GetTempFileName creates an empty file, so the exchange file exists before launch; the tests
    ''' check whether the program leaves it behind or fills it.
    ''' </summary>
    Private ReadOnly exchangeFile As String = Path.GetTempFileName()

    Public Sub New()
        ' Each test starts without an ini file, so the program behaves as on a first run unless a
        ' test writes keys first.
        If File.Exists(ini) Then File.Delete(ini)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' If no ini existed before the test, the one the program created is removed; otherwise the
        ' saved text is restored.
        If savedIni Is Nothing Then File.Delete(ini) Else File.WriteAllText(ini, savedIni)
        If File.Exists(exchangeFile) Then File.Delete(exchangeFile)
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' A project with a door type A1 (.sif files for 36, 42 and 48) and a stack-on type B2 whose
    ''' base frame is hidden, as the designer saves them; the ini file names it when open is set.
    ''' </summary>
    Private Function MakeProject(ByVal name As String, Optional ByVal open As Boolean = True) As String
        ' Type names come from the .pty file names, and widths come from the leading digits of the
        ' .sif names; for example, 30B2 gives width 30 for B2.
        Dim project As String = Path.Combine(folder, name)
        Directory.CreateDirectory(project & "\SIFFILES")
        File.WriteAllLines(project & "\A1.pty", {"[Panels]", "0_Visible=True", "0_pPartNumber=P-M82DRRxx", "0_pONCounter=2", "0_pGtableCounter=1", "0_1_pONGtableCounter=2", "0_1_1_pON=WD1", "0_1_2_pON=TC2"})
        ' Panel 0 of B2 is hidden, so the visible panel 1 carries the part number and its single
        ' pON F05.
        File.WriteAllLines(project & "\B2.pty", {"[Panels]", "0_Visible=False", "1_Visible=True", "1_pPartNumber=P-M24BTxx", "1_pONCounter=1", "1_pGtableCounter=1", "1_1_pONGtableCounter=1", "1_1_1_pON=F05"})
        For Each sif As String In {"36A1", "42A1", "48A1", "30B2"}
            ' The .sif files are left empty because the tests only check the listing and the name
            ' written to the exchange file.
            File.WriteAllText(project & "\SIFFILES\" & sif & ".sif", "")
        Next
        ' With open set to False, the ini file does not name the project, so the program starts
        ' without it and the test must open it through the window.
        If open Then
            comm.INI_Write("BELSARIX", "Project Path", project, ini)
            comm.INI_Write("BELSARIX", "Project Name", name, ini)
        End If
        Return project
    End Function

    ''' <summary>Starts the program as the host does; the first answer is for the project window.</summary>
    Private Function Launch(ByVal ParamArray answers() As Object) As Boolean
        ' Answers are used in the order the windows open; a lambda receives the form, and a string
        ' such as "OK" in PlaceWithNothingSelectedAsksForAType answers a message box.
        Using New Dialogs(answers)
            Return New cProjectPanel().LaunchPanelBuilder(exchangeFile, "BELSARIX")
        End Using
    End Function

    Private Shared Function Project(ByVal window As Form) As PBProject.PBProject
        ' The cast throws if the window is not the project form, which fails the test.
        Return CType(window, frmProjectBuiltSpc).PbPrj
    End Function

    Private Shared Function TypeList(ByVal window As Form) As ListBox
        ' The type list is the ListBox in the project control that is not lstTypeWidths.
        Return Dialogs.Find(Of ListBox)(Project(window), Function(l) l IsNot Project(window).lstTypeWidths)
    End Function

    ''' <summary>Chooses folder in the folder dialog, through its tree as a user does, and presses OK.</summary>
    Private Shared Sub ChooseFolder(ByVal dialog As Form, ByVal folder As String)
        Dim tree As TreeView = Dialogs.Find(Of TreeView)(dialog, Function(t) True)
        ' The path is walked from the root through "My Computer", then the node tagged "/", then
        ' one child per segment; for example, "/tmp/x/Fresh" gives tmp, x and Fresh.
        Dim node As TreeNode = tree.Nodes(0)
        node.Expand()
        node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "My Computer")
        node.Expand()
        node = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "/")
        For Each part As String In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            node.Expand()
            ' Each node is expanded before its children are searched, and First throws at the
            ' first segment that has no matching child.
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        tree.SelectedNode = node
        Dialogs.Press(dialog, "OK")
    End Sub

    <Fact>
    Public Sub ANewIniStartsTheMatrixProjectWindowAndExitLeavesNoExchangeFile()
        Dim caption As String = Nothing
        Assert.True(Launch(Sub(f)
                               caption = f.Text
                               Dialogs.Press(f, "Exit")
                           End Sub))

        ' A missing catalog code is saved as MTX, and the caption names the Matrix catalog.
        Assert.Equal("ProjectPanel for PRIDALIN Matrix", caption)
        Assert.Equal("MTX", comm.INI_Read("BELSARIX", "Catalog Code", ini, ""))
        ' Exit removes the exchange file, which tells the host that nothing was placed.
        Assert.False(File.Exists(exchangeFile))
    End Sub

    <Fact>
    Public Sub AnUnknownCatalogCodeStopsTheStartWithItsMessageAndReturnsFalseToTheHost()
        ' The error box is the first window to open, so the first answer presses its OK button.
        comm.INI_Write("BELSARIX", "Catalog Code", "???", ini)
        Dim title As String = Nothing
        Assert.False(Launch(Sub(f)
                                title = f.Text
                                Dialogs.Press(f, "OK")
                            End Sub))
        Assert.Equal("ProjectPanel - Error", title)
    End Sub

    <Fact>
    Public Sub NewProjectMakesItsFoldersAndOpenProjectListsTheTypesOfAnother()
        Dim newProject As String = Path.Combine(folder, "Fresh")
        Directory.CreateDirectory(newProject)
        Dim existing As String = MakeProject("Existing", open:=False)
        ' Starting at -1 makes the assertion fail if the handler never ran.
        Dim typesOfNew As Integer = -1
        Dim typesOfExisting As New List(Of String)
        Launch(Sub(f)
                   Dialogs.Press(f, "New Project")
                   typesOfNew = Project(f).PanelTypes
                   ' This is checked inside the handler because the ini file changes again once
                   ' Open Project runs.
                   Assert.Equal(newProject, comm.INI_Read("BELSARIX", "Project Path", ini, ""))
                   Dialogs.Press(f, "Open Project")
                   typesOfExisting.AddRange(TypeList(f).Items.Cast(Of String))
                   Dialogs.Press(f, "Exit")
               End Sub,
               Sub(f) ChooseFolder(f, newProject),
               Sub(f) ChooseFolder(f, existing))

        Assert.Equal(0, typesOfNew)
        Assert.All({"3DSYM", "DRAWINGS", "SIFFILES"}, Sub(d) Assert.True(Directory.Exists(Path.Combine(newProject, d)), d))
        ' The types are sorted because the order in which the list shows them is not checked.
        Assert.Equal({"A1", "B2"}, typesOfExisting.OrderBy(Function(t) t))
        Assert.Equal("Existing", comm.INI_Read("BELSARIX", "Project Name", ini, ""))
        Assert.Equal(existing & "\SIFFILES", comm.INI_Read("BELSARIX", "SIF Path", ini, ""))
    End Sub

    <Fact>
    Public Sub TheWidthsListedAreThoseOfTheSelectedType()
        MakeProject("Widths")
        Dim widths As New List(Of String)
        Launch(Sub(f)
                   ' Selecting a type refills the width list, so the two reads add 36, 42 and 48,
                   ' then 30.
                   TypeList(f).SelectedItem = "A1"
                   widths.AddRange(Project(f).lstTypeWidths.Items.Cast(Of String))
                   TypeList(f).SelectedItem = "B2"
                   widths.AddRange(Project(f).lstTypeWidths.Items.Cast(Of String))
                   Dialogs.Press(f, "Exit")
               End Sub)

        Assert.Equal({"36", "42", "48", "30"}, widths)
    End Sub

    <Fact>
    Public Sub PlaceWritesTheExchangeFileOfTheSelectedTypeAndWidth()
        MakeProject("Place")
        Assert.True(Launch(Sub(f)
                               TypeList(f).SelectedItem = "A1"
                               Project(f).lstTypeWidths.SelectedItem = "42"
                               Dialogs.Press(f, "Place")
                           End Sub))

        ' The expected lines are the part name built from width and type, the catalog code twice,
        ' each pON of the visible panel 0 of A1 in order, and the end marker.
        Assert.Equal({"PN=42A1.sif", "MC=MTX", "EC=MTX", "ON=WD1", "ON=TC2", "XX=END"}, File.ReadAllLines(exchangeFile))
    End Sub

    <Fact>
    Public Sub PlaceWithNothingSelectedAsksForAType()
        MakeProject("Nothing")
        Launch(Sub(f)
                   Dialogs.Press(f, "Place")
                   Dialogs.Press(f, "Exit")
               End Sub, "OK")

        Assert.False(File.Exists(exchangeFile))
    End Sub

    ''' <summary>
    ''' The designer gets the project's folders; the window hides while it is open and comes back
    ''' with the types as the designer left them, while the host's message loop runs.
    ''' </summary>
    <Fact>
    Public Sub DesignOpensTheDesignerOnTheProjectAndComesBackWithTheNewTypes()
        Dim path As String = MakeProject("Design")
        Dim window As Form = Nothing
        Dim hidden As Boolean
        Launch(Sub(f)
                   window = f
                   TypeList(f).SelectedItem = "A1"
                   Dialogs.Press(f, "Design")
               End Sub,
               Sub(f)
                   ' The second answer runs while the designer is open, so it can see whether the
                   ' project window is hidden and add a new type file C3 before closing.
                   hidden = Not window.Visible
                   File.WriteAllText(path & "\C3.pty", "")
                   f.Close()
               End Sub)
        ' Launch has already returned here, so messages are pumped as the host would, for at most
        ' five seconds, until the window shows again.
        Dim until As Date = Now.AddSeconds(5)
        Do Until window.Visible OrElse Now > until
            Dialogs.Settle(50)
        Loop

        Assert.True(hidden)
        Assert.Equal(path & "\3DSYM", BELSARIX.mDeclare.strThe3DSym_Dir)
        Assert.Equal(path & "\SIFFILES", BELSARIX.mDeclare.strTheSIFFiles_Dir)
        Assert.True(window.Visible)
        Assert.Equal({"A1", "B2", "C3"}, TypeList(window).Items.Cast(Of String).OrderBy(Function(t) t))
        Dialogs.Press(window, "Exit")
        ' Settle lets the Exit click finish so that the window is hidden before the check.
        Dialogs.Settle()
        Assert.False(window.Visible)
    End Sub
End Class
