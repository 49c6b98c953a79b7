' Handles the panel builder form's option and property editing. It checks where glass and open
' tiles sit against the panel sides and each other, drives the catalog option reader for frames
' and tiles, shows option tips and status text, runs the type-list toolbar, and keeps three
' property grids in step with the shared mDeclare tile and panel arrays. Mouse handlers on the
' frame controls set selectedPanelIndex and the OptionEditing flag, which the popup menu's Opening
' handler reads to enable its catalog item. The grid objects read and write mDeclare directly, so
' a grid edit changes the model at once. newProperty stays True while a grid's object is swapped,
' so the selection handlers ignore the events that swap raises. cPBAM loads paths and the catalog
' code from the INI file into mDeclare before creating the form, so the form's file actions see
' them.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing
Imports BELSARIX.frmPanelBuilder
Imports PBComm


Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

#Region "Variables Declaratoion"

#End Region


    ''' <summary>
    ''' Returns True when the tile at Index lies past its side's panel edge, or when it overlaps
    ''' vertically another placed tile that NotGlassTile does not accept as its partner. Any other
    ''' tile type, and a tile with no such overlap, gives False. Back glass tiles are tested against
    ''' the inside panel's left edge, and front glass and open tiles against the outside panel's
    ''' right edge; both tests allow 3 pixels and are shifted by panelLeft. Only slots 0 to 31 are
    ''' scanned. Reaching End Function without a Return yields the Boolean default False.
    ''' </summary>
    Private Function CheckIfTileOnOppositeSide(ByVal Index As Integer) As Boolean

        ' The six types tested here are the only ones the rest of the function handles. Open_Back
        ' and Bottom_Open_Back are not among them, so they return False at once.
        If (mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Open_Frame Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Open Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass_Back) = False Then
            Return False
        Else
            If mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass_Back Then
                ' Example: with InsidePanel(0).Left 50 and panelLeft 10 the limit is 57, so Left
                ' 56 returns True and Left 57 goes on to the overlap scan.
                If mDeclare.cTile(Index).Left < InsidePanel(0).Left + panelLeft - 3 Then
                    Return True
                Else
                    Dim counter As Integer
                    ' Only vertical spans are compared. The other tile's horizontal position and
                    ' side are not looked at, so NotGlassTile alone decides whether an overlap
                    ' counts.
                    For counter = 0 To 31
                        If mDeclare.cTile(counter).Placed Then ' only if the tile is already placed
                            If Index <> counter Then ' cannot check itself
                                Dim d1 As Integer = mDeclare.cTile(Index).Top
                                Dim d2 As Integer = mDeclare.cTile(Index).Top + mDeclare.cTile(Index).Height
                                Dim o1 As Integer = mDeclare.cTile(counter).Top
                                Dim o2 As Integer = mDeclare.cTile(counter).Top + mDeclare.cTile(counter).Height

                                ' Three overlap cases: the tile crosses the other's bottom, lies
                                ' wholly inside it, or has its bottom inside it. The first and
                                ' third need at least 3 pixels of shared height. Example: tile Top
                                ' 100 Height 50 (d1 100, d2 150) against other Top 120 Height 50
                                ' (o1 120, o2 170) fails the first two and matches the third,
                                ' since 150 >= 123 and 150 <= 170. A bottom only 2 pixels past o1
                                ' is not counted.
                                If d1 <= o2 - 3 And d2 >= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                ElseIf d1 >= o1 And d2 <= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                ElseIf d2 >= o1 + 3 And d2 <= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            ElseIf mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Open_Frame Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Open Then
                ' Mirror of the back-tile edge test: with OutsidePanel(0).Right 400 and panelLeft
                ' 10 the limit is 413, so Right 414 returns True and Right 413 goes on to the
                ' scan.
                If mDeclare.cTile(Index).Right > OutsidePanel(0).Right + panelLeft + 3 Then
                    Return True
                Else
                    Dim counter As Integer
                    ' Same vertical overlap scan as the back-tile branch; the two copies must be
                    ' changed together to keep the sides consistent.
                    For counter = 0 To 31
                        If mDeclare.cTile(counter).Placed Then ' only if the tile is already placed
                            If Index <> counter Then ' cannot check itself
                                Dim d1 As Integer = mDeclare.cTile(Index).Top
                                Dim d2 As Integer = mDeclare.cTile(Index).Top + mDeclare.cTile(Index).Height
                                Dim o1 As Integer = mDeclare.cTile(counter).Top
                                Dim o2 As Integer = mDeclare.cTile(counter).Top + mDeclare.cTile(counter).Height

                                If d1 <= o2 - 3 And d2 >= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                ElseIf d1 >= o1 And d2 <= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                ElseIf d2 >= o1 + 3 And d2 <= o2 Then
                                    If NotGlassTile(Index, counter) Then
                                        Return True
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns True when MyCounter's type is not an accepted partner for the tile at Index, so an
    ''' overlap with it counts in CheckIfTileOnOppositeSide. Front glass and open tiles accept any
    ''' of the four back types. Back glass tiles accept only Front_Glass and Bottom_Glass. For any
    ''' other Index type the result stays False.
    ''' </summary>
    Private Function NotGlassTile(ByVal Index As Integer, ByVal MyCounter As Integer) As Boolean
        Dim CrossTiles As Boolean = False
        If mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Open_Frame Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Open Then
            If mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Front_Glass_Back And mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Bottom_Glass_Back And mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Open_Back And mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Bottom_Open_Back Then
                CrossTiles = True
            Else
            End If

        ElseIf mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Front_Glass_Back Or mDeclare.cTile(Index).Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Then
            ' Open_Frame and Bottom_Open are not excluded here, so a back glass tile overlapping a
            ' front open tile gives True.
            If mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Front_Glass And mDeclare.cTile(MyCounter).Type <> PRIDALINPad.TileTypes.Bottom_Glass Then
                CrossTiles = True
            Else
            End If
        End If
        Return CrossTiles

    End Function

    ''' <summary>
    ''' Clears each placed back tile (glass or open) that has no placed front glass or open tile at
    ''' nearly the same Top. Nearly means within 1 pixel, because the bounds are strict and Top is
    ''' an integer. Example: a back tile at Top 200 is kept by a front tile at 199, 200 or 201, and
    ''' is cleared if the nearest is at 202. Tiles are checked and cleared in index order.
    ''' </summary>
    Private Sub CheckGlassOpenTile()

        Dim counter As Integer
        For counter = 0 To 31
            With mDeclare.cTile(counter)
                If .Type = PRIDALINPad.TileTypes.Front_Glass_Back Or .Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Or .Type = PRIDALINPad.TileTypes.Open_Back Or .Type = PRIDALINPad.TileTypes.Bottom_Open_Back Then
                    If .Placed Then
                        Dim cnt As Integer
                        ' In Visual Basic, a Dim inside a loop body with no initializer keeps its
                        ' value from the previous pass. The flag must therefore be reset after a
                        ' match (the Else below). Otherwise the next back tile would inherit True
                        ' and never be cleared.
                        Dim canPlaceP As Boolean
                        For cnt = 0 To 31
                            If cnt <> counter And mDeclare.cTile(cnt).Placed Then
                                If mDeclare.cTile(cnt).Top > mDeclare.cTile(counter).Top - 2 And mDeclare.cTile(cnt).Top < mDeclare.cTile(counter).Top + 2 Then
                                    If mDeclare.cTile(cnt).Type = PRIDALINPad.TileTypes.Front_Glass Or mDeclare.cTile(cnt).Type = PRIDALINPad.TileTypes.Bottom_Glass Or mDeclare.cTile(cnt).Type = PRIDALINPad.TileTypes.Open_Frame Or mDeclare.cTile(cnt).Type = PRIDALINPad.TileTypes.Bottom_Open Then
                                        canPlaceP = True
                                        ' One matching front tile is enough; Exit For leaves only
                                        ' the inner loop.
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If Not canPlaceP Then
                            ClearTile(counter)
                        Else
                            canPlaceP = False
                        End If
                    End If
                End If
            End With
        Next

    End Sub
    'end checkglassopen

