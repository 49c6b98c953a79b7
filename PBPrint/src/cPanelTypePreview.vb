''' <summary>
''' Copies the print preview's input (type bitmaps, file names, notes, colour labels and option
''' rows) into the shared mPublic state and then opens frmPrintPreview; through DoPrint it instead
''' opens the print selection dialog for a project folder. Each LoadPrintPreview overload first
''' refuses to run when another process has this one's name. It then sets mPublic.TypeCount, which
''' every helper and ReDim here uses as the number of types, before calling the Get helpers. Each
''' type's option rows are copied and reordered by SortOptions. The read-only properties and
''' CurrentPreviewedType read back values held in mPublic.
''' </summary>
Public Class cPanelTypePreview
    Public Tile_Top_In(,,) As Integer
    Public Tile_Top_Out(,,) As Integer
    Public Color_Text_In(,,) As String
    Public Color_Text_Out(,,) As String
    Public Pages As Int16
    Public bmpMultiType() As Bitmap
    Public FileName As String

    ''' <summary>
    ''' Splits colorText and colorTextLabelTop the same way. ";" separates types, "|" separates the
    ''' outside part (k = 0) from the inside part (k = 1), and "," separates the labels of a part.
    ''' For example, "A,B|C;D|E,F" with TypeCount 2 gives type 0 outside A,B and inside C, and type
    ''' 1 outside D and inside E,F. Each label's field in colorTextLabelTop goes to the Top array at
    ''' the same indices.
    ''' </summary>
    Private Sub GetColorText(ByVal colorText As String, ByVal colorTextLabelTop As String)
        Dim ColorTextArray() As String   'Variable that holds split color text
        Dim ColorTextLabelTopArray() As String   'Variable that holds split color text
        Dim i, j, iLBound, iHBound As Integer       'Indixes of split color text in ordrr to assign correct label to color text
        Dim TmpColors() As String
        Dim TmpLabels() As String
        Dim TmpLabelArray() As String
        Dim TmpColorArray() As String
        Dim ColorSplit() As String
        Dim LabelSplit() As String
        Dim k As Integer

        ' All of these are sized from TypeCount, so TypeCount must be set before this runs.
        ReDim ColorTextArray(mPublic.TypeCount - 1)
        ReDim ColorTextLabelTopArray(mPublic.TypeCount - 1)
        ' The third dimension runs from 0 to ColorLabelIndex, so no part may hold more than
        ' ColorLabelIndex + 1 comma fields.
        ReDim mPublic.OutsideColorTextLabel(mPublic.TypeCount - 1, 1, mPublic.ColorLabelIndex)
        ReDim mPublic.OutsideColorTextTop(mPublic.TypeCount - 1, 1, mPublic.ColorLabelIndex)
        ReDim mPublic.InsideColorTextLabel(mPublic.TypeCount - 1, 1, mPublic.ColorLabelIndex)
        ReDim mPublic.InsideColorTextTop(mPublic.TypeCount - 1, 1, mPublic.ColorLabelIndex)

        ' Without a ";" the whole text belongs to one type. i is still 0 here, so only the first
        ' slot is filled.
        If InStr(colorText, ";") > 0 Then
            TmpColors = Split(colorText, ";")
            TmpLabels = Split(colorTextLabelTop, ";")
            For i = 0 To mPublic.TypeCount - 1
                ColorTextArray(i) = TmpColors(i)
                ColorTextLabelTopArray(i) = TmpLabels(i)
            Next
        Else
            ColorTextArray(i) = colorText
            ColorTextLabelTopArray(i) = colorTextLabelTop
        End If

        For i = 0 To mPublic.TypeCount - 1
            TmpColorArray = Split(ColorTextArray(i), "|")
            TmpLabelArray = Split(ColorTextLabelTopArray(i), "|")
            k = 0

            ' The loop runs exactly twice, so each type's text needs at least one "|". A part
            ' after a second "|" is not read.
            Do
                ColorSplit = Split(TmpColorArray(k), ",") 'Bottom Left:Bottom Right;...
                LabelSplit = Split(TmpLabelArray(k), ",") 'Bottom Left:Bottom Right;...

                iLBound = ColorSplit.GetLowerBound(0)
                iHBound = ColorSplit.GetUpperBound(0)

                ' Outside labels land in row k = 0 of the Outside arrays and inside labels in row
                ' k = 1 of the Inside arrays, so the other row of each array stays empty.
                If k = 0 Then
                    For j = iLBound To iHBound
                        mPublic.OutsideColorTextLabel(i, k, j) = ColorSplit(j)
                        mPublic.OutsideColorTextTop(i, k, j) = LabelSplit(j)
                    Next
                Else
                    For j = iLBound To iHBound
                        mPublic.InsideColorTextLabel(i, k, j) = ColorSplit(j)
                        mPublic.InsideColorTextTop(i, k, j) = LabelSplit(j)
                    Next
                End If
                k = k + 1
            Loop While (k <= 1)
        Next i
    End Sub

    ''' <summary>
    ''' Copies three notes per type, so sNote needs at least TypeCount rows and columns 0 to 2.
    ''' </summary>
    Private Sub GetNotes(ByVal sNote(,) As String)
        ReDim mPublic.Notes(mPublic.TypeCount - 1, 2)

        Dim i, j As Integer

        For i = 0 To mPublic.TypeCount - 1
            For j = 0 To 2
                mPublic.Notes(i, j) = sNote(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' For column j of each type, splits that cell on "," and keeps only its j-th field. Column 0
    ''' keeps the first field and column 1 the second, so "Red,Blue" in column 1 gives "Blue", and a
    ''' column-1 cell needs a comma.
    ''' </summary>
    Private Sub GetColorLegend(ByVal fabColorLabel(,) As String)
        ReDim mPublic.Fabric_Color_Legend(mPublic.TypeCount - 1, 1)
        Dim ColorText1() As String
        Dim i, j As Integer

        For i = 0 To mPublic.TypeCount - 1 ' Selected panel type
            For j = 0 To 1
                ColorText1 = Split(fabColorLabel(i, j), ",", )
                mPublic.Fabric_Color_Legend(i, j) = ColorText1(j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Both arrays hold references to the same Bitmap objects. Drawing on an image through one
    ''' array changes it in the other, while replacing an element of one does not.
    ''' </summary>
    Private Sub GetTypesBitmap(ByVal bmpTypes() As Bitmap)
        Dim i As Integer
        For i = 0 To mPublic.TypeCount - 1
            mPublic.PanelTypeDocument(i) = bmpTypes(i)
            mPublic.PanelTypeDocument_tmp(i) = bmpTypes(i)
        Next i
    End Sub

#Region "View Preview from HTML - Multitype"
    Public Function LoadPrintPreview(ByVal bmpTypes() As Bitmap, ByVal colorTop As String, ByVal colorText As String, ByVal prjName() As String, ByVal fabColorLegend(,) As String, ByVal frmHeight As Integer, ByVal bmpSurface As Bitmap, ByVal note(,) As String, ByVal color_Label_Index As Integer, ByVal typeCount As Integer, ByVal typeDescription() As String, ByVal OptionView() As PBComm.cPanelBuilder.PanelOptionPreviewType, ByVal ic As Icon, ByVal iniFile As String, ByRef isProjectSpc As Boolean, Optional ByVal frmWidth As Integer = 530, Optional ByVal showColorLbl As Boolean = True) As Boolean
        Dim i, j, iMaxItem As Integer

        ' GetProcessesByName includes this process, so an upper bound above 0 means at least one
        ' other process of the same name is running, and the preview is refused with False.
        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("This program has already been run.", MsgBoxStyle.Information, "ProjectPanel")
            Return (False)
        End If

        ' The multitype preview always starts with the legend shown; the single-type overload
        ' takes this flag from its ColorLegend argument.
        showColorLegend = True ' at the start, enable to show all

        ' TypeCount must be assigned before the ReDims and helper calls below, because they all
        ' size their arrays from it.
        mPublic.ColorLabelIndex = color_Label_Index
        mPublic.TypeCount = typeCount
        mPublic.ShowColorLabel = showColorLbl
        mPublic.FormIcon = ic
        mPublic.strINIPath = iniFile
        mPublic.RunInsideProjectSpec = isProjectSpc

        ReDim mPublic.PanelTypeDocument(mPublic.TypeCount - 1)
        ReDim mPublic.PanelTypeDocument_tmp(mPublic.TypeCount - 1)
        ReDim mPublic.OptionGridRows(mPublic.TypeCount - 1)
        ReDim mPublic.OptionGridColWidth(mPublic.TypeCount - 1, 5) 'Label,Description and Price

        mPublic.FormPreviewHeight = frmHeight
        mPublic.FormPreviewWidth = frmWidth
        mPublic.surfaceImage = bmpSurface

        GetColorText(colorText, colorTop)
        GetColorLegend(fabColorLegend)
        GetProjectTypeNames(prjName)
        GetTypesBitmap(bmpTypes)
        GetNotes(note)

        For i = 0 To mPublic.TypeCount - 1
            ' ReDim Preserve grows PanelOptionsView by one element per type and keeps the earlier
            ' ones. The new element has no row arrays yet; the inner loop grows them one row at a
            ' time.
            ReDim Preserve mPublic.PanelOptionsView(i)
            mPublic.PanelOptionsView(i).ItemCount = OptionView(i).ItemCount
            ' iMaxItem keeps the largest ItemCount over all types, so the grid arrays sized below
            ' fit the longest option list.
            If iMaxItem < mPublic.PanelOptionsView(i).ItemCount Then
                iMaxItem = mPublic.PanelOptionsView(i).ItemCount
            End If

            ' ItemCount is the last row's index, so ItemCount + 1 rows are copied; with ItemCount
            ' 2, rows 0, 1 and 2 are copied. Every array of OptionView(i) must reach index
            ' ItemCount.
            For j = 0 To mPublic.PanelOptionsView(i).ItemCount
                ReDim Preserve mPublic.PanelOptionsView(i).OC(j)
                ReDim Preserve mPublic.PanelOptionsView(i).Side(j)
                ReDim Preserve mPublic.PanelOptionsView(i).OD(j)
                ReDim Preserve mPublic.PanelOptionsView(i).PN(j)
                ReDim Preserve mPublic.PanelOptionsView(i).UL(j)
                ReDim Preserve mPublic.PanelOptionsView(i).IndexLevel(j)

                mPublic.PanelOptionsView(i).OC(j) = OptionView(i).OC(j)
                mPublic.PanelOptionsView(i).OD(j) = OptionView(i).OD(j)
                mPublic.PanelOptionsView(i).PN(j) = OptionView(i).PN(j)
                mPublic.PanelOptionsView(i).UL(j) = OptionView(i).UL(j)
                mPublic.PanelOptionsView(i).Side(j) = OptionView(i).Side(j)
                mPublic.PanelOptionsView(i).IndexLevel(j) = OptionView(i).IndexLevel(j)
            Next j
            ' Sort out the positions of the options according to their level
            SortOptions(i)
        Next

        ' define sizes
        ReDim mPublic.OptionGridData(mPublic.TypeCount - 1, 5, iMaxItem) 'Label,Description and Price
        ' Both grid arrays reach index iMaxItem, one slot for each row of the longest type;
        ' shorter types leave their later slots empty.
        ReDim mPublic.OptionGridRowHeight(mPublic.TypeCount - 1, iMaxItem)

        ReDim mPublic.PanelTypeDescription(mPublic.TypeCount - 1)

        ' put values to the type Description array

        Dim k As Integer
        For k = 0 To mPublic.TypeCount - 1
            mPublic.PanelTypeDescription(k) = typeDescription(k)
        Next

        Dim frmPreview As New frmPrintPreview

        ' Inside a project spec, the Edit menu and the ACAD item of the preview are disabled.
        frmPreview.mnuEdit.Enabled = Not isProjectSpc
        frmPreview.ACAD.Enabled = Not isProjectSpc

        frmPreview.Height = frmHeight
        frmPreview.Width = frmWidth
        ' Show is modeless, so True comes back as soon as the form opens, not when it closes.
        frmPreview.Show()

        Return (True)
    End Function
#End Region

#Region "View Preview from HTML - Singletype"
    Public Function LoadPrintPreview(ByVal bmpTypes() As Bitmap, ByVal prjName() As String, ByVal frmHeight As Integer, ByVal note(,) As String, ByVal typeCount As Integer, ByVal typeDescription() As String, ByVal OptionView() As PBComm.cPanelBuilder.PanelOptionPreviewType, ByVal ic As Icon, ByVal iniFile As String, Optional ByVal frmWidth As Integer = 530, Optional ByVal ColorLegend As Boolean = False) As Boolean
        Dim i, j, iMaxItem As Integer

        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("This program has already been run.", MsgBoxStyle.Information, "ProjectPanel")
            Return (False)
        End If

        ' This overload leaves ColorLabelIndex, ShowColorLabel, RunInsideProjectSpec and
        ' surfaceImage as they already are, and fills no colour text or legend arrays.
        mPublic.TypeCount = typeCount
        showColorLegend = ColorLegend 'from HTML file #HasCustomColors or #NoColorVariation from below setting(ALWAYS)
        mPublic.FormIcon = ic
        mPublic.strINIPath = iniFile

        ReDim mPublic.PanelTypeDocument(mPublic.TypeCount - 1)
        ReDim mPublic.PanelTypeDocument_tmp(mPublic.TypeCount - 1)
        ReDim mPublic.OptionGridRows(mPublic.TypeCount - 1)
        ReDim mPublic.OptionGridColWidth(mPublic.TypeCount - 1, 5) 'Label,Description and Price

        mPublic.FormPreviewHeight = frmHeight
        mPublic.FormPreviewWidth = frmWidth

        GetProjectTypeNames(prjName)
        GetTypesBitmap(bmpTypes)
        GetNotes(note)

        For i = 0 To mPublic.TypeCount - 1
            ReDim Preserve mPublic.PanelOptionsView(i)
            mPublic.PanelOptionsView(i).ItemCount = OptionView(i).ItemCount
            If iMaxItem < mPublic.PanelOptionsView(i).ItemCount Then
                iMaxItem = mPublic.PanelOptionsView(i).ItemCount
            End If

            For j = 0 To mPublic.PanelOptionsView(i).ItemCount
                ReDim Preserve mPublic.PanelOptionsView(i).OC(j)
                ReDim Preserve mPublic.PanelOptionsView(i).Side(j)
                ReDim Preserve mPublic.PanelOptionsView(i).OD(j)
                ReDim Preserve mPublic.PanelOptionsView(i).PN(j)
                ReDim Preserve mPublic.PanelOptionsView(i).UL(j)
                ReDim Preserve mPublic.PanelOptionsView(i).IndexLevel(j)

                mPublic.PanelOptionsView(i).OC(j) = OptionView(i).OC(j)
                mPublic.PanelOptionsView(i).OD(j) = OptionView(i).OD(j)
                mPublic.PanelOptionsView(i).PN(j) = OptionView(i).PN(j)
                mPublic.PanelOptionsView(i).UL(j) = OptionView(i).UL(j)
                mPublic.PanelOptionsView(i).Side(j) = OptionView(i).Side(j)
                mPublic.PanelOptionsView(i).IndexLevel(j) = OptionView(i).IndexLevel(j)
            Next j
            ' Sort out the positions of the options according to their level
            SortOptions(i)
        Next

        ' define sizes
        ReDim mPublic.OptionGridData(mPublic.TypeCount - 1, 5, iMaxItem) 'Label,Description and Price
        ReDim mPublic.OptionGridRowHeight(mPublic.TypeCount - 1, iMaxItem)

        ReDim mPublic.PanelTypeDescription(mPublic.TypeCount - 1)

        ' put values to the type Description array

        Dim k As Integer
        For k = 0 To mPublic.TypeCount - 1
            mPublic.PanelTypeDescription(k) = typeDescription(k)
        Next

        Dim frmPreview As New frmPrintPreview

        frmPreview.Height = frmHeight
        frmPreview.Width = frmWidth
        frmPreview.Show()

        Return (True)
    End Function
#End Region

    ''' <summary>
    ''' Orders type m's rows with two bubble sorts, swapping all six fields of a row together. The
    ''' first sort puts higher IndexLevel first. The second swaps only when Side is strictly longer,
    ''' so it groups rows by ascending Side length and keeps the level order within each group. For
    ''' example, rows (Out,1), (In,3), (" ",2) become (" ",2), (In,3), (Out,1), because " " has
    ''' length 1, "In" 2 and "Out" 3.
    ''' </summary>
    Private Sub SortOptions(ByVal m As Integer)
        Dim Temp As String
        Dim i, j As Integer
        Dim TempLevel As Integer
        Dim TempSide As String

        ' The outer loop makes ItemCount + 1 passes, enough for ItemCount + 1 rows. The inner loop
        ' compares each row j with row j + 1, up to the last pair.
        For i = 0 To mPublic.PanelOptionsView(m).ItemCount
            For j = 0 To mPublic.PanelOptionsView(m).ItemCount - 1
                If mPublic.PanelOptionsView(m).IndexLevel(j) < mPublic.PanelOptionsView(m).IndexLevel(j + 1) Then
                    Temp = mPublic.PanelOptionsView(m).OC(j)
                    mPublic.PanelOptionsView(m).OC(j) = mPublic.PanelOptionsView(m).OC(j + 1)
                    mPublic.PanelOptionsView(m).OC(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).OD(j)
                    mPublic.PanelOptionsView(m).OD(j) = mPublic.PanelOptionsView(m).OD(j + 1)
                    mPublic.PanelOptionsView(m).OD(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).PN(j)
                    mPublic.PanelOptionsView(m).PN(j) = mPublic.PanelOptionsView(m).PN(j + 1)
                    mPublic.PanelOptionsView(m).PN(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).UL(j)
                    mPublic.PanelOptionsView(m).UL(j) = mPublic.PanelOptionsView(m).UL(j + 1)
                    mPublic.PanelOptionsView(m).UL(j + 1) = Temp

                    TempSide = mPublic.PanelOptionsView(m).Side(j)
                    mPublic.PanelOptionsView(m).Side(j) = mPublic.PanelOptionsView(m).Side(j + 1)
                    mPublic.PanelOptionsView(m).Side(j + 1) = TempSide

                    TempLevel = mPublic.PanelOptionsView(m).IndexLevel(j)
                    mPublic.PanelOptionsView(m).IndexLevel(j) = mPublic.PanelOptionsView(m).IndexLevel(j + 1)
                    mPublic.PanelOptionsView(m).IndexLevel(j + 1) = TempLevel
                End If
            Next
        Next

        For i = 0 To mPublic.PanelOptionsView(m).ItemCount
            For j = 0 To mPublic.PanelOptionsView(m).ItemCount - 1
                ' Every row needs a Side string, because reading .Length on a Nothing Side throws.
                If mPublic.PanelOptionsView(m).Side(j).Length > mPublic.PanelOptionsView(m).Side(j + 1).Length Then
                    Temp = mPublic.PanelOptionsView(m).OC(j)
                    mPublic.PanelOptionsView(m).OC(j) = mPublic.PanelOptionsView(m).OC(j + 1)
                    mPublic.PanelOptionsView(m).OC(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).OD(j)
                    mPublic.PanelOptionsView(m).OD(j) = mPublic.PanelOptionsView(m).OD(j + 1)
                    mPublic.PanelOptionsView(m).OD(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).PN(j)
                    mPublic.PanelOptionsView(m).PN(j) = mPublic.PanelOptionsView(m).PN(j + 1)
                    mPublic.PanelOptionsView(m).PN(j + 1) = Temp

                    Temp = mPublic.PanelOptionsView(m).UL(j)
                    mPublic.PanelOptionsView(m).UL(j) = mPublic.PanelOptionsView(m).UL(j + 1)
                    mPublic.PanelOptionsView(m).UL(j + 1) = Temp

                    TempSide = mPublic.PanelOptionsView(m).Side(j)
                    mPublic.PanelOptionsView(m).Side(j) = mPublic.PanelOptionsView(m).Side(j + 1)
                    mPublic.PanelOptionsView(m).Side(j + 1) = TempSide

                    TempLevel = mPublic.PanelOptionsView(m).IndexLevel(j)
                    mPublic.PanelOptionsView(m).IndexLevel(j) = mPublic.PanelOptionsView(m).IndexLevel(j + 1)
                    mPublic.PanelOptionsView(m).IndexLevel(j + 1) = TempLevel
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills PanelTypeName with each path's file name less its last four characters, and fills
    ''' strTheProjectPath with a folder. A path with no "\" leaves its name slot as Nothing.
    ''' </summary>
    Private Sub GetProjectTypeNames(ByVal prj_Name() As String)
        ' get the project path
        Dim strProjectFileName As String = ""
        Dim iSlash As Integer

        Dim i As Integer
        ReDim mPublic.PanelTypeName(mPublic.TypeCount - 1)

        For i = 0 To mPublic.TypeCount - 1
            'get path
            iSlash = InStrRev(prj_Name(i), "\")

            If iSlash > 0 Then
                ' InStrRev gives the 1-based position of the last "\". Used as a 0-based start,
                ' that position begins just after the slash. For example, "C:\Prj\Door.pty" has
                ' the slash at 7, which yields "Door.pty".
                strProjectFileName = New String(prj_Name(i).ToCharArray(iSlash, Len(prj_Name(i)) - iSlash))
                ' Drops the last four characters, so the name assumes a dot plus a three-letter
                ' extension. "Door.pty" becomes "Door".
                mPublic.PanelTypeName(i) = New String(strProjectFileName.ToCharArray(0, Len(strProjectFileName) - 4))

                ' This keeps the folder without its trailing slash, so "C:\Prj\Door.pty" gives
                ' "C:\Prj". Only the last type's folder remains.
                mPublic.strTheProjectPath = prj_Name(i).Substring(0, iSlash - 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' strTheProjectPath must name an existing folder, set by GetProjectTypeNames or by the other
    ''' overload, or GetFiles throws. When the folder directly holds at least one file,
    ''' frmPrintSelection opens modally and is disposed once closed; otherwise the method beeps.
    ''' Either way, mPublic.bPrint is returned as it stands afterwards.
    ''' </summary>
    Public Function DoPrint() As Boolean
        Dim projects() As String

        projects = System.IO.Directory.GetFiles(mPublic.strTheProjectPath)
        If projects.Length > 0 Then
            Dim frmPrint As New frmPrintSelection
            frmPrint.ShowDialog()
            frmPrint.Dispose()
        Else
            Beep()
        End If

        Return (mPublic.bPrint)

    End Function

    ''' <summary>
    ''' Sets the folder and icon, runs the dialog, and returns SelectedListIndex in place of the
    ''' Boolean result.
    ''' </summary>
    Public Function DoPrint(ByVal prjPath As String, ByVal ic As Icon) As Integer
        mPublic.strTheProjectPath = prjPath
        mPublic.FormIcon = ic
        DoPrint()
        Return (Me.SelectedListIndexToPrint)
    End Function

    Public ReadOnly Property SelectedListIndexToPrint() As Integer
        Get
            Return mPublic.SelectedListIndex
        End Get
    End Property

    Public ReadOnly Property SelectedTypesToPrint() As String()
        Get
            ' Returns the mPublic array itself, so a caller that changes its elements changes the
            ' shared state.
            Return mPublic.SelectedTypes
        End Get
    End Property

    Public ReadOnly Property TotalPanelTypeToPrint() As Integer
        Get
            Return mPublic.TotalPanelType
        End Get
    End Property

    ''' <summary>
    ''' CurrentPage is used as a 0-based index into PanelTypeName, so it must be below TypeCount.
    ''' </summary>
    Public Function CurrentPreviewedType() As String
        ' only preview 
        Return (mPublic.PanelTypeName(mPublic.CurrentPage))
    End Function

End Class
