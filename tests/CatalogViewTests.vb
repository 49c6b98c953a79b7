Option Explicit On
Imports System.Reflection
Imports System.Windows.Forms
Imports BELSARIX
Imports BELSARIX.mDeclare

''' <summary>
''' Catalog View of frames and tiles on a shown designer, through the catalog reader stand-in and its
''' MTX catalog: the toolbar toggle, the context menus and the Options rows of the property grids.
''' </summary>
Public Class CatalogViewTests
    Implements IDisposable

    Private ReadOnly designer As New frmPanelBuilder

    Public Sub New()
        CatalogCode = "MTX"
        designer.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        boolCatalogView = False
        CatalogCode = "MTX"
        designer.Close()
    End Sub

    Private Shared Function Mouse(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ''' <summary>
    ''' Chooses a group's option in the catalog reader's window by its code, and presses OK.
    ''' </summary>
    Private Shared Function Choose(ByVal group As String, ByVal code As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim list As ComboBox = Dialogs.Find(Of ComboBox)(f, Function(c) c.Name = group)
                   list.SelectedIndex = list.Items.Cast(Of String).ToList().FindIndex(Function(o) o.StartsWith(code & " "))
                   Dialogs.Press(f, "OK")
               End Sub
    End Function

    ''' <summary>
    ''' Clicks the 82" base frame of the palette; the panel options dialog is answered by answers(0).
    ''' </summary>
    Private Sub ChooseBaseFrame(ByVal ParamArray answers() As Object)
        Using New Dialogs(answers)
            Dialogs.Raise(designer.Ex_BaseFrame_5, "OnMouseDown", Mouse(5, 5))
            Dialogs.Settle()
        End Using
    End Sub

    ''' <summary>
    ''' Chooses the base frame, turns Catalog View on with the toolbar and Ctrl-inserts a copy of the
    ''' palette tile on the outside; the catalog reader's windows are answered by answers.
    ''' </summary>
    Private Sub PlaceTile(ByVal paletteTile As Control, ByVal ParamArray answers() As Object)
        ChooseBaseFrame("OK")
        Dialogs.Click(designer.btCatalogView)
        Dialogs.Raise(paletteTile, "OnMouseDown", Mouse(5, 5))
        Dialogs.KeyDown(designer, Keys.ControlKey)
        Using New Dialogs(answers)
            Dialogs.Raise(designer.OutsidePanel_0, "OnMouseMove", Mouse(40, 60))
            Dialogs.Raise(designer.OutsidePanel_0, "OnMouseDown", Mouse(40, 60))
            Dialogs.Settle()
        End Using
    End Sub

    ''' <summary>
    ''' Selects the Options row of a property grid, as a click on it does.
    ''' </summary>
    Private Shared Sub SelectOptionsRow(ByVal grid As PropertyGrid)
        Dim root As GridItem = grid.SelectedGridItem
        Do While root.Parent IsNot Nothing
            root = root.Parent
        Loop
        root.GridItems.Cast(Of GridItem).SelectMany(Function(c) c.GridItems.Cast(Of GridItem)).First(Function(i) i.Label = "Options").Select()
    End Sub

    <Fact>
    Public Sub TheBaseFrameGetsItsDescriptionOptionsAndMarkFromTheCatalog()
        Dialogs.Click(designer.btCatalogView)
        Assert.True(designer.btCatalogView.Checked)
        ChooseBaseFrame("OK", "OK")

        With cPanel(0)
            Assert.Equal("P-MLFR82xx", .PartNumber)
            Assert.Equal("Base frame, 82"" high, 42"" wide", .sifData.PD)
            Assert.Equal("PT GR LG GR ", .FrameOptions)
            Assert.Equal("Levelling glides", .sifData.ODs(2, 2))
            Assert.True(.Complete)
        End With
        Dialogs.Raise(designer.lblFrame0OPT, "OnMouseHover", EventArgs.Empty)
        Assert.StartsWith("Base frame, 82"" high, 42"" wide", designer.ToolTip.GetToolTip(designer.lblFrame0OPT))
        Assert.Contains("Levelling glides", designer.ToolTip.GetToolTip(designer.lblFrame0OPT))
    End Sub

    ''' <summary>
    ''' The context menu's Catalog View edits the frame's options: the reader shows those chosen, and
    ''' the frame keeps what is chosen there.
    ''' </summary>
    <Fact>
    Public Sub TheFramesContextMenuEditsItsOptions()
        ChooseBaseFrame("OK")
        Assert.False(cPanel(0).Complete)

        Dim menu As ContextMenuStrip = CType(designer.mnuCatalogView_Panel.Owner, ContextMenuStrip)
        For Each answer As Object In {"OK", Choose("Frame Finish", "BK")}
            Dialogs.Raise(designer.lblFrame0OPT, "OnMouseMove", Mouse(2, 2))
            menu.Show(designer.pnlDesign, 10, 10)
            Using New Dialogs(answer)
                Dialogs.Click(designer.mnuCatalogView_Panel)
                Dialogs.Settle()
            End Using
            menu.Close()
        Next
        Assert.Equal("PT BK LG GR ", cPanel(0).FrameOptions)
        Assert.Equal("Black", cPanel(0).sifData.ODs(2, 1))
        Assert.True(cPanel(0).Complete)
    End Sub

    ''' <summary>
    ''' With Catalog View on, a new stack-on takes its options from the catalog and keeps them; the
    ''' Options row of the frame grid edits them.
    ''' </summary>
    <Fact>
    Public Sub AStackOnGetsItsOptionsFromTheCatalog()
        ChooseBaseFrame("OK")
        Dialogs.Click(designer.btCatalogView)
        Using New Dialogs("OK")
            Dialogs.Raise(designer.Ex_AddFrame_0, "OnMouseMove", Mouse(5, 5))
            Dialogs.Raise(designer.Ex_AddFrame_0, "OnMouseDown", Mouse(5, 5))
            Dialogs.Settle()
        End Using
        Assert.Equal("Stack-on frame, 24"" high, 42"" wide", cPanel(1).sifData.PD)
        Assert.Equal("GR LG ", cPanel(1).FrameOptions)
        Assert.True(cPanel(1).Complete)
        Assert.False(cPanel(0).Complete)

        Dialogs.Raise(designer.lblFrame1OPT, "OnMouseMove", Mouse(2, 2))
        designer.mnuCProperties.PerformClick()
        Using New Dialogs(Choose("Frame Finish", "WH"))
            SelectOptionsRow(designer.PanelPropertyGrid)
            Dialogs.Settle()
        End Using
        Assert.Equal("WH LG ", cPanel(1).FrameOptions)
    End Sub

    ''' <summary>
    ''' A tile placed with Catalog View on takes its description and options; left with a group
    ''' unchosen it is incomplete (its marker red), and choosing it from the Options row of the pad
    ''' grid completes it. The marker's tip lists the options; Cancel in the tile menu's Catalog View
    ''' keeps them.
    ''' </summary>
    <Fact>
    Public Sub APlacedTileGetsItsOptionsFromTheCatalog()
        PlaceTile(designer.Quad_Steel_1, "OK")
        Dim tile As PRIDALINPad = cTile(0)
        Dim marker As PictureBox = tile.Controls.OfType(Of PictureBox).Single()
        Assert.True(tile.Placed)
        Assert.Equal("Electrical tile, quad receptacle, 08"" high, 42"" wide", tile.sifData.PD)
        Assert.Equal("? C1 ", tile.TileOptions)
        Assert.False(tile.Complete)
        Assert.Equal(Drawing.Color.Red, marker.BackColor)

        designer.mnuTileProperties.PerformClick()
        Using New Dialogs(Choose("Surface", "PT"))
            SelectOptionsRow(designer.ElementPropertyGrid)
            Dialogs.Settle()
        End Using
        Assert.Equal("PT C1 ", tile.TileOptions)
        Assert.True(tile.Complete)
        Assert.Equal(Drawing.Color.LimeGreen, marker.BackColor)
        Dialogs.Raise(marker, "OnMouseHover", EventArgs.Empty)
        Assert.Contains("Paint", tile.ToolTip.GetToolTip(marker))
        Assert.StartsWith("Electrical tile", tile.ToolTip.GetToolTip(marker))

        Using New Dialogs("Cancel")
            Dialogs.Click(designer.mnuCatalogView_Tile)
            Dialogs.Settle()
        End Using
        Assert.Equal("PT C1 ", tile.TileOptions)
        Assert.True(tile.Complete)
    End Sub

    ''' <summary>
    ''' With Catalog View on, an open tile takes its options and keeps its back inside, which has no
    ''' part number to look up.
    ''' </summary>
    <Fact>
    Public Sub AnOpenTileKeepsItsBack()
        PlaceTile(designer.Open_Frame0, "OK")
        Assert.Equal("Open frame tile, 08"" high, 42"" wide", cTile(0).sifData.PD)
        Assert.True(cTile(0).Placed)
        Assert.Equal(PRIDALINPad.TileTypes.Open_Back, cTile(1).Type)
        Assert.True(cTile(1).Placed)
        Assert.True(cTile(1).Visible)
    End Sub

    ''' <summary>
    ''' A catalog that lacks the part gives an empty result: the base frame stays incomplete, and a
    ''' new tile is cleared off the panel.
    ''' </summary>
    <Fact>
    Public Sub APartTheCatalogLacksLeavesTheFrameIncompleteAndClearsTheTile()
        CatalogCode = "NONE"
        PlaceTile(designer.Tackable2)
        Assert.False(cTile(0).Placed)
        Assert.False(cTile(0).Visible)

        ChooseBaseFrame("OK")
        Assert.False(cPanel(0).Complete)
        Assert.Equal("?? ", cPanel(0).FrameOptions)
    End Sub
End Class