#Region "TopTrim Right Click Menu ToolStrip"

    ''' <summary>
    ''' Runs the catalog reader for a panel frame's part number and sets the frame's option label to
    ''' the Complete or Incomplete image. The Complete image appears only when the frame has at
    ''' least one chosen option (FrameON_Counter &gt; 0) and its Complete flag is already set; with
    ''' no options, Complete is forced False. With CatalogView False the reader is skipped and the
    ''' frame is marked incomplete straight away.
    ''' </summary>
    Private Sub CatalogView_Panel(ByVal index As Integer, Optional ByVal CatalogView As Boolean = True, Optional ByVal edition As Boolean = False)

        If CatalogView = True Then
            ' The fourth argument is True for a frame, where CatalogView_Tile passes False;
            ' edition passes through unchanged.
            Call CatalogReader(index, mDeclare.cPanel(index).PartNumber, "42", True, False, edition)
            If mDeclare.cPanel(index).FrameON_Counter > 0 Then
                If mDeclare.cPanel(index).Complete Then
                    lblFrameOPT(index).Image = My.Resources.Complete
                Else
                    lblFrameOPT(index).Image = My.Resources.Incomplete
                End If
            Else
                mDeclare.cPanel(index).Complete = False
                lblFrameOPT(index).Image = My.Resources.Incomplete
            End If
            ' Cancel is a shared flag set by the reader. If it were left set, the next
            ' CatalogView_Panel or CatalogView_Tile call would take its cancel branch.
            If mDeclare.Cancel Then
                IncompleteOptions(index)
                mDeclare.Cancel = False
            End If
        Else
            IncompleteOptions(index)
            mDeclare.cPanel(index).Complete = False
            lblFrameOPT(index).Image = My.Resources.Incomplete
        End If
    End Sub
    ''' <summary>
    ''' Runs the catalog reader on a tile's part number, as CatalogView_Panel does for a frame; with
    ''' edition the tile's chosen options go to the reader. A tile left without options is
    ''' incomplete.
    ''' </summary>
    Private Sub CatalogView_Tile(ByVal index As Integer, Optional ByVal edition As Boolean = False)
        Call CatalogReader(index, mDeclare.cTile(index).PartNumber, "42", False, False, edition)
        ' An empty result has already cleared a new tile. Cancel is cleared for the next call.
        If mDeclare.Cancel Then
            mDeclare.Cancel = False
        ElseIf mDeclare.cTile(index).TileON_Counter = 0 Then
            mDeclare.cTile(index).Complete = False
        End If
    End Sub
    ''' <summary>
    ''' The three frame option labels share this handler. Each label's Tag holds its frame index as
    ''' text, which becomes selectedPanelIndex. Setting OptionEditing here is what lets
    ''' mnuPopupPanel_Opening enable the catalog item when the right-click menu opens over a frame.
    ''' </summary>
    Private Sub lblFrameOPT_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFrame0OPT.MouseMove, lblFrame2OPT.MouseMove, lblFrame1OPT.MouseMove
        selectedPanelIndex = cmm.ConvertStrToInt(CType(sender, Control).Tag.ToString())
        OptionEditing = True
        If mDeclare.cPanel(selectedPanelIndex).Complete Then
            Status_Text_Icon("Right click for changing options.", Nothing)
        Else
            Status_Text_Icon("Option incomplete. Right click for Options.", Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Shows the option tip only for a frame that has chosen options; otherwise the control keeps
    ''' whatever tip it had before.
    ''' </summary>
    Private Sub lblFrameOPT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFrame0OPT.MouseHover, lblFrame2OPT.MouseHover, lblFrame1OPT.MouseHover
        selectedPanelIndex = cmm.ConvertStrToInt(CType(sender, Control).Tag.ToString())
        If mDeclare.cPanel(selectedPanelIndex).FrameON_Counter > 0 Then
            ShowPanelOptionTip(selectedPanelIndex, sender, mDeclare.cPanel(selectedPanelIndex).PartNumber)
        End If
    End Sub

    ''' <summary>
    ''' Same as lblFrameOPT_MouseMove for the part-number panels and labels, so a right click over
    ''' them also enables the catalog item.
    ''' </summary>
    Private Sub lblFramePN_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPartnumber0.MouseMove, lblFrame0PN.MouseMove, pnlPartnumber2.MouseMove, lblFrame2PN.MouseMove, pnlPartnumber1.MouseMove, lblFrame1PN.MouseMove
        selectedPanelIndex = cmm.ConvertStrToInt(CType(sender, Control).Tag.ToString())
        OptionEditing = True
        If mDeclare.cPanel(selectedPanelIndex).Complete Then
            Status_Text_Icon("Right click for changing options.", Nothing)
        Else
            Status_Text_Icon("Option incomplete. Right click for Options.", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clearing OptionEditing on leave keeps the catalog item disabled when the menu opens
    ''' elsewhere. Clearing the title stops the shared ToolTip from showing a frame title on the
    ''' next control's tip.
    ''' </summary>
    Private Sub lblFrame_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPartnumber0.MouseLeave, lblFrame0PN.MouseLeave, lblFrame0OPT.MouseLeave, pnlPartnumber2.MouseLeave, lblFrame2OPT.MouseLeave, lblFrame2PN.MouseLeave, pnlPartnumber1.MouseLeave, lblFrame1OPT.MouseLeave, lblFrame1PN.MouseLeave
        OptionEditing = False
        ToolTip.ToolTipTitle = Nothing
    End Sub

    ''' <summary>
    ''' Consumes the flag: it is reset as the menu opens, so each later opening needs a fresh mouse
    ''' move over a frame control.
    ''' </summary>
    Private Sub mnuPopupPanel_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuPopupPanel.Opening
        If OptionEditing Then
            mnuCatalogView_Panel.Enabled = True
            OptionEditing = False
        Else
            mnuCatalogView_Panel.Enabled = False

        End If
    End Sub



    'show tips
    Private Function ShowPanelOptionTip(ByVal index As Integer, ByVal sender As Object, Optional ByVal Title As String = "") As String
        'index is the index of the cpanel class not NF.(partnumber)
        Dim ONCounter, ODNumber As Integer
        ' Builds the tip in the form field Tips: the part description, a header row with a dashed
        ' rule, then one row per chosen option. The rows run over option tables 1 to
        ' GTable_Counter and levels 1 to FrameON_Level(table), each formatted by OptionsOnToolTip
        ' from sifData.ONs and sifData.ODs. With tables but no chosen options, Tips becomes empty.
        ' With no tables, it holds just the description and header. The text is set on the sender
        ' and also returned.
        Dim Head As String = OptionsOnToolTip(1, "Option", "Description")
        Head = Head & "-----------------------------------------------------"
        With mDeclare.cPanel(index)
            Tips = .sifData.PD & vbCr & vbCr
            Tips &= Head & vbCr
            If .GTable_Counter > 0 Then
                If .FrameON_Counter > 0 Then

                    For ODNumber = 1 To .GTable_Counter
                        For ONCounter = 1 To .FrameON_Level(ODNumber)
                            Tips &= OptionsOnToolTip(.FrameON_Counter, .sifData.ONs(ODNumber, ONCounter), .sifData.ODs(ODNumber, ONCounter))
                        Next
                    Next

                Else
                    ' Drops the description and header too, so no partial tip is shown.
                    Tips = ""

                End If
            End If
        End With

        SetToolTips(sender, Tips, Title, ToolTipIcon.Info)
        ' Replaces the status text that SetToolTips just set from the tip, so the status bar shows
        ' the prompt rather than the option list.
        Status_Text_Icon("Right click for Options", Nothing)
        Return Tips
    End Function
    ''' <summary>
    ''' ToolTipTitle and ToolTipIcon belong to the one ToolTip component, not to the control. They
    ''' therefore apply to every tip it shows until changed, and lblFrame_MouseLeave resets the
    ''' title. The same text also goes to the status bar.
    ''' </summary>
    Private Sub SetToolTips(ByVal sender As Object, ByVal text As String, Optional ByVal title As String = "", Optional ByVal ico As ToolTipIcon = ToolTipIcon.None)
        With ToolTip
            .ToolTipTitle = title
            .ToolTipIcon = ico
            .SetToolTip(CType(sender, Control), text)
            Status_Text_Icon(text, Nothing)
        End With
    End Sub
    ''' <summary>
    ''' Opens the catalog in edit mode for the frame last set by a mouse move or hover.
    ''' </summary>
    Private Sub mnuCatalogView_Panel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCatalogView_Panel.Click
        CatalogView_Panel(selectedPanelIndex, True, True)
    End Sub
