' Handles the panel builder's design area: picking a base frame and up to two stack-on frames,
' choosing a tile from the palette tabs, and inserting it on the outside or inside frames. A
' palette press takes a free tile slot and captures it. While Ctrl is held, which counts only when
' something is captured, moving over a frame works out the tile's would-be rectangle, its level
' and whether it collides, and InsertStatus stores the verdict in Ctrl_Insert. A left click then
' copies the captured tile into a free slot and snaps it to its level. Frames are laid out
' bottom-up by SetPanelFrameHeights, and ClearFrame resets tiles, frames, colours and the newType
' and typeChanged flags that block DoPrint and DoPrintPreview. State passes between handlers
' through form fields such as Captured, Captured_index, CtrL_Down, Ctrl_Insert, Insert_Level, wait
' and stackOn_Ok, so the mouse-move and key handlers set what the mouse-down handlers later act
' on.
Imports DragButton.PBDragButton
Imports System.Runtime.InteropServices
Imports System.IO
Imports PBComm
Imports PBPrint
Imports System.Drawing.Graphics

Partial Public Class frmPanelBuilder

    Inherits Form

#Region "Member Declarations"


#End Region

    Private Sub FramePanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OutsidePanel_0.MouseDown, OutsidePanel_1.MouseDown, OutsidePanel_2.MouseDown,
        InsidePanel_0.MouseDown, InsidePanel_1.MouseDown, InsidePanel_2.MouseDown

        ' Only the left button inserts; any other button does nothing here.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' Membership in the InsidePanel array decides the side; any other sender counts as
        ' outside. InsertTile returns early unless a tile is captured, Ctrl is down and the last
        ' mouse move judged the point good.
        If Array.IndexOf(InsidePanel, sender) >= 0 Then InsertTile(PanelLocations.Inside_Panel) Else InsertTile(PanelLocations.plOutside)

    End Sub

    ''' <summary>
    ''' Serves the outside and inside panels alike: the tile position, accepted area and checks are
    ''' those of the panel under the mouse.
    ''' </summary>
    Private Sub FramePanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OutsidePanel_0.MouseMove, OutsidePanel_1.MouseMove, OutsidePanel_2.MouseMove,
        InsidePanel_0.MouseMove, InsidePanel_1.MouseMove, InsidePanel_2.MouseMove
        Dim panelL As Integer
        Dim panelR As Integer
        Dim panelT As Integer
        Dim panelBot As Integer
        Dim tileR As Integer
        Dim tileL As Integer
        Dim tileT As Integer
        Dim tileBot As Integer
        Dim p As Panel

        ' With nothing captured, the handler only resets the cursor and shows the hint; none of
        ' the geometry below is worked out.
        If Captured = False Then
            Cursor = Cursors.Default
            Status_Text_Icon("Right click for panel options.", Nothing)
            Exit Sub
        End If

        p = CType(sender, Panel)
        p.Focus()

        ' The mouse point is moved into the tiles' coordinates by adding the frame's Left and
        ' panelLeft (Top and panelTop for Y), then 24 is taken off. Example: e.X 30, panelLeft 10,
        ' p.Left 100 give tileL 116; a tile 80 wide gives tileR 196.
        tileL = e.X + panelLeft + p.Left - 24
        tileR = tileL + cTile(Captured_index).Width
        tileT = e.Y + panelTop + p.Top - 24 ' 24 consider the outside panels Top is starting at 0.
        tileBot = tileT + cTile(Captured_index).Height

        ' The accepted area is the frame widened by 8 before its left and top edges and by 12 past
        ' its right and bottom edges (8 back, then 20 added). Example: p.Top 200, panelTop 10,
        ' Height 60 give panelT 202 and panelBot 282.
        panelT = p.Top + panelTop - 8
        panelBot = panelT + p.Height + 20
        panelL = p.Left + panelLeft - 8
        panelR = panelL + p.Width + 20

        If CtrL_Down Then
            ' The level comes from the tile's top alone and is kept in Insert_Level, which
            ' InsertTile passes on to CopyTile; status bar item 2 shows it and item 1 shows the
            ' side.
            Insert_Level = mTileInfo.CheckTileLevel(tileT)
            StatusBar.Items.Item(2).Text = Insert_Level.ToString
            If Array.IndexOf(InsidePanel, p) >= 0 Then StatusBar.Items.Item(1).Text = "Inside" Else StatusBar.Items.Item(1).Text = "Outside"
            ' Vertically, top and bottom must fall strictly inside the area; horizontally, the
            ' left edge is tested from panelL up to but not including panelR. A hidden frame is
            ' never a good point.
            If tileBot < panelBot And tileT > panelT And tileL >= panelL And tileL < panelR And p.Visible = True Then
                ' Inside the area, the point is still bad when BadInsertionPoint finds a placed
                ' tile at that spot.
                If BadInsertionPoint(tileL, tileT, tileBot) = True Then
                    p.Cursor = InsertStatus(False)
                Else
                    p.Cursor = InsertStatus(True)
                End If
            Else
                p.Cursor = InsertStatus(False)
            End If
        Else
            ' Without Ctrl the arrow shows and Ctrl_Insert keeps whatever the last Ctrl move set;
            ' InsertTile still refuses, because CtrL_Down is false.
            p.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Turns the placement verdict into a cursor and a status icon, and stores it in Ctrl_Insert,
    ''' the flag InsertTile checks on the click. Custom cursor 7 is returned for a good point and 5
    ''' for a bad one.
    ''' </summary>
    Private Function InsertStatus(ByVal goodPoint As Boolean) As Cursor
        If goodPoint Then
            Ctrl_Insert = True
            Status_Text_Icon("", My.Resources.Button_Green)
            Return cCursors.customCursors.Item(7)
        Else
            Ctrl_Insert = False
            Status_Text_Icon("", My.Resources.Button_Red)
            Return cCursors.customCursors.Item(5)
        End If
    End Function

    Private Sub frmPanelBuilder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl counts only while a tile is captured, and it ends any drag. Any other key, or Ctrl
        ' with nothing captured, clears CtrL_Down.
        If e.KeyCode = Keys.ControlKey And Captured Then
            CtrL_Down = True
            Dragging = False
        Else
            CtrL_Down = False
        End If

    End Sub

    Private Sub frmPanelBuilder_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing any key, not only Ctrl, ends insert mode.
        CtrL_Down = False
    End Sub

    ''' <summary>
    ''' Remembers which slot the next insertion copies from; of the code shown, only ClearFrame sets
    ''' Captured back to false.
    ''' </summary>
    Private Sub CaptureTile(ByVal Index As Integer)
        Captured_index = Index
        Captured = True
    End Sub

    ''' <summary>
    ''' Tells whether a tile with left edge X1, spanning Y1 to Y2, collides with any placed tile in
    ''' slots 0 to 31. Horizontally it collides when X1 lies between 10 before the other's left and
    ''' the other's right edge. Unplaced slots are skipped, so with no tile placed the answer is
    ''' False.
    ''' </summary>
    Private Function BadInsertionPoint(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal Y2 As Integer) As Boolean
        Dim i As Integer
        Dim otherY1, otherY2 As Integer
        Dim otherX1, otherX2 As Integer

        i = 0
        Do Until i > 31
            If cTile(i).Placed Then
                otherY1 = cTile(i).Top
                otherY2 = otherY1 + cTile(i).Height
                otherX1 = cTile(i).Left
                otherX2 = cTile(i).Left + cTile(i).Width
                ' The new span lies inside the other's span.
                If Y1 >= otherY1 And Y2 <= otherY2 Then
                    If X1 <= otherX2 And X1 >= otherX1 - 10 Then
                        Return True
                    End If
                ElseIf Y1 < otherY1 And Y2 > otherY2 Then
                    If X1 <= otherX2 And X1 >= otherX1 - 10 Then
                        Return True
                    End If
                ElseIf Y1 <= otherY2 - 10 And Y2 > otherY2 Then
                    If X1 <= otherX2 And X1 >= otherX1 - 10 Then
                        Return True
                    End If
                ElseIf Y1 < otherY1 - 10 And Y2 >= otherY1 Then
                    If X1 <= otherX2 And X1 >= otherX1 - 10 Then
                        Return True
                    End If
                End If
            End If
            i += 1
        Loop

        Return False

    End Function

    ''' <summary>
    ''' Runs on the left click. All three flags must hold: Captured from CaptureTile, CtrL_Down from
    ''' the key handler, and Ctrl_Insert from the last mouse move over a frame.
    ''' </summary>
    Private Sub InsertTile(ByVal TheLocation As PanelLocations)
        Dim NewTile As Short

        If Captured = False Then Exit Sub
        If CtrL_Down = False Then Exit Sub
        If Ctrl_Insert = False Then Exit Sub
        ' AvailableTile answers 100 when no slot is free, so that value is tested instead of being
        ' used as an index.
        NewTile = mTileInfo.AvailableTile()
        If NewTile = 100 Then
            MsgBox("Ran out of tiles to insert.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "  Could Not Find Available Tile")
            Exit Sub
        End If

        ' The copy is placed first and then tested. A copy that CheckIfTileOnOppositeSide rejects
        ' is taken off again with ClearTile; an accepted one goes on to PlaceGlassOpenBack.
        CopyTile(Captured_index, NewTile, Insert_Level, TheLocation)
        If CheckIfTileOnOppositeSide(NewTile) Then
            ClearTile(NewTile)
            Status_Text_Icon("Glass and open tiles go outside, across from no other tile.", My.Resources.Button_Red)
        Else
            PlaceGlassOpenBack(NewTile)
        End If

    End Sub

    ''' <summary>
    ''' Gives the free tile Index the look and size of tile Source and snaps it in at Level on
    ''' TheLocation.
    ''' </summary>
    Private Sub CopyTile(ByVal Source As Integer, ByVal Index As Short, ByVal Level As Integer, ByVal TheLocation As PanelLocations)
        Dim newPad As PRIDALINPad = cTile(Index)

        newPad.Enabled = True
        newPad.Type = cTile(Source).Type
        newPad.Picture = cTile(Source).Picture
        newPad.ButtonColor = cTile(Source).ButtonColor
        newPad.ACADColor = cTile(Source).ACADColor
        ' Position and part number are not copied; SnapTileIntoPlace gives the new slot its own.
        newPad.StackOnLevel = cTile(Source).StackOnLevel
        newPad.Height = cTile(Source).Height
        newPad.TileHeight = cTile(Source).TileHeight
        newPad.Index = Index
        newPad.Level = Level
        newPad.PanelLocation = TheLocation
        ' The Level set above can still be raised by SnapTileIntoPlace to fit the tile's height,
        ' and is capped at 16.
        SnapTileIntoPlace(Index, TheLocation)
        ' SnapTileIntoPlace leaves Placed true, so the copy ends up visible.
        newPad.Visible = newPad.Placed
    End Sub

#Region "Outside panel related"

    Private Sub Ex_BaseFrame_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_BaseFrame_6.MouseDown,
        Ex_BaseFrame_5.MouseDown, Ex_BaseFrame_4.MouseDown, Ex_BaseFrame_3.MouseDown, Ex_BaseFrame_2.MouseDown, Ex_BaseFrame_1.MouseDown, Ex_BaseFrame_0.MouseDown
        Dim p As cPRIDALINPanel
        ' While wait is set, clicks on the base pictures are ignored.
        If wait = True Then Exit Sub

        ' Choosing a base frame starts the design over: every tile, frame and colour is cleared
        ' before the new base is set.
        ClearFrame()

        p = cPanel(0)
        ' The clicked picture's name picks the type and height; the door picture gives the door
        ' type at the 82 height. The picture keeps its highlighted image until ClearFrame restores
        ' the images from imgBaseFrame.
        Select Case DirectCast(sender, PictureBox).Name
            Case "Ex_BaseFrame_0"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_34
                Ex_BaseFrame_0.Image = base34_a
            Case "Ex_BaseFrame_1"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_42
                Ex_BaseFrame_1.Image = base42_a
            Case "Ex_BaseFrame_2"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_50
                Ex_BaseFrame_2.Image = base50_a
            Case "Ex_BaseFrame_3"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_58
                Ex_BaseFrame_3.Image = base58_a
            Case "Ex_BaseFrame_4"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_66
                Ex_BaseFrame_4.Image = base66_a
            Case "Ex_BaseFrame_5"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Standard
                p.height = cPRIDALINPanel.PanelHeights.PH_82
                Ex_BaseFrame_5.Image = base82_a
            Case "Ex_BaseFrame_6"
                p.Type = cPRIDALINPanel.PanelTypes.PT_Door
                p.height = cPRIDALINPanel.PanelHeights.PH_82
                Ex_BaseFrame_6.Image = Doora
        End Select
        ' The dialog opens before the frame is drawn, so SetPanelFrameHeights uses the height as
        ' the dialog leaves it. ShowPanelOptions(True) also sets the base part number first.
        ShowPanelOptions(True)
        SetPanelFrameHeights(0, p.Height)
        CatalogView_Panel(0, boolCatalogView, False)
        ' newType marks a type not yet saved, and DoPrint and DoPrintPreview refuse to run while
        ' it is set.
        newType = True
        p = Nothing

    End Sub

    Private Sub Ex_BaseFrame_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_BaseFrame_6.MouseMove,
        Ex_BaseFrame_5.MouseMove, Ex_BaseFrame_4.MouseMove, Ex_BaseFrame_3.MouseMove, Ex_BaseFrame_2.MouseMove, Ex_BaseFrame_1.MouseMove, Ex_BaseFrame_0.MouseMove

        ' While wait is set, the base pictures show the default cursor and no hint.
        If wait = True Then
            Cursor = Cursors.Default
        Else
            Status_Text_Icon("Click to select a base panel.", Nothing)
            Cursor = Cursors.Hand
        End If
    End Sub

#End Region

#Region "Extended panel related"

    Private Sub Ex_AddFrame_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_AddFrame_0.MouseDown,
           Ex_AddFrame_1.MouseDown, Ex_AddFrame_2.MouseDown
        ' stackOn_Ok comes from the last mouse move over these buttons, which applies the count
        ' and height limits.
        If stackOn_Ok = False Then Exit Sub

        With cPanel(0)
            ' StackOnCount grows first and then serves as the index of the new frame: the first
            ' stack-on goes into cPanel(1), the second into cPanel(2).
            .StackOnCount += 1
        End With

        cPanel(cPanel(0).StackOnCount).Type = cPRIDALINPanel.PanelTypes.PT_StackOn
        Select Case DirectCast(sender, PictureBox).Name
            Case "Ex_AddFrame_0"
                cPanel(cPanel(0).StackOnCount).height = cPRIDALINPanel.PanelHeights.PH_24
            Case "Ex_AddFrame_1"
                cPanel(cPanel(0).StackOnCount).height = cPRIDALINPanel.PanelHeights.PH_16
            Case "Ex_AddFrame_2"
                cPanel(cPanel(0).StackOnCount).height = cPRIDALINPanel.PanelHeights.PH_8
        End Select
        With cPanel(cPanel(0).StackOnCount)
            SetPanelFrameHeights(cPanel(0).StackOnCount, .Height)
        End With
        ' The count is shown in brackets, for example (2).
        lblStackOn.Text = "(" & cPanel(0).StackOnCount & ")"
        CatalogView_Panel(cPanel(0).StackOnCount, boolCatalogView, False)

    End Sub

    Private Sub Ex_AddFrame_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_AddFrame_0.MouseMove,
       Ex_AddFrame_1.MouseMove, Ex_AddFrame_2.MouseMove
        Dim Scount As Integer
        Scount = cPanel(0).StackOnCount

        ' Two stack-ons fill frames 1 and 2, the last of the three frames, so a third is refused.
        If Scount = 2 Then
            stackOn_Ok = False
        Else
            ' A total under 130 and a shown base frame are needed for any stack-on. CInt can read
            ' the label because ClearFrame and ShowHeights keep it a whole number.
            If CInt(lblTotalHeight.Text) >= 130 Then
                stackOn_Ok = False
            Else
                If OutsidePanel_0.Visible = False Then
                    stackOn_Ok = False
                Else
                    stackOn_Ok = True
                End If
            End If
        End If

        If stackOn_Ok = False Then
            Select Case DirectCast(sender, PictureBox).Name
                Case "Ex_AddFrame_0"
                    Ex_AddFrame_0.Cursor = cCursors.customCursors.Item(6)
                Case "Ex_AddFrame_1"
                    Ex_AddFrame_1.Cursor = cCursors.customCursors.Item(6)
                Case "Ex_AddFrame_2"
                    Ex_AddFrame_2.Cursor = cCursors.customCursors.Item(6)
            End Select
        Else
            Select Case DirectCast(sender, PictureBox).Name
                Case "Ex_AddFrame_0"
                    ' The 24 frame needs a total of at most 106, and the 16 frame at most 114 (130
                    ' less each height); the 8 frame is accepted whenever the total is under 130.
                    ' Example: a total of 110 blocks the 24 frame but lets the 16 and 8 frames
                    ' through.
                    If CInt(lblTotalHeight.Text) > 106 Then
                        stackOn_Ok = False
                        Ex_AddFrame_0.Cursor = cCursors.customCursors.Item(6)
                    Else
                        stackOn_Ok = True
                        Ex_AddFrame_0.Cursor = Cursors.Hand
                    End If
                Case "Ex_AddFrame_1"
                    If CInt(lblTotalHeight.Text) > 114 Then
                        stackOn_Ok = False
                        Ex_AddFrame_1.Cursor = cCursors.customCursors.Item(6)
                    Else
                        stackOn_Ok = True
                        Ex_AddFrame_1.Cursor = Cursors.Hand
                    End If
                Case "Ex_AddFrame_2"
                    stackOn_Ok = True
                    Ex_AddFrame_2.Cursor = Cursors.Hand
            End Select
        End If

        ' The final verdict goes to the status bar, with a red or green icon.
        If stackOn_Ok = False Then
            Status_Text_Icon("Cannot place Stack On Frame.", My.Resources.Button_Red)
        Else
            Status_Text_Icon("Click To Select Stacking Frame.", My.Resources.Button_Green)
        End If

    End Sub

#End Region

#Region "Type select things"

    Private Sub lstTypesList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstTypesList.MouseMove
        Status_Text_Icon("Double click to open a selected file.", Nothing)

    End Sub

#End Region

#Region "Tab Pages things"

    Private Sub TabG_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabG_0.MouseEnter, TabG_1.MouseEnter, TabG_2.MouseEnter, TabG_3.MouseEnter,
        TabG_4.MouseEnter, TabG_5.MouseEnter, TabG_6.MouseEnter, TabG_7.MouseEnter, TabG_8.MouseEnter,
        TabG_9.MouseEnter, TabG_10.MouseEnter, TabG_11.MouseEnter, TabG_12.MouseEnter
        ' While wait is set, the tabs show the default cursor and clear the status bar.
        If wait = True Then
            Cursor = Cursors.Default
            Status_Text_Icon("", Nothing)
            Exit Sub
        End If

        Cursor = Cursors.Hand
        ' The radio button's name picks both the status hint and its tooltip.
        Select Case CType(sender, RadioButton).Name
            Case "TabG_0"
                Status_Text_Icon("Click to Select Tackable Tile.", Nothing)
                ToolTip.SetToolTip(TabG_0, "Tackable Tiles")
            Case "TabG_1"
                Status_Text_Icon("Click to Select Ported Tile.", Nothing)
                ToolTip.SetToolTip(TabG_1, "Ported Tiles")
            Case "TabG_2"
                Status_Text_Icon("Click to Select Laminate Tile.", Nothing)
                ToolTip.SetToolTip(TabG_2, "Laminate Tiles")
            Case "TabG_3"
                Status_Text_Icon("Click to Select Steel Tile.", Nothing)
                ToolTip.SetToolTip(TabG_3, "Steel Tiles")
            Case "TabG_4"
                Status_Text_Icon("Click to Select Perforated Tile.", Nothing)
                ToolTip.SetToolTip(TabG_4, "Perforated Tiles")
            Case "TabG_5"
                Status_Text_Icon("Click to Select Embossed Tile.", Nothing)
                ToolTip.SetToolTip(TabG_5, "Embossed Tiles")
            Case "TabG_6"
                Status_Text_Icon("Click to Select Utility Tile.", Nothing)
                ToolTip.SetToolTip(TabG_6, "Utility Tiles")
            Case "TabG_7"
                Status_Text_Icon("Click to Select Whiteboard Tile.", Nothing)
                ToolTip.SetToolTip(TabG_7, "Whiteboard Tiles")
            Case "TabG_8"
                Status_Text_Icon("Click to Select Off-Modular Tile.", Nothing)
                ToolTip.SetToolTip(TabG_8, "Off-Modular Tiles")
            Case "TabG_9"
                Status_Text_Icon("Click to Select Glass/Open Tile.", Nothing)
                ToolTip.SetToolTip(TabG_9, "Glass/Open Tiles")
            Case "TabG_10"
                Status_Text_Icon("Click to Select Base Panel.", Nothing)
                ToolTip.SetToolTip(TabG_10, "Base Panel")
            Case "TabG_11"
                Status_Text_Icon("Click to Select Stacker Panel.", Nothing)
                ToolTip.SetToolTip(TabG_11, "Stacker Panel")
            Case "TabG_12"
                Status_Text_Icon("Click to Select Door Panel.", Nothing)
                ToolTip.SetToolTip(TabG_12, "Door Panel")
            Case "TabG_13"
                Status_Text_Icon("Click to Select Off Modular Tile.", Nothing)
                ToolTip.SetToolTip(TabG_12, "Off Modular Tiles")
        End Select

    End Sub

    ''' <summary>
    ''' A palette tile pressed takes a free tile of its type (its Tag) and height (its own height, 2.5
    ''' pixels an inch) and captures it, so that Ctrl and a click on a panel insert it.
    ''' </summary>
    Private Sub PaletteTile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tackable1.MouseDown, Tackable2.MouseDown, Tackable3.MouseDown, Tackable4.MouseDown, Tackable5.MouseDown,
        Tackable6.MouseDown, Tackable7.MouseDown, Tackable8.MouseDown, Quad_Fabric_1.MouseDown, Dual_Fabric_1.MouseDown,
        Quad_Steel_1.MouseDown, Dual_Steel_1.MouseDown, Laminate_0.MouseDown, Laminate_1.MouseDown, Laminate_2.MouseDown,
        Ex_Veneer_0.MouseDown, Ex_Veneer_1.MouseDown, Ex_Veneer_2.MouseDown, Steel_0.MouseDown, Steel_1.MouseDown,
        Steel_2.MouseDown, Perforated_0.MouseDown, Perforated_1.MouseDown, Embossed_0.MouseDown, Embossed_1.MouseDown,
        Utility_1.MouseDown, WhiteBoard_2.MouseDown, WhiteBoard_3.MouseDown, Off_Modular_MID_1.MouseDown,
        Off_Modular_MID_2.MouseDown, Off_Modular_MID_3.MouseDown, Off_Modular_MID_4.MouseDown, Off_Modular_MID_5.MouseDown,
        Off_Modular_MID_6.MouseDown, Off_Modular_MID_7.MouseDown, Off_Modular_MID_8.MouseDown, Off_Modular_Top1.MouseDown,
        Off_Modular_Top2.MouseDown, Off_Modular_Top3.MouseDown, Off_Modular_Top4.MouseDown, Off_Modular_Top5.MouseDown,
        Off_Modular_Top6.MouseDown, Off_Modular_Top7.MouseDown, Off_Modular_Top8.MouseDown, Glass_Frame0.MouseDown,
        Glass_Frame1.MouseDown, Glass_Frame2.MouseDown, Glass_Frame3.MouseDown, Bottom_Glass0.MouseDown, Bottom_Glass1.MouseDown,
        Bottom_Glass2.MouseDown, Bottom_Glass3.MouseDown, Open_Frame0.MouseDown, Open_Frame1.MouseDown, Bottom_Open0.MouseDown,
        Bottom_Open1.MouseDown
        ' 100 means no free slot; the press then does nothing and no tile is captured.
        Dim i As Short = mTileInfo.AvailableTile()

        If i = 100 Then Exit Sub
        cTile(i).Type = CType(sender, Label).Tag
        cTile(i).TileHeight = CType(sender, Label).Height
        cTile(i).Picture = TilePicture()
        ' InsertTile copies from the captured slot on each Ctrl-click without clearing Captured,
        ' so one pick can be inserted many times.
        CaptureTile(i)
        Status_Text_Icon("Hold Ctrl and click a panel to insert the tile.", Nothing)
    End Sub

    Private Sub PaletteTile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tackable1.MouseMove, Tackable2.MouseMove, Tackable3.MouseMove, Tackable4.MouseMove, Tackable5.MouseMove,
        Tackable6.MouseMove, Tackable7.MouseMove, Tackable8.MouseMove, Quad_Fabric_1.MouseMove, Dual_Fabric_1.MouseMove,
        Quad_Steel_1.MouseMove, Dual_Steel_1.MouseMove, Laminate_0.MouseMove, Laminate_1.MouseMove, Laminate_2.MouseMove,
        Ex_Veneer_0.MouseMove, Ex_Veneer_1.MouseMove, Ex_Veneer_2.MouseMove, Steel_0.MouseMove, Steel_1.MouseMove,
        Steel_2.MouseMove, Perforated_0.MouseMove, Perforated_1.MouseMove, Embossed_0.MouseMove, Embossed_1.MouseMove,
        Utility_1.MouseMove, WhiteBoard_2.MouseMove, WhiteBoard_3.MouseMove, Off_Modular_MID_1.MouseMove,
        Off_Modular_MID_2.MouseMove, Off_Modular_MID_3.MouseMove, Off_Modular_MID_4.MouseMove, Off_Modular_MID_5.MouseMove,
        Off_Modular_MID_6.MouseMove, Off_Modular_MID_7.MouseMove, Off_Modular_MID_8.MouseMove, Off_Modular_Top1.MouseMove,
        Off_Modular_Top2.MouseMove, Off_Modular_Top3.MouseMove, Off_Modular_Top4.MouseMove, Off_Modular_Top5.MouseMove,
        Off_Modular_Top6.MouseMove, Off_Modular_Top7.MouseMove, Off_Modular_Top8.MouseMove, Glass_Frame0.MouseMove,
        Glass_Frame1.MouseMove, Glass_Frame2.MouseMove, Glass_Frame3.MouseMove, Bottom_Glass0.MouseMove, Bottom_Glass1.MouseMove,
        Bottom_Glass2.MouseMove, Bottom_Glass3.MouseMove, Open_Frame0.MouseMove, Open_Frame1.MouseMove, Bottom_Open0.MouseMove,
        Bottom_Open1.MouseMove
        Cursor = Cursors.Hand
        Status_Text_Icon("Click to pick this tile.", Nothing)
    End Sub

    Private Sub TabG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabG_0.MouseLeave, TabG_1.MouseLeave, TabG_2.MouseLeave, TabG_3.MouseLeave,
        TabG_4.MouseLeave, TabG_5.MouseLeave, TabG_6.MouseLeave, TabG_7.MouseLeave, TabG_8.MouseLeave,
        TabG_9.MouseLeave, TabG_10.MouseLeave, TabG_11.MouseLeave, TabG_12.MouseLeave
        CType(sender, Control).Cursor = Cursors.Default
    End Sub

    Private Sub TabG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabG_0.CheckedChanged, TabG_1.CheckedChanged, TabG_2.CheckedChanged, TabG_3.CheckedChanged,
        TabG_4.CheckedChanged, TabG_5.CheckedChanged, TabG_6.CheckedChanged, TabG_7.CheckedChanged, TabG_8.CheckedChanged,
        TabG_9.CheckedChanged, TabG_10.CheckedChanged, TabG_11.CheckedChanged, TabG_12.CheckedChanged
        If wait = True Then Exit Sub
        Dim n As Integer
        Dim p As RadioButton


        ' Each tab button's Tag is its index into both TabG and Tab_Page. The event fires for the
        ' button being checked and for the one being unchecked; each sets its own look and brings
        ' its own page forward.
        n = CType(sender, RadioButton).Tag
        p = TabG(n)

        If p.Checked Then
            p.FlatStyle = FlatStyle.Flat
            p.Focus()
        Else
            p.FlatStyle = FlatStyle.Standard
        End If

        p = Nothing
        Tab_Page(n).BringToFront()
    End Sub

    Private Sub PanelOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelOptions_0.Click, PanelOptions_1.Click, mnuPanelOptions.Click, mnuCPanel.Click
        ' Options can be edited only once a base frame is shown. False keeps the existing part
        ' number and, on OK, redraws frame 0 and marks the type changed.
        If OutsidePanel_0.Visible = True Then ShowPanelOptions(False)
    End Sub

    Private Sub PanelOptions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelOptions_0.MouseMove, PanelOptions_1.MouseMove
        PanelOptionPage(True)
    End Sub

#End Region

#Region "pnlDesign mouse events"

    Private Sub Tab_Page_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab_Page_0.MouseMove, Tab_Page_1.MouseMove, Tab_Page_2.MouseMove, Tab_Page_3.MouseMove,
                   Tab_Page_4.MouseMove, Tab_Page_5.MouseMove, Tab_Page_6.MouseMove, Tab_Page_7.MouseMove,
                   Tab_Page_8.MouseMove, Tab_Page_9.MouseMove, Tab_Page_10.MouseMove, Tab_Page_11.MouseMove, Tab_Page_12.MouseMove,
                   TabPage0.MouseMove
        ' Clears the options highlight that PanelOptions_MouseMove set, once the mouse moves onto
        ' a tab page.
        PanelOptionPage(False)
        Cursor = Cursors.Default
    End Sub

    Private Sub whitePage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage0.MouseMove, TabPage1.MouseMove, TabPage2.MouseMove, TabPage3.MouseMove,
        TabPage4.MouseMove, TabPage5.MouseMove, TabPage6.MouseMove, TabPage8.MouseMove, TabPage9.MouseMove,
        TabPage10.MouseMove, TabPage11.MouseMove, TabPage12.MouseMove, TabPage13.MouseMove, TabPage14.MouseMove, TabPage15.MouseMove, TabPage16.MouseMove

        PanelOptionPage(False)
        Cursor = Cursors.Default
    End Sub

    Private Sub pnlGroup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlGroup.MouseMove
        Cursor = Cursors.Default
        Status_Text_Icon("", Nothing)

    End Sub

    Private Sub pnlDesign_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDesign.MouseDown
        If OutsidePanel_0.Visible = True Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The popup menu is attached only once a base frame is shown, and on a right
                ' press; after that it stays on pnlDesign.
                pnlDesign.ContextMenuStrip = mnuPopupPanel
            End If
        End If
    End Sub

    Private Sub pnlDesign_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDesign.MouseMove
        Cursor = Cursors.Default
        Status_Text_Icon("", Nothing)
        ' Moving onto the bare design area clears the side and level shown by
        ' FramePanel_MouseMove.
        StatusBar.Items.Item(1).Text = ""
        StatusBar.Items.Item(2).Text = ""

    End Sub

    Private Sub lblTopcap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTopcap.MouseMove
        If OutsidePanel(0).Visible = False Then Exit Sub
        ' A TopCap of R gets the radius tooltip; any other value gets the linear one.
        If cPanel(0).TopCap = "R" Then
            ToolTip.SetToolTip(lblTopcap, "Radius Top Cap")
        Else
            ToolTip.SetToolTip(lblTopcap, "Linear Top Cap")
        End If
    End Sub

    Private Sub picStatusBarColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStatusBarColor.Click
        ' The picture's BackColor is passed ByRef, and Visual Basic writes the property back after
        ' the call, so OK recolours the picture. False leaves typeChanged alone. The setting is
        ' saved even when the dialog is cancelled, and then holds the unchanged colour.
        EditTileColor(picStatusBarColor.BackColor, False)
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub lblStackOn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStackOn.MouseMove
        ToolTip.SetToolTip(lblStackOn, "Number of stack-on")
    End Sub

#End Region

#Region "Frames and tiles"

    ''' <summary>
    ''' The status bar's first item shows the hint text and the icon (green or red while a tile is
    ''' inserted).
    ''' </summary>
    Private Sub Status_Text_Icon(ByVal Text As String, ByVal Icon As Image)
        ' Passing Nothing as Icon clears the icon.
        StatusBar.Items.Item(0).Text = Text
        StatusBar.Items.Item(0).Image = Icon
    End Sub

    ''' <summary>
    ''' Clears the design: every tile, the three frames with their options and labels, the heights
    ''' and the colour table. The type's name and description stay.
    ''' </summary>
    Private Sub ClearFrame()
        Dim i As Integer

        ' Captured is cleared first so no held palette tile can be inserted into the emptied
        ' design.
        Captured = False
        ' Slots 0 to 31 and frames 0 to 2 cover the whole design, the same ranges
        ' BadInsertionPoint scans and the stack-on limit allows.
        For i = 0 To 31
            ClearTile(i)
        Next
        For i = 0 To 2
            ClearPanelFrame(i)
        Next
        For i = 0 To Ex_BaseFrame.Length - 1
            Ex_BaseFrame(i).Image = imgBaseFrame(i)
        Next
        ' Colour slots 1 to 10 are reset; slot 0 is not touched.
        For i = 1 To 10
            ColorColor(i) = Color.Empty
            ColorText(i) = ""
        Next
        cPanel(0).StackOnCount = 0
        lblStackOn.Text = "(0)"
        lblBaseHeight.Text = "0"
        lblStackHeight.Text = "0"
        lblTotalHeight.Text = "0"
        picDoorO.Visible = False
        picDoorI.Visible = False
        lblDoorSwingIndicator.Visible = False
        ' Both flags end false, so DoPrint's check passes again until a new base frame or tile
        ' sets them.
        newType = False
        typeChanged = False
    End Sub

    ''' <summary>
    ''' Takes frame Index off both sides, with its part number and options.
    ''' </summary>
    Private Sub ClearPanelFrame(ByVal Index As Integer)
        ' Zero counters, with FrameON_Level and sifData set to Nothing, leave the frame with no
        ' options at all. IncompleteOptions, by contrast, leaves one placeholder entry.
        With cPanel(Index)
            .Type = cPRIDALINPanel.PanelTypes.PT_None
            .Height = cPRIDALINPanel.PanelHeights.PH_0
            .Visible = False
            .PartNumber = ""
            .Complete = False
            .FrameON_Counter = 0
            .GTable_Counter = 0
            .FrameON_Level = Nothing
            .FrameOptions = ""
            .FrameOptionDescriptions = ""
            .sifData = Nothing
        End With
        OutsidePanel(Index).Visible = False
        InsidePanel(Index).Visible = False
        pnlPartnumber(Index).Visible = False
        lblFramePN(Index).Text = ""
        lblFrameOPT(Index).Image = Nothing
    End Sub

    ''' <summary>
    ''' Opens the panel options dialog on cPanel(0). A new base frame gets its part number first, so
    ''' that it has one when the dialog is cancelled. A frame whose options change is shown again.
    ''' </summary>
    Private Sub ShowPanelOptions(ByVal NewPanel As Boolean)
        Dim frm As New frmPanelOptions

        ' Type and height must already be set here, because the part number is built from them.
        If NewPanel Then cPanel(0).PartNumber = FindPartNumber_Panel(cPanel(0).Type, True, cPanel(0).HeightSTR, "xx")
        frm.ShowDialog(Me)
        ' Cancel is read after the dialog closes. Only an accepted edit of an existing frame
        ' redraws frame 0 here; the caller draws a new frame.
        If Not Cancel And Not NewPanel Then
            SetPanelFrameHeights(0, cPanel(0).Height)
            typeChanged = True
        End If
        ' Cancel is cleared so that the catalog view that follows starts fresh.
        Cancel = False
    End Sub

    ''' <summary>
    ''' Shows frame Index at TheHeight (2.5 pixels an inch) on both sides: the base stands on the
    ''' panel legs and each stack-on on the frame below it, with its part number beside it. The
    ''' height labels add up the frames, and the base shows its door.
    ''' </summary>
    Private Sub SetPanelFrameHeights(ByVal Index As Integer, ByVal TheHeight As cPRIDALINPanel.PanelHeights)
        cPanel(Index).Height = TheHeight
        cPanel(Index).Visible = True
        ' Frames stack upward. The base's top is the legs' top less its height, and each
        ' stack-on's top is the top of the frame below less its own height, so frames must be set
        ' in the order 0, 1, 2. Example: legs at 400, a base of 105 and a stack-on of 60 put the
        ' tops at 295 and 235.
        If Index = 0 Then
            OutsidePanel(0).Top = OutsidePanel_Lag.Top - TheHeight
            InsidePanel(0).Top = InsidePanel_Lag.Top - TheHeight
        Else
            OutsidePanel(Index).Top = OutsidePanel(Index - 1).Top - TheHeight
            InsidePanel(Index).Top = InsidePanel(Index - 1).Top - TheHeight
            ' Only stack-ons get their part number here; the base's comes from ShowPanelOptions.
            cPanel(Index).PartNumber = FindPartNumber_Panel(cPanel(Index).Type, False, cPanel(Index).HeightSTR, "xx")
        End If
        OutsidePanel(Index).Height = TheHeight
        InsidePanel(Index).Height = TheHeight
        ' The part-number strip keeps its left and width and follows the frame's top and height.
        pnlPartnumber(Index).SetBounds(pnlPartnumber(Index).Left, OutsidePanel(Index).Top, pnlPartnumber(Index).Width, TheHeight)
        OutsidePanel(Index).Visible = True
        InsidePanel(Index).Visible = True
        pnlPartnumber(Index).Visible = True
        lblFramePN(Index).Text = cPanel(Index).PartNumber

        If Index = 0 Then
            ' The door pictures and swing label show only for a door base. DoorKnob picks one of
            ' two image pairs, and DoorSwingRight picks the swing text.
            picDoorO.Visible = cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door
            picDoorI.Visible = picDoorO.Visible
            lblDoorSwingIndicator.Visible = picDoorO.Visible
            If cPanel(0).DoorKnob Then
                picDoorO.Image = Door_Out_K
                picDoorI.Image = Door_In_K
            Else
                picDoorO.Image = Door_Out_L
                picDoorI.Image = Door_In_L
            End If
            If cPanel(0).DoorSwingRight Then
                lblDoorSwingIndicator.Text = "Right Swing"
            Else
                lblDoorSwingIndicator.Text = "Left Swing"
            End If
        End If
        ' The height labels are recomputed after every frame change.
        ShowHeights()
    End Sub

    ''' <summary>
    ''' The height labels: the base, the stack-ons together, and their total.
    ''' </summary>
    Private Sub ShowHeights()
        lblBaseHeight.Text = cPanel(0).HeightSTR
        lblStackHeight.Text = Find_TotalHeight_StackOnsSTR()
        ' Both labels must hold whole numbers for CInt. The total is their sum; for example,
        ' labels of 50 and 16 show 66.
        lblTotalHeight.Text = CStr(CInt(lblBaseHeight.Text) + CInt(lblStackHeight.Text))
    End Sub

    ''' <summary>
    ''' Replaces the frame's options with the single incomplete entry, as IncompleteOptions_tile
    ''' does for a tile.
    ''' </summary>
    Private Sub IncompleteOptions(ByVal Index As Integer)
        With cPanel(Index)
            ' Index 0 of each array is left empty; the single entry lives at index 1, and both
            ' counters are 1.
            .FrameON_Counter = 1
            .GTable_Counter = 1
            ReDim .FrameON_Level(1)
            ReDim .sifData.ONs(1, 1)
            ReDim .sifData.ODs(1, 1)
            ReDim .sifData.OGs(1, 1)
            ReDim .sifData.OLs(1, 1)
            .FrameON_Level(1) = 1
            .sifData.PD = ""
            .sifData.OGs(1, 1) = ""
            .sifData.ONs(1, 1) = "??"
            .sifData.ODs(1, 1) = "INCOMPLETE OPTIONS"
            .sifData.OLs(1, 1) = ""
            .FrameOptions = "?? "
            .FrameOptionDescriptions = "INCOMPLETE OPTIONS "
            .Complete = False
        End With
        ' The frame's options label shows the incomplete icon.
        lblFrameOPT(Index).Image = My.Resources.Incomplete
    End Sub

    ''' <summary>
    ''' Puts tile Index on the outside or inside frames: its top on the line of its level (raised
    ''' until the whole tile stands on the frames) and its left on the panel's left. A tile placed
    ''' for the first time gets its part number and its options, from the catalog when Catalog View
    ''' is on and it has a part number (an open tile's back has none), else marked incomplete.
    ''' </summary>
    Private Sub SnapTileIntoPlace(ByVal Index As Short, ByVal TheLocation As PanelLocations)
        Dim LevelTop() As Short = {0, Tile_Level1, Tile_Level2, Tile_Level3, Tile_Level4, Tile_Level5, Tile_Level6, Tile_Level7, Tile_Level8,
                                   Tile_Level9, Tile_Level10, Tile_Level11, Tile_Level12, Tile_Level13, Tile_Level14, Tile_Level15, Tile_Level16}

        With cTile(Index)
            ' Level is kept between the tile's height counted in TH_8 units (integer division) and
            ' 16. Example: a tile three times TH_8 high asked for level 1 goes to level 3, and a
            ' request for 20 is cut to 16.
            .Level = Math.Min(Math.Max(.Level, .TileHeight \ PRIDALINPad.TileHeights.TH_8), 16)
            ' LevelTop(0) is 0; it is reached only when both the height quotient and the level are
            ' 0.
            .Top = LevelTop(.Level)
            If TheLocation = PanelLocations.plOutside Then
                ' Every frame on a side shares frame 0's left, so the tile takes that left, moved
                ' by panelLeft in the same way as the mouse position.
                .Left = OutsidePanel(0).Left + panelLeft
            Else
                .Left = InsidePanel(0).Left + panelLeft
            End If
            .PanelLocation = TheLocation
            ' BringToFront keeps the tile drawn over the frames.
            .BringToFront()
            ' A tile placed again keeps its part number and options; only its first placement
            ' marks the type changed.
            If Not .Placed Then
                .Placed = True
                .PartNumber = FindPartNumber_Tile(Index, ConvertTileHeight_TH_STR(.TileHeight), "xx")
                typeChanged = True
                If boolCatalogView And .PartNumber <> "" Then
                    CatalogView_Tile(Index, False)
                Else
                    IncompleteOptions_tile(Index)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Frames the panel options buttons of the Base and Door pages while the mouse is on one, with
    ''' the hand cursor once a base frame is chosen.
    ''' </summary>
    Private Sub PanelOptionPage(ByVal OnButton As Boolean)
        ' Every options picture is framed together, not only the one under the mouse.
        For Each p As PictureBox In panelOptions
            If OnButton Then
                p.BorderStyle = BorderStyle.FixedSingle
            Else
                p.BorderStyle = BorderStyle.None
            End If
        Next
        If OnButton And OutsidePanel_0.Visible Then
            Cursor = Cursors.Hand
            Status_Text_Icon("Click to change the panel options.", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick another colour for TheColor. Changing a tile's colour changes the type.
    ''' </summary>
    Private Sub EditTileColor(ByRef TheColor As Color, ByVal Tile As Boolean)
        ' TheColor is ByRef and changes only on OK; the dialog is disposed either way.
        Dim dlg As New ColorDialog

        dlg.Color = TheColor
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TheColor = dlg.Color
            If Tile Then typeChanged = True
        End If
        dlg.Dispose()
    End Sub

#End Region

#Region "Others"

    Private Sub DoPrint()
        ' Printing needs the type saved: a set newType or typeChanged stops it here.
        If newType = True Or typeChanged = True Then
            MsgBox("To print, You must save this panel type.", MsgBoxStyle.Information, STITLE)
            Exit Sub
        End If

        ' cPrint.DoPrint answers a list index; 0 or less stops without setting the print
        ' variables.
        SelectedListIndex = cPrint.DoPrint(strTheProjectPath, My.Resources.BELSARIX)
        If SelectedListIndex <= 0 Then Exit Sub
        SetPrintVariables(cPrint.TotalPanelTypeToPrint, cPrint.SelectedTypesToPrint)
    End Sub

    Private Sub DoPrintPreview()
        Dim I As Integer
        Dim selectedTypeName As String

        ' Nothing is previewed unless frame 0 or frame 1 is shown.
        If OutsidePanel(0).Visible = False And OutsidePanel(1).Visible = False Then Exit Sub

        If newType = True Or typeChanged = True Then
            MsgBox("To preview, You must save this panel type.", MsgBoxStyle.Information, "Panel Type Preview")
            Exit Sub
        End If

        ' SelectedTypes gets one slot per list entry. Only the slot whose entry equals the type
        ' name plus .pty is filled; the others stay Nothing.
        ReDim SelectedTypes(lstTypesList.Items.Count - 1)

        selectedTypeName = strPanelTypeName & ".pty"

        For I = 0 To lstTypesList.Items.Count - 1
            If selectedTypeName = CStr(lstTypesList.Items.Item(I)) Then
                SelectedTypes(I) = selectedTypeName
                Exit For
            End If
        Next I
        SelectedListIndex = 1
        ' DoEvents lets pending window messages run before the print variables are set. The count
        ' passed is the list count less one.
        Application.DoEvents()
        SetPrintVariables(lstTypesList.Items.Count - 1, SelectedTypes)

    End Sub
#End Region


End Class
