Option Explicit On
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Forms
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

    Protected Shared Sub Mouse(ByVal target As Control, ByVal onEvent As String, Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dialogs.Raise(target, onEvent, New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    ''' <summary>
    ''' Clicks a base frame of the palette; answers answer the windows it opens (the panel options
    ''' dialog, then the catalog reader's).
    ''' </summary>
    Protected Sub ChooseBase(ByVal frame As PictureBox, ByVal ParamArray answers() As Object)
        Using New Dialogs(answers)
            Mouse(frame, "OnMouseDown")
            Dialogs.Settle()
        End Using
    End Sub

    Protected Sub AddStackOn(ByVal frame As PictureBox)
        Mouse(frame, "OnMouseMove")
        Mouse(frame, "OnMouseDown")
    End Sub

    ''' <summary>
    ''' Holds Ctrl and clicks frame where the captured tile's top falls on level; returns the tile
    ''' placed, or Nothing.
    ''' </summary>
    Protected Function CtrlClick(ByVal frame As Panel, ByVal level As Integer) As PRIDALINPad
        Dim before As PRIDALINPad() = cTile.Where(Function(t) t.Visible).ToArray()
        Dim y As Integer = designer.OutsidePanel_Lag.Top - 20 * level - frame.Top + 24
        Dialogs.KeyDown(designer, Keys.ControlKey)
        Mouse(frame, "OnMouseMove", 30, y)
        Mouse(frame, "OnMouseDown", 30, y)
        Dialogs.Raise(designer, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
        Return cTile.Except(before).FirstOrDefault(Function(t) t.Visible)
    End Function

    Protected Function Insert(ByVal palette As Label, ByVal frame As Panel, ByVal level As Integer) As PRIDALINPad
        Mouse(palette, "OnMouseDown")
        Return CtrlClick(frame, level)
    End Function

    ''' <summary>
    ''' Clicks the row name of grid, from its category row, and types value in it when one is given.
    ''' </summary>
    Protected Shared Sub Edit(ByVal grid As PropertyGrid, ByVal name As String, Optional ByVal value As Object = Nothing)
        Dim root As GridItem = grid.SelectedGridItem
        Do While root.Parent IsNot Nothing
            root = root.Parent
        Loop
        Dim row As GridItem = root.GridItems.Cast(Of GridItem).SelectMany(Function(c) c.GridItems.Cast(Of GridItem)).Single(Function(r) r.Label = name)
        Dim old As Object = row.Value
        row.Parent.Select()
        row.Select()
        If value Is Nothing Then Exit Sub
        row.PropertyDescriptor.SetValue(grid.SelectedObject, value)
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New PropertyValueChangedEventArgs(row, old)})
    End Sub

    ''' <summary>
    ''' Gives frame or tile index the options of a catalog out file, as the catalog reader does.
    ''' </summary>
    Protected Sub ReadCatalog(ByVal index As Integer, ByVal isFrame As Boolean, ByVal ParamArray lines() As String)
        File.WriteAllLines(folder & "\out.txt", lines)
        File.WriteAllText(folder & "\opt.txt", "")
        mReadCatalog.ReadCatalogTempFile(index, folder & "\out.txt", folder & "\opt.txt", isFrame)
    End Sub
End Class
