Option Strict Off
Option Explicit On

Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

#Region "Symbol parts"
    ' Symbol names follow the top cap's: "-" width "_" height "_" part code "_" 2 or 3 (2D or 3D),
    ' with no height in a 2D name. The part codes are those of the part numbers.

    ''' <summary>
    ''' Finds the placed tile on each level (1 to 16) of each side: FoundInside and FoundOutside tell
    ''' whether there is one, TileInside and TileOutside give its index (0 where there is none).
    ''' </summary>
    Private Sub FindInsideOutsideTiles()
        Dim i As Integer

        ReDim FoundInside(16)
        ReDim FoundOutside(16)
        ReDim TileInside(16)
        ReDim TileOutside(16)
        For i = 0 To 31
            With cTile(i)
                If .Placed And .Level >= 1 And .Level <= 16 Then
                    If .PanelLocation = DragButton.PBDragButton.PanelLocations.Inside_Panel Then
                        FoundInside(.Level) = True
                        TileInside(.Level) = i
                    Else
                        FoundOutside(.Level) = True
                        TileOutside(.Level) = i
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' True for the ported (electrical) tiles, quad and dual.
    ''' </summary>
    Private Function PortedTile(ByVal Index As Integer) As Boolean
        Select Case cTile(Index).Type
            Case PRIDALINPad.TileTypes.Quad_Elect_Fab, PRIDALINPad.TileTypes.Quad_Elect_Paint, PRIDALINPad.TileTypes.Dual_Elect_Fab, PRIDALINPad.TileTypes.Dual_Elect_Paint
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Sets PortedInside and PortedOutside when a placed ported tile is on that side.
    ''' </summary>
    Private Sub FindPortedSide()
        Dim i As Integer

        PortedInside = False
        PortedOutside = False
        For i = 0 To 31
            If cTile(i).Placed And PortedTile(i) Then
                If cTile(i).PanelLocation = DragButton.PBDragButton.PanelLocations.Inside_Panel Then
                    PortedInside = True
                Else
                    PortedOutside = True
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The 2D symbol's components as Save_MSB writes them: the frame, and one for each ported tile
    ''' found on a level of either side.
    ''' </summary>
    Private Function Component2D() As Integer
        Dim i As Integer

        Component2D = 1
        For i = 1 To 16
            If FoundInside(i) AndAlso PortedTile(TileInside(i)) Then Component2D += 1
            If FoundOutside(i) AndAlso PortedTile(TileOutside(i)) Then Component2D += 1
        Next
    End Function

    ''' <summary>
    ''' The 3D symbol's components as Save_MSB writes them: the frame, its stack-ons, the tiles found
    ''' inside (but the empty, open back and glass back ones) and outside, and the top cap.
    ''' </summary>
    Private Function Component3D() As Integer
        Dim i As Integer

        Component3D = 2
        If cPanel(0).StackOnCount = 1 Or cPanel(0).StackOnCount = 2 Then Component3D += cPanel(0).StackOnCount
        For i = 1 To 16
            If FoundInside(i) Then
                Select Case cTile(TileInside(i)).Type
                    Case PRIDALINPad.TileTypes.None_PT, PRIDALINPad.TileTypes.Open_Back, PRIDALINPad.TileTypes.Bottom_Open_Back, PRIDALINPad.TileTypes.Front_Glass_Back, PRIDALINPad.TileTypes.Bottom_Glass_Back
                    Case Else
                        Component3D += 1
                End Select
            End If
            If FoundOutside(i) Then Component3D += 1
        Next
    End Function

    ''' <summary>
    ''' The frame's layer: its name and the CAD colour of a plain (grey) frame.
    ''' </summary>
    Private Function LayerColor_Fram(ByVal Door As Boolean) As String
        If Door Then Return "Door-250"
        Return "Frame-250"
    End Function

    ''' <summary>
    ''' The top cap's layer: a radius cap is painted (grey), a linear cap wood.
    ''' </summary>
    Private Function LayerColor_TopCap() As String
        If cPanel(0).TopCap = "R" Then Return "TopCap-250"
        Return "TopCap-036"
    End Function

    ''' <summary>
    ''' The base frame's part code: FR, or DR with its swing (R or L) for a door.
    ''' </summary>
    Private Function FrameCode(ByVal Door As Boolean) As String
        If Not Door Then Return "FR"
        If cPanel(0).DoorSwingRight Then Return "DRR"
        Return "DRL"
    End Function

    Private Function Symbol2DName(ByVal TheWidth As Integer, ByVal Door As Boolean) As String
        Return "-" & TheWidth & "__" & FrameCode(Door) & "_2"
    End Function

    ''' <summary>
    ''' The 2D symbol of a ported tile: EQ (quad) or ED (dual), then I (inside) or O (outside).
    ''' </summary>
    Private Function Symbol2DNameElectrical(ByVal TheWidth As Integer, ByVal QuadIn As Boolean, ByVal DualIn As Boolean, ByVal QuadOut As Boolean, ByVal DualOut As Boolean) As String
        Dim Code As String

        If QuadIn Or QuadOut Then Code = "EQ" Else Code = "ED"
        If QuadIn Or DualIn Then Code &= "I" Else Code &= "O"
        Return "-" & TheWidth & "__" & Code & "_2"
    End Function

    ''' <summary>
    ''' The 3D symbol of the base frame (StackOn 0) or of stack-on 1 or 2 (part code BT).
    ''' </summary>
    Private Function FindSymbolNm3DFrame(ByVal TheWidth As Integer, ByVal Door As Boolean, ByVal StackOn As Integer) As String
        If StackOn > 0 Then Return "-" & TheWidth & "_" & cPanel(StackOn).HeightSTR & "_BT_3"
        Return "-" & TheWidth & "_" & cPanel(0).HeightSTR & "_" & FrameCode(Door) & "_3"
    End Function

    ''' <summary>
    ''' The height (inches) a stack-on stands at: the first on the base frame, the second on the
    ''' first.
    ''' </summary>
    Private Function StackOnIPZ(ByVal First As Boolean, ByVal Second As Boolean) As String
        If Second Then Return CStr(CInt(cPanel(0).HeightSTR) + CInt(cPanel(1).HeightSTR))
        Return cPanel(0).HeightSTR
    End Function

    ''' <summary>
    ''' The 3D symbol of a tile, with its height and the code of its part number.
    ''' </summary>
    Private Function FindSymbolNm3DTile(ByVal TheWidth As Integer, ByVal Index As Integer) As String
        Return "-" & TheWidth & "_" & ConvertTileHeight_TH_STR(cTile(Index).TileHeight) & "_" & Mid(FindPartNumber_Tile(Index, "", ""), 6) & "_3"
    End Function

    ''' <summary>
    ''' The height (inches) of a tile's bottom: its level is the 8-inch row of its top.
    ''' </summary>
    Private Function TileBottomHeight(ByVal Level As Integer, ByVal TileHeight As PRIDALINPad.TileHeights) As String
        Return CStr((Level - TileHeight \ PRIDALINPad.TileHeights.TH_8) * 8)
    End Function

    ''' <summary>
    ''' Where attribute i of the 2D symbol stands: centred on the width, the two hidden ones on the
    ''' panel's edge and the shown label (6 high) below it.
    ''' </summary>
    Private Sub TextPlacementLocation(ByVal i As Integer, ByVal TheWidth As Integer, ByVal PHeight As Double, ByRef X As Integer, ByRef Y As Integer, ByRef Z As Integer)
        X = TheWidth \ 2
        If i = 3 Then
            Y = -CInt(PHeight) - 6
        Else
            Y = 0
        End If
        Z = 0
    End Sub

    ''' <summary>
    ''' Attribute i of the 2D symbol: 1 the panel type, 2 the width, 3 the shown label (the width and
    ''' type of the block name); its line position is i, and it is centred.
    ''' </summary>
    Private Sub FindAttribute(ByVal i As Integer, ByRef Attr As String, ByRef Position As String, ByRef AttrValue As String, ByRef Justify As String, ByVal TheWidth As Integer)
        Select Case i
            Case 1
                Attr = "TYPE"
                AttrValue = Trim(cboTypes.Text)
            Case 2
                Attr = "WIDTH"
                AttrValue = CStr(TheWidth)
            Case 3
                Attr = "LABEL"
                AttrValue = TheWidth & Trim(cboTypes.Text)
        End Select
        Position = CStr(i)
        Justify = "C"
    End Sub
#End Region

#Region "Save Binary"

#Region "Save MSB"
    ''' <summary>
    ''' Writes one [Global] section, then for each allowed width a 2D symbol (outline, 2D electrical
    ''' tiles and three attributes) and a 3D symbol (frame, stack-ons, tiles per level and top cap).
    ''' Errors are shown in a message box, not thrown.
    ''' </summary>
    Private Sub Save_MSB(ByVal FilePath As String)
        'this routine was created as a 'clone' of the Save_MDS routine so when finished it will check the appropriate lists
        'the number of symbols in the MSB file needs to match the spacing limitations (max of 16 for our model)
        Dim TotalSymbolCount As Integer
        Dim NoSymbols As Integer
        Dim PHeight As Double
        Dim ComponentCount As Integer
        Dim AttributeCount As Integer
        Dim SymbolWidth As String
        Dim Sym2D3D As String
        Dim i As Integer
        Dim lv As Integer
        Dim mdsFile As Integer
        Dim WidthO As Integer

        Dim IPX As Integer
        Dim IPY As Integer
        Dim IPZ As Integer
        Dim IPLine As String
        Dim CompCounter As Integer
        Dim CompNum As Integer
        Dim j As Integer
        Dim Attr As String 'attribute name
        Dim Attr1 As String 'attribute line position
        Dim Attr2 As String 'attribute value
        Dim Attr3 As String 'attribute line justify

        ' FindInsideOutsideTiles runs first because it fills FoundInside, FoundOutside, TileInside
        ' and TileOutside, which every level loop below reads.
        Try
            'find if there is fram insides and outsides
            FindInsideOutsideTiles()
            If FilePath = "" Then
                ' An empty path writes nothing, although the tile arrays have already been filled.
                MsgBox("No file path specified to save to.", , "  No Save Path Specified")
                Exit Sub
            Else
                ' Any existing file is deleted before writing, so a failed save leaves no older
                ' copy behind.
                If Dir$(FilePath) <> "" Then Kill(FilePath)
                mdsFile = FreeFile()
                FileOpen(mdsFile, FilePath, OpenMode.Output)

                'start the global section of the mds file
                'determine if any holes are to be created????

                ' start of the section to write the symbols ******************************
                NoSymbols = 0
                For i = 24 To 48 Step 6
                    If WidthOK(i) Then NoSymbols = NoSymbols + 1
                Next i
                ' Each allowed width gets a 2D and a 3D symbol. For example, if 24, 30 and 36 are
                ' allowed, NumSym=6, written as Sym_1 and Sym_2 at 24, Sym_3 and Sym_4 at 30, and
                ' Sym_5 and Sym_6 at 36.
                NoSymbols = NoSymbols * 2
                TotalSymbolCount = NoSymbols

                'find out the smallest width for panel
                For i = 24 To 48 Step 6
                    ' The first allowed width becomes the starting width. If no width is allowed,
                    ' WidthO stays 0 and NumSym=0, so no symbol section is written.
                    If WidthOK(i) Then
                        WidthO = i
                        Exit For
                    End If
                Next i

                'fixed height for the 007 style symbol
                PHeight = 1.6563

                'find if a ported fram is to be on either side????
                FindPortedSide()
                PrintLine(mdsFile, "[Global]")
                PrintLine(mdsFile, "NumSym=" & CStr(NoSymbols))
                PrintLine(mdsFile, "IF=PM")
                ' The trimmed type text is also part of every BL name.
                PrintLine(mdsFile, "TY=" & Trim(cboTypes.Text))
                PrintLine(mdsFile, "MF=" & CatalogCode)
                PrintLine(mdsFile, "SS= ")
                PrintLine(mdsFile, "SL=-AMSMT.SYL")
                'start the section to numerate which symbols will be used for the given width
                For CompCounter = 1 To TotalSymbolCount
                    CompNum = CompCounter
                    ' Odd counters are 2D and even counters are 3D, so the symbols come in a 2D
                    ' then 3D pair for each width. The list stops at 11, which covers the at most
                    ' 10 symbols that five widths can give.
                    If CompCounter = 1 Or CompCounter = 3 Or CompCounter = 5 Or CompCounter = 7 Or CompCounter = 9 Or CompCounter = 11 Then
                        Sym2D3D = "2D"
                        ComponentCount = Component2D()
                        AttributeCount = 3
                    Else
                        Sym2D3D = "3D"
                        ComponentCount = Component3D()
                        AttributeCount = 0
                    End If

                    ' A symbol is written only when the current width is allowed. WidthO moves
                    ' from one allowed width to the next, so each allowed width gets its pair.
                    If WidthOK(WidthO) Then


                        PrintLine(mdsFile, "")
                        PrintLine(mdsFile, "[Sym_" & CStr(CompNum) & "]")
                        ' NumComp must equal the number of Comp_ sections that follow for this
                        ' symbol. The electrical and tile sections below are counted from the tile
                        ' arrays, so Component2D and Component3D have to count them the same way.
                        PrintLine(mdsFile, "NumComp=" & CStr(ComponentCount))
                        ' Only 2D symbols get the three Attr sections written at the end, so 3D
                        ' symbols declare 0.
                        PrintLine(mdsFile, "NumAttr=" & CStr(AttributeCount))
                        ' Writes only the first character, 2 or 3.
                        PrintLine(mdsFile, "ST=" & Sym2D3D.Substring(0, 1))
                        PrintLine(mdsFile, "PW=" & CStr(WidthO))
                        PrintLine(mdsFile, "PD=" & CStr(PHeight))
                        'will not have any cutouts on the insides of the 007 style symbol
                        If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                            PrintLine(mdsFile, "W1=" & "-6,-6")
                            ' For a 24 door this gives W2=30,31.6563. Other panels use PHeight +
                            ' 15 instead, which gives 30,16.6563.
                            PrintLine(mdsFile, "W2=" & CStr(WidthO + 6) & "," & CStr(WidthO + PHeight + 6))
                        Else
                            PrintLine(mdsFile, "W1=" & "-6,-6")
                            PrintLine(mdsFile, "W2=" & CStr(WidthO + 6) & "," & CStr(PHeight + 15))
                        End If

                        SymbolWidth = CStr(WidthO)
                        'BL depends on symbol type and width of panel
                        If Sym2D3D = "2D" Then
                            ' Substring(0, 2) assumes a two-digit width, which every width from 24
                            ' to 48 is. For example, width 30 gives BL=30 followed by the trimmed
                            ' type, and the 3D symbol adds -3.
                            PrintLine(mdsFile, "BL=" & WidthO.ToString.Substring(0, 2) & Trim(cboTypes.Text))
                        Else
                            PrintLine(mdsFile, "BL=" & WidthO.ToString.Substring(0, 2) & Trim(cboTypes.Text) & "-3")
                        End If

                        'the IP line should be a constant
                        PrintLine(mdsFile, "IP=0,0,0")

                        j = 1 'j is component number (level) counter
                        'for the 2D symbols
                        If Sym2D3D = "2D" Then
                            'it will not have these components for atleast in our symbols (H/R, brackets, inserts, lock holes)
                            If ComponentCount = 1 Then
                                PrintLine(mdsFile, "")
                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(ComponentCount) & "]")
                                'the outline of the panel
                                If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                                    PrintLine(mdsFile, "CT=" & Sym2D3D & " Door Panel")
                                    PrintLine(mdsFile, "LC=" & LayerColor_Fram(True))
                                    PrintLine(mdsFile, "SN=" & Symbol2DName(WidthO, True))
                                Else
                                    PrintLine(mdsFile, "CT=" & Sym2D3D & " Base Frame")

                                    PrintLine(mdsFile, "LC=" & LayerColor_Fram(False))
                                    PrintLine(mdsFile, "SN=" & Symbol2DName(WidthO, False))
                                End If
                                'position at zero for 2D symbol
                                PrintLine(mdsFile, "IP=0,0,0")
                                PrintLine(mdsFile, "RT=0")
                                PrintLine(mdsFile, "EX=1")

                            Else
                                'has to check along the inside and outside of the panel for any 2D electrical tiles

                                '1st level is zero for 2D components (component 1)
                                '2nd level starts at 1 (component 2) and should continue up to 16
                                'can have two for each???? depends on 2D electrical tiles

                                '2D symbol for the frame
                                'only need a single component for each level -  the fram background behind the first component
                                lv = 1
                                ' The frame is always 2D component 1. Each 2D electrical tile adds
                                ' one more component, numbered on from lv.
                                PrintLine(mdsFile, "")
                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(lv) & "]")
                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Panel")
                                'all panels have fram layer color???
                                PrintLine(mdsFile, "LC=" & LayerColor_Fram(False))
                                PrintLine(mdsFile, "SN=" & Symbol2DName(WidthO, False))
                                'all panels have this position??
                                PrintLine(mdsFile, "IP=0,0,0")
                                PrintLine(mdsFile, "RT=0")
                                PrintLine(mdsFile, "EX=1")

                                'if a 1 inside and a 1 in outside - use this below for the electricals
                                For i = 1 To 16 'these go from the bottom up
                                    If FoundInside(i) Then 'finds if there is a 2D tile on the inside
                                        Select Case cTile(TileInside(i)).Type
                                            'is there a 2D electrical????  on the inside and outside, tile color
                                            Case PRIDALINPad.TileTypes.Quad_Elect_Fab, PRIDALINPad.TileTypes.Quad_Elect_Paint
                                                lv = lv + 1
                                                PrintLine(mdsFile, "")
                                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(lv) & "]")
                                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Panel")
                                                PrintLine(mdsFile, "LC=ELECT-" & cTile(TileInside(i)).ACADColor)
                                                ' The four flags choose quad inside, dual inside,
                                                ' quad outside or dual outside. Exactly one of them
                                                ' is True.
                                                PrintLine(mdsFile, "SN=" & Symbol2DNameElectrical(WidthO, True, False, False, False))
                                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                                PrintLine(mdsFile, "RT=0")
                                                PrintLine(mdsFile, "EX=1")
                                            Case PRIDALINPad.TileTypes.Dual_Elect_Fab, PRIDALINPad.TileTypes.Dual_Elect_Paint
                                                lv = lv + 1
                                                PrintLine(mdsFile, "")
                                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(lv) & "]")
                                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Panel")
                                                PrintLine(mdsFile, "LC=ELECT-" & cTile(TileInside(i)).ACADColor)
                                                PrintLine(mdsFile, "SN=" & Symbol2DNameElectrical(WidthO, False, True, False, False))
                                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                                PrintLine(mdsFile, "RT=0")
                                                PrintLine(mdsFile, "EX=1")
                                            ' Other tile types add no 2D component.
                                            Case Else
                                                ' do nothing (but need this case for things to work)
                                        End Select
                                    End If
                                    ' Outside is checked after inside on the same level, so the
                                    ' inside tile gets the lower component number.
                                    If FoundOutside(i) Then
                                        Select Case cTile(TileOutside(i)).Type
                                            'is there a 2D electrical????  on the inside and outside, tile color
                                            Case PRIDALINPad.TileTypes.Quad_Elect_Fab, PRIDALINPad.TileTypes.Quad_Elect_Paint
                                                lv = lv + 1
                                                PrintLine(mdsFile, "")
                                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(lv) & "]")
                                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Panel")
                                                PrintLine(mdsFile, "LC=ELECT-" & cTile(TileOutside(i)).ACADColor)
                                                PrintLine(mdsFile, "SN=" & Symbol2DNameElectrical(WidthO, False, False, True, False))
                                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                                PrintLine(mdsFile, "RT=0")
                                                PrintLine(mdsFile, "EX=1")
                                            Case PRIDALINPad.TileTypes.Dual_Elect_Fab, PRIDALINPad.TileTypes.Dual_Elect_Paint
                                                lv = lv + 1
                                                PrintLine(mdsFile, "")
                                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(lv) & "]")
                                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Panel")
                                                PrintLine(mdsFile, "LC=ELECT-" & cTile(TileOutside(i)).ACADColor)
                                                PrintLine(mdsFile, "SN=" & Symbol2DNameElectrical(WidthO, False, False, False, True))
                                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                                PrintLine(mdsFile, "RT=0")
                                                PrintLine(mdsFile, "EX=1")
                                            Case Else
                                                ' do nothing (but need this case for things to work)
                                        End Select
                                    End If
                                Next i


                            End If

                        Else        'for the 3D symbols
                            'has to check along the inside and outside of the panel for any 3D electrical tiles
                            '1st level is zero for 2D components (component 1)
                            '2nd level starts at 1 (component 2) and should continue up to 16

                            'first level is for the frame?????
                            PrintLine(mdsFile, "")
                            ' j is still 1 here, so the frame is always 3D component 1. Stack-ons,
                            ' tiles and the top cap follow in that order.
                            PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                            If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Door Panel")
                                PrintLine(mdsFile, "LC=AM3" & LayerColor_Fram(True))
                                PrintLine(mdsFile, "SN=" & FindSymbolNm3DFrame(WidthO, True, 0))
                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                PrintLine(mdsFile, "RT=0")
                                PrintLine(mdsFile, "EX=0")
                            Else  'is for the standard 3D frame for parts shelf
                                PrintLine(mdsFile, "CT=" & Sym2D3D & " Standard Base Frame")
                                PrintLine(mdsFile, "LC=AM3" & LayerColor_Fram(False))
                                PrintLine(mdsFile, "SN=" & FindSymbolNm3DFrame(WidthO, False, 0))
                                PrintLine(mdsFile, "IP=" & "0,0,0")
                                PrintLine(mdsFile, "RT=0")
                                PrintLine(mdsFile, "EX=0")
                            End If


                            '3D components
                            'need to find if any of the tiles are 3D and if the tile has a unique type (door, fab, paint, boom, receptacle
                            'backpan, windy beckson, ...)
                            'would not need to print out cutouts (can be printed automatically by the symbol script)
                            If cPanel(0).StackOnCount = 1 Then  'if only one stackon
                                ' Only a stack-on count of 1 or 2 adds stack-on components. Any
                                ' other value writes none.
                                j = j + 1
                                'the stackon 1
                                PrintLine(mdsFile, "")
                                PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                                PrintLine(mdsFile, "CT=" & Sym2D3D & " StackOn Frame1")
                                PrintLine(mdsFile, "LC=AM3" & LayerColor_Fram(False))
                                PrintLine(mdsFile, "SN=" & FindSymbolNm3DFrame(WidthO, False, 1))
                                PrintLine(mdsFile, "IP=" & "0,0," & StackOnIPZ(True, False))
                                PrintLine(mdsFile, "RT=0")
                                PrintLine(mdsFile, "EX=0")
                            End If
                            If cPanel(0).StackOnCount = 2 Then  'if has 2 stackons then count them out
                                For lv = 1 To 2
                                    j = j + 1
                                    PrintLine(mdsFile, "")
                                    PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                                    PrintLine(mdsFile, "CT=" & Sym2D3D & " StackOn Frame" & lv)
                                    PrintLine(mdsFile, "LC=AM3" & LayerColor_Fram(False))
                                    PrintLine(mdsFile, "SN=" & FindSymbolNm3DFrame(WidthO, False, lv))
                                    'the first stackon has its own position, the second stackon is set above it
                                    If lv = 1 Then
                                        PrintLine(mdsFile, "IP=0,0," & StackOnIPZ(True, False))
                                    Else
                                        ' The second stack-on takes its Z from StackOnIPZ(False,
                                        ' True), which places it above the first.
                                        PrintLine(mdsFile, "IP=0,0," & StackOnIPZ(False, True))
                                    End If
                                    PrintLine(mdsFile, "RT=0")
                                    PrintLine(mdsFile, "EX=0")
                                Next lv
                            End If


                            'will automatically determine if there are cutouts needed for inserts and brackets
                            For lv = 1 To 16
                                ' VB's And evaluates both sides, so cTile(TileInside(lv)) is read
                                ' even when FoundInside(lv) is False. TileInside must therefore
                                ' hold a valid cTile index for every level from 1 to 16, not only
                                ' the levels where a tile was found.
                                If FoundInside(lv) And cTile(TileInside(lv)).Type <> PRIDALINPad.TileTypes.None_PT And cTile(TileInside(lv)).Type <> PRIDALINPad.TileTypes.Open_Back And cTile(TileInside(lv)).Type <> PRIDALINPad.TileTypes.Bottom_Open_Back And cTile(TileInside(lv)).Type <> PRIDALINPad.TileTypes.Front_Glass_Back And cTile(TileInside(lv)).Type <> PRIDALINPad.TileTypes.Bottom_Glass_Back Then
                                    'inside, 3D symbol for the level
                                    j = j + 1
                                    PrintLine(mdsFile, "")
                                    PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                                    PrintLine(mdsFile, "CT=" & Sym2D3D & " In_Tile_" & CStr(lv))
                                    'is there a 3D fabricating for actual shelf has surface colors inside and outside????
                                    PrintLine(mdsFile, "LC=" & "AM3" & FindTileColorLabel(cTile(TileInside(lv)).ButtonColor, TileInside(lv)) & "-" & cTile(TileInside(lv)).ACADColor)
                                    PrintLine(mdsFile, "SN=" & FindSymbolNm3DTile(WidthO, TileInside(lv)))  'this grabs the symbol name, inserts the width, and adds any additional information
                                    ' Tiles sit at half the width across and at PHeight deep. For
                                    ' example, width 30 gives IP=15,1.6563, followed by the height
                                    ' from TileBottomHeight.
                                    PrintLine(mdsFile, "IP=" & CStr(WidthO / 2) & "," & CStr(PHeight) & "," & TileBottomHeight(cTile(TileInside(lv)).Level, cTile(TileInside(lv)).TileHeight))
                                    PrintLine(mdsFile, "RT=0")
                                    PrintLine(mdsFile, "EX=0")
                                End If
                                ' Unlike the inside, every found outside tile is written,
                                ' including blank, open and glass backs.
                                If FoundOutside(lv) Then
                                    'outside, 3D symbol for the level
                                    j = j + 1
                                    PrintLine(mdsFile, "")
                                    PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                                    PrintLine(mdsFile, "CT=" & Sym2D3D & " Out_Tile_" & CStr(lv))
                                    'is there a 3D fabricating for actual shelf has surface colors inside and outside????
                                    PrintLine(mdsFile, "LC=" & "AM3" & FindTileColorLabel(cTile(TileOutside(lv)).ButtonColor, TileOutside(lv)) & "-" & cTile(TileOutside(lv)).ACADColor)
                                    PrintLine(mdsFile, "SN=" & FindSymbolNm3DTile(WidthO, TileOutside(lv)))  'this grabs the symbol name, inserts the width, and adds any additional information
                                    PrintLine(mdsFile, "IP=" & CStr(WidthO / 2) & "," & CStr(PHeight) & "," & TileBottomHeight(cTile(TileOutside(lv)).Level, cTile(TileOutside(lv)).TileHeight))
                                    ' Outside tiles use the same insertion point as inside tiles,
                                    ' turned 180 degrees to face the other side.
                                    PrintLine(mdsFile, "RT=180")
                                    PrintLine(mdsFile, "EX=0")
                                End If
                            Next lv

                            'then the cap, top or bottom determined by the panel's top cap setting
                            j = j + 1
                            PrintLine(mdsFile, "")
                            PrintLine(mdsFile, "[Comp_" & CStr(CompNum) & "_" & CStr(j) & "]")
                            PrintLine(mdsFile, "CT=" & Sym2D3D & " Top Cap")
                            PrintLine(mdsFile, "LC=" & "AM3" & LayerColor_TopCap)
                            If cPanel(0).TopCap = "R" Then
                                ' The cap name is built from the width. R gives, for example,
                                ' -24__T_3, and any other setting gives -24__L_3.
                                PrintLine(mdsFile, "SN=" & "-" & CStr(WidthO) & "__T" & "_3")
                            Else
                                PrintLine(mdsFile, "SN=" & "-" & CStr(WidthO) & "__L" & "_3")
                            End If
                            ' Z is the label text exactly as shown, so the label must hold a plain
                            ' number.
                            PrintLine(mdsFile, "IP=" & "0,0," & lblTotalHeight.Text)
                            PrintLine(mdsFile, "RT=0")
                            PrintLine(mdsFile, "EX=0")
                            ' WidthO moves to the next width only here, after a 3D symbol is
                            ' written, so each 2D and 3D pair shares one width. It steps by 6
                            ' past any width that WidthOK refuses, and at 48 it stops growing.
                            Do While WidthO < 48
                                WidthO = WidthO + 6
                                If WidthOK(WidthO) Then Exit Do
                            Loop
                        End If
                        'need to place attributes in the 2D model
                        If Sym2D3D = "2D" Then
                            For i = 1 To 3
                                PrintLine(mdsFile, "")
                                PrintLine(mdsFile, "[Attr_" & CStr(CompNum) & "_" & CStr(i) & "]")
                                'for the attributes
                                If i = 1 Or i = 2 Then
                                    ' Attributes 1 and 2 share one text style and start hidden.
                                    ' Attribute 3 uses a larger style and is shown.
                                    PrintLine(mdsFile, "LC=" & "Specattr-003")
                                    PrintLine(mdsFile, "TH=" & "0.7171")
                                    PrintLine(mdsFile, "TW=" & "0.625")
                                    PrintLine(mdsFile, "VI=" & "0")  'start off as invisible - change to one to show attribute value in drawing
                                ElseIf i = 3 Then
                                    PrintLine(mdsFile, "LC=" & "Pnltext_221-007")
                                    PrintLine(mdsFile, "TH=" & "6")
                                    PrintLine(mdsFile, "TW=" & "0.5")
                                    PrintLine(mdsFile, "VI=" & "1")
                                End If
                                'find IP from the array on this page - set to botoms of the panel for both
                                IPX = 0
                                IPY = 0
                                IPZ = 0
                                TextPlacementLocation(i, WidthO, PHeight, IPX, IPY, IPZ)
                                IPLine = Trim(CStr(IPX)) & "," & Trim(CStr(IPY)) & "," & Trim(CStr(IPZ))
                                PrintLine(mdsFile, "TP=" & IPLine)
                                'this will print the correct attributes to the file
                                Attr = ""
                                ' Cleared for the same reason before FindAttribute fills them.
                                Attr1 = ""
                                Attr2 = ""
                                Attr3 = ""
                                FindAttribute(i, Attr, Attr1, Attr2, Attr3, WidthO)
                                PrintLine(mdsFile, "AT=" & Attr)
                                PrintLine(mdsFile, "AP=" & Attr1)
                                PrintLine(mdsFile, "AV=" & Attr2)
                                PrintLine(mdsFile, "AJ=" & Attr3)
                            Next i
                        End If
                    End If
                Next CompCounter
                FileClose(mdsFile)
            End If
        Catch ex As Exception
            ' Closes the handle so the file is not held open. Whatever was written before the
            ' error stays on disk.
            FileClose(mdsFile)
            MsgBox(ex.ToString & vbNewLine & "File is not saved.", MsgBoxStyle.Critical, "Error - Save msb file")
        End Try
    End Sub
#End Region

#End Region

End Class
