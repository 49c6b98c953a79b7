' Saves a panel type as three kinds of file and reopens it from the first kind. Save_PTY writes an
' INI-style text file with the sections PanelBuilder Info, SIF Tag 2, Panels, Tiles and Color, and
' Load_PTY reads the same keys back through cmm.INI_Read, so the key text on both sides must stay
' in step. Save_SIF writes one .sif list per allowed width. SaveFiles sets the order: it labels
' tile colours first so the colour table is complete, then writes the .pty, and writes the .sif
' and .msb files only if that succeeded. The methods share the frames cPanel(0..2), the tiles
' cTile(0..31), the colour table ColorColor/ColorText(1..10), strPanelTypeName, and the
' newType/typeChanged flags.
Imports PBComm

Partial Public Class frmPanelBuilder
    Inherits Form

#Region "Save and open"
    ''' <summary>
    ''' Saves the type named in cboTypes: its file in the project folder, then its .sif files and its
    ''' symbol file (.msb in the 3DSym folder), and lists it.
    ''' </summary>
    Private Sub SaveFiles()
        ' A blank or spaces-only name stops here, before the cursor changes or any file is
        ' touched.
        If Trim(cboTypes.Text) = "" Then
            MsgBox("Please enter a panel type name.", MsgBoxStyle.Information, STITLE)
            Exit Sub
        End If
        ' The cursor is restored at the end whether or not the save succeeds, because Save_PTY
        ' catches its own errors and returns False.
        Cursor = Cursors.WaitCursor
        ' The colour table is saved with the type, so every placed tile's colour gets its label first.
        For i As Integer = 0 To 31
            ' The returned label is ignored; the call is made to fill free colour slots for fabric
            ' tiles. Other tiles leave the table unchanged.
            If cTile(i).Placed Then FindTileColorLabel(cTile(i).ButtonColor, i)
        Next
        ' This has to be set before Save_PTY, which writes it as the PanelType key and passes it
        ' to cmm.DeleteFiles.
        strPanelTypeName = Trim(cboTypes.Text)
        cPanel(0).TypeDescription = txtPanelTypeDescription.Text
        ' Each save asks again before it replaces an existing type.
        cmm.ReplaceExistingFile = False
        ' Save_PTY also returns True when the user picks another name through SaveAs. That call
        ' has already changed strPanelTypeName, so the .sif files, the .msb file, FileOpened and
        ' the list entry below all use the new name.
        If Save_PTY(strTheProjectPath & "\" & strPanelTypeName & ".pty") Then
            ' Save_SIF reports its own errors and returns nothing, so the steps after it run
            ' whatever happens inside it.
            Save_SIF(strTheSIFFiles_Dir)
            Save_MSB(strThe3DSym_Dir & "\" & strPanelTypeName & ".msb")
            FileOpened = strTheProjectPath & "\" & strPanelTypeName & ".pty"
            ' The Contains check keeps a resaved type from being listed twice.
            If Not lstTypesList.Items.Contains(strPanelTypeName & ".pty") Then lstTypesList.Items.Add(strPanelTypeName & ".pty")
            cmm.UpdateCombobox(cboTypes)
            ' The flags are cleared only on success. When Save_PTY fails or is cancelled they stay
            ' as they were, except that a declined overwrite clears typeChanged inside Save_PTY.
            newType = False
            typeChanged = False
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for another name and saves the type's file under it. False when no valid name is given
    ''' or the save does not happen.
    ''' </summary>
    Private Function SaveAs() As Boolean
        ' InputBox returns an empty string on Cancel, so a cancel and a blank name are both
        ' rejected below.
        Dim NewName As String = Trim(InputBox("Save the panel type as:", STITLE, strPanelTypeName))

        ' Each character is wrapped in a KeyPressEventArgs so it can go through the keypress
        ' validator. One flagged character rejects the whole name, and nothing is changed.
        If NewName = "" OrElse NewName.Any(Function(c) PBComm.cValidation.InvalidKeyChar(New KeyPressEventArgs(c))) Then Return False
        strPanelTypeName = NewName
        cboTypes.Text = NewName
        ' cmm.ReplaceExistingFile is still False here, so Save_PTY checks whether the new name
        ' exists and asks again. Another "save as" answer from the user calls SaveAs again.
        Return Save_PTY(strTheProjectPath & "\" & NewName & ".pty")
    End Function

    ''' <summary>
    ''' Opens a type file that Save_PTY wrote: clears the design, then sets and lays out the frames
    ''' and the tiles and fills the colour table as saved. False when the file can't be read.
    ''' </summary>
    Private Function Load_PTY(ByVal fileName As String) As Boolean
        Dim p, t As Integer
        Dim Key As String
        ' Value reads one key of this file. A missing key gives "", so Boolean tests become False
        ' and Val gives 0.
        Dim Value = Function(section As String, k As String) cmm.INI_Read(section, k, fileName, "")

        Try
            ' The file is checked before ClearFrame, so the current design is left alone when the
            ' file is missing.
            If Dir(fileName) = "" Then
                MsgBox("Cannot find the panel type file " & fileName & ".", MsgBoxStyle.Exclamation, STITLE)
                Return False
            End If
            ClearFrame()
            strPanelTypeName = Value("PanelBuilder Info", "PanelType")
            cboTypes.Text = strPanelTypeName
            cPanel(0).TypeDescription = Value("PanelBuilder Info", "Panel Type Discription")
            txtPanelTypeDescription.Text = cPanel(0).TypeDescription
            strTag2 = Value("SIF Tag 2", "Tag 2")
            cPanel(0).TopCap = Value("Panels", "pTopCap")
            ' Save_PTY writes Booleans by string concatenation, which gives "True" or "False", so
            ' comparing the text is enough.
            cPanel(0).DoorSwingRight = Value("Panels", "pDoorSwingRight") = "True"
            cPanel(0).DoorKnob = Value("Panels", "pDoorKnob") = "True"

            For p = 0 To 2
                ' Save_PTY writes the Visible key for every frame but writes data only for visible
                ' frames, so the other frames are skipped.
                If Value("Panels", p & "_Visible") = "True" Then
                    With cPanel(p)
                        .Type = ConvertPanelType_STR_PT(Value("Panels", p & "_pType"))
                        .PartNumber = Value("Panels", p & "_pPartNumber")
                        .Complete = Value("Panels", p & "_pComplete") = "True"
                        ' The frame's counters, option levels, SIF data and joined option strings
                        ' are filled through the ByRef parameters, using keys such as
                        ' "1_pONCounter" and "1_2_3_pON".
                        Load_SifData(fileName, "Panels", p & "_", "p", .FrameON_Counter, .GTable_Counter, .FrameON_Level, .sifData, .FrameOptions, .FrameOptionDescriptions)
                    End With
                    ' StackOnCount ends as the highest visible frame index. With frames 0 and 2
                    ' visible it is 2; with only frame 0 visible it is unchanged.
                    If p > 0 Then cPanel(0).StackOnCount = p
                    ' The height key holds the HeightSTR text that Save_PTY wrote, turned back
                    ' into a height value.
                    SetPanelFrameHeights(p, ConvertPanelHeight_STR_PH(Value("Panels", p & "_pHeightSTR")))
                    If cPanel(p).Complete Then
                        lblFrameOPT(p).Image = My.Resources.Complete
                    Else
                        lblFrameOPT(p).Image = My.Resources.Incomplete
                    End If
                End If
            Next
            ' The count is shown in brackets, for example "(1)".
            lblStackOn.Text = "(" & cPanel(0).StackOnCount & ")"

            For t = 0 To 31
                ' The key prefix for tile 5 is "Tile_5_t", which matches Save_PTY's "Tile_" & Tp &
                ' "_t".
                Key = "Tile_" & t & "_t"
                If Value("Tiles", Key & "Placed") = "True" Then
                    With cTile(t)
                        ' Type first: it sets the type's colour, caption and tag, which the saved
                        ' colour then replaces.
                        .Type = ConvertTileType_Num_TT(Val(Value("Tiles", Key & "Type")))
                        ' Save_PTY stored the colour with ColorTranslator.ToOle, and FromOle turns
                        ' that integer back into a Color.
                        .ButtonColor = ColorTranslator.FromOle(CInt(Val(Value("Tiles", Key & "Color"))))
                        .ACADColor = Value("Tiles", Key & "Color_ACAD")
                        .StackOnLevel = Val(Value("Tiles", Key & "StackOnLevel"))
                        .Level = Val(Value("Tiles", Key & "Level"))
                        .PartNumber = Value("Tiles", Key & "PartNumber")
                        .TileHeight = ConvertTileHeight_STR_TH(Value("Tiles", Key & "Height"))
                        .lineartrim = Value("Tiles", Key & "Lineartrim") = "True"
                        ' The tile's keys have Head "Tile_5_" and Tail "t", giving keys such as
                        ' "Tile_5_1_2_tON".
                        Load_SifData(fileName, "Tiles", "Tile_" & t & "_", "t", .TileON_Counter, .GTable_Counter, .TileON_Level, .sifData, .TileOptions, .TileOptionDescriptions)
                        .Complete = Value("Tiles", Key & "Complete") = "True"
                        ' Index and Placed are set before SnapTileIntoPlace, which receives the
                        ' slot number and the saved location.
                        .Index = t
                        .Placed = True
                        SnapTileIntoPlace(t, ConvertLocation_STR_PL(Value("Tiles", Key & "Location")))
                        .Visible = True
                    End With
                End If
            Next

            For t = 1 To 10
                ' Restoring all ten slots lets FindTileColorLabel give back the same F-labels that
                ' were in use when the type was saved.
                ColorColor(t) = ColorTranslator.FromOle(CInt(Val(Value("Color", "Color_" & t & "_Color"))))
                ColorText(t) = Value("Color", "Color_" & t & "_Text")
            Next
            ' The notes that the print preview saved into the file, for the next preview.
            For t = 0 To 2
                Text_Note(t) = Value("Notes", "Notes_" & t)
            Next
            ' FileOpened and the change flags are updated only after every section has been read
            ' without an exception.
            FileOpened = fileName
            newType = False
            typeChanged = False
            Return True
        Catch ex As Exception
            ' The full exception text is shown, and the caller gets False.
            MsgBox(ex.ToString & vbCrLf & "File is not opened.", MsgBoxStyle.Critical, "Error - Open pty file")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads back the SIF data and options that Save_PTY wrote for a frame (Head "0_", Tail "p") or
    ''' a tile (Head "Tile_3_", Tail "t"), and joins the options as the catalog reader does.
    ''' </summary>
    Private Sub Load_SifData(ByVal fileName As String, ByVal section As String, ByVal Head As String, ByVal Tail As String, ByRef ONCounter As Integer, ByRef GCounter As Integer,
                             ByRef Levels() As Integer, ByRef Data As PBComm.cSifDataStructure.SIFDataStructure, ByRef Options As String, ByRef Descriptions As String)
        Dim g, o As Integer
        Dim Key As String
        ' Every key is section-local and prefixed with Head, so "ONCounter" with Head "0_" and
        ' Tail "p" reads "0_pONCounter".
        Dim Value = Function(k As String) cmm.INI_Read(section, Head & k, fileName, "")

        ' Missing counters read as 0, which leaves the arrays with only their unused zero slots
        ' and skips the loop.
        ONCounter = Val(Value(Tail & "ONCounter"))
        GCounter = Val(Value(Tail & "GtableCounter"))
        Data.PD = Value(Tail & "PD")
        Data.PL = Value(Tail & "PL")
        Data.WT = Value(Tail & "WT")
        Data.PZ = Value(Tail & "PZ")
        Data.IM = Value(Tail & "IM")
        Data.CG = Value(Tail & "CG")
        Data.VO = Value(Tail & "VO")
        ' ReDim discards any earlier contents. Slots are used from 1, so with GCounter 2 and
        ' ONCounter 3 the arrays are (0..2, 0..3).
        ReDim Levels(GCounter)
        ReDim Data.ONs(GCounter, ONCounter)
        ReDim Data.ODs(GCounter, ONCounter)
        ReDim Data.OGs(GCounter, ONCounter)
        ReDim Data.OLs(GCounter, ONCounter)
        Options = ""
        Descriptions = ""
        ' Each group's own count in Levels(g) decides how many options are read, and it has to
        ' stay within ONCounter, the second bound of the arrays.
        For g = 1 To GCounter
            Levels(g) = Val(Value(g & "_" & Tail & "ONGtableCounter"))
            For o = 1 To Levels(g)
                Key = g & "_" & o & "_" & Tail
                Data.ONs(g, o) = Value(Key & "ON")
                Data.ODs(g, o) = Value(Key & "OD")
                Data.OGs(g, o) = Value(Key & "OG")
                Data.OLs(g, o) = Value(Key & "OL")
                ' Each option is followed by a space, so options "A1" and "B2" join as "A1 B2 ".
                Options = Options & Data.ONs(g, o) & " "
                Descriptions = Descriptions & Data.ODs(g, o) & " "
            Next
        Next
    End Sub

    ''' <summary>
    ''' The widths the type is made in: 24 to 48 in steps of 6, for every frame.
    ''' </summary>
    Private Function WidthOK(ByVal TheWidth As Integer) As Boolean
        ' Any other value, including 0 or a negative width, falls through to False.
        Select Case TheWidth
            Case cPRIDALINPanel.PanelWidths.PW_24, cPRIDALINPanel.PanelWidths.PW_30, cPRIDALINPanel.PanelWidths.PW_36, cPRIDALINPanel.PanelWidths.PW_42, cPRIDALINPanel.PanelWidths.PW_48
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The label of a tile's colour. A fabric tile's colour is labelled by its slot in the colour
    ''' table (F1 to F10), a new colour taking the next free slot, and has no label once all ten are
    ''' taken. Other tiles are labelled by their caption.
    ''' </summary>
    Private Function FindTileColorLabel(ByVal TheColor As Color, ByVal Index As Integer) As String
        Dim n As Integer

        ' CStr turns a Nothing tag into "", so only tiles tagged exactly "Fabric" use the colour
        ' table.
        If CStr(cTile(Index).Tag) <> "Fabric" Then Return cTile(Index).Caption
        ' The slots are scanned in order. The first empty slot takes a colour that no earlier slot
        ' matched. With red in F1 and blue in F2, green becomes "F3" and red again gives "F1".
        For n = 1 To 10
            If ColorText(n) = "" Then
                ColorColor(n) = TheColor
                ColorText(n) = "F" & n
                Return ColorText(n)
            ElseIf ColorColor(n).ToArgb = TheColor.ToArgb Then
                Return ColorText(n)
            End If
        Next
        ' When all ten slots hold other colours, the tile gets an empty label.
        Return ""
    End Function
#End Region

#Region "Save .SIF files"
    ''' <summary>
    ''' Writes the type's INI-style file, checking first whether a file with this name already
    ''' exists. It returns True when the file was written or when SaveAs handled the save under
    ''' another name, and False on cancel or error.
    ''' </summary>
    Private Function Save_PTY(ByVal fileName As String, Optional oldFile As Boolean = False) As Boolean
        Dim F As Integer
        Dim Tp As Short

        Try
            ' An empty path is refused, and the cursor is restored because SaveFiles then skips
            ' its later steps.
            If fileName = "" Then
                MsgBox("No file path specified to save to.", MsgBoxStyle.Exclamation, "  No Save Path Specified")
                Cursor = Cursors.Default
                Return False
            End If
            ' When ReplaceExistingFile is False and the file exists, the user is asked first. When
            ' it is True, the type's old files are deleted at once, without asking.
            If Not cmm.ReplaceExistingFile Then
                If Dir(fileName) <> "" Then  'File already exists
                    ' True from ConfirmFileOverwrite, with ReplaceExistingFile now True, means
                    ' replace. True with ReplaceExistingFile still False means save under another
                    ' name. False means cancel.
                    If cmm.ConfirmFileOverwrite(strPanelTypeName, STITLE) Then
                        If cmm.ReplaceExistingFile Then
                            ' The old .pty, symbol and .sif files are removed from their three
                            ' folders before new ones are written.
                            cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
                        Else
                            If SaveAs() Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    Else
                        ' Clearing typeChanged on cancel stops the design from being treated as
                        ' unsaved afterwards.
                        typeChanged = False
                        Cursor = Cursors.Default
                        Return False
                    End If
                End If
            Else
                cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
            End If
            F = FreeFile()
            ' OpenMode.Output creates the file, or empties it if it already exists.
            FileOpen(F, fileName, OpenMode.Output)

            PrintLine(F, "[PanelBuilder Info]")
            PrintLine(F, "Name=" & STITLE)
            PrintLine(F, "Version=" & strVersion)
            PrintLine(F, "Project=" & strTheProjectName)
            PrintLine(F, "PanelType=" & strPanelTypeName)
            ' The key text "Panel Type Discription" must stay exactly as Load_PTY reads it.
            PrintLine(F, "Panel Type Discription=" & cPanel(0).TypeDescription)

            PrintLine(F, "")
            PrintLine(F, "[SIF Tag 2]")
            PrintLine(F, "Tag 2=" & strTag2)

            PrintLine(F, "")
            PrintLine(F, "[Panels]")

            Dim p As Short

            For p = 0 To 2
                PrintLine(F, p & "_Visible=" & InsidePanel(p).Visible)

                If InsidePanel(p).Visible = True Then

                    With cPanel(p)
                        PrintLine(F, p & "_pHeightSTR=" & .HeightSTR)

                        ' Concatenating the enum writes its number, which Load_PTY converts back
                        ' with ConvertPanelType_STR_PT.
                        PrintLine(F, p & "_pType=" & .Type)
                        PrintLine(F, p & "_pPartNumber=" & .PartNumber)
                        ' The door keys have no frame prefix and are written only for door types.
                        ' For other types they are absent and load as False.
                        If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                            If cPanel(0).DoorSwingRight Then
                                PrintLine(F, "pDoorSwingRight=" & "True")
                            Else
                                PrintLine(F, "pDoorSwingRight=" & "False")
                            End If
                            PrintLine(F, "pDoorKnob=" & cPanel(0).DoorKnob)
                        End If

                        PrintLine(F, p & "_pComplete=" & .Complete)

                        PrintLine(F, p & "_pONCounter=" & .FrameON_Counter)

                        PrintLine(F, p & "_pGtableCounter=" & .GTable_Counter)

                        If .GTable_Counter > 0 Then
                            For g As Integer = 1 To .GTable_Counter
                                ' Each group's option count is keyed by frame and group, for
                                ' example "0_1_pONGtableCounter".
                                PrintLine(F, p.ToString & "_" & g & "_pONGtableCounter=" & .FrameON_Level(g).ToString)
                            Next
                        End If

                        PrintLine(F, p.ToString & "_pPD=" & .sifData.PD)
                        PrintLine(F, p.ToString & "_pPL=" & .sifData.PL)
                        PrintLine(F, p.ToString & "_pWT=" & .sifData.WT)
                        PrintLine(F, p.ToString & "_pPZ=" & .sifData.PZ)
                        PrintLine(F, p.ToString & "_pIM=" & .sifData.IM)
                        PrintLine(F, p.ToString & "_pCG=" & .sifData.CG)
                        PrintLine(F, p.ToString & "_pVO=" & .sifData.VO)
                        If .GTable_Counter > 0 Then

                            For X As Integer = 1 To .GTable_Counter
                                For Y As Integer = 1 To .FrameON_Level(X)
                                    ' For frame 0, options in the "Panel Type" group are set to
                                    ' the current type name. This changes the data held in memory
                                    ' as well as the saved text, so the option follows a rename.
                                    If p = 0 Then
                                        If .sifData.OGs(X, Y) = "Panel Type" Then
                                            .sifData.ONs(X, Y) = strPanelTypeName
                                        End If
                                    End If
                                    PrintLine(F, p.ToString & "_" & X & "_" & Y & "_pON=" & .sifData.ONs(X, Y))
                                    PrintLine(F, p.ToString & "_" & X & "_" & Y & "_pOD=" & .sifData.ODs(X, Y))
                                    PrintLine(F, p.ToString & "_" & X & "_" & Y & "_pOG=" & .sifData.OGs(X, Y))
                                    PrintLine(F, p.ToString & "_" & X & "_" & Y & "_pOL=" & .sifData.OLs(X, Y))
                                Next Y
                            Next X

                        End If
                    End With
                End If
            Next p
            ' TopCap has no frame prefix and is written once, after all frames.
            PrintLine(F, "pTopCap=" & cPanel(0).TopCap)

            PrintLine(F, "")
            PrintLine(F, "[Tiles]")

            For Tp = 0 To 31
                With cTile(Tp)
                    ' Unplaced tiles write no keys at all, and Load_PTY reads a missing Placed key
                    ' as not placed.
                    If .Placed = True Then
                        PrintLine(F, "Tile_" & Tp & "_tPlaced=" & .Placed)
                        PrintLine(F, "Tile_" & Tp & "_tType=" & .Type)

                        PrintLine(F, "Tile_" & Tp & "_tStackOnLevel=" & .StackOnLevel)
                        PrintLine(F, "Tile_" & Tp & "_tColor=" & ColorTranslator.ToOle(.ButtonColor))
                        PrintLine(F, "Tile_" & Tp & "_tColor_ACAD=" & .ACADColor)
                        PrintLine(F, "Tile_" & Tp & "_tLevel=" & .Level)
                        PrintLine(F, "Tile_" & Tp & "_tLocation=" & .PanelLocation)
                        PrintLine(F, "Tile_" & Tp & "_tPartNumber=" & .PartNumber)
                        ' The height is stored as text and turned back into a height value by
                        ' ConvertTileHeight_STR_TH when loading.
                        PrintLine(F, "Tile_" & Tp & "_tHeight=" & ConvertTileHeight_TH_STR(.TileHeight))
                        PrintLine(F, "Tile_" & Tp & "_tLineartrim=" & .lineartrim)
                        PrintLine(F, "Tile_" & Tp & "_tPD=" & .sifData.PD)
                        PrintLine(F, "Tile_" & Tp & "_tPl=" & .sifData.PL)
                        PrintLine(F, "Tile_" & Tp & "_tWT=" & .sifData.WT)
                        PrintLine(F, "Tile_" & Tp & "_tPZ=" & .sifData.PZ)
                        PrintLine(F, "Tile_" & Tp & "_tIM=" & .sifData.IM)
                        PrintLine(F, "Tile_" & Tp & "_tCG=" & .sifData.CG)
                        PrintLine(F, "Tile_" & Tp & "_tVO=" & .sifData.VO)
                        PrintLine(F, "Tile_" & Tp & "_tONCounter=" & .TileON_Counter)

                        PrintLine(F, "Tile_" & Tp & "_tGtableCounter=" & .GTable_Counter)
                        If .GTable_Counter > 0 Then
                            For g As Integer = 1 To .GTable_Counter
                                PrintLine(F, "Tile_" & Tp & "_" & g & "_tONGtableCounter=" & .TileON_Level(g))
                            Next
                        End If

                        If .GTable_Counter > 0 Then
                            For x As Integer = 1 To .GTable_Counter
                                For y As Integer = 1 To .TileON_Level(x)
                                    PrintLine(F, "Tile_" & Tp & "_" & x & "_" & y & "_tON=" & .sifData.ONs(x, y))
                                    PrintLine(F, "Tile_" & Tp & "_" & x & "_" & y & "_tOD=" & .sifData.ODs(x, y))
                                    PrintLine(F, "Tile_" & Tp & "_" & x & "_" & y & "_tOG=" & .sifData.OGs(x, y))
                                    PrintLine(F, "Tile_" & Tp & "_" & x & "_" & y & "_tOL=" & .sifData.OLs(x, y))
                                Next y
                            Next x
                        End If
                        PrintLine(F, "Tile_" & Tp & "_tComplete=" & .Complete)
                    End If
                End With
            Next Tp

            PrintLine(F, "")
            PrintLine(F, "[Color]")

            ' All ten colour slots are written, including empty ones, so loading also clears slots
            ' that were unused.
            For Tp = 1 To 10
                PrintLine(F, "Color_" & Tp.ToString & "_Color=" & ColorTranslator.ToOle(ColorColor(Tp)))
                PrintLine(F, "Color_" & Tp.ToString & "_Text=" & ColorText(Tp))
            Next

            FileClose(F)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString & vbCrLf & "File is not savedd.", MsgBoxStyle.Critical, "Error - Save pty file")
            ' The file is closed in the Catch block as well, so a failed write does not leave its
            ' file number open.
            FileClose(F)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one .sif item list for each width the type is made in. Each list has a ST line, then
    ''' one record per visible frame, a door lock record for door types, and one record per placed
    ''' tile that is not an open-back or none type. Each record has PN, MC, QT, TG and GC lines
    ''' followed by data lines and option lines.
    ''' </summary>
    Private Sub Save_SIF(ByVal FilePath As String)
        Dim F As Integer
        Dim c As Integer
        Dim L As Integer

        Try
            'Erase any files that may already exist for this panel.
            For c = 24 To 48 Step 6
                Dim cFile As String = FilePath & "\" & c & Me.cboTypes.Text & ".sif"
                If Dir(cFile) <> "" Then
                    Kill(cFile)
                End If
            Next

            'Now write the sif files.
            For c = 24 To 48 Step 6
                If WidthOK(c) Then  'Only write those within valid width range.
                    ' The width goes in front of the name, so type "T1" at width 30 becomes
                    ' "30T1.sif".
                    Dim cFile As String = FilePath & "\" & c & strPanelTypeName & ".sif"

                    If cFile = "" Then
                        MsgBox("No file path specified to save to.", MsgBoxStyle.OkOnly, "  No Save Path Specified")
                        Exit Sub
                    End If

                    If Dir(cFile) <> "" Then
                        Kill(cFile) 'delete file if exist just in case the width difference
                    End If
                    F = FreeFile()

                    FileOpen(F, cFile, OpenMode.Output)

                    PrintLine(F, "ST=" & cPanel(0).TypeDescription)

                    For L = 0 To 2
                        With cPanel(L)
                            If .Visible Then
                                ' FindPartNumber_Full is given the width, so each file carries
                                ' that width's part numbers.
                                PrintLine(F, "PN=" & FindPartNumber_Full(.PartNumber, c))
                                PrintLine(F, "MC=" & CatalogCode)
                                PrintLine(F, "QT=1")

                                ' Frame types other than these three get no TG line.
                                Select Case .Type
                                    Case cPRIDALINPanel.PanelTypes.PT_Door
                                        PrintLine(F, "TG=Door Panel")
                                    Case cPRIDALINPanel.PanelTypes.PT_Standard
                                        PrintLine(F, "TG=Standard Base Frame")
                                    Case cPRIDALINPanel.PanelTypes.PT_StackOn
                                        PrintLine(F, "TG=Stack-On Frame")
                                End Select

                                PrintLine(F, "GC=" & strTag2)
                                PrintLine(F, "PD=" & .sifData.PD)
                                PrintLine(F, "PL=" & .sifData.PL)
                                PrintLine(F, "WT=" & .sifData.WT)
                                PrintLine(F, "PZ=" & .sifData.PZ)
                                PrintLine(F, "IM=" & .sifData.IM)
                                PrintLine(F, "CG=" & .sifData.CG)
                                PrintLine(F, "VO=" & .sifData.VO)

                                If .GTable_Counter > 0 Then
                                    For GTableCounter As Integer = 1 To .GTable_Counter
                                        For onCounter As Integer = 1 To .FrameON_Level(GTableCounter)
                                            ' Empty option numbers are left out here, whereas the
                                            ' .pty file writes every slot.
                                            If .sifData.ONs(GTableCounter, onCounter) <> "" Then
                                                ' This is the same "Panel Type" substitution that
                                                ' Save_PTY makes for frame 0.
                                                If L = 0 Then
                                                    If .sifData.OGs(GTableCounter, onCounter) = "Panel Type" Then
                                                        .sifData.ONs(GTableCounter, onCounter) = strPanelTypeName
                                                    End If
                                                End If
                                                PrintLine(F, "ON=" & .sifData.ONs(GTableCounter, onCounter))
                                                PrintLine(F, "OD=" & .sifData.ODs(GTableCounter, onCounter))
                                                PrintLine(F, "OG=" & .sifData.OGs(GTableCounter, onCounter))
                                                PrintLine(F, "OL=" & .sifData.OLs(GTableCounter, onCounter))
                                            End If
                                        Next onCounter
                                    Next GTableCounter
                                End If
                            End If
                        End With
                    Next L

                    ' When frame 0 is a door, one door lock item follows the frames. It has no
                    ' data or option lines.
                    If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                        PrintLine(F, "PN=" & AdditionalPN_Door)
                        PrintLine(F, "MC=" & CatalogCode)
                        PrintLine(F, "QT=1")
                        PrintLine(F, "TG=Door Lock")
                        PrintLine(F, "GC=" & strTag2)
                    End If

                    For Tp As Integer = 0 To 31
                        With cTile(Tp)
                            ' Open-back, bottom-open-back and none-type tiles stay in the .pty
                            ' file but are left out of the item lists.
                            If .Placed = True And .Type <> PRIDALINPad.TileTypes.Open_Back And .Type <> PRIDALINPad.TileTypes.Bottom_Open_Back And .Type <> PRIDALINPad.TileTypes.None_PT Then
                                PrintLine(F, "PN=" & FindPartNumber_Full(.PartNumber, c))
                                PrintLine(F, "MC=" & CatalogCode)
                                PrintLine(F, "QT=1")
                                If bool_TAG1_IsColor Then
                                    ' When called from SaveFiles, every placed fabric colour
                                    ' already has a slot or the table is full, so no new slot is
                                    ' added here.
                                    PrintLine(F, "TG=" & FindTileColorLabel(.ButtonColor, Tp))
                                Else
                                    If .PanelLocation = DragButton.PBDragButton.PanelLocations.Inside_Panel Then
                                        PrintLine(F, "TG=" & cboTypes.Text & "I" & .Level.ToString)
                                    Else
                                        PrintLine(F, "TG=" & cboTypes.Text & "O" & .Level.ToString)
                                    End If
                                End If
                                PrintLine(F, "GC=" & strTag2)
                                PrintLine(F, "PD=" & .sifData.PD)
                                PrintLine(F, "Pl=" & .sifData.PL)
                                PrintLine(F, "WT=" & .sifData.WT)
                                PrintLine(F, "PZ=" & .sifData.PZ)
                                PrintLine(F, "IM=" & .sifData.IM)
                                PrintLine(F, "CG=" & .sifData.CG)
                                PrintLine(F, "VO=" & .sifData.VO)
                                If .GTable_Counter > 0 Then
                                    For GTableCounter As Integer = 1 To .GTable_Counter
                                        For onCounter As Integer = 1 To .TileON_Level(GTableCounter)
                                            If .sifData.ONs(GTableCounter, onCounter) <> "" Then
                                                PrintLine(F, "ON=" & .sifData.ONs(GTableCounter, onCounter))
                                                PrintLine(F, "OD=" & .sifData.ODs(GTableCounter, onCounter))
                                                PrintLine(F, "OG=" & .sifData.OGs(GTableCounter, onCounter))
                                                PrintLine(F, "OL=" & .sifData.OLs(GTableCounter, onCounter))
                                            End If

                                        Next onCounter

                                    Next GTableCounter

                                End If
                            End If

                        End With
                    Next Tp


                    ' Each width's file is closed before the next width is started.
                    FileClose(F)
                End If

            Next c

        Catch ex As Exception
            ' An exception stops the remaining widths. Files already written for earlier widths
            ' stay on disk.
            FileClose(F)
            MsgBox(ex.ToString & vbCrLf & "File is not saved.", MsgBoxStyle.Critical, "Error - Save SIF")
        End Try
    End Sub

#End Region

End Class
