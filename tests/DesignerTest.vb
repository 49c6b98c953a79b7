Option Explicit On
Imports BELSARIX
Imports BELSARIX.mDeclare

''' <summary>
''' A shown designer on a project folder of its own, with its own ini file, for the tests of the
''' designer's jobs.
''' </summary>
Public MustInherit Class DesignerTest
    Implements IDisposable

    Protected ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "designer" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly designer As New frmPanelBuilder

    Protected Sub New()
        strTheProjectPath = folder
        strThe3DSym_Dir = folder & "\3DSYM"
        strTheSIFFiles_Dir = folder & "\SIFFILES"
        strPathINI = folder & "\BELSARIX.ini"
        Directory.CreateDirectory(strThe3DSym_Dir)
        Directory.CreateDirectory(strTheSIFFiles_Dir)
        designer.Show()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        designer.Close()
        Directory.Delete(folder, True)
    End Sub
End Class
