' Builds the inputs for a panel print preview from the shared module state and hands them to a
' cPanelTypePreview object. It also builds a one-line fabric color legend and shows error
' messages. ShowPrintPreview joins the text labels of the first selectedPanelIndex panels into two
' semicolon-separated lists, one for each label array. It passes those lists, along with the
' bitmaps, preview types, legend, notes and option previews, to LoadPrintPreview. ErrMsg reads the
' current Err object, so it only reports something useful after an error has been recorded there.
Imports PBComm
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports PBPrint

Module mPanelBuilder

	''' <summary>
	''' Per-panel option preview records, passed unchanged as one argument to LoadPrintPreview.
	''' </summary>
	Public PanelOptionPreview() As cPanelBuilder.PanelOptionPreviewType

	'this is from Oriignal main form(Panel selector)
    Public Sub ShowPrintPreview(ByVal selectedPanelIndex As Integer)

        ' Created before the Try, so a failure loading this resource goes to the caller rather
        ' than to the error message box below.
        Dim tempbitmap As New Bitmap(My.Resources.Surface) 'This also helps gets around the vdBoolean Error "Unable to retrieve Bitmap Handle"
        Try
            Dim Index As Integer
            Dim PackList As String  'pack list for the list column
            Dim PackListTop As String
            Dim prtPanelTypePreview As cPanelTypePreview

            PackList = ""
            PackListTop = ""
            ' With labels "A","B","C" and selectedPanelIndex 2, PackList becomes "A;B". A value of
            ' 0 or less leaves both lists empty.
            For Index = 0 To selectedPanelIndex - 1
                If PackList = "" Then
                    PackList = TileColorTextLabel(Index)
                    PackListTop = TileColorTextLabelTop(Index)
                Else
                    PackList = PackList & ";" & TileColorTextLabel(Index)
                    PackListTop = PackListTop & ";" & TileColorTextLabelTop(Index)
                End If
            Next
            prtPanelTypePreview = New cPanelTypePreview
            ' The same selectedPanelIndex sets both how many labels were joined and the count
            ' given to the preview. A False result only beeps and drops the reference.
            If prtPanelTypePreview.LoadPrintPreview(PanelTypeBitmap, PackListTop, PackList, PreviewPanelType, strFabricLegend, 710, tempbitmap, Text_Notes, 9, selectedPanelIndex, PreviewPanelTypeDescription, PanelOptionPreview, My.Resources.BELSARIX, strPathINI, runInsideProjectSpec, 530, False) = False Then
                Beep()
                prtPanelTypePreview = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Panel Builder - Error")
        End Try
    End Sub

    ''' <summary>
    ''' Joins ColorText(1) through ColorText(10) as "text=ColorN". Entries are separated by four
    ''' spaces, except that a comma comes before entry 6. For example: "...=Color5,...=Color6
    ''' ...=Color7". Index 0 of ColorText is not read.
    ''' </summary>
    Public Function FabricColorLegend() As String
        Dim FabricLegend As String
        Dim FabricNumber As Integer

        FabricLegend = ""
        For FabricNumber = 1 To 10 Step 1
            If FabricLegend = "" Then
                FabricLegend = ColorText(FabricNumber) & "=Color" & FabricNumber
            Else
                If FabricNumber <= 5 Then
                    FabricLegend = FabricLegend & "    " & ColorText(FabricNumber) & "=Color" & FabricNumber
                Else
                    If FabricNumber = 6 Then
                        FabricLegend = FabricLegend & "," & ColorText(FabricNumber) & "=Color" & FabricNumber
                    Else
                        FabricLegend = FabricLegend & "    " & ColorText(FabricNumber) & "=Color" & FabricNumber
                    End If
                End If
            End If
        Next
        Return (FabricLegend)
    End Function

    Public Sub ErrMsg(ByVal Text As String)

        ' Err.Source, Description and Number come from the last recorded error. Clearing
        ' afterwards stops a later call from showing the same error again.
        MsgBox("An Error Occured when  " & Text & vbCr & vbCr & "Error Description = " & Err.Description & vbCr & "Error Number = " & Err.Number, MsgBoxStyle.Exclamation, Err.Source & " - Error ")
        Err.Clear()

    End Sub



End Module
