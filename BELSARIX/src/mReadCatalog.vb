' Runs the external catalog reader for one part and loads its keyed text output into either a
' frame (cPanel) or a tile (cTile). CatalogReader makes two temp files and puts the width into the
' part number. When editing, it first writes the current options into the second file. It then
' calls cCatalogReader.GetCatalogReader, and ReadCatalogTempFile parses the first file.
' OptionCount and GTableCount pre-scan that same file so the parser can size its arrays before
' reading. Both temp files are deleted by ReadCatalogTempFile, or by CatalogReader's Catch if
' parsing is never reached.
Imports PBComm
Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.InteropServices


Module mReadCatalog

    ''' <summary>
    ''' Set True just before the catalog call and reset in CatalogReader's Finally, so it is True
    ''' only while a catalog run is in progress.
    ''' </summary>
    Public RunCatalog As Boolean

    Private Declare Function CatalogReader Lib "catalogreaderdll.dll" (ByRef pM As String, ByRef pP As String, ByRef pT1 As String, ByRef pT2 As String, ByRef pT3 As String, ByRef pT4 As String, ByRef pT5 As String, ByRef pZ As String, ByRef pX As String, ByRef pY As String, ByVal bF As Boolean, ByVal bS As Boolean, ByRef pI As String, ByVal nPID As Integer, ByVal bPO As Boolean, ByRef chCallSeelctMfg As String, ByRef chCallSelectPartNum As String) As Long


    ''' <summary>
    ''' Index selects the cPanel or cTile entry. sP may hold an "xx" placeholder that sW replaces.
    ''' isFrame and isTopTrim choose the target object, and EditOption decides whether existing
    ''' options are sent to the catalog.
    ''' </summary>
    Public Sub CatalogReader(ByVal Index As Integer, ByVal sP As String, ByVal sW As String, Optional ByVal isFrame As Boolean = False, Optional ByVal isTopTrim As Boolean = False, Optional ByVal EditOption As Boolean = False)
        Dim sTempfilename As String
        Dim sTempFileNameY As String
        Try
            Dim stream As FileStream
            Dim streamY As FileStream
            Dim sOPTIONS As String
            Dim sPN As String

            ' Both files are created and then closed straight away, so they exist empty. The first
            ' receives the catalog output, and the second carries the preset options in.
            sTempfilename = Path.GetTempFileName 'get temp file name
            stream = New FileStream(sTempfilename, FileMode.Create) ' this file should be hidden when created
            sTempFileNameY = Path.GetTempFileName 'get temp file name
            streamY = New FileStream(sTempFileNameY, FileMode.Create) ' this file should be hidden when created

            ' "MTX-xx-A" with width "24" gives "MTX-24-A". The Mid statement writes at most two
            ' characters, so a longer width is cut to two.
            sPN = mComm.FindPartNumber_Full(sP, sW)

            stream.Close()
            streamY.Close()

            sOPTIONS = ""

            ' Options are sent only when editing. Top trim always reads cPanel(0), whatever Index
            ' is.
            If EditOption = True Then
                If isFrame = True Then
                    If isTopTrim = True Then
                        If cPanel(0).TopTrimON_Counter > 0 And cPanel(0).TopTrimOptions <> "" Then
                            sOPTIONS = cPanel(0).TopTrimOptions
                        End If
                    Else
                        If cPanel(Index).FrameON_Counter > 0 And cPanel(Index).FrameOptions <> "" Then
                            sOPTIONS = cPanel(Index).FrameOptions
                        End If
                    End If

                Else
                    If cTile(Index).TileON_Counter > 0 And cTile(Index).TileOptions <> "" Then
                        sOPTIONS = cTile(Index).TileOptions
                    End If
                End If
                If sOPTIONS <> "" Then
                    ' Spaces become character 160 before writing. If the write fails, the error is
                    ' ignored and the catalog runs with no preset options.
                    sOPTIONS = sOPTIONS.Replace(" ", Convert.ToChar(160))

                    Try
                        cCatalogReader.WriteOptionToTempFile(sOPTIONS, sTempFileNameY)
                    Catch
                    End Try

                End If
            End If

            RunCatalog = True
            cCatalogReader.GetCatalogReader(CatalogCode, sPN, sTempfilename, sTempFileNameY, runInsideProjectSpec)

            ' Lets queued window messages run before the output file is read.
            Application.DoEvents()

            ReadCatalogTempFile(Index, sTempfilename, sTempFileNameY, isFrame, isTopTrim, EditOption)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, STITLE)
            ' ReadCatalogTempFile deletes the temp files; when it is not reached they go here.
            If sTempfilename <> "" Then File.Delete(sTempfilename)
            If sTempFileNameY <> "" Then File.Delete(sTempFileNameY)

        Finally
            ' Runs on both success and failure, so RunCatalog never stays True after this call.
            RunCatalog = False
        End Try

    End Sub

    ''' <summary>
    ''' Counts lines whose first three characters, upper-cased and trimmed, are "PO=". A line
    ''' shorter than three characters throws from Substring and leaves this function.
    ''' </summary>
    Public Function OptionCount(ByVal sTempfilenameX As String) As Integer
        Dim vRet As Integer
        Dim FileReader As System.IO.StreamReader
        Dim sReadString As String
        Dim sKey As String

        FileReader = New System.IO.StreamReader(sTempfilenameX)

        Do Until FileReader.Peek = -1 ' end of file
            sReadString = FileReader.ReadLine ' read one line
            sKey = Trim(UCase(sReadString.Substring(0, 3))) 'make case insensive 'get first char
            If sKey <> "PO=" Then
            Else
                vRet = vRet + 1
            End If
        Loop

        FileReader.Close()

        Return vRet
    End Function

    ''' <summary>
    ''' Counts lines keyed "G0=" through "G9=". Each line matches at most one value of i, so it is
    ''' counted once.
    ''' </summary>
    Public Function GTableCount(ByVal sTempfilenameX As String) As Integer
        Dim i As Integer
        Dim vRet As Integer
        Dim FileReader As System.IO.StreamReader
        Dim sReadString As String
        Dim sKey As String

        FileReader = New System.IO.StreamReader(sTempfilenameX)

        Do Until FileReader.Peek = -1 ' end of file
            sReadString = FileReader.ReadLine ' read one line
            sKey = Trim(UCase(sReadString.Substring(0, 3))) 'make case insensive 'get first char


            For i = 0 To 9
                Select Case sKey
                    Case "G" + CStr(i) + "="
                        vRet = vRet + 1
                End Select

            Next i
        Loop

        FileReader.Close()

        Return vRet
    End Function


    Public Sub ReadCatalogTempFile(ByVal Index As Integer, ByVal sTempfilenameX As String, ByVal sTempFileNameY As String, ByVal isFrame As Boolean, Optional ByVal isTopTrim As Boolean = False, Optional ByVal editOption As Boolean = False)


        Dim FileReader As System.IO.StreamReader

        Dim sReadString As String
        Dim sValue As String

        Dim c As Integer        'counter for g tables
        Dim o As Integer        'and counter for options
        Dim GIndex As Integer   'g table the current option belongs to
        Dim TotalOptionCount As Integer
        Dim TotalGCount As Integer

        'data for catalog
        Dim sPN As String
        Dim sPD As String, sPL As String, sWT As String, sPZ As String, sIM As String, sCG As String, sVO As String


        ' Called outside the Try, so an exception here goes back to CatalogReader's Catch. Three
        ' PO lines and no G lines give sizes of 1 group by 3 options.
        TotalOptionCount = OptionCount(sTempfilenameX)  'returns total count of options
        TotalGCount = GTableCount(sTempfilenameX)
        'deal with g levles
        If TotalOptionCount > 0 Then 'if has options then no g tables should be handled as "g" = 1
            If TotalGCount <= 0 Then TotalGCount = 1
        End If

        FileReader = New System.IO.StreamReader(sTempfilenameX)

        ' When not editing, empty output is treated as a cancel. A tile is cleared, a frame is
        ' left as it was, and Cancel is set. When editing, output with no options exits and leaves
        ' the target unchanged.
        If editOption = False Then
            If FileReader.Peek = -1 Then
                If isFrame = False Then
                    mTileInfo.ClearOppositeGlassOpenTile(Index)
                    mTileInfo.ClearTile(Index)
                End If
                Cancel = True
                FileReader.Close()
                File.Delete(sTempfilenameX)
                File.Delete(sTempFileNameY)
                Exit Sub
            End If
        Else
            If TotalOptionCount = 0 Then
                FileReader.Close()
                File.Delete(sTempfilenameX)
                File.Delete(sTempFileNameY)
                Exit Sub
            End If
        End If

        ' Both dimensions start at 1 when used, so row 0 and column 0 are never copied out below.
        Dim strONs(TotalGCount, TotalOptionCount) As String     'option on and od strings
        Dim strODs(TotalGCount, TotalOptionCount) As String     'option on and od strings
        Dim strOGs(TotalGCount, TotalOptionCount) As String
        Dim strOLs(TotalGCount, TotalOptionCount) As String
        Dim strSIFName(TotalGCount, TotalOptionCount) As String

        Dim POCounter As Integer
        Dim OnLevel() As Integer        'level of an option with the g table it is in


        ' OnLevel(g) ends as the number of options read in group g.
        ReDim Preserve OnLevel(TotalGCount)

        Try
            Do Until FileReader.Peek = -1 ' end of file
                sReadString = FileReader.ReadLine ' read one line
                ' Everything after the three-character key, trimmed. For "PD= Panel", the value is
                ' "Panel".
                sValue = Trim(sReadString.Substring(3)) 'get data after key
                sReadString = Trim(UCase(sReadString.Substring(0, 3))) 'make case insensive 'get first char
                Select Case sReadString
                    Case "PN="
                        sPN = sValue
                    Case "PD="
                        sPD = sValue
                    Case "PL="
                        sPL = sValue
                    Case "WT="
                        sWT = sValue
                    Case "PZ="
                        sPZ = sValue
                    Case "IM="
                        sIM = sValue
                    Case "CG="
                        sCG = sValue
                    Case "VO="
                        sVO = sValue
                    ' Matches only the next group in sequence: with c at 0 it accepts "G0=", then
                    ' "G1=", and so on. File groups numbered from 0 are stored from 1. A G line
                    ' out of order matches no case, so its options stay in the previous group.
                    Case "G" + CStr(c) + "="
                        c = c + 1
                        GIndex = c
                        POCounter = 0
                    ' POCounter is the option's position inside the current group and restarts at
                    ' each G line.
                    Case "PO="

                        POCounter = POCounter + 1
                        'mod to keep the program from crashing with options entered into the catalog but no G tables
                        If GIndex = 0 Then
                            ' A PO before any G line opens group 1. This runs once, because GIndex
                            ' stays non-zero afterwards.
                            c = c + 1
                            GIndex = c
                        End If
                        ' Overwritten at each PO, so it holds the count of the last option in the
                        ' group.
                        OnLevel(GIndex) = POCounter 'Level


                    ' OG, ON, OD and OL fill the current group and position. Lines that come
                    ' before the first PO land at position 0, which is never copied out.
                    Case "OG="
                        strOGs(GIndex, POCounter) = sValue
                    Case "ON="
                        strONs(GIndex, POCounter) = sValue

                    Case "OD="
                        strODs(GIndex, POCounter) = sValue

                        'At this time the program isn't bringing in the SIF name.


                    Case "OL="
                        strOLs(GIndex, POCounter) = sValue

                End Select
            Loop

        Catch ex As Exception
            ' Parsing stops at the first exception, but whatever was read so far is still stored
            ' below.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Reading Catalog")
        Finally
            'close files
            FileReader.Close()

            'delete max and stfilenames
            File.Delete(sTempfilenameX)
            ' Both temp files are deleted here whether parsing succeeded or not.
            File.Delete(sTempFileNameY)

        End Try

        ' Top trim stores nothing from the output. A frame goes to cPanel(Index).
        If isFrame = True Then
            If isTopTrim = True Then
            Else
                With cPanel(Index)

                    .sifData.PD = sPD
                    .sifData.PL = sPL
                    .sifData.WT = sWT
                    .sifData.PZ = sPZ
                    .sifData.IM = sIM
                    .sifData.CG = sCG
                    .sifData.VO = sVO

                    ' The counters take the file totals, and the ReDims drop any option arrays
                    ' from an earlier read.
                    .FrameON_Counter = TotalOptionCount
                    .GTable_Counter = TotalGCount
                    .FrameOptions = ""
                    .FrameOptionDescriptions = ""
                    ReDim .FrameON_Level(TotalGCount)

                    ReDim .sifData.ONs(TotalGCount, TotalOptionCount)
                    ReDim .sifData.ODs(TotalGCount, TotalOptionCount)
                    ReDim .sifData.OGs(TotalGCount, TotalOptionCount)
                    ReDim .sifData.OLs(TotalGCount, TotalOptionCount)

                    ' Starts True and is cleared if any option name is "?" or "??".
                    .Complete = True
                    For c = 1 To .GTable_Counter
                        .FrameON_Level(c) = OnLevel(c)
                        For o = 1 To .FrameON_Level(c)

                            .sifData.ONs(c, o) = strONs(c, o)
                            ' An option name of "?" or "??" clears Complete.
                            If .sifData.ONs(c, o) = "??" Or .sifData.ONs(c, o) = "?" Then
                                .Complete = False
                            End If
                            .sifData.ODs(c, o) = strODs(c, o)
                            ' Builds a space-separated list with a trailing space: options "A","B"
                            ' give "A B ". CatalogReader later sends this string back when
                            ' editing.
                            .FrameOptions = .FrameOptions & strONs(c, o) & " "
                            .FrameOptionDescriptions = .FrameOptionDescriptions & strODs(c, o) & " "
                            .sifData.OGs(c, o) = strOGs(c, o)
                            .sifData.OLs(c, o) = strOLs(c, o)

                        Next o
                    Next c
                End With

            End If
        Else
            ' Tiles get the same copy into cTile(Index), using OnLevel as the inner bound.
            With cTile(Index)

                .sifData.PD = sPD
                .sifData.PL = sPL
                .sifData.WT = sWT
                .sifData.PZ = sPZ
                .sifData.IM = sIM
                .sifData.CG = sCG
                .sifData.VO = sVO

                .TileON_Counter = TotalOptionCount
                .GTable_Counter = TotalGCount
                .TileOptions = ""
                .TileOptionDescriptions = ""
                ReDim .TileON_Level(TotalGCount)

                ReDim .sifData.ONs(TotalGCount, TotalOptionCount)
                ReDim .sifData.ODs(TotalGCount, TotalOptionCount)
                ReDim .sifData.OGs(TotalGCount, TotalOptionCount)
                ReDim .sifData.OLs(TotalGCount, TotalOptionCount)

                .Complete = True
                For c = 1 To .GTable_Counter
                    .TileON_Level(c) = OnLevel(c)
                    For o = 1 To OnLevel(c)
                        .sifData.OGs(c, o) = strOGs(c, o)
                        .sifData.ONs(c, o) = strONs(c, o)
                        If .sifData.ONs(c, o) = "??" Or .sifData.ONs(c, o) = "?" Then
                            .Complete = False
                        End If
                        .sifData.ODs(c, o) = strODs(c, o)
                        .sifData.OLs(c, o) = strOLs(c, o)
                        ' Same format as FrameOptions; CatalogReader sends this back for a tile
                        ' when editing.
                        .TileOptions = .TileOptions & strONs(c, o) & " "
                        .TileOptionDescriptions = .TileOptionDescriptions & strODs(c, o) & " "
                    Next o
                Next c
            End With
        End If
    End Sub

End Module