#End Region

    'changing color of panel picture when door closed
    Private Sub picDoorO_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDoorO.VisibleChanged, picDoorI.VisibleChanged
        ' Both door pictures share this handler, so the panels take the colour set by whichever
        ' door changed last: gray when it is shown, white when hidden.
        If CType(sender, PictureBox).Visible Then
            OutsidePanel(0).BackColor = Color.Gray
            InsidePanel(0).BackColor = Color.Gray
        Else
            OutsidePanel(0).BackColor = Color.White
            InsidePanel(0).BackColor = Color.White
        End If
    End Sub

    Private Sub txtPanelTypeDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPanelTypeDescription.KeyUp, cboTypes.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter saves only when a type name has been entered in cboTypes, whichever of the two
            ' controls raised the key.
            If cboTypes.Text <> "" Then
                SaveFiles()
            End If
        End If
    End Sub

    Private Sub tlbPanelType_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tlbPanelType.ItemClicked
        Dim Selection As String = CStr(e.ClickedItem.Tag)

        ' Dispatch is on the toolbar item's Tag text, so items must carry exactly these tags. The
        ' overflow button, which holds the items that don't fit, has none and does nothing here.
        Select Case Selection
            Case "Save"
                'call the save details proc
                SaveFiles()
            ' SelectedListIndex holds whatever was last stored there, which after Preview or
            ' Delete is a selection count. OpenPanelTypeSelected checks the list's own selection
            ' again.
            Case "Open"
                'check if a type is selected
                If mDeclare.SelectedListIndex < 0 Then
                    MsgBox("Please select one type to open.", MsgBoxStyle.Information, STITLE)
                Else
                    OpenPanelTypeSelected()
                End If
            Case "Preview"
                'check if 1 or many types are selected
                mDeclare.SelectedListIndex = MultiselectedIndex()
                If mDeclare.SelectedListIndex > 0 Then
                    'call the print preview for each one type
                    SetPrintVariables(lstTypesList.Items.Count - 1, mDeclare.SelectedTypes)
                Else
                    MsgBox("Please select panel type(s) to preview.", MsgBoxStyle.Information, STITLE)
                End If
            Case "Delete"
                ' check what type is selected
                Dim SelectedType As String = Nothing ' check if the open type is being deleted
                mDeclare.SelectedListIndex = MultiselectedIndex()
                If mDeclare.SelectedListIndex > 0 Then
                    Dim counter As Integer
                    ' Notes whether the currently open type is among the selected files, so the
                    ' form can be cleared after the delete. Unselected slots hold an empty string
                    ' and never match.
                    For counter = 0 To lstTypesList.Items.Count - 1
                        If mDeclare.SelectedTypes(counter) = mDeclare.strPanelTypeName & ".pty" Then
                            SelectedType = mDeclare.SelectedTypes(counter)
                        End If
                    Next
                End If
                'note: the message has a yes/no options
                If cmm.DeletPanelTypeSelected(lstTypesList, mDeclare.strTheProjectPath, mDeclare.strThe3DSym_Dir, mDeclare.strTheSIFFiles_Dir, ".pty") Then
                    ' Runs only when DeletPanelTypeSelected returns True. When nothing was
                    ' selected, SelectedType stays Nothing and this comparison fails, so the open
                    ' frame is kept.
                    If SelectedType = mDeclare.strPanelTypeName & ".pty" Then
                        ClearFrame()
                    End If
                End If

            Case "Refresh"
                ' Only repaints the list control; the type files are not read again here.
                lstTypesList.Refresh()
            Case "Select"
                Dim counter As Integer
                ' Selects every item in turn; the list must allow multiple selection for all of
                ' them to stay selected.
                For counter = 0 To lstTypesList.Items.Count - 1
                    lstTypesList.SetSelected(counter, True)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Opens the type selected in the type list (the first one when several are selected).
    ''' </summary>
    Private Sub OpenPanelTypeSelected()
        If lstTypesList.SelectedIndex < 0 Then
            MsgBox("Please select one type to open.", MsgBoxStyle.Information, STITLE)
            Exit Sub
        End If
        ' The item text is taken as a file name directly under the project path.
        Load_PTY(mDeclare.strTheProjectPath & "\" & lstTypesList.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Fills SelectedTypes with the selected type files, each at its list index and "" for the
    ''' others, and returns how many are selected.
    ''' </summary>
    Private Function MultiselectedIndex() As Integer
        Dim i As Integer

        ' ReDim sizes the array to the item count and discards the earlier contents. An empty list
        ' gives an empty array and a return of 0.
        ReDim mDeclare.SelectedTypes(lstTypesList.Items.Count - 1)
        For i = 0 To lstTypesList.Items.Count - 1
            If lstTypesList.GetSelected(i) Then
                mDeclare.SelectedTypes(i) = lstTypesList.Items.Item(i).ToString
            Else
                mDeclare.SelectedTypes(i) = ""
            End If
        Next
        Return lstTypesList.SelectedItems.Count
    End Function

    Private Sub cboTypes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTypes.KeyPress
        ' Setting Handled to True drops the keystroke, so characters that InvalidKeyChar rejects
        ' never reach the combo text.
        e.Handled = PBComm.cValidation.InvalidKeyChar(e)
    End Sub

    Private Sub frmPanelBuilder_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Coming back into view clears the PrintPreview flag.
            If PrintPreview Then
                PrintPreview = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repaints the grid matching the flags; isPad takes priority over isToptrim.
    ''' </summary>
    Private Sub PropertyWindowUpdated(ByVal isToptrim As Boolean, ByVal isPad As Boolean)

        If Not isPad Then
            If isToptrim Then
                ToptrimPropertyGrid.Update()
                ToptrimPropertyGrid.Refresh()
            Else
                PanelPropertyGrid.Update()
                PanelPropertyGrid.Refresh()
            End If
        Else
            ElementPropertyGrid.Update()
            ElementPropertyGrid.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Brings the chosen grid to the top of the shared area, titles it, and switches the docking
    ''' tab to the properties page so the grid can be seen.
    ''' </summary>
    Private Sub ShowPropertyWindow(ByVal isToptrim As Boolean, ByVal tile As Boolean)
        If Not tile Then
            If isToptrim Then
                lblProperties.Text = "Toptrim Properties"

                ToptrimPropertyGrid.BringToFront()
            Else
                lblProperties.Text = "Panel Frame Properties"
                PanelPropertyGrid.BringToFront()
            End If
        Else
            ElementPropertyGrid.BringToFront()
            lblProperties.Text = "Pad Properties"
        End If


        C1DockingTab.SelectedTab = c1dtpProperties

    End Sub
    Private Sub UpdateFrameProperty(ByVal I As Integer)
        PanelPropertyGrid.SelectedObject = Nothing
        newProperty = True
        If mDeclare.cPanel(I).Visible Then
            PanelPropertyGrid.SelectedObject = New cPanelFrameProperty(strTag2, I)
            PanelPropertyGrid.Refresh()
            ShowPropertyWindow(False, False)
        End If
        newProperty = False
    End Sub
    ''' <summary>
    ''' Same as UpdateFrameProperty, for a placed tile. cPadProperty.Create gives a grid object
    ''' whose Color is editable only for fabric tiles.
    ''' </summary>
    Private Sub UpdatePadProperty(ByVal I As Integer)
        ElementPropertyGrid.SelectedObject = Nothing
        newProperty = True
        With mDeclare.cTile(I)
            If .Placed Then
                ElementPropertyGrid.SelectedObject = cPadProperty.Create(strTag2, I)
                ElementPropertyGrid.Refresh()
                ShowPropertyWindow(False, True)
            End If
        End With
        newProperty = False

    End Sub
    Private Sub UpdateToptrimProperty()
    End Sub
    ''' <summary>
    ''' Edits always apply to intcurrentTile. A Color change only repaints the tile, since
    ''' FabricColor has already written ButtonColor. A Tag2 change is kept in strTag2 for the next
    ''' grid objects. Every change marks the type as changed.
    ''' </summary>
    Private Sub ElementPropertyGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles ElementPropertyGrid.PropertyValueChanged

        With mDeclare.cTile(intcurrentTile)

            Select Case e.ChangedItem.PropertyDescriptor.Name
                Case "Color"
                    .Refresh()
                Case "Options"
                Case "Tag2"
                    strTag2 = e.ChangedItem.Value.ToString()
            End Select
            PropertyWindowUpdated(False, True)
            mDeclare.typeChanged = True
        End With
    End Sub

    Private Sub ElementPropertyGrid_SelectedGridItemChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.SelectedGridItemChangedEventArgs) Handles ElementPropertyGrid.SelectedGridItemChanged
        If newProperty Then Exit Sub ' to make sure that the selected index is not triggred with value changed events
        If intcurrentTile < 0 Then Exit Sub

        ' Category rows are labelled with their category name and carry no PropertyDescriptor, so
        ' they are skipped before the Name lookup below.
        If e.NewSelection.Label = "Pad" Or e.NewSelection.Label = "SIF Tag" Then
            Exit Sub
        End If
        Select Case e.NewSelection.PropertyDescriptor.Name

            Case "Options"
                CatalogView_Tile(intcurrentTile, True)
                ElementPropertyGrid.SelectedGridItem.Select()
            Case "Color"
                ' Only fabric tiles get the colour editor; for other tiles Color is shown
                ' read-only through NoneFabricColor.
                If mDeclare.cTile(intcurrentTile).Tag.ToString() = "Fabric" Then
                    EditTileColor(mDeclare.cTile(intcurrentTile).ButtonColor, True)
                    ElementPropertyGrid.SelectedGridItem.Select()
                End If

        End Select
    End Sub

    Private Sub mnuCatalogView_Tile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCatalogView_Tile.Click
        ' A tile with options already chosen opens the catalog in edit mode, and one with none
        ' opens it fresh. The pad grid is then shown and repainted under newProperty, so its
        ' selection handler does not reopen the catalog.
        If mDeclare.cTile(intcurrentTile).TileON_Counter > 0 Then
            CatalogView_Tile(intcurrentTile, True)
        Else
            CatalogView_Tile(intcurrentTile, False)
        End If
        newProperty = True
        ShowPropertyWindow(False, True)
        PropertyWindowUpdated(False, True)
        newProperty = False
    End Sub

    ''' <summary>
    ''' Same as the element grid: keeps Tag2 and marks the type changed. The frame grid object has
    ''' already written the value into mDeclare.cPanel.
    ''' </summary>
    Private Sub PanelPropertyGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PanelPropertyGrid.PropertyValueChanged
        If e.ChangedItem.PropertyDescriptor.Name = "Tag2" Then
            strTag2 = e.ChangedItem.Value.ToString()
        End If
        PropertyWindowUpdated(False, False)
        mDeclare.typeChanged = True
    End Sub

    Private Sub PanelPropertyGrid_SelectedGridItemChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.SelectedGridItemChangedEventArgs) Handles PanelPropertyGrid.SelectedGridItemChanged
        If newProperty Then Exit Sub    ' to make sure that the selected index is not triggered with value changed events
        ' Category rows have no PropertyDescriptor, so they are skipped before the Name lookup.
        If e.NewSelection.Label = "Panel Frame" Or e.NewSelection.Label = "SIF Tag" Then
            Exit Sub
        End If

        Select Case e.NewSelection.PropertyDescriptor.Name

            Case "Options"
                ' Uses selectedPanelIndex, the frame last moved over, not the index the grid
                ' object was built with.
                CatalogView_Panel(selectedPanelIndex, True, True)
        End Select

        ' Runs for every row that is not a category row, so the current row is selected again
        ' after any choice.
        PanelPropertyGrid.SelectedGridItem.Select()

    End Sub
End Class


#Region " Class cPadProperty : and Base panel Class cPanelType"
''' <summary>
''' The base of the property grid objects: the SIF Tag 2 that every element of the type carries.
''' </summary>
Public Class cPanelType
    Private _tag2 As String

    Sub New(ByVal tag2 As String)
        _tag2 = tag2
    End Sub

    ''' <summary>
    ''' The category name "SIF Tag" is also the category row label that both grid selection handlers
    ''' skip.
    ''' </summary>
    <System.ComponentModel.Category("SIF Tag"), System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue("")> _
    Public Property Tag2() As String
        Get
            Return _tag2
        End Get
        Set(ByVal value As String)
            _tag2 = value
        End Set
    End Property
