Imports DragButton.PBDragButton
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

#Region "File and help"

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click, btNew.Click
        ClearFrame()
        cboTypes.Text = ""
        txtPanelTypeDescription.Text = ""
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click, btOpen.Click
        OpenPanelTypeSelected()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, btSave.Click
        SaveFiles()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, btPrint.Click
        DoPrint()
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click, btPrintPreview.Click
        DoPrintPreview()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click, btExit.Click
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        MsgBox(STITLE & vbCrLf & "Version " & strVersion, MsgBoxStyle.Information, "About")
    End Sub

    ''' <summary>
    ''' The toolbar buttons that have no menu item beside them; the others share their menu item's
    ''' Click handler.
    ''' </summary>
    Private Sub MnuToolBar_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MnuToolBar.ItemClicked
        Select Case e.ClickedItem.Name
            Case "btCatalogView"
                boolCatalogView = Not boolCatalogView
                ApplyViewSettings()
            Case "btHelp"
                mnuAbout.PerformClick()
        End Select
    End Sub

#End Region

#Region "View"

    Private Sub mnuPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPN.Click, btPN.Click
        boolViewPartNumber = Not boolViewPartNumber
        ApplyViewSettings()
    End Sub

    Private Sub mnuGraphic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGraphic.Click, btGraphic.Click
        boolViewImgOnTile = Not boolViewImgOnTile
        ApplyViewSettings()
    End Sub

    Private Sub mnuOnTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnTop.Click, btOnTop.Click
        boolAlwaysOnTop = Not boolAlwaysOnTop
        ApplyViewSettings()
    End Sub

    Private Sub mnuStatusbar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStatusbar.Click, btStatus.Click
        boolViewStatusBar = Not boolViewStatusBar
        ApplyViewSettings()
    End Sub

    Private Sub mnuPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPath.Click
        mnuPath.Checked = Not mnuPath.Checked
        ApplyViewSettings()
    End Sub

    ''' <summary>
    ''' Shows the view settings: the check marks of the menu and the toolbar, the frames' part
    ''' numbers, the tiles' pictures, always on top, the project path in the title and the status bar.
    ''' </summary>
    Private Sub ApplyViewSettings()
        Dim i As Integer

        mnuPN.Checked = boolViewPartNumber
        btPN.Checked = boolViewPartNumber
        mnuGraphic.Checked = boolViewImgOnTile
        btGraphic.Checked = boolViewImgOnTile
        mnuOnTop.Checked = boolAlwaysOnTop
        btOnTop.Checked = boolAlwaysOnTop
        mnuStatusbar.Checked = boolViewStatusBar
        btStatus.Checked = boolViewStatusBar
        btCatalogView.Checked = boolCatalogView
        For i = 0 To 2
            lblFramePN(i).Visible = boolViewPartNumber
        Next
        For i = 0 To 31
            cTile(i).Picture = TilePicture()
        Next
        Me.TopMost = boolAlwaysOnTop
        StatusBar.Visible = boolViewStatusBar
        If mnuPath.Checked Then
            Me.Text = STITLE & " - " & strTheProjectPath
        Else
            Me.Text = STITLE
        End If
    End Sub

    ''' <summary>
    ''' The picture a tile shows while graphics on tiles are on (the surface art, a blank placeholder).
    ''' </summary>
    Private Function TilePicture() As Image
        If boolViewImgOnTile Then Return My.Resources.Surface
        Return Nothing
    End Function

#End Region

#Region "Panel and tile menus"

    Private Sub mnuProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProperties.Click, mnuCProperties.Click
        UpdateFrameProperty(selectedPanelIndex)
    End Sub

    Private Sub mnuRemoveTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveTop.Click, mnuCRemoveTop.Click
        RemoveTopFrame()
    End Sub

    Private Sub mnuRemoveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveAll.Click, mnuCRemoveAll.Click
        Do While cPanel(0).StackOnCount > 0
            RemoveTopFrame()
        Loop
    End Sub

    Private Sub mnuClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearAll.Click, mnuCClearAll.Click
        ClearFrame()
    End Sub

    ''' <summary>
    ''' Takes the top stack-on frame, with the tiles on it, off both sides and out of the heights.
    ''' </summary>
    Private Sub RemoveTopFrame()
        Dim n As Integer = cPanel(0).StackOnCount
        Dim i As Integer

        If n = 0 Then Exit Sub
        For i = 0 To 31
            If cTile(i).Placed And cTile(i).Top < OutsidePanel(n - 1).Top + panelTop Then ClearTile(i)
        Next
        ClearPanelFrame(n)
        cPanel(0).StackOnCount = n - 1
        lblStackOn.Text = "(" & cPanel(0).StackOnCount & ")"
        ShowHeights()
        typeChanged = True
    End Sub

    ''' <summary>
    ''' Matches the outside to the inside: the outside tiles are cleared, with the backs of their glass
    ''' and open tiles, and each inside tile is copied to the outside at its level.
    ''' </summary>
    Private Sub mnuMatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMatch.Click, mnuCMatch.Click
        Dim i As Integer
        Dim n As Short

        For i = 0 To 31
            If cTile(i).Placed And cTile(i).PanelLocation = DragButton.PBDragButton.PanelLocations.plOutside Then ClearTile(i)
        Next
        CheckGlassOpenTile()
        For i = 0 To 31
            If cTile(i).Placed And cTile(i).PanelLocation = DragButton.PBDragButton.PanelLocations.Inside_Panel Then
                n = AvailableTile()
                If n = 100 Then Exit For
                CopyTile(i, n, cTile(i).Level, PanelLocations.plOutside)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Captures the selected tile, so that Ctrl and a click on a panel insert a copy of it.
    ''' </summary>
    Private Sub mnuInsertTile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertTile.Click
        CaptureTile(intcurrentTile)
        Status_Text_Icon("Hold Ctrl and click a panel to insert the tile.", Nothing)
    End Sub

    Private Sub mnuDeleteTile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteTile.Click
        ClearOppositeGlassOpenTile(intcurrentTile)
        ClearTile(intcurrentTile)
        typeChanged = True
    End Sub

    Private Sub mnuTileProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTileProperties.Click
        UpdatePadProperty(intcurrentTile)
    End Sub

    Private Sub mnuEditColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditColor.Click
        EditTileColor(cTile(intcurrentTile).ButtonColor, True)
    End Sub

    ''' <summary>
    ''' The selected tile's colour becomes the default fabric colour of the status bar swatch.
    ''' </summary>
    Private Sub mnuTileToDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTileToDefault.Click
        picStatusBarColor.BackColor = cTile(intcurrentTile).ButtonColor
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The selected tile takes the default fabric colour.
    ''' </summary>
    Private Sub mnuDefaultToTile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDefaultToTile.Click
        cTile(intcurrentTile).ButtonColor = picStatusBarColor.BackColor
        typeChanged = True
    End Sub

    ''' <summary>
    ''' SIF Tag 1 of a tile is its colour label or its side and level; the menu shows which.
    ''' </summary>
    Private Sub mnuSifSideLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSifSideLevel.Click, mnuSIFColor.Click
        bool_TAG1_IsColor = sender Is mnuSIFColor
        mnuSIFColor.Checked = bool_TAG1_IsColor
        mnuSifSideLevel.Checked = Not bool_TAG1_IsColor
    End Sub

    Private Sub mnuSifTag2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSifTag2.Click
        strTag2 = InputBox("SIF Tag 2:", STITLE, strTag2)
    End Sub

