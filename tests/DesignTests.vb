Option Explicit On
Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports BELSARIX
Imports BELSARIX.mDeclare
Imports PanelLocations = DragButton.PBDragButton.PanelLocations

''' <summary>
''' The design jobs, done as a user does them: the mouse, the keys and the menus on the real
''' palette, frames and tiles of a shown designer.
''' </summary>
Public Class DesignTests
    Inherits DesignerTest

    Private ReadOnly fabricColor As Color = BELSARIX.My.MySettings.Default.FabricColor

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        BELSARIX.My.MySettings.Default.FabricColor = fabricColor
        BELSARIX.My.MySettings.Default.Save()
    End Sub

    ''' <summary>Presses the tile at a corner, moves the mouse by dx, dy and lets go.</summary>
    Private Shared Sub Drag(ByVal tile As PRIDALINPad, ByVal dx As Integer, ByVal dy As Integer)
        Mouse(tile, "OnMouseDown")
        Mouse(tile, "OnMouseMove", 5 + dx, 5 + dy)
        Mouse(tile, "OnMouseUp")
    End Sub

    ''' <summary>Opens the tile menu over tile with the right button and clicks item.</summary>
    Private Shared Sub TileMenu(ByVal tile As PRIDALINPad, ByVal item As ToolStripMenuItem)
        Mouse(tile, "OnMouseDown", button:=MouseButtons.Right)
        tile.ContextMenuStrip.Show(tile, New Point(5, 5))
        item.PerformClick()
        tile.ContextMenuStrip.Close()
    End Sub

    ''' <summary>In the colour dialog, clicks the base colour that is silver, then OK.</summary>
    Private Shared Sub PickSilver(ByVal dialog As Form)
        Dim colours As Control = Dialogs.Find(Of Control)(dialog, Function(c) c.GetType().Name = "BaseColorControl")
        Mouse(colours.Controls(20), "OnMouseDown")
        Mouse(colours.Controls(20), "OnMouseUp")
        Dialogs.Raise(colours.Controls(20), "OnClick", EventArgs.Empty)
        Dialogs.Press(dialog, "OK")
    End Sub

    ''' <summary>
    ''' A base frame from the palette clears the panel, opens the options dialog and stands at its
    ''' height with the part number of the options chosen; a door shows its swing. Cancelled, the
    ''' frame keeps the options it had; the palette's options button changes them.
    ''' </summary>
    <Fact>
    Public Sub ABaseFrameFromThePaletteTakesItsOptions()
        ChooseBase(designer.Ex_BaseFrame_2, "OK")
        Assert.Equal({"50", "P-MLFR50xx", "50"}, {cPanel(0).HeightSTR, designer.lblFrame0PN.Text, designer.lblTotalHeight.Text})
        Assert.True(designer.OutsidePanel_0.Visible And designer.InsidePanel_0.Visible)
        Assert.False(cPanel(0).Complete)

        ChooseBase(designer.Ex_BaseFrame_6, Sub(f As frmPanelOptions)
                                                f.Radius_TopCap.Checked = True
                                                f.Door_RightSwing.Checked = True
                                                f.Door_Knob.Checked = True
                                                Dialogs.Press(f, "OK")
                                            End Sub)
        Assert.Equal(cPRIDALINPanel.PanelTypes.PT_Door, cPanel(0).Type)
        Assert.Equal({"R", "True", "True", "82"}, {cPanel(0).TopCap, cPanel(0).DoorSwingRight.ToString, cPanel(0).DoorKnob.ToString, designer.lblTotalHeight.Text})
        Assert.True(designer.picDoorO.Visible)
        Assert.Equal("Right Swing", designer.lblDoorSwingIndicator.Text)

        ChooseBase(designer.Ex_BaseFrame_0, "Cancel")
        Assert.Equal({"P-M2FR34xx", "34"}, {designer.lblFrame0PN.Text, designer.lblTotalHeight.Text})
        Assert.False(designer.picDoorO.Visible)
        typeChanged = False
        Using New Dialogs(Sub(f As frmPanelOptions)
                              f.Linear_Topcap.Checked = True
                              Dialogs.Press(f, "OK")
                          End Sub)
            designer.PanelOptions_0.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(designer.PanelOptions_0, {EventArgs.Empty})
        End Using
        Assert.Equal("P-MLFR34xx", designer.lblFrame0PN.Text)
        Assert.True(typeChanged)
    End Sub

    ''' <summary>
    ''' Stack-ons go on a base, up to two, each on the frame below with its part number, and add
    ''' their height; a third is refused with the stop cursor.
    ''' </summary>
    <Fact>
    Public Sub StackOnsGoOnABaseTwoAtMost()
        AddStackOn(designer.Ex_AddFrame_0)
        Assert.Equal(0, cPanel(0).StackOnCount)

        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        AddStackOn(designer.Ex_AddFrame_0)
        AddStackOn(designer.Ex_AddFrame_1)
        AddStackOn(designer.Ex_AddFrame_2)
        Assert.Equal(2, cPanel(0).StackOnCount)
        Assert.Equal({"(2)", "40", "122"}, {designer.lblStackOn.Text, designer.lblStackHeight.Text, designer.lblTotalHeight.Text})
        Assert.Equal({"P-M2BT24xx", "P-M2BT16xx"}, {cPanel(1).PartNumber, cPanel(2).PartNumber})
        Assert.Equal(designer.OutsidePanel_1.Top - 40, designer.OutsidePanel_2.Top)
        Assert.True(designer.InsidePanel_2.Visible And designer.lblFrame2OPT.Image IsNot Nothing)
        Assert.NotEqual(Cursors.Hand, designer.Ex_AddFrame_2.Cursor)
        Assert.Equal("Cannot place Stack On Frame.", designer.StatusBar.Items(0).Text)
    End Sub

    ''' <summary>
    ''' A tile of each kind, picked from its palette, goes on either side with Ctrl and a click, and
    ''' snaps to the level under its top; a glass or open tile goes outside only, with its back
    ''' inside; a point on another tile is refused with the red icon.
    ''' </summary>
    <Fact>
    Public Sub ATileOfEachKindIsPlacedOnEitherSideAtItsLevel()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        For Each palette As Label In {designer.Tackable2, designer.Quad_Fabric_1, designer.Dual_Steel_1, designer.Laminate_0, designer.Ex_Veneer_0, designer.Steel_0,
                                      designer.Perforated_0, designer.Embossed_0, designer.Utility_1, designer.WhiteBoard_2, designer.Off_Modular_MID_1, designer.Off_Modular_Top1}
            For Each frame As Panel In {designer.OutsidePanel_0, designer.InsidePanel_0}
                Dim tile As PRIDALINPad = Insert(palette, frame, 3)
                Assert.Equal(CType(palette.Tag, PRIDALINPad.TileTypes), tile.Type)
                Assert.Equal(palette.Height, tile.Height)
                Assert.Equal({3, Tile_Level3, frame.Left + designer.pnltype.Left}, {tile.Level, tile.Top, tile.Left})
                Assert.Equal(If(frame Is designer.InsidePanel_0, PanelLocations.Inside_Panel, PanelLocations.plOutside), tile.PanelLocation)
                Assert.StartsWith("P-M", tile.PartNumber)
                Assert.False(tile.Complete)
                mTileInfo.ClearTile(Array.IndexOf(cTile, tile))
            Next
        Next

        Dim glass As PRIDALINPad = Insert(designer.Open_Frame0, designer.OutsidePanel_0, 2)
        Dim back As PRIDALINPad = cTile.Single(Function(t) t.Visible And t IsNot glass)
        Assert.Equal(PRIDALINPad.TileTypes.Open_Back, back.Type)
        Assert.Equal({PanelLocations.Inside_Panel, glass.Level, glass.Top}, {back.PanelLocation, back.Level, back.Top})
        Assert.Null(Insert(designer.Glass_Frame1, designer.InsidePanel_0, 6))
        Assert.Null(Insert(designer.Tackable1, designer.InsidePanel_0, 2))
        Assert.NotNull(designer.StatusBar.Items(0).Image)
        Assert.Equal(2, cTile.Count(Function(t) t.Visible))
    End Sub

    ''' <summary>
    ''' A palette tile pressed after another is wholly of the second kind: a steel tile picked after a
    ''' fabric one offers no colour and is labelled by its caption.
    ''' </summary>
    <Fact>
    Public Sub ATilePickedAfterAnotherIsOfTheSecondKind()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Mouse(designer.Tackable2, "OnMouseDown")
        Dim tile As PRIDALINPad = Insert(designer.Steel_0, designer.OutsidePanel_0, 3)
        TileMenu(tile, designer.mnuInsertTile)
        Assert.False(designer.mnuTileColor.Enabled)
        designer.mnuSIFColor.PerformClick()
        designer.cboTypes.Text = "S1"
        designer.btSave.PerformClick()
        Assert.Contains("TG=Steel", File.ReadAllLines(strTheSIFFiles_Dir & "\24S1.sif"))
    End Sub

    ''' <summary>
    ''' A placed tile dragged onto a frame snaps there, on that side and at the level of its top;
    ''' dragged off the frames it goes back; pressed without moving it shows its properties.
    ''' </summary>
    <Fact>
    Public Sub APlacedTileIsMovedOrGoesBack()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Dim tile As PRIDALINPad = Insert(designer.Tackable2, designer.OutsidePanel_0, 2)
        typeChanged = False

        Drag(tile, designer.InsidePanel_0.Left - designer.OutsidePanel_0.Left, -40)
        Assert.Equal({PanelLocations.Inside_Panel, 4, Tile_Level4, designer.InsidePanel_0.Left + designer.pnltype.Left}, {tile.PanelLocation, tile.Level, tile.Top, tile.Left})
        Assert.True(typeChanged)

        Drag(tile, -300, 0)
        Assert.Equal({PanelLocations.Inside_Panel, 4, Tile_Level4, designer.InsidePanel_0.Left + designer.pnltype.Left}, {tile.PanelLocation, tile.Level, tile.Top, tile.Left})

        Drag(tile, 0, 0)
        Assert.Equal("Pad Properties", designer.lblProperties.Text)
        Assert.Equal(tile.PartNumber, CType(designer.ElementPropertyGrid.SelectedObject, cPadProperty).PartNumber)
    End Sub

    ''' <summary>
    ''' The tile menu deletes a tile (a glass tile with its back), inserts copies of one with Ctrl
    ''' and a click, and edits colours: the tile's own, the default swatch from a tile or by a click
    ''' (kept in the settings), and a tile from the default. Only fabric tiles offer colours.
    ''' </summary>
    <Fact>
    Public Sub TheTileMenuDeletesInsertsAndColours()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Dim tile As PRIDALINPad = Insert(designer.Tackable2, designer.OutsidePanel_0, 2)
        Dim glass As PRIDALINPad = Insert(designer.Glass_Frame0, designer.OutsidePanel_0, 5)

        TileMenu(glass, designer.mnuDeleteTile)
        Assert.Equal({tile}, cTile.Where(Function(t) t.Visible))
        Assert.False(designer.mnuTileColor.Enabled)

        TileMenu(tile, designer.mnuInsertTile)
        Dim copy As PRIDALINPad = CtrlClick(designer.InsidePanel_0, 6)
        Assert.Equal({PRIDALINPad.TileTypes.Tackable, PanelLocations.Inside_Panel, 6}, {copy.Type, copy.PanelLocation, copy.Level})
        Assert.True(designer.mnuTileColor.Enabled)

        Using New Dialogs(New Action(Of Form)(AddressOf PickSilver))
            TileMenu(tile, designer.mnuEditColor)
        End Using
        Assert.Equal(Color.Silver.ToArgb, tile.ButtonColor.ToArgb)
        TileMenu(tile, designer.mnuTileToDefault)
        Assert.Equal(Color.Silver.ToArgb, designer.picStatusBarColor.BackColor.ToArgb)
        TileMenu(copy, designer.mnuDefaultToTile)
        Assert.Equal(Color.Silver.ToArgb, copy.ButtonColor.ToArgb)

        designer.picStatusBarColor.BackColor = Color.Red
        Using New Dialogs(New Action(Of Form)(AddressOf PickSilver))
            designer.picStatusBarColor.PerformClick()
        End Using
        Assert.Equal(Color.Silver.ToArgb, BELSARIX.My.MySettings.Default.FabricColor.ToArgb)
    End Sub

    ''' <summary>
    ''' Remove Top takes the top stack-on with its tiles, Remove All the others; Match gives the
    ''' outside the inside's tiles; Clear All empties the design.
    ''' </summary>
    <Fact>
    Public Sub TheFrameMenusRemoveMatchAndClear()
        ChooseBase(designer.Ex_BaseFrame_3, "OK")
        AddStackOn(designer.Ex_AddFrame_0)
        AddStackOn(designer.Ex_AddFrame_2)
        Dim high As PRIDALINPad = Insert(designer.Tackable1, designer.OutsidePanel_2, 11)
        Dim low As PRIDALINPad = Insert(designer.Steel_0, designer.OutsidePanel_0, 2)
        Dim inside As PRIDALINPad = Insert(designer.Laminate_0, designer.InsidePanel_0, 4)

        designer.mnuCRemoveTop.PerformClick()
        Assert.Equal({"(1)", "82"}, {designer.lblStackOn.Text, designer.lblTotalHeight.Text})
        Assert.False(designer.OutsidePanel_2.Visible Or high.Visible)
        Assert.True(low.Visible)

        designer.mnuRemoveAll.PerformClick()
        Assert.Equal({"(0)", "58"}, {designer.lblStackOn.Text, designer.lblTotalHeight.Text})

        designer.mnuCMatch.PerformClick()
        Assert.False(low.Visible)
        Dim matched As PRIDALINPad = cTile.Single(Function(t) t.Visible And t.PanelLocation = PanelLocations.plOutside)
        Assert.Equal({inside.Type, inside.Level, inside.Top}, {matched.Type, matched.Level, matched.Top})

        designer.mnuClearAll.PerformClick()
        Assert.False(cTile.Any(Function(t) t.Visible) Or designer.OutsidePanel_0.Visible)
        Assert.Equal("0", designer.lblTotalHeight.Text)
    End Sub

    ''' <summary>
    ''' The panel menu's Properties shows the frame under the mouse, a pressed tile shows in the Pad
    ''' grid; Tag 2 edited in a grid goes to the next element shown, and a fabric tile's Color row
    ''' opens the colour dialog.
    ''' </summary>
    <Fact>
    Public Sub ThePropertyGridsShowAndEditTheSelectedElement()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        AddStackOn(designer.Ex_AddFrame_0)
        Mouse(designer.lblFrame1PN, "OnMouseMove")
        designer.mnuCProperties.PerformClick()
        Assert.Equal("Panel Frame Properties", designer.lblProperties.Text)
        Assert.Equal("P-M2BT24xx", CType(designer.PanelPropertyGrid.SelectedObject, cPanelFrameProperty).PartNumber)
        typeChanged = False
        Edit(designer.PanelPropertyGrid, "Tag2", "T-9")
        Assert.True(typeChanged)

        Dim tile As PRIDALINPad = Insert(designer.Tackable2, designer.OutsidePanel_0, 2)
        Drag(tile, 0, 0)
        Dim pad As FabricColor = CType(designer.ElementPropertyGrid.SelectedObject, FabricColor)
        Assert.Equal({"T-9", "16", "Tackable"}, {pad.Tag2, pad.Hight, pad.Name})
        Using New Dialogs(New Action(Of Form)(AddressOf PickSilver))
            Edit(designer.ElementPropertyGrid, "Color")
        End Using
        Assert.Equal(Color.Silver.ToArgb, tile.ButtonColor.ToArgb)
        Edit(designer.ElementPropertyGrid, "Tag2", "T-3")
        designer.mnuCProperties.PerformClick()
        Assert.Equal("T-3", CType(designer.PanelPropertyGrid.SelectedObject, cPanelFrameProperty).Tag2)
    End Sub

    ''' <summary>
    ''' The SIF options write each tile's colour label or its side and level as TAG1, and Tag 2 on
    ''' every item.
    ''' </summary>
    <Fact>
    Public Sub TheSifOptionsChooseWhatTheTagsCarry()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Insert(designer.Tackable2, designer.InsidePanel_0, 3)
        designer.cboTypes.Text = "S1"
        Using New Dialogs(Sub(f As Form)
                              Dialogs.Find(Of TextBox)(f, Function(t) True).Text = "T-2"
                              Dialogs.Press(f, "OK")
                          End Sub)
            designer.mnuSifTag2.PerformClick()
        End Using
        designer.mnuSIFColor.PerformClick()
        Assert.True(designer.mnuSIFColor.Checked And Not designer.mnuSifSideLevel.Checked)
        designer.btSave.PerformClick()
        Dim sif As String() = File.ReadAllLines(strTheSIFFiles_Dir & "\24S1.sif")
        Assert.Contains("TG=F1", sif)
        Assert.Equal(2, sif.Count(Function(l) l = "GC=T-2"))

        designer.mnuSifSideLevel.PerformClick()
        designer.cboTypes.Text = "S2"
        designer.btSave.PerformClick()
        Assert.Contains("TG=S2I3", File.ReadAllLines(strTheSIFFiles_Dir & "\24S2.sif"))
    End Sub

    ''' <summary>
    ''' New frames and tiles are marked incomplete; options read from the catalog mark a tile
    ''' complete, and the frame's and the tile's tips list the description and the options. A frame
    ''' with an option unchosen stays incomplete, whatever options follow it.
    ''' </summary>
    <Fact>
    Public Sub OptionTipsAndMarksShowTheOptions()
        ChooseBase(designer.Ex_BaseFrame_5, "OK")
        Dim tile As PRIDALINPad = Insert(designer.Tackable2, designer.OutsidePanel_0, 2)
        Dim marker As PictureBox = tile.Controls.OfType(Of PictureBox).Single()
        Assert.NotNull(designer.lblFrame0OPT.Image)
        Assert.Equal(Color.Red.ToArgb, marker.BackColor.ToArgb)

        ReadCatalog(0, True, "PN=P-MLFR82xx", "PD=Base frame", "G0=", "PO=", "OG=Finish", "ON=GR", "OD=Grey")
        Dialogs.Raise(designer.lblFrame0OPT, "OnMouseHover", EventArgs.Empty)
        Dim tip As String = designer.ToolTip.GetToolTip(designer.lblFrame0OPT)
        Assert.StartsWith("Base frame", tip)
        Assert.Contains("GR", tip)
        Assert.Contains("Grey", tip)

        ReadCatalog(Array.IndexOf(cTile, tile), False, "PN=P-M2TTK16xx", "PD=Tackable tile", "PO=", "OG=Fabric", "ON=F7", "OD=Fabric seven")
        Assert.True(tile.Complete)
        Assert.Equal(Color.LimeGreen.ToArgb, marker.BackColor.ToArgb)
        Dialogs.Raise(marker, "OnMouseHover", EventArgs.Empty)
        tip = tile.ToolTip.GetToolTip(marker)
        Assert.StartsWith("Tackable tile", tip)
        Assert.Contains("Fabric seven", tip)

        ReadCatalog(0, True, "PN=P-MLFR82xx", "G0=", "PO=", "ON=?", "PO=", "ON=GR")
        Assert.False(cPanel(0).Complete)
    End Sub
End Class