End Class
''' <summary>
''' Pad grid object for tile Index. Name, part number and height are copied when it is built, so
''' they do not follow later tile changes. Options reads and writes the tile's TileOptions live.
''' Width is always "xx". Build it through Create so the Color property matches the tile.
''' </summary>
Public Class cPadProperty
    Inherits cPanelType

    ''' <summary>
    ''' Dim at class level is Private, so each subclass keeps its own copy of the index.
    ''' </summary>
    Dim Index As Integer

    Sub New(ByVal s As String, ByVal i As Integer)
        MyBase.New(s)
        Index = i
        ' Height is stored as the display string returned by ConvertTileHeight_TH_STR.
        _height = ConvertTileHeight_TH_STR(mDeclare.cTile(i).TileHeight)
        _Partnumber = mDeclare.cTile(i).PartNumber
        _name = mDeclare.cTile(i).TypeSTR

    End Sub
    ''' <summary>
    ''' Returns Object so the grid reads attributes from the concrete type: FabricColor for a tile
    ''' tagged "Fabric", NoneFabricColor otherwise.
    ''' </summary>
    Shared Function Create(ByVal s As String, ByVal i As Integer) As Object
        If mDeclare.cTile(i).Tag.ToString = "Fabric" Then
            Return New FabricColor(s, i)
        Else
            Return New NoneFabricColor(s, i)
        End If
    End Function
    Dim _height As String
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Private _Partnumber As String
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue(""), System.ComponentModel.DisplayName("Part Number")> _
    Public ReadOnly Property PartNumber() As String
        Get
            Return _Partnumber
        End Get
    End Property

    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property Hight() As String
        Get
            Return _height
        End Get
    End Property

    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("xx")> _
    Public ReadOnly Property Width() As String
        Get
            Return "xx"
        End Get
    End Property
    Private _name As String

    ''' <summary>
    ''' Assigning here writes straight into the shared tile, so a grid edit needs no separate save
    ''' step in this class.
    ''' </summary>
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue("Select Options")> _
    Public Property Options() As String
        Get
            Return mDeclare.cTile(Index).TileOptions
        End Get
        Set(ByVal value As String)
            mDeclare.cTile(Index).TileOptions = value
        End Set
    End Property