#End Region

#Region "Placed tiles"

    ''' <summary>
    ''' A placed tile pressed becomes the current tile, which the tile menu and the Pad grid act on;
    ''' the left button starts moving it.
    ''' </summary>
    Private Sub _AISPAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _AISPAD = CType(sender, PRIDALINPad)
        intcurrentTile = Array.IndexOf(cTile, _AISPAD)
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dragging = True
        mouseX = e.X
        mouseY = e.Y
        DragX = _AISPAD.Left
        DragY = _AISPAD.Top
        _AISPAD.BringToFront()
    End Sub

    Private Sub _AISPAD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not Dragging Or sender IsNot _AISPAD Then
            Cursor = Cursors.Default
            Status_Text_Icon("Drag to move the tile. Right click for the tile menu.", Nothing)
            Exit Sub
        End If
        _AISPAD.Left += e.X - mouseX
        _AISPAD.Top += e.Y - mouseY
        m_Drag = m_Drag Or Math.Abs(_AISPAD.Left - DragX) + Math.Abs(_AISPAD.Top - DragY) > TILEDRIFTALLOWANCE
    End Sub

    ''' <summary>
    ''' A tile dropped on a frame snaps into the level of its top on that side; dropped anywhere
    ''' else, or where it would clash with another tile, it goes back. Pressed without moving, it
    ''' shows its properties.
    ''' </summary>
    Private Sub _AISPAD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim drop As Point
        Dim oldLevel As Integer
        Dim oldLocation As PanelLocations
        Dim frame As Panel = Nothing

        If Not Dragging Then Exit Sub
        Dragging = False
        If Not m_Drag Then
            _AISPAD.Left = DragX
            _AISPAD.Top = DragY
            UpdatePadProperty(intcurrentTile)
            Exit Sub
        End If
        m_Drag = False
        drop = pnltype.PointToClient(_AISPAD.PointToScreen(e.Location))
        For Each p As Panel In OutsidePanel.Concat(InsidePanel)
            If p.Visible And p.Bounds.Contains(drop) Then frame = p
        Next
        With _AISPAD
            oldLevel = .Level
            oldLocation = .PanelLocation
            .Level = CheckTileLevel(.Top)
            SnapTileIntoPlace(intcurrentTile, If(Array.IndexOf(InsidePanel, frame) >= 0, PanelLocations.Inside_Panel, PanelLocations.plOutside))
            .Placed = False
            If frame Is Nothing OrElse BadInsertionPoint(.Left, .Top, .Top + .Height) OrElse CheckIfTileOnOppositeSide(intcurrentTile) Then
                .Placed = True
                .Level = oldLevel
                SnapTileIntoPlace(intcurrentTile, oldLocation)
                Status_Text_Icon("The tile cannot go there.", My.Resources.Button_Red)
            Else
                .Placed = True
                CheckGlassOpenTile()
                PlaceGlassOpenBack(intcurrentTile)
                typeChanged = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' A glass or open tile shows through the panel: the inside takes its back at the same level.
    ''' </summary>
    Private Sub PlaceGlassOpenBack(ByVal Index As Short)
        Dim n As Short

        If cTile(Index).PanelLocation <> PanelLocations.plOutside Then Exit Sub
        n = AvailableTile()
        If n = 100 Then Exit Sub
        Select Case cTile(Index).Type
            Case PRIDALINPad.TileTypes.Front_Glass
                cTile(n).Type = PRIDALINPad.TileTypes.Front_Glass_Back
            Case PRIDALINPad.TileTypes.Bottom_Glass
                cTile(n).Type = PRIDALINPad.TileTypes.Bottom_Glass_Back
            Case PRIDALINPad.TileTypes.Open_Frame
                cTile(n).Type = PRIDALINPad.TileTypes.Open_Back
            Case PRIDALINPad.TileTypes.Bottom_Open
                cTile(n).Type = PRIDALINPad.TileTypes.Bottom_Open_Back
            Case Else
                Exit Sub
        End Select
        cTile(n).Picture = cTile(Index).Picture
        cTile(n).TileHeight = cTile(Index).TileHeight
        cTile(n).Level = cTile(Index).Level
        SnapTileIntoPlace(n, PanelLocations.Inside_Panel)
        cTile(n).Visible = cTile(n).Placed
    End Sub

    ''' <summary>
    ''' The tile menu acts on the tile pressed to open it; only a fabric tile's colour can be edited.
    ''' </summary>
    Private Sub mnuPopupTile_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuPopupTile.Opening
        mnuTileColor.Enabled = cTile(intcurrentTile).Tag.ToString() = "Fabric"
    End Sub

#End Region

#Region "Panel types"

    Private Sub lstTypesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypesList.DoubleClick
        OpenPanelTypeSelected()
    End Sub

    Private Sub lstTypesList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTypesList.KeyDown
        If e.KeyCode = Keys.Enter Then OpenPanelTypeSelected()
    End Sub

    ''' <summary>
    ''' Enter saves the type when the key comes up (txtPanelTypeDescription_KeyUp); the box itself
    ''' takes no Enter.
    ''' </summary>
    Private Sub cboTypes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTypes.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub cboTypes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboTypes.MouseMove
        Status_Text_Icon("Type the panel type name. Enter saves the type.", Nothing)
    End Sub

    Private Sub cboTypes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypes.MouseLeave
        Status_Text_Icon("", Nothing)
    End Sub

    Private Sub txtPanelTypeDescription_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPanelTypeDescription.MouseHover
        ToolTip.SetToolTip(txtPanelTypeDescription, "Panel type description. Enter saves the type.")
    End Sub

#End Region

End Class
