' Helpers that manage a shared array of tile slots, cTile, whose scanning loops cover indices 0 to
' 31. ClearTile resets a slot to an unplaced, hidden state, and AvailableTile hands out the lowest
' hidden slot. ClearOppositeGlassOpenTile calls ClearTile to remove one front/back counterpart
' sharing the selected tile's Top and Height. IncompleteOptions_tile fills a tile's option arrays
' with a single placeholder row. The remaining functions translate tile types and heights between
' numbers, enum values and text, build part-number strings, and map a vertical position onto one
' of sixteen levels using the shared Tile_Level1 to Tile_Level16 values.
Option Strict Off
Option Explicit On

Imports DragButton.PBDragButton.PanelLocations

Module mTileInfo
    ''' <summary>
    ''' Puts the slot back into the state that AvailableTile treats as free, because Visible ends up
    ''' False. Every positional, type, option and data field is reset together so no stale option
    ''' rows or part numbers survive into the slot's next use.
    ''' </summary>
    Public Sub ClearTile(ByVal Index As Integer)

        With cTile(Index)

            .Left = 800
            .Top = 800
            .Enabled = True
            .Visible = False
            .Placed = False
            .StackOnLevel = 0
            .Type = PRIDALINPad.TileTypes.None_PT
            .TileHeight = PRIDALINPad.TileHeights.TH_8
            ' -1 lies outside the 0 to 16 range that CheckTileLevel can return, so a cleared slot
            ' never looks as if it sits on a level.
            .Level = -1
            .PanelLocation = DragButton.PBDragButton.PanelLocations.NoPanelLocation
            .Placeable = DragButton.PBDragButton.PlacementConstants.NoPlacement
            .ButtonColor = cColor.tileColorNone
            .Picture = Nothing
            .lineartrim = False
            .PartNumber = ""
            .Tag = ""
            ' The counters go to zero in the same step that drops TileON_Level and sifData, so the
            ' counts stay consistent with the emptied data; IncompleteOptions_tile later
            ' re-dimensions these arrays.
            .TileON_Counter = 0
            .TileON_Level = Nothing
            .TileOptionDescriptions = ""
            .TileOptions = ""
            .GTable_Counter = 0
            .sifData = Nothing
            .Complete = False

        End With

    End Sub
    ''' <summary>
    ''' Treats the four back types (Front_Glass_Back, Bottom_Glass_Back, Open_Back,
    ''' Bottom_Open_Back) and the four front types (Front_Glass, Bottom_Glass, Open_Frame,
    ''' Bottom_Open) as opposite groups. If the selected tile belongs to one group and is placed or
    ''' visible, the first other placed tile with the same Top and Height whose type is in the other
    ''' group is cleared. Left, PanelLocation and Level are not compared, and at most one tile is
    ''' cleared per call. A selected tile of any other type changes nothing.
    ''' </summary>
    Public Sub ClearOppositeGlassOpenTile(ByVal SelectedTile As Integer)
        Dim i As Int32

        With cTile(SelectedTile)

            If .Type = PRIDALINPad.TileTypes.Front_Glass_Back Or .Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Or .Type = PRIDALINPad.TileTypes.Open_Back Or .Type = PRIDALINPad.TileTypes.Bottom_Open_Back Then

                ' The selected tile only needs to be placed or visible, but the candidates it is
                ' checked against must have Placed set; a visible but unplaced neighbour is
                ' ignored.
                If .Placed = True Or .Visible = True Then

                    For i = 0 To 31

                        If Not i = SelectedTile Then

                            If (cTile(i).Placed = True) Then

                                ' Matching is by exact Top and Height. For example, two tiles both
                                ' at Top 120 with equal heights match, but a one-unit difference
                                ' in either value keeps the other tile.
                                If cTile(i).Top = cTile(SelectedTile).Top And cTile(i).Height = cTile(SelectedTile).Height Then

                                    If cTile(i).Type = PRIDALINPad.TileTypes.Front_Glass Or cTile(i).Type = PRIDALINPad.TileTypes.Bottom_Glass Or cTile(i).Type = PRIDALINPad.TileTypes.Open_Frame Or cTile(i).Type = PRIDALINPad.TileTypes.Bottom_Open Then

                                        ClearTile(i)
                                        ' Leaving right after the first clear means that if
                                        ' several counterparts share the position, only the
                                        ' lowest-indexed one is removed.
                                        Exit Sub

                                    End If

                                End If

                            End If

                        End If

                    Next

                End If

            ' Mirror of the branch above: a front-type selection looks for a back-type tile at the
            ' same Top and Height.
            ElseIf .Type = PRIDALINPad.TileTypes.Front_Glass Or .Type = PRIDALINPad.TileTypes.Bottom_Glass Or .Type = PRIDALINPad.TileTypes.Open_Frame Or .Type = PRIDALINPad.TileTypes.Bottom_Open Then

                If .Placed = True Or .Visible = True Then

                    For i = 0 To 31

                        If Not i = SelectedTile Then

                            If (cTile(i).Placed = True) Then

                                If cTile(i).Top = cTile(SelectedTile).Top And cTile(i).Height = cTile(SelectedTile).Height Then

                                    If cTile(i).Type = PRIDALINPad.TileTypes.Front_Glass_Back Or cTile(i).Type = PRIDALINPad.TileTypes.Bottom_Glass_Back Or cTile(i).Type = PRIDALINPad.TileTypes.Open_Back Or cTile(i).Type = PRIDALINPad.TileTypes.Bottom_Open_Back Then

                                        ClearTile(i)
                                        ' Same single-clear rule as the first branch.
                                        Exit Sub

                                    End If

                                End If

                            End If

                        End If

                    Next

                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Only InPanel yields "In". Every other PanelLocations value, including NoPanelLocation,
    ''' yields "Out", so the text cannot be turned back into the exact original value.
    ''' </summary>
    Public Function ConvertTileLocation_Str(ByVal tl As DragButton.PBDragButton.PanelLocations) As String

        If tl = DragButton.PBDragButton.PanelLocations.InPanel Then

            ConvertTileLocation_Str = "In"

        Else

            ConvertTileLocation_Str = "Out"

        End If

    End Function

    ''' <summary>
    ''' Scans slots in index order and returns the first hidden one, so freed low slots are reused
    ''' before higher ones. The result 100 means all 32 scanned slots are visible; it is outside the
    ''' scanned range, so callers must test for it before using it as an index.
    ''' </summary>
    Public Function AvailableTile() As Int16

        Dim i As Int16

        For i = 0 To 31

            If cTile(i).Visible = False Then

                Return i
            End If

        Next

        Return 100

    End Function

    ''' <summary>
    ''' Replaces whatever options the tile had with a single placeholder row, so the tile reads as
    ''' having one option that is not yet complete. Both counters become 1 to match the arrays,
    ''' which are sized so that index 1 is valid and is the only element filled here.
    ''' </summary>
    Public Sub IncompleteOptions_tile(ByVal Index As Integer, Optional ByVal readCat As Boolean = False)

        With cTile(Index)

            .TileON_Counter = 1
            .GTable_Counter = 1

            ' ReDim without Preserve discards any previous option levels and sif arrays, so
            ' earlier selections are lost rather than merged.
            ReDim .TileON_Level(1)

            ReDim .sifData.ONs(1, 1)
            ReDim .sifData.ODs(1, 1)
            ReDim .sifData.OGs(1, 1)
            ReDim .sifData.OLs(1, 1)

            .TileON_Level(1) = 1

            .sifData.OGs(1, 1) = ""

            ' When readCat is True, the existing PD text is kept and only the option rows are
            ' replaced; otherwise PD is emptied as well.
            If readCat = False Then

                .sifData.PD = ""

            End If

            .sifData.ONs(1, 1) = "??"
            .sifData.ODs(1, 1) = "INCOMPLETE OPTIONS"

            ' Complete is forced to False so the tile keeps reporting itself as unfinished until
            ' its options are filled in elsewhere.
            .Complete = False
            .sifData.OLs(1, 1) = ""

        End With

    End Sub

    ''' <summary>
    ''' Builds the part number as a prefix chosen by lineartrim, then a type code, then TheHeight
    ''' and TheWidth appended exactly as passed, with no padding or checks. For example, a Tackable
    ''' tile without linear trim, with height "24" and width "30", gives "P-M2T" &amp; "TK" &amp;
    ''' "24" &amp; "30" = "P-M2TTK2430".
    ''' </summary>
    Public Function FindPartNumber_Tile(ByVal index As Integer, ByVal TheHeight As String, ByVal TheWidth As String) As String

        Dim PartID As String

        If cTile(index).lineartrim = True Then

            PartID = "P-MLT"

        Else

            PartID = "P-M2T"

        End If

        ' Fab and Paint variants share a code (EQ for quad, ED for dual), so the resulting string
        ' does not tell them apart. None_PT, Open_Back and Bottom_Open_Back give an empty string.
        ' Special has no Case, so for it the return value keeps its default of Nothing.
        Select Case cTile(index).Type

            Case PRIDALINPad.TileTypes.None_PT

                FindPartNumber_Tile = ""

            Case PRIDALINPad.TileTypes.Tackable

                FindPartNumber_Tile = PartID & "TK" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Steel

                FindPartNumber_Tile = PartID & "MR" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Quad_Elect_Fab

                FindPartNumber_Tile = PartID & "EQ" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Quad_Elect_Paint

                FindPartNumber_Tile = PartID & "EQ" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.White_Board

                FindPartNumber_Tile = PartID & "WB" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Laminate

                FindPartNumber_Tile = PartID & "LM" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Perforated

                FindPartNumber_Tile = PartID & "PM" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Bottom_Glass

                FindPartNumber_Tile = PartID & "GY" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Front_Glass

                FindPartNumber_Tile = PartID & "GF" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Open_Frame

                FindPartNumber_Tile = PartID & "OF" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Bottom_Open

                FindPartNumber_Tile = PartID & "OB" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Embossed

                FindPartNumber_Tile = PartID & "DS" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Utility

                FindPartNumber_Tile = PartID & "TB" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Front_Glass_Back

                FindPartNumber_Tile = PartID & "GB" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Bottom_Glass_Back

                FindPartNumber_Tile = PartID & "GZ" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Open_Back

                FindPartNumber_Tile = ""

            Case PRIDALINPad.TileTypes.Bottom_Open_Back

                FindPartNumber_Tile = ""

            Case PRIDALINPad.TileTypes.Dual_Elect_Fab

                FindPartNumber_Tile = PartID & "ED" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Dual_Elect_Paint

                FindPartNumber_Tile = PartID & "ED" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Off_Modular_MID

                FindPartNumber_Tile = PartID & "TKOM" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Off_Modular_TOP

                FindPartNumber_Tile = PartID & "TKOT" & TheHeight & TheWidth

            Case PRIDALINPad.TileTypes.Veneer

                FindPartNumber_Tile = PartID & "WV" & TheHeight & TheWidth

        End Select

    End Function

    ''' <summary>
    ''' Maps 0 to 23 onto the tile types in the same order as the Select blocks elsewhere in this
    ''' module, with 22 as Special and 23 as Veneer. Any other number matches no Case, so the result
    ''' is left unassigned and comes back as the enum's zero value rather than raising an error.
    ''' </summary>
    Public Function ConvertTileType_Num_TT(ByVal TypeNumber As Integer) As PRIDALINPad.TileTypes

        Select Case TypeNumber

            Case 0

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.None_PT

            Case 1

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Tackable

            Case 2

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Steel

            Case 3

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Quad_Elect_Fab

            Case 4

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Quad_Elect_Paint

            Case 5

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.White_Board

            Case 6

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Laminate

            Case 7

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Perforated

            Case 8

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Bottom_Glass

            Case 9

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Front_Glass

            Case 10

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Open_Frame

            Case 11

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Bottom_Open

            Case 12

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Embossed

            Case 13

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Utility

            Case 14

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Front_Glass_Back

            Case 15

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Bottom_Glass_Back

            Case 16

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Open_Back

            Case 17

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Bottom_Open_Back

            Case 18

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Dual_Elect_Fab

            Case 19

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Dual_Elect_Paint

            Case 20

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Off_Modular_MID

            Case 21

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Off_Modular_TOP

            Case 22

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Special

            Case 23

                ConvertTileType_Num_TT = PRIDALINPad.TileTypes.Veneer

        End Select

    End Function

    ''' <summary>
    ''' Returns text identical to each enum member's name. Unlike ConvertTileType_Num_TT, an
    ''' unlisted value falls to Case Else and gives an empty string.
    ''' </summary>
    Public Function ConvertTileType_TT_STR(ByVal TypeNumber As PRIDALINPad.TileTypes) As String

        Select Case TypeNumber

            Case PRIDALINPad.TileTypes.None_PT

                ConvertTileType_TT_STR = "None_PT"

            Case PRIDALINPad.TileTypes.Tackable

                ConvertTileType_TT_STR = "Tackable"

            Case PRIDALINPad.TileTypes.Steel

                ConvertTileType_TT_STR = "Steel"

            Case PRIDALINPad.TileTypes.Quad_Elect_Fab

                ConvertTileType_TT_STR = "Quad_Elect_Fab"

            Case PRIDALINPad.TileTypes.Quad_Elect_Paint

                ConvertTileType_TT_STR = "Quad_Elect_Paint"

            Case PRIDALINPad.TileTypes.White_Board

                ConvertTileType_TT_STR = "White_Board"

            Case PRIDALINPad.TileTypes.Laminate

                ConvertTileType_TT_STR = "Laminate"

            Case PRIDALINPad.TileTypes.Perforated

                ConvertTileType_TT_STR = "Perforated"

            Case PRIDALINPad.TileTypes.Bottom_Glass

                ConvertTileType_TT_STR = "Bottom_Glass"

            Case PRIDALINPad.TileTypes.Front_Glass

                ConvertTileType_TT_STR = "Front_Glass"

            Case PRIDALINPad.TileTypes.Open_Frame

                ConvertTileType_TT_STR = "Open_Frame"

            Case PRIDALINPad.TileTypes.Bottom_Open

                ConvertTileType_TT_STR = "Bottom_Open"

            Case PRIDALINPad.TileTypes.Embossed

                ConvertTileType_TT_STR = "Embossed"

            Case PRIDALINPad.TileTypes.Utility

                ConvertTileType_TT_STR = "Utility"

            Case PRIDALINPad.TileTypes.Front_Glass_Back

                ConvertTileType_TT_STR = "Front_Glass_Back"

            Case PRIDALINPad.TileTypes.Bottom_Glass_Back

                ConvertTileType_TT_STR = "Bottom_Glass_Back"

            Case PRIDALINPad.TileTypes.Open_Back

                ConvertTileType_TT_STR = "Open_Back"

            Case PRIDALINPad.TileTypes.Bottom_Open_Back

                ConvertTileType_TT_STR = "Bottom_Open_Back"

            Case PRIDALINPad.TileTypes.Dual_Elect_Fab

                ConvertTileType_TT_STR = "Dual_Elect_Fab"

            Case PRIDALINPad.TileTypes.Dual_Elect_Paint

                ConvertTileType_TT_STR = "Dual_Elect_Paint"

            Case PRIDALINPad.TileTypes.Off_Modular_MID

                ConvertTileType_TT_STR = "Off_Modular_MID"

            Case PRIDALINPad.TileTypes.Off_Modular_TOP

                ConvertTileType_TT_STR = "Off_Modular_TOP"

            Case PRIDALINPad.TileTypes.Special

                ConvertTileType_TT_STR = "Special"

            Case PRIDALINPad.TileTypes.Veneer

                ConvertTileType_TT_STR = "Veneer"

            Case Else

                ConvertTileType_TT_STR = ""

        End Select

    End Function

    ''' <summary>
    ''' Accepts only two-character, zero-padded strings from "08" to "80" in steps of 8. Input such
    ''' as "8" or " 16" matches nothing, so the result is left unassigned and comes back as the
    ''' enum's zero value.
    ''' </summary>
    Public Function ConvertTileHeight_STR_TH(ByVal TileHeight As String) As PRIDALINPad.TileHeights

        Select Case TileHeight

            Case "08"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_8

            Case "16"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_16

            Case "24"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_24

            Case "32"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_32

            Case "40"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_40

            Case "48"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_48

            Case "56"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_56

            Case "64"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_64

            Case "72"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_72

            Case "80"

                ConvertTileHeight_STR_TH = PRIDALINPad.TileHeights.TH_80

        End Select

    End Function

    ''' <summary>
    ''' Inverse of ConvertTileHeight_STR_TH. For example, TH_8 becomes "08", which converts back to
    ''' TH_8, so each listed height round-trips. Unlisted values give an empty string.
    ''' </summary>
    Public Function ConvertTileHeight_TH_STR(ByVal TileHeight As PRIDALINPad.TileHeights) As String

        Select Case TileHeight

            Case PRIDALINPad.TileHeights.TH_8

                ConvertTileHeight_TH_STR = "08"

            Case PRIDALINPad.TileHeights.TH_16

                ConvertTileHeight_TH_STR = "16"

            Case PRIDALINPad.TileHeights.TH_24

                ConvertTileHeight_TH_STR = "24"

            Case PRIDALINPad.TileHeights.TH_32

                ConvertTileHeight_TH_STR = "32"

            Case PRIDALINPad.TileHeights.TH_40

                ConvertTileHeight_TH_STR = "40"

            Case PRIDALINPad.TileHeights.TH_48

                ConvertTileHeight_TH_STR = "48"

            Case PRIDALINPad.TileHeights.TH_56

                ConvertTileHeight_TH_STR = "56"

            Case PRIDALINPad.TileHeights.TH_64

                ConvertTileHeight_TH_STR = "64"

            Case PRIDALINPad.TileHeights.TH_72

                ConvertTileHeight_TH_STR = "72"

            Case PRIDALINPad.TileHeights.TH_80

                ConvertTileHeight_TH_STR = "80"

            Case Else

                ConvertTileHeight_TH_STR = ""

        End Select

    End Function

    'Determine the tile's level from a given Top point
    Public Function CheckTileLevel(ByVal TopPoint As Int32) As Int16

        ' Each level covers the span between the midpoints of its neighbouring Tile_Level values,
        ' so a TopPoint is snapped to the nearest level. This assumes the values run downward from
        ' Tile_Level1 to Tile_Level16, because a To range whose first bound is greater than its
        ' second matches nothing. Worked example: with Tile_Level1 = 100 and Tile_Level2 = 80, the
        ' midpoint is 90, so TopPoint 95 and 90 both give 1, and 89 falls into the next range.
        Select Case TopPoint

            ' "/" produces a Double, so a midpoint can be fractional (for example (101 + 80) / 2 =
            ' 90.5), and the Int32 TopPoint is compared against it as a Double.
            Case Is >= (Tile_Level1 + Tile_Level2) / 2

                CheckTileLevel = 1

            ' A value exactly on a shared midpoint satisfies both neighbouring ranges. Select Case
            ' takes the first match, so such a value goes to the lower-numbered level.
            Case (Tile_Level2 + Tile_Level3) / 2 To (Tile_Level1 + Tile_Level2) / 2

                CheckTileLevel = 2

            Case (Tile_Level3 + Tile_Level4) / 2 To (Tile_Level2 + Tile_Level3) / 2

                CheckTileLevel = 3

            Case (Tile_Level4 + Tile_Level5) / 2 To (Tile_Level3 + Tile_Level4) / 2

                CheckTileLevel = 4

            Case (Tile_Level5 + Tile_Level6) / 2 To (Tile_Level4 + Tile_Level5) / 2

                CheckTileLevel = 5

            Case (Tile_Level6 + Tile_Level7) / 2 To (Tile_Level5 + Tile_Level6) / 2

                CheckTileLevel = 6

            Case (Tile_Level7 + Tile_Level8) / 2 To (Tile_Level6 + Tile_Level7) / 2

                CheckTileLevel = 7

            Case (Tile_Level8 + Tile_Level9) / 2 To (Tile_Level7 + Tile_Level8) / 2

                CheckTileLevel = 8

            Case (Tile_Level9 + Tile_Level10) / 2 To (Tile_Level8 + Tile_Level9) / 2

                CheckTileLevel = 9

            Case (Tile_Level10 + Tile_Level11) / 2 To (Tile_Level9 + Tile_Level10) / 2

                CheckTileLevel = 10

            Case (Tile_Level11 + Tile_Level12) / 2 To (Tile_Level10 + Tile_Level11) / 2

                CheckTileLevel = 11

            Case (Tile_Level12 + Tile_Level13) / 2 To (Tile_Level11 + Tile_Level12) / 2

                CheckTileLevel = 12

            Case (Tile_Level13 + Tile_Level14) / 2 To (Tile_Level12 + Tile_Level13) / 2

                CheckTileLevel = 13

            Case (Tile_Level14 + Tile_Level15) / 2 To (Tile_Level13 + Tile_Level14) / 2

                CheckTileLevel = 14

            Case (Tile_Level15 + Tile_Level16) / 2 To (Tile_Level14 + Tile_Level15) / 2

                CheckTileLevel = 15

            ' Catches every position at or below the last midpoint, so with the values in order no
            ' TopPoint is left unmatched at the low end.
            Case Is <= (Tile_Level15 + Tile_Level16) / 2

                CheckTileLevel = 16

            ' Reached only when the Tile_Level values are out of order, leaving gaps between
            ' ranges. 0 then means no level, which differs from ClearTile's -1.
            Case Else

                CheckTileLevel = 0

        End Select

    End Function

End Module