End Class
''' <summary>
''' Pad grid object with an editable Color that reads and writes the tile's ButtonColor.
''' </summary>
Public Class FabricColor
    Inherits cPadProperty

    ''' <summary>
    ''' Needed because the base class's Index is private.
    ''' </summary>
    Dim index As Integer
    Sub New(ByVal s As String, ByVal i As Integer)
        MyBase.New(s, i)
        index = i
    End Sub
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue("")> _
    Public Property Color() As System.Drawing.Color
        Get
            Return mDeclare.cTile(index).ButtonColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mDeclare.cTile(index).ButtonColor = value
        End Set
    End Property
End Class
''' <summary>
''' Pad grid object whose Color is shown read-only.
''' </summary>
Public Class NoneFabricColor
    Inherits cPadProperty

    Dim index As Integer
    Sub New(ByVal s As String, ByVal i As Integer)
        MyBase.New(s, i)
        index = i
    End Sub
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property Color() As System.Drawing.Color
        Get
            Return mDeclare.cTile(index).ButtonColor
        End Get
    End Property
End Class

''' <summary>
''' Frame grid object for panel index x. PartNumber, Hight and Options read mDeclare.cPanel(x) each
''' time the grid asks, so they show the current frame state. Options also writes back to
''' FrameOptions.
''' </summary>
Public Class cPanelFrameProperty
    Inherits cPanelType

    Dim x As Integer

    Sub New(ByVal s As String, ByVal index As Integer)
        MyBase.New(s)
        x = index
        _options = mDeclare.cPanel(x).FrameOptions

    End Sub
    <System.ComponentModel.Category("Panel Frame"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DisplayName("Part Number"), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property PartNumber() As String
        Get
            Return mDeclare.cPanel(x).PartNumber
        End Get
    End Property
    <System.ComponentModel.Category("Panel Frame"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property Hight() As String
        Get
            ' Converted to a display string on each read.
            Return ConvertPanelHeight_PH_STR(mDeclare.cPanel(x).Height)
        End Get
    End Property
    <System.ComponentModel.Category("Panel Frame"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("xx")> _
    Public ReadOnly Property Width() As String
        Get
            Return "xx"
        End Get
    End Property

    Private _options As String
    <System.ComponentModel.Category("Panel Frame"), System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue("Select Product Options")> _
    Public Property Options() As String
        Get
            Return mDeclare.cPanel(x).FrameOptions
        End Get
        Set(ByVal value As String)
            mDeclare.cPanel(x).FrameOptions = value
        End Set
    End Property

End Class
''' <summary>
''' Toptrim grid object holding copies of the values passed in; only Options writes back, and then
''' to the first panel.
''' </summary>
Public Class cTopTrimProperty
    Inherits cPanelType

    Sub New(ByVal PO As String, ByVal PN As String, ByVal NM As String, ByVal tag2 As String)
        MyBase.New(tag2)

        _options = PO
        _Partnumber = PN
        _name = NM
    End Sub

    Private _options As String
    Private _Partnumber As String
    Private _name As String

    <System.ComponentModel.Category("TopTrim"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("")> _
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue(""), System.ComponentModel.DisplayName("Part Number")> _
    Public ReadOnly Property PartNumber() As String
        Get
            Return _Partnumber
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim"), System.ComponentModel.Browsable(True), System.ComponentModel.ReadOnly(True), System.ComponentModel.DefaultValue("xx")> _
    Public ReadOnly Property Width() As String
        Get
            Return "xx"
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim"), System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue(""), System.ComponentModel.Description("Select Product Options")> _
    Public Property Options() As String
        Get
            ' The getter returns the value last set, or the one passed to the constructor. The
            ' setter also writes it to the first panel's TopTrimOptions.
            Return _options
        End Get
        Set(ByVal value As String)
            _options = value
            mDeclare.cPanel(0).TopTrimOptions = value
        End Set
    End Property
End Class
''' <summary>
''' Type converter that gives a string property a drop-down of the array passed in.
''' GetStandardValuesSupported returns True to turn the drop-down on. GetStandardValuesExclusive is
''' not overridden, so it stays False and free text is still accepted.
''' </summary>
Public Class OptionsList
    Inherits System.ComponentModel.StringConverter

    Private _Options As String()
    Public Sub New(ByVal Opt As String())
        _Options = Opt

    End Sub

    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(_Options)
    End Function

End Class

#End Region

''' <summary>
''' Outside entry point: loads settings into mDeclare and opens the builder, and exposes the
''' version, icon, splash image and closed state.
''' </summary>
Public Class cPBAM
    Public Shared PrintPreviewClosed As Boolean

    ''' <summary>
    ''' Settings must be in mDeclare before the form is created, because the form reads paths from
    ''' it. Each INI key gives an empty string when missing. ShowDialog blocks until the form
    ''' closes.
    ''' </summary>
    Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False)
        Dim comm As New PBComm.cComm
        mDeclare.runInsideProjectSpec = ProjectSpec
        mDeclare.strPathINI = comm.iniPath(mDeclare.iniFileName)
        mDeclare.strTheProjectPath = comm.INI_Read(mDeclare.iniFileName, "Project Path", mDeclare.strPathINI, "")
        mDeclare.strTheProjectName = comm.INI_Read(mDeclare.iniFileName, "Project Name", mDeclare.strPathINI, "")
        mDeclare.strThe3DSym_Dir = comm.INI_Read(mDeclare.iniFileName, "3DSym Path", mDeclare.strPathINI, "")
        mDeclare.strTheSIFFiles_Dir = comm.INI_Read(mDeclare.iniFileName, "SIF Path", mDeclare.strPathINI, "")
        mDeclare.CatalogCode = comm.INI_Read(mDeclare.iniFileName, "Catalog Code", mDeclare.strPathINI, "")
        mDeclare.PMRegistered = registed
        mDeclare.strVersion = VersionNumber()
        Dim frm As New frmPanelBuilder
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as the first overload, and also sets pbCADVersion to the given prefix, a dot, then the
    ''' assembly version; an empty prefix gives a leading dot.
    ''' </summary>
    Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False, Optional ByVal PBCADVersionNumber As String = "")
        Dim comm As New PBComm.cComm
        mDeclare.runInsideProjectSpec = ProjectSpec
        mDeclare.strPathINI = comm.iniPath(mDeclare.iniFileName)
        mDeclare.strTheProjectPath = comm.INI_Read(mDeclare.iniFileName, "Project Path", mDeclare.strPathINI, "")
        mDeclare.strTheProjectName = comm.INI_Read(mDeclare.iniFileName, "Project Name", mDeclare.strPathINI, "")
        mDeclare.strThe3DSym_Dir = comm.INI_Read(mDeclare.iniFileName, "3DSym Path", mDeclare.strPathINI, "")
        mDeclare.strTheSIFFiles_Dir = comm.INI_Read(mDeclare.iniFileName, "SIF Path", mDeclare.strPathINI, "")
        mDeclare.CatalogCode = comm.INI_Read(mDeclare.iniFileName, "Catalog Code", mDeclare.strPathINI, "")
        mDeclare.PMRegistered = registed
        mDeclare.strVersion = VersionNumber()
        mDeclare.pbCADVersion = PBCADVersionNumber & "." & mDeclare.strVersion
        Dim frm As New frmPanelBuilder
        frm.ShowDialog()
    End Sub

    Public Function VersionNumber() As String
        ' Assembly version as four dotted numbers from Version.ToString.
        Dim ver As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        Return ver.ToString()
    End Function

    Public Function FileVersionNumber() As String
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        ' Reads the Win32 file version resource of the assembly file, which can differ from the
        ' assembly version.
        Dim fvi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(asm.Location)
        Dim fileVersion As String = fvi.FileVersion
        Return fileVersion.ToString()
    End Function

    Public Sub RefreshPanelBuilder()
        ' Opens a new modeless instance and returns at once, unlike LaunchPanelBuilder, and does
        ' not reload the INI settings.
        Dim frm As New frmPanelBuilder
        frm.Show()
    End Sub

    Public ReadOnly Property PanelBuilderIcon() As System.Drawing.Icon
        Get
            Return My.Resources.BELSARIX
        End Get
    End Property

    Public ReadOnly Property PanelBuilderBitmap() As System.Drawing.Bitmap
        Get
            Return My.Resources.Splash
        End Get
    End Property

    Public ReadOnly Property PanelClosed() As Boolean
        Get
            ' Reads the shared flag; this class never sets it.
            Return mDeclare.PanelBuilderClosed
        End Get
    End Property
End Class
