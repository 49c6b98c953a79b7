' Collects everything a print preview of several panel types needs, one panel type at a time.
' SetPrintVariables loads each named type with Load_PTY and then reads the form's shared state.
' That state is the 32 tiles in cTile, the three panels in cPanel and the design panel's image. It
' stores the results in parallel arrays under one slot per loaded type. SetupPanelOptionStructure,
' ColorTextLabel and ColorTextLabelTop only read whichever type was loaded last, so each must run
' after its Load_PTY and before the next load. Once every type is captured, the form hides itself
' and calls ShowPrintPreview.
Imports System.Math
Imports BELSARIX.mDeclare
Imports DragButton.PBDragButton
Imports System.Drawing.Printing

Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills PanelOptionPreview(m) with one row per qualifying tile, then one row per qualifying
    ''' panel. Each row has a part number, a side, a level, and the ON, OD and OL cell texts in OC,
    ''' OD and UL. Callers must already have sized the outer array so entries below m exist.
    ''' </summary>
    Private Sub SetupPanelOptionStructure(ByVal m As Integer)
        Dim d, TileIndex, GridRow, GridColumn As Integer
        Dim Index As Integer
        Dim firstCell As Boolean
        ' Starting at -1 makes the first row index 0, and a type with no qualifying tiles or
        ' panels ends with ItemCount = -1.
        d = -1
        Index = 7
        For TileIndex = 0 To 31
            With cTile(TileIndex)
                If .Placed Then
                    If .Caption.Trim <> "" Then
                        ' A tile yields a row only if it is placed, has a non-blank caption and
                        ' has at least one grid row.
                        If .GTable_Counter > 0 Then
                            d = d + 1
                            ' The outer array is grown to m + 1 entries, and Preserve keeps the
                            ' rows of earlier panel types.
                            ReDim Preserve PanelOptionPreview(m)
                            ' Every field array grows together, so index d refers to the same row
                            ' in Side, PN, OC, OD, UL and IndexLevel.
                            ReDim Preserve PanelOptionPreview(m).Side(d)
                            ReDim Preserve PanelOptionPreview(m).PN(d)
                            ReDim Preserve PanelOptionPreview(m).OC(d)
                            ReDim Preserve PanelOptionPreview(m).OD(d)
                            ReDim Preserve PanelOptionPreview(m).UL(d)
                            ReDim Preserve PanelOptionPreview(m).IndexLevel(d)
                            PanelOptionPreview(m).PN(d) = .PartNumber
                            PanelOptionPreview(m).Side(d) = ConvertTileLocation_Str(.PanelLocation)
                            PanelOptionPreview(m).IndexLevel(d) = .Level

                            firstCell = True
                            ' Cells are joined row-major with one line per cell. For example,
                            ' GTable_Counter = 2 with TileON_Level(1) = 2 and TileON_Level(2) = 1
                            ' gives the lines for cells (1,1), (1,2) and (2,1).
                            For GridRow = 1 To .GTable_Counter
                                For GridColumn = 1 To .TileON_Level(GridRow)
                                    If firstCell Then
                                        PanelOptionPreview(m).OC(d) = .sifData.ONs(GridRow, GridColumn)
                                    Else
                                        PanelOptionPreview(m).OC(d) += Environment.NewLine & .sifData.ONs(GridRow, GridColumn)
                                    End If
                                    If firstCell Then
                                        PanelOptionPreview(m).OD(d) = .sifData.ODs(GridRow, GridColumn)
                                    Else
                                        PanelOptionPreview(m).OD(d) += Environment.NewLine & .sifData.ODs(GridRow, GridColumn)
                                    End If
                                    If firstCell Then
                                        PanelOptionPreview(m).UL(d) = .sifData.OLs(GridRow, GridColumn)
                                    Else
                                        PanelOptionPreview(m).UL(d) += Environment.NewLine & .sifData.OLs(GridRow, GridColumn)
                                    End If
                                    firstCell = False
                                Next GridColumn
                            Next GridRow
                        End If
                    End If
                End If
            End With
        Next TileIndex

        ' Panels are walked from 2 down to 0, so their rows follow all tile rows. For example, two
        ' qualifying tiles plus panels 2 and 0 give rows 0 and 1 for the tiles, row 2 for panel 2,
        ' row 3 for panel 0, and ItemCount 3.
        For Index = 2 To 0 Step -1
            If cPanel(Index).Visible AndAlso pnlPartnumber(Index).Visible AndAlso cPanel(Index).GTable_Counter > 0 Then
                d = d + 1
                ReDim Preserve PanelOptionPreview(m)
                ReDim Preserve PanelOptionPreview(m).Side(d)
                ReDim Preserve PanelOptionPreview(m).PN(d)
                ReDim Preserve PanelOptionPreview(m).OC(d)
                ReDim Preserve PanelOptionPreview(m).OD(d)
                ReDim Preserve PanelOptionPreview(m).UL(d)
                ReDim Preserve PanelOptionPreview(m).IndexLevel(d)
                With PanelOptionPreview(m)
                    .PN(d) = cPanel(Index).PartNumber
                    .Side(d) = " "
                    ' The ReDim Preserve above leaves this new element at 0, so panel rows get
                    ' level 1.
                    .IndexLevel(d) += 1
                    firstCell = True
                    For GridRow = 1 To cPanel(Index).GTable_Counter
                        For GridColumn = 1 To cPanel(Index).FrameON_Level(GridRow)
                            ' Unlike the tile loop, cells with an empty ON value are skipped. The
                            ' first non-empty cell starts the text, and OD and UL use the same
                            ' filter, so their lines stay aligned with OC.
                            If cPanel(Index).sifData.ONs(GridRow, GridColumn) <> "" Then
                                If firstCell Then
                                    .OC(d) = cPanel(Index).sifData.ONs(GridRow, GridColumn)
                                Else
                                    .OC(d) += Environment.NewLine & cPanel(Index).sifData.ONs(GridRow, GridColumn)
                                End If
                                If firstCell Then
                                    .OD(d) = cPanel(Index).sifData.ODs(GridRow, GridColumn)
                                Else
                                    .OD(d) += Environment.NewLine & cPanel(Index).sifData.ODs(GridRow, GridColumn)
                                End If
                                If firstCell Then
                                    .UL(d) = cPanel(Index).sifData.OLs(GridRow, GridColumn)
                                Else
                                    .UL(d) += Environment.NewLine & cPanel(Index).sifData.OLs(GridRow, GridColumn)
                                End If
                                firstCell = False
                            End If
                        Next GridColumn
                    Next GridRow
                End With
            End If
        Next Index
        ' ItemCount holds the last row index, one less than the number of rows. A type without
        ' rows still takes its entry.
        If PanelOptionPreview.Length <= m Then ReDim Preserve PanelOptionPreview(m)
        PanelOptionPreview(m).ItemCount = d
    End Sub

    ''' <summary>
    ''' Returns the Top of each placed tile minus 60, comma-joined in tile order, as
    ''' "others|inside". Inside_Panel tiles go after the bar and every other location goes before
    ''' it. For example, an outside tile at Top 100, an inside tile at 160 and an outside tile at
    ''' 200 give "40,140|100".
    ''' </summary>
    Private Function ColorTextLabelTop() As String
        Dim TopArray_1(16) As Integer, TopArray_0(16) As Integer
        Dim ColorTextTop_1, ColorTextTop_0 As String
        Dim Index As Integer
        Dim i_1, i_0 As Integer
        Index = 0
        ColorTextTop_0 = ""
        ColorTextTop_1 = ""
        Do While Index <= 31
            If cTile(Index).Placed Then
                If cTile(Index).PanelLocation = PanelLocations.Inside_Panel Then
                    ' Each side's list only grows with a placed tile of that side, so i_1 and i_0
                    ' count the values written to each list so far.
                    TopArray_1(i_1) = cTile(Index).Top - 60
                    If ColorTextTop_1 = "" Then
                        ColorTextTop_1 = CStr(TopArray_1(i_1))
                    Else
                        ColorTextTop_1 &= "," & CStr(TopArray_1(i_1))
                    End If
                    i_1 += 1
                Else
                    TopArray_0(i_0) = cTile(Index).Top - 60
                    If ColorTextTop_0 = "" Then
                        ColorTextTop_0 = CStr(TopArray_0(i_0))
                    Else
                        ColorTextTop_0 &= "," & CStr(TopArray_0(i_0))
                    End If
                    i_0 += 1
                End If
            End If
            Index += 1
        Loop
        Return ColorTextTop_0 & "|" & ColorTextTop_1
    End Function
    ''' <summary>
    ''' Builds the matching color labels through FindTileColorLabel in the same tile order and the
    ''' same "outside|inside" form. Positions in each half therefore line up with ColorTextLabelTop
    ''' for tiles at Inside_Panel or plOutside.
    ''' </summary>
    Private Function ColorTextLabel() As String
        Dim TileColorTextLabel_str0(16) As String
        Dim TileColorTextLabel_Str0_Text As String
        Dim TileColorTextLabel_str1(16), TileColorTextLabel_Str1_Text As String
        Dim Index As Integer
        Dim i_0, i_1 As Integer
        Index = 0
        TileColorTextLabel_Str0_Text = ""
        TileColorTextLabel_Str1_Text = ""
        Do While Index <= 31
            If cTile(Index).Placed Then
                If cTile(Index).PanelLocation = PanelLocations.Inside_Panel Then
                    TileColorTextLabel_str1(i_1) = FindTileColorLabel(cTile(Index).ButtonColor, Index)
                    If TileColorTextLabel_Str1_Text = "" Then
                        TileColorTextLabel_Str1_Text = TileColorTextLabel_str1(i_1)
                    Else
                        TileColorTextLabel_Str1_Text &= "," & TileColorTextLabel_str1(i_1)
                    End If
                    i_1 += 1
                End If
                ' Only plOutside tiles land before the bar here, and tiles at any other location
                ' appear in neither list.
                If cTile(Index).PanelLocation = PanelLocations.plOutside Then
                    TileColorTextLabel_str0(i_0) = FindTileColorLabel(cTile(Index).ButtonColor, Index)
                    If TileColorTextLabel_Str0_Text = "" Then
                        TileColorTextLabel_Str0_Text = TileColorTextLabel_str0(i_0)
                    Else
                        TileColorTextLabel_Str0_Text &= "," & TileColorTextLabel_str0(i_0)
                    End If
                    i_0 += 1
                End If
            End If
            Index += 1
        Loop
        Return TileColorTextLabel_Str0_Text & "|" & TileColorTextLabel_Str1_Text
    End Function

    ''' <summary>
    ''' Loads panel types pnlTypeName(0) to pnlTypeName(pnlIndex) in turn and snapshots each into
    ''' the print arrays. It then hides the form and opens the preview.
    ''' </summary>
    Public Sub SetPrintVariables(ByVal pnlIndex As Integer, ByVal pnlTypeName() As String)
        ' Each per-type array gets SelectedListIndex slots, so the number of non-empty names must
        ' not exceed SelectedListIndex.
        ReDim PreviewPanelType(SelectedListIndex - 1)
        ReDim TileColorTextLabel(SelectedListIndex - 1)
        ReDim TileColorTextLabelTop(SelectedListIndex - 1)
        ReDim PanelTypeBitmap(SelectedListIndex - 1)
        ReDim strFabricLegend(SelectedListIndex - 1, 1)
        ReDim Text_Notes(SelectedListIndex - 1, 2)
        ReDim PreviewPanelTypeDescription(SelectedListIndex - 1)
        ' Resets the option rows to a single entry; SetupPanelOptionStructure grows the array as
        ' each type is added.
        ReDim PanelOptionPreview(0)
        PrintPreview = True
        ' m - 1 is the next free slot. Because m only advances on a successful load, skipped empty
        ' names leave no gaps.
        Dim m As Integer = 1
        Dim k As Integer
        For k = 0 To pnlIndex
            Dim n As Integer
            If pnlTypeName(k) <> "" Then
                If Load_PTY(strTheProjectPath & "\" & pnlTypeName(k)) Then
                    ' Lets pending window messages run before the design panel and tiles are read
                    ' and captured below.
                    System.Windows.Forms.Application.DoEvents()
                    ' The stored path is rebuilt from strPanelTypeName, read after the load, plus
                    ' ".pty", not from the name passed in.
                    PreviewPanelType(m - 1) = strTheProjectPath & "\" & strPanelTypeName & ".pty"
                    PreviewPanelTypeDescription(m - 1) = cPanel(0).TypeDescription
                    TileColorTextLabel(m - 1) = ColorTextLabel()
                    TileColorTextLabelTop(m - 1) = ColorTextLabelTop()

                    ' The bitmap must be taken now, while pnlDesign still shows this type, because
                    ' the next Load_PTY replaces it.
                    PanelTypeBitmap(m - 1) = cCopy.GetFormImage(pnlDesign)
                    SetupPanelOptionStructure(m - 1)
                    ' Both legend columns are filled from separate calls to FabricColorLegend.
                    For n = 0 To 1
                        strFabricLegend(m - 1, n) = FabricColorLegend()
                    Next
                    For n = 0 To 2
                        Text_Notes(m - 1, n) = Text_Note(n)
                    Next
                    m += 1
                Else
                    ' If a load fails, the method leaves at once: later names are not loaded, the
                    ' INI flags are not written, the form stays visible and no preview is shown.
                    Exit Sub
                End If
            End If
        Next
        ' Sets both flags in the Print section of strPathINI to "False" before the form hides and
        ' the preview opens.
        cmm.INI_Write("Print", "MeVisible", "False", strPathINI)
        cmm.INI_Write("Print", "PrintClosed", "False", strPathINI)
        Me.Visible = False
        ' Passes SelectedListIndex, the same count used to size the arrays above, to the preview.
        ShowPrintPreview(SelectedListIndex)
    End Sub


End Class
