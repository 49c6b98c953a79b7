Imports PBComm

Partial Public Class frmPanelBuilder
    Inherits Form

#Region "Save .SIF files"
    ''' <summary>
    ''' Writes the project file. Returns False when no path is given, when the user declines the
    ''' overwrite or when an error occurs. When SaveAs is chosen instead, its result is returned and
    ''' nothing is written here.
    ''' </summary>
    Private Function Save_PTY(ByVal fileName As String, Optional oldFile As Boolean = False) As Boolean  'Added old file format flag
        Dim F As Integer
        Dim Tp As Short

        Try
            If fileName = "" Then
                MsgBox("No file path specified to save to.", MsgBoxStyle.Exclamation, "  No Save Path Specified")
                Cursor = Cursors.Default
                Return False
            End If
            ' When replacing is already allowed, the old project files are deleted without asking.
            ' Otherwise the user is asked only if the target file exists.
            If Not cmm.ReplaceExistingFile Then
                If Dir(fileName) <> "" Then  'File already exists
                    If cmm.ConfirmFileOverwrite(strPanelTypeName, STITLE) Then
                        If cmm.ReplaceExistingFile Then
                            cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
                        Else
                            If SaveAs() Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    Else
                        typeChanged = False
                        Cursor = Cursors.Default
                        Return False
                    End If
                End If
            Else
                cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
            End If
            ' FreeFile returns a file number not in use, so this handle does not clash with others
            ' that are open.
            F = FreeFile()
            ' Output mode creates the file, or truncates it if it exists.
            FileOpen(F, fileName, OpenMode.Output)

            PrintLine(F, "[PanelBuilder Info]")
            PrintLine(F, "Name=" & STITLE)
            PrintLine(F, "Version=" & strVersion)
            PrintLine(F, "Project=" & strTheProjectName)
            PrintLine(F, "PanelType=" & strPanelTypeName)
            PrintLine(F, "Panel Type Discription=" & cPanel(0).TypeDescription)

            PrintLine(1, "")
            PrintLine(1, "[SIF Tag 2]")
            PrintLine(1, "Tag 2=" & strTag2)

            PrintLine(F, "")
            PrintLine(F, "[Panels]")

            Dim ll1 As Short

            ' Always three panel slots. The visibility of each slot is written even when the slot
            ' is hidden, but its details are written only when visible.
            For ll1 = 0 To 2
                PrintLine(F, ll1 & "_Visible=" & InsidePanel(ll1).Visible)

                If InsidePanel(ll1).Visible = True Then

                    With cPanel(ll1)
                        PrintLine(F, ll1 & "_pHeightSTR=" & .HeightSTR)

                        PrintLine(F, ll1 & "_pType=" & .Type)
                        PrintLine(F, ll1 & "_pPartNumber=" & .PartNumber)
                        If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                            If cPanel(0).DoorSwingRight Then
                                PrintLine(F, "pDoorSwingRight=" & "True")
                            Else
                                PrintLine(F, "pDoorSwingRight=" & "False")
                            End If
                            PrintLine(F, "pDoorKnob=" & cPanel(0).DoorKnob)
                        End If

                        PrintLine(F, ll1 & "_pComplete=" & .Complete)

                        PrintLine(F, ll1 & "_pONCounter=" & .FrameON_Counter)

                        PrintLine(F, ll1 & "_pGtableCounter=" & .GTable_Counter)

                        ' The number of groups and the option count for each group are written
                        ' before the option rows, so a reader knows how many indexed rows follow.
                        ' Groups and options are numbered from 1.
                        If .GTable_Counter > 0 Then
                            For F1 As Integer = 1 To .GTable_Counter
                                PrintLine(F, ll1.ToString & "_" & F1 & "_pONGtableCounter=" & .FrameON_Level(F1).ToString)
                            Next
                        End If

                        PrintLine(F, ll1.ToString & "_pPD=" & .sifData.PD)
                        PrintLine(F, ll1.ToString & "_pPL=" & .sifData.PL)
                        PrintLine(F, ll1.ToString & "_pWT=" & .sifData.WT)
                        PrintLine(F, ll1.ToString & "_pPZ=" & .sifData.PZ)
                        PrintLine(F, ll1.ToString & "_pIM=" & .sifData.IM)
                        PrintLine(F, ll1.ToString & "_pCG=" & .sifData.CG)
                        PrintLine(F, ll1.ToString & "_pVO=" & .sifData.VO)
                        If .GTable_Counter > 0 Then

                            For X As Integer = 1 To .GTable_Counter
                                For Y As Integer = 1 To .FrameON_Level(X)
                                    ' On panel 0, an option in the "Panel Type" group takes the
                                    ' current type name. This changes the in-memory data too, so
                                    ' the later SIF save sees the same value.
                                    If ll1 = 0 Then
                                        If .sifData.OGs(X, Y) = "Panel Type" Then
                                            .sifData.ONs(X, Y) = strPanelTypeName
                                        End If
                                    End If
                                    PrintLine(F, ll1.ToString & "_" & X & "_" & Y & "_pON=" & .sifData.ONs(X, Y))
                                    PrintLine(F, ll1.ToString & "_" & X & "_" & Y & "_pOD=" & .sifData.ODs(X, Y))
                                    PrintLine(F, ll1.ToString & "_" & X & "_" & Y & "_pOG=" & .sifData.OGs(X, Y))
                                    PrintLine(F, ll1.ToString & "_" & X & "_" & Y & "_pOL=" & .sifData.OLs(X, Y))
                                Next Y
                            Next X

                        End If
                    End With
                End If
            Next ll1
            PrintLine(F, "pTopCap=" & cPanel(0).TopCap)

            PrintLine(F, "")
            PrintLine(F, "[Tiles]")

            ' Tile slots run 0 to 31. Only placed tiles get keys, so a slot with no keys means an
            ' empty slot.
            For Tp = 0 To 31
                With cTile(Tp)
                    If .Placed = True Then
                        PrintLine(F, "Tile_" & Tp & "_tPlaced=" & .Placed)
                        PrintLine(F, "Tile_" & Tp & "_tType=" & .Type)

                        PrintLine(F, "Tile_" & Tp & "_tStackOnLevel=" & .StackOnLevel) 'added 12/04/07
                        ' Colours are stored as OLE integers in BGR order. For example, pure red
                        ' (255,0,0) is stored as 255 and pure blue (0,0,255) as 16711680.
                        PrintLine(F, "Tile_" & Tp & "_tColor=" & ColorTranslator.ToOle(.ButtonColor))
                        PrintLine(F, "Tile_" & Tp & "_tColor_ACAD=" & .ACADColor)
                        PrintLine(F, "Tile_" & Tp & "_tLevel=" & .Level)
                        PrintLine(F, "Tile_" & Tp & "_tLocation=" & .PanelLocation)
                        PrintLine(F, "Tile_" & Tp & "_tPartNumber=" & .PartNumber)
                        PrintLine(F, "Tile_" & Tp & "_tHeight=" & ConvertTileHeight_TH_STR(.TileHeight)) 'added 12/12/07
                        PrintLine(F, "Tile_" & Tp & "_tLineartrim=" & .lineartrim) 'added 12/12/07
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
                            For F1 As Integer = 1 To .GTable_Counter
                                PrintLine(F, "Tile_" & Tp & "_" & F1 & "_tONGtableCounter=" & .TileON_Level(F1))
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

            ' Colour slots are numbered 1 to 10.
            For Tp = 1 To 10
                PrintLine(F, "Color_" & Tp.ToString & "_Color=" & ColorTranslator.ToOle(ColorColor(Tp)))
                PrintLine(F, "Color_" & Tp.ToString & "_Text=" & ColorText(Tp))
            Next

            FileClose(F)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString & vbCrLf & "File is not savedd.", MsgBoxStyle.Critical, "Error - Save pty file")
            FileClose(F)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one SIF order file for each panel width from 24 to 48 in steps of 6. That gives up to
    ''' five files, named width + type + ".sif", for example "36" &amp; name &amp; ".sif".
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
                ' Widths that fail WidthOK get no file at all.
                If WidthOK(c) Then  'Only write those within valid width range.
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

                    ' Each item below is a PN/MC/QT/TG/GC block. Frames also carry PD through VO
                    ' and option rows.
                    PrintLine(F, "ST=" & cPanel(0).TypeDescription)

                    For L = 0 To 2
                        With cPanel(L)
                            If .Visible Then
                                ' The current width c is passed in, so each file can carry a
                                ' different part number for the same panel.
                                PrintLine(F, "PN=" & FindPartNumber_Full(.PartNumber, c))
                                PrintLine(F, "MC=" & CatalogCode)
                                PrintLine(F, "QT=1")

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
                                            ' Options with a blank ON are left out of the order
                                            ' file. In the project file they are still written.
                                            If .sifData.ONs(GTableCounter, onCounter) <> "" Then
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

                    ' A door type on panel 0 adds one extra door lock item after the frames, in
                    ' every width file.
                    If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                        PrintLine(F, "PN=" & AdditionalPN_Door)
                        PrintLine(F, "MC=" & CatalogCode)
                        PrintLine(F, "QT=1")
                        PrintLine(F, "TG=Door Lock")
                        PrintLine(F, "GC=" & strTag2)
                    End If

                    For Tp As Integer = 0 To 31
                        With cTile(Tp)
                            ' Open-back and empty tiles are not ordered parts, so they get no SIF
                            ' item.
                            If .Placed = True And .Type <> PRIDALINPad.TileTypes.Open_Back And .Type <> PRIDALINPad.TileTypes.Bottom_Open_Back And .Type <> PRIDALINPad.TileTypes.Empty Then
                                PrintLine(F, "PN=" & FindPartNumber_Full(.PartNumber, c))
                                PrintLine(F, "MC=" & CatalogCode)
                                PrintLine(F, "QT=1")
                                If bool_TAG1_IsColor Then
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


                    ' Each width file is closed before the next width is opened, so one file
                    ' number is reused.
                    FileClose(F)
                End If

            Next c

        Catch ex As Exception
            FileClose(F)
            MsgBox(ex.ToString & vbCrLf & "File is not saved.", MsgBoxStyle.Critical, "Error - Save SIF")
        End Try
    End Sub

#End Region

End Class
