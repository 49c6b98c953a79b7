Option Explicit On
Imports PBComm

''' <summary>
''' The ini file and panel type file rules of PBComm that the start, the project window and the
''' designer rest on.
''' </summary>
Public Class PBCommTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, made unique by a GUID. Nothing
    ''' creates it up front, so only the tests that write into it make it exist.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pbcomm" & Guid.NewGuid().ToString("N"))
    Private ReadOnly comm As New cComm

    ''' <summary>
    ''' The existence check is needed because IniPathIsTheOneTheStartBuilds never creates the
    ''' folder, and Directory.Delete throws on a missing path.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub IniValuesComeBackAsWrittenInANewFolder()
        ' The LanleVel subfolder does not exist yet, so INI_Write has to create the missing
        ' folders itself. The asserts then show that rewriting a key replaces its value in place,
        ' keeping the key order, and that section and key names are matched without regard to
        ' case.
        Dim ini As String = folder & "\LanleVel\Demo.ini"
        comm.INI_Write("Demo", "Project Path", "C:\Projects\One", ini)
        comm.INI_Write("Demo", "Catalog Code", "MTX", ini)
        comm.INI_Write("Demo", "Project Path", "C:\Projects\Two", ini)

        Assert.Equal("C:\Projects\Two", comm.INI_Read("Demo", "Project Path", ini, ""))
        Assert.Equal("MTX", comm.INI_Read("demo", "catalog code", ini, ""))
        Assert.Equal({"[Demo]", "Project Path=C:\Projects\Two", "Catalog Code=MTX"}, File.ReadAllLines(ini))
    End Sub

    <Fact>
    Public Sub AMissingKeySectionOrFileGivesTheDefault()
        Dim ini As String = Path.Combine(folder, "Missing.ini")
        ' With no file at all, the default passed in comes back. After the write, a missing key in
        ' an existing section returns the empty default, and a missing section returns "dflt".
        Assert.Equal("dflt", comm.INI_Read("Demo", "Catalog Code", ini, "dflt"))
        comm.INI_Write("Demo", "RootDir", "/opt/app", ini)
        Assert.Equal("", comm.INI_Read("Demo", "Catalog Code", ini, ""))
        Assert.Equal("dflt", comm.INI_Read("Print", "RootDir", ini, "dflt"))
    End Sub

    <Fact>
    Public Sub SectionsKeepTheirOwnKeys()
        Dim ini As String = Path.Combine(folder, "Sections.ini")
        comm.INI_Write("Demo", "PrintClosed", "False", ini)
        comm.INI_Write("Print", "PrintClosed", "True", ini)
        comm.INI_Write("Demo", "MeVisible", "False", ini)

        Assert.Equal("False", comm.INI_Read("Demo", "PrintClosed", ini, ""))
        Assert.Equal("True", comm.INI_Read("Print", "PrintClosed", ini, ""))
        Assert.Equal({"[Demo]", "PrintClosed=False", "MeVisible=False", "[Print]", "PrintClosed=True"}, File.ReadAllLines(ini))
    End Sub

    <Fact>
    Public Sub IniPathIsTheOneTheStartBuilds()
        ' The expected path is built as the start builds it: the common application data folder,
        ' then LanleVel, then the name with ".ini" added.
        Dim startPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\LanleVel\" & "BELSARIX" & ".ini"
        Assert.Equal(startPath, comm.iniPath("BELSARIX"))
    End Sub

    <Fact>
    Public Sub DeleteFilesRemovesOnlyTheFilesOfThatType()
        For Each sub_ As String In {"3DSYM", "SIFFILES"}
            Directory.CreateDirectory(Path.Combine(folder, sub_))
        Next
        ' The type's files are its .pty file in the project folder, its .msb file in 3DSYM, and
        ' any .sif file whose name ends in the type name after a prefix. The B1 files only prove
        ' that another type's files survive.
        Dim owned As String() = {"A1.pty", "3DSYM/A1.msb", "SIFFILES/24A1.sif", "SIFFILES/48A1.sif"}
        Dim kept As String() = {"B1.pty", "3DSYM/B1.msb", "SIFFILES/24B1.sif"}
        For Each f As String In owned.Concat(kept)
            File.WriteAllText(Path.Combine(folder, f), "x")
        Next

        comm.DeleteFiles("A1", folder, Path.Combine(folder, "3DSYM"), Path.Combine(folder, "SIFFILES"))

        Assert.All(owned, Sub(f) Assert.False(File.Exists(Path.Combine(folder, f)), f))
        Assert.All(kept, Sub(f) Assert.True(File.Exists(Path.Combine(folder, f)), f))
    End Sub
End Class
