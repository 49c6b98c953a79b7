Option Explicit On
Imports System.Windows.Forms
Imports BELSARIX
Imports BELSARIX.mDeclare

''' <summary>
''' Catalog View of frames and tiles on a shown designer, through the catalog reader stand-in and its
''' MTX catalog: the toolbar toggle, the context menus and the Options rows of the property grids.
''' </summary>
Public Class CatalogViewTests
    Inherits DesignerTest

    Public Sub New()
        CatalogCode = "MTX"
    End Sub

    Public Overrides Sub Dispose()
        boolCatalogView = False
        CatalogCode = "MTX"
        MyBase.Dispose()
    End Sub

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
    ''' Chooses the base frame, turns Catalog View on with the toolbar and Ctrl-inserts a copy of the
    ''' palette tile on the outside; the catalog reader's windows are answered by answers.
    ''' </summary>
    Private Sub PlaceTile(ByVal paletteTile As Label, ByVal ParamArray answers() As Object)
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Dialogs.Click(designer.btCatalogView)
        Using New Dialogs(answers)
            Insert(paletteTile, designer.OutsidePanel_0, 3)
            Dialogs.Settle()
        End Using
    End Sub

    <Fact>
    Public Sub TheBaseFrameGetsItsDescriptionOptionsAndMarkFromTheCatalog()
        Dialogs.Click(designer.btCatalogView)
        Assert.True(designer.btCatalogView.Checked)
        ChooseBase(designer.Ex_BaseFrame_5, "OK", "OK")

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
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Assert.False(cPanel(0).Complete)

        Dim menu As ContextMenuStrip = CType(designer.mnuCatalogView_Panel.Owner, ContextMenuStrip)
        For Each answer As Object In {"OK", Choose("Frame Finish", "BK")}
            Mouse(designer.lblFrame0OPT, "OnMouseMove", 2, 2)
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
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Dialogs.Click(designer.btCatalogView)
        Using New Dialogs("OK")
            AddStackOn(designer.Ex_AddFrame_0)
            Dialogs.Settle()
        End Using
        Assert.Equal("Stack-on frame, 24"" high, 42"" wide", cPanel(1).sifData.PD)
        Assert.Equal("GR LG ", cPanel(1).FrameOptions)
        Assert.True(cPanel(1).Complete)
        Assert.False(cPanel(0).Complete)

        Mouse(designer.lblFrame1OPT, "OnMouseMove", 2, 2)
        designer.mnuCProperties.PerformClick()
        Using New Dialogs(Choose("Frame Finish", "WH"))
            Edit(designer.PanelPropertyGrid, "Options")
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
            Edit(designer.ElementPropertyGrid, "Options")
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

        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Assert.False(cPanel(0).Complete)
        Assert.Equal("?? ", cPanel(0).FrameOptions)
    End Sub
End Class
