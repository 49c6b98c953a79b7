' Lays out printed pages for a grid-based panel report. On each page it can draw a page number, a
' surface image, a two-line legend, a panel type image with its details, three note lines, and a
' slice of table rows. The constructor reads the page size and margins and resets the row and page
' counters. Calculate must run before any method that calls XPosition, because it builds the
' column ranges and range widths that XPosition, DrawHeader and DrawRows index. The drawing
' methods share CurrentX and CurrentY as a cursor and each one moves CurrentY down, so the
' caller's call order sets the vertical layout.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Public Class cPrintPreview
    ''' <summary>
    ''' Index of the next table row to print. It is Shared, so every instance uses one counter, and
    ''' the constructor resets it to 0. It survives between pages so that printing can resume
    ''' mid-table.
    ''' </summary>
    Shared CurrentRow As Integer = 0
    Dim TheDataGridView As DataGridView
    Dim ThePrintDocument As PrintDocument
    Dim IsCenterOnPage As Boolean
    Dim IsWithPaging As Boolean
    ''' <summary>
    ''' Shared page counter, reset by the constructor and raised only by DrawPageNumber when paging
    ''' is on.
    ''' </summary>
    Shared PageNumber As Integer
    Dim PageWidth As Integer
    Dim PageHeight As Integer
    Dim LeftMargin As Integer
    Dim TopMargin As Integer
    Dim RightMargin As Integer
    Dim BottomMargin As Integer

    ''' <summary>
    ''' Drawing cursor shared by every Draw method. DrawPageNumber resets CurrentY to the top
    ''' margin, and each later call moves it down by what it drew.
    ''' </summary>
    Public CurrentY As Single
    Public CurrentX As Single

    Dim RowHeaderHeight As Single
    Dim RowsHeight As ArrayList

    ''' <summary>
    ''' Measured print width of each grid column, stored by column index. Calculate fills it, and
    ''' its range splitting reads it.
    ''' </summary>
    Dim ColumnsWidth As ArrayList
    Dim TheDataGridViewWidth As Single
    ''' <summary>
    ''' Fixed width of the boxes drawn around the surface image, the legend and the panel type, and
    ''' of the note separator lines.
    ''' </summary>
    Dim TheTypeViewWidth As Single = 500


    ''' <summary>
    ''' List of Integer pairs {first column, column after last}. Each pair is one horizontal slice
    ''' of the table that fits the printable width. mColumnPointsWidth holds each slice's width at
    ''' the same position.
    ''' </summary>
    Dim mColumnPoints As ArrayList
    Dim mColumnPointsWidth As ArrayList
    ''' <summary>
    ''' Index into mColumnPoints of the slice being printed. DrawRows advances it after the last row
    ''' of a slice.
    ''' </summary>
    Dim mColumnPoint As Int32

    ''' <summary>
    ''' Font for the page number, the panel details and the notes.
    ''' </summary>
    Dim Fnt As Font = New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point)

    Public Sub New(ByRef aDataGridView As DataGridView, ByRef aPrintDocument As PrintDocument, CenterOnPage As Boolean, WithPaging As Boolean)
        TheDataGridView = aDataGridView
        ThePrintDocument = aPrintDocument
        IsCenterOnPage = CenterOnPage
        IsWithPaging = WithPaging

        PageNumber = 0

        RowsHeight = New ArrayList()
        ColumnsWidth = New ArrayList()

        mColumnPoints = New ArrayList()
        mColumnPointsWidth = New ArrayList()

        ' In landscape the paper's width and height are swapped. For example, a 850 x 1100 sheet
        ' gives PageWidth 1100 and PageHeight 850, in the hundredths of an inch that PageSettings
        ' uses.
        If ThePrintDocument.DefaultPageSettings.Landscape = False Then
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        Else
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        End If

        LeftMargin = ThePrintDocument.DefaultPageSettings.Margins.Left
        TopMargin = ThePrintDocument.DefaultPageSettings.Margins.Top
        RightMargin = ThePrintDocument.DefaultPageSettings.Margins.Right
        BottomMargin = ThePrintDocument.DefaultPageSettings.Margins.Bottom

        CurrentRow = 0
        CurrentY = 0
        CurrentX = 0
    End Sub

    ''' <summary>
    ''' Measures every visible column and splits the columns into slices no wider than the printable
    ''' width. Because of the Count check below, only the first call does any work.
    ''' </summary>
    Public Sub Calculate(g As Graphics)
        Dim i As Int32
        Dim j As Int32
        Dim aX As Int32
        Dim aY As Int32
        Dim x As Single
        Dim z As Single
        Dim cellFont As Font
        Dim TextSize As SizeF = New SizeF
        Dim ColWidth As Single
        ' Measuring runs only until the first column ranges are built. Later pages reuse the
        ' ranges built here.
        If mColumnPoints.Count = 0 Then
            TheDataGridViewWidth = 0
            Dim tmpWidth As Single

            For j = 0 To TheDataGridView.Columns.Count - 1
                If TheDataGridView.Columns.Item(j).Visible = True Then
                    cellFont = TheDataGridView.ColumnHeadersDefaultCellStyle.Font
                    If cellFont Is Nothing Then cellFont = TheDataGridView.DefaultCellStyle.Font
                    TextSize = g.MeasureString(TheDataGridView.Columns.Item(j).HeaderText, cellFont)
                    tmpWidth = TextSize.Width
                    z = TheDataGridView.Columns.Item(j).Width


                    If tmpWidth < z Then ' use gridview column width as the default print width
                        tmpWidth = z
                    End If
                    RowHeaderHeight = TextSize.Height
                    For aY = 0 To TheDataGridView.Rows.Count - 1
                        cellFont = TheDataGridView.Rows(aY).DefaultCellStyle.Font
                        If cellFont Is Nothing Then cellFont = TheDataGridView.DefaultCellStyle.Font
                        RowsHeight.Add(TheDataGridView.Rows(aY).Height + 2)
                        If TheDataGridView.Rows.Item(aY).Cells(j).Value IsNot Nothing Then
                            TextSize = g.MeasureString(TheDataGridView.Rows.Item(aY).Cells(j).Value.ToString().Trim(), cellFont)
                        End If
                        If TextSize.Width > tmpWidth Then
                            tmpWidth = TextSize.Width
                        End If
                    Next

                    ' Each width is the largest of the header text, the on-screen column width and
                    ' any cell text, plus 8 padding. Example: header 50, column 80 and longest
                    ' cell 95 give 103.
                    tmpWidth += 8
                    ColumnsWidth.Add(tmpWidth)
                    If TheDataGridView.Columns.Item(j).Visible = True Then TheDataGridViewWidth += tmpWidth
                Else
                    ' A hidden column keeps its place in ColumnsWidth, which is read by column index.
                    ColumnsWidth.Add(0)
                End If
            Next

            ' aX becomes the first visible column, where the first slice starts. If no column is
            ' visible it stays 0.
            aX = 0
            For i = 0 To TheDataGridView.Columns.Count - 1
                If TheDataGridView.Columns.Item(i).Visible = True Then
                    aX = i
                    Exit For
                End If
            Next

            aY = TheDataGridView.Columns.Count


            ' aY becomes one past the last visible column. It is the slice end used when the whole
            ' table fits on one page width.
            For i = TheDataGridView.Columns.Count - 1 To 0 Step -1
                If TheDataGridView.Columns.Item(i).Visible = True Then
                    aY = i + 1
                    Exit For
                End If
            Next

            ColWidth = TheDataGridViewWidth
            x = PageWidth - LeftMargin - RightMargin

            ' Greedy split of visible columns by measured width. Example: printable 700 and widths
            ' 300, 300, 300. The third column pushes the total to 900, so slice {0,2} of width 600
            ' is stored and a new slice starts at column 2 with 300. In the split loop aY tracks i
            ' + 1 for every column, hidden ones included.
            If TheDataGridViewWidth > x Then
                ColWidth = 0
                For i = 0 To TheDataGridView.Columns.Count - 1
                    If TheDataGridView.Columns.Item(i).Visible = True Then
                        ColWidth += ColumnsWidth.Item(i)
                        If ColWidth > x Then
                            ColWidth -= ColumnsWidth.Item(i)
                            mColumnPoints.Add(New Integer() {aX, aY})
                            mColumnPointsWidth.Add(ColWidth)
                            aX = i
                            ColWidth = ColumnsWidth.Item(i)
                        End If
                    End If
                    aY = i + 1
                Next
            End If
            ' Stores the last or only slice, then starts printing at the first slice.
            mColumnPoints.Add(New Integer() {aX, aY})
            mColumnPointsWidth.Add(ColWidth)
            mColumnPoint = 0
        End If
    End Sub

    ''' <summary>
    ''' IIf is an ordinary function that evaluates both branches. mColumnPointsWidth is therefore
    ''' read even when not centring, so Calculate must have run first.
    ''' </summary>
    Private Function XPosition() As Single
        ' When centred, the offset is the left margin plus half the space the current range
        ' leaves free. Example: margin 40, printable 700 and range 600 give 90.
        Return IIf(IsCenterOnPage, LeftMargin + ((PageWidth - RightMargin - LeftMargin) - mColumnPointsWidth.Item(mColumnPoint)) / 2, LeftMargin)
    End Function

    ''' <summary>
    ''' Starts a page by putting CurrentY at the top margin, so it belongs first in each page's
    ''' drawing calls. Without paging it only does that reset.
    ''' </summary>
    Public Sub DrawPageNumber(g As Graphics)
        CurrentY = TopMargin
        Dim PageText As String

        If IsWithPaging = True Then
            PageNumber += 1
            PageText = "Page " & PageNumber.ToString()
            ' Right-aligns the text 20 units inside the right margin by subtracting its measured
            ' width. Example: PageWidth 850, right margin 100 and text width 40 place it at 690.
            g.DrawString(PageText, Fnt, New SolidBrush(Color.Black), PageWidth - RightMargin - g.MeasureString(PageText, Fnt).Width - 20, CurrentY)
            CurrentY += g.MeasureString(PageText, Fnt).Height
        End If
    End Sub

    ''' <summary>
    ''' Draws surfaceImage at the slice offset, framed by a box TheTypeViewWidth wide and 5 taller
    ''' than the image, then moves CurrentY below the box.
    ''' </summary>
    Public Sub DrawSurfaceImage(g As Graphics, showSurface As Boolean)
        If showSurface Then
            CurrentX = XPosition()
            g.DrawImage(surfaceImage, CurrentX, CurrentY)
            Dim typeView As Rectangle = New Rectangle(CurrentX, CurrentY, TheTypeViewWidth, surfaceImage.Height + 5)
            g.DrawRectangle(Pens.Black, typeView)

            CurrentY += surfaceImage.Height + 5
        End If
    End Sub

    ''' <summary>
    ''' Frames a 40-unit-high box and writes entries 0 and 1 of ColorLegend_Text inside it, each
    ''' line one text height plus 1 lower. The legend font is created and disposed on each call.
    ''' </summary>
    Public Sub DrawFabricLedgend(g As Graphics, showLedgend As Boolean)
        If showLedgend Then
            CurrentX = XPosition()
            Dim legendFont As Font
            legendFont = New Font("Vrinda", 11.25, FontStyle.Regular, GraphicsUnit.Point)
            Dim typeView As Rectangle = New Rectangle(CurrentX, CurrentY, TheTypeViewWidth, 40)
            g.DrawRectangle(Pens.Black, typeView)
            CurrentY += 3

            Dim index As Int32 = 0
            While index < 2
                g.DrawString(ColorLegend_Text(index).Text, legendFont, Brushes.Black, CurrentX, CurrentY)
                CurrentY += g.MeasureString(ColorLegend_Text(index).Text, legendFont).Height + 1
                index += 1
            End While
            legendFont.Dispose()

        End If
    End Sub
    ''' <summary>
    ''' When PanelTypeDocument(Index) is Nothing, nothing is drawn, DrawPanelInfo is not called and
    ''' the cursor does not move. Otherwise the frame is 70 taller than the image, which leaves room
    ''' for the detail lines.
    ''' </summary>
    Public Sub DrawPanelType(g As Graphics, Index As Int32, showType As Boolean)
        If PanelTypeDocument(Index) Is Nothing Then
            Return
        End If

        CurrentX = XPosition()
        Dim typeView As Rectangle = New Rectangle(CurrentX, CurrentY, TheTypeViewWidth, PanelTypeDocument(Index).Height + 70)
        g.DrawRectangle(Pens.Black, typeView)
        ' When centring, the image is placed in the middle of the box. Example: a 300-wide image
        ' in the 500 box moves right by 100. Otherwise it is indented by 5.
        If IsCenterOnPage = True Then CurrentX += (TheTypeViewWidth - PanelTypeDocument(Index).Width) / 2 Else CurrentX += 5
        CurrentY += 1
        g.DrawImage(PanelTypeDocument(Index), CurrentX, CurrentY + 2)
        CurrentY += PanelTypeDocument(Index).Height + 15
        DrawPanelInfo(g, Index, showType)
    End Sub

    ''' <summary>
    ''' Writes the panel name, the type description and strTheProjectName on three lines. Each line
    ''' moves CurrentY by the measured height of PanelTypeName(Index) plus 1, and plus 5 after the
    ''' last line. It reads PanelTypeDocument(Index), so callers must pass an index whose image
    ''' exists.
    ''' </summary>
    Public Sub DrawPanelInfo(g As Graphics, Index As Int32, showType As Boolean)
        CurrentX = XPosition()

        'draw type discription
        If showType Then
            ' Puts "Type n of TypeCount" 30 units right of the panel image's width, on the same
            ' line as the panel name. n is the zero-based index plus 1.
            g.DrawString("Type " & (Index + 1) & " of " & TypeCount, Fnt, Brushes.Black, CurrentX + PanelTypeDocument(Index).Width + 30, CurrentY)
        End If
        CurrentX += 5
        g.DrawString("Panel Type: " & PanelTypeName(Index), Fnt, Brushes.Black, CurrentX, CurrentY)
        CurrentY += g.MeasureString(PanelTypeName(Index), Fnt).Height + 1
        g.DrawString("Type Description: " & PanelTypeDescription(Index), Fnt, Brushes.Black, CurrentX, CurrentY)
        CurrentY += g.MeasureString(PanelTypeName(Index), Fnt).Height + 1
        g.DrawString("Project Name: " & strTheProjectName, Fnt, Brushes.Black, CurrentX, CurrentY)
        CurrentY += g.MeasureString(PanelTypeName(Index), Fnt).Height + 5
    End Sub
    ''' <summary>
    ''' Writes Notes(index, 0) to Notes(index, 2) 20 units apart, with a rule across
    ''' TheTypeViewWidth under the first two. The 5-unit gap at the start is added even when notes
    ''' are hidden.
    ''' </summary>
    Public Sub DrawNotes(g As Graphics, showNote As Boolean, index As Integer)
        CurrentY += 5
        If showNote Then
            CurrentX = XPosition()
            For i As Int32 = 0 To 2
                g.DrawString(Notes(index, i), Fnt, Brushes.Black, CurrentX, CurrentY)
                CurrentY += 20
                ' No rule follows the last note, so three notes get two separators.
                If i <> 2 Then
                    g.DrawLine(Pens.Black, CurrentX, CurrentY, CurrentX + TheTypeViewWidth, CurrentY)
                    CurrentY += 1
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws the header cells of the current column slice at the cursor. Cell widths come from
    ''' OptionGridColWidth(index, column), not from the measured ColumnsWidth. Header colours and
    ''' font fall back to the grid's default cell style when unset.
    ''' </summary>
    Private Sub DrawHeader(g As Graphics, index As Integer)
        Try
            CurrentX = XPosition()
            ' The grid's header height replaces the text height that Calculate stored.
            RowHeaderHeight = TheDataGridView.ColumnHeadersHeight

            Dim ColHeaderForeColor As Color = TheDataGridView.ColumnHeadersDefaultCellStyle.ForeColor
            If ColHeaderForeColor.IsEmpty Then ColHeaderForeColor = TheDataGridView.DefaultCellStyle.ForeColor

            Dim ColHeaderForeBrush As SolidBrush = New SolidBrush(ColHeaderForeColor)

            Dim ColHeaderBackColor As Color = TheDataGridView.ColumnHeadersDefaultCellStyle.BackColor
            If ColHeaderBackColor.IsEmpty Then ColHeaderBackColor = TheDataGridView.DefaultCellStyle.BackColor


            Dim ColHeaderBackBrush As SolidBrush = New SolidBrush(ColHeaderBackColor)
            Dim ColHeaderGridPen As Pen = New Pen(TheDataGridView.GridColor, 1)

            Dim ColHeaderFont As Font = TheDataGridView.ColumnHeadersDefaultCellStyle.Font
            If ColHeaderFont Is Nothing Then ColHeaderFont = TheDataGridView.DefaultCellStyle.Font

            Dim ColHeaderStringFormat As StringFormat = New StringFormat()
            ColHeaderStringFormat.Trimming = StringTrimming.Word
            ColHeaderStringFormat.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip

            Dim ICol As Integer
            Dim x As Single


            For ICol = mColumnPoints.Item(mColumnPoint).GetValue(0) To mColumnPoints.Item(mColumnPoint).GetValue(1) - 1
                If TheDataGridView.Columns(ICol).Visible Then
                    x = OptionGridColWidth(index, ICol)

                    ' One alignment applies to every header and is taken from the enum name. Names
                    ' containing Right, such as MiddleRight, map to Far, and names containing
                    ' Center map to Center. All others map to Near.
                    If TheDataGridView.ColumnHeadersDefaultCellStyle.Alignment.ToString().Contains("Right") = True Then
                        ColHeaderStringFormat.Alignment = StringAlignment.Far
                    ElseIf TheDataGridView.ColumnHeadersDefaultCellStyle.Alignment.ToString().Contains("Center") = True Then
                        ColHeaderStringFormat.Alignment = StringAlignment.Center
                    Else
                        ColHeaderStringFormat.Alignment = StringAlignment.Near
                    End If

                    Dim RecF1 As New RectangleF(CurrentX, CurrentY, x, RowHeaderHeight)
                    g.FillRectangle(ColHeaderBackBrush, RecF1)
                    Dim RecF2 As New RectangleF(CurrentX, CurrentY, x, RowHeaderHeight)
                    g.DrawString(TheDataGridView.Columns(ICol).HeaderText, ColHeaderFont, ColHeaderForeBrush, RecF2, ColHeaderStringFormat)
                    If TheDataGridView.ColumnHeadersBorderStyle <> DataGridViewHeaderBorderStyle.None Then
                        g.DrawRectangle(Pens.Black, CurrentX, CurrentY, x, RowHeaderHeight)
                    End If
                    CurrentX += x
                End If
            Next
            CurrentY += RowHeaderHeight
            ColHeaderForeBrush.Dispose()
            ColHeaderBackBrush.Dispose()
            ColHeaderGridPen.Dispose()
            ColHeaderStringFormat.Dispose()
        Catch ex As Exception
            ' A drawing error shows a message box and the method returns normally. Rows are then
            ' still drawn under a partial header.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "draw grid header")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the header, then rows from CurrentRow onward for the current slice. It returns True
    ''' when another page is needed, either because the page filled up or because more column slices
    ''' remain. The header is drawn again on every page because each call starts with it.
    ''' </summary>
    Private Function DrawRows(g As Graphics, index As Integer, gridCols As Integer, gridRows As Integer) As Boolean
        Dim printMoreColumns As Boolean = False
        DrawHeader(g, index)

        Dim CellStringFormat As StringFormat

        Dim Ic As Integer
        Dim x As Single
        Dim RowFore As SolidBrush
        Dim AlternatingBack As SolidBrush
        Dim RowBack As SolidBrush
        Dim RowGridPen As Pen = New Pen(TheDataGridView.GridColor, 1)

        CellStringFormat = New StringFormat()
        CellStringFormat.Trimming = StringTrimming.Word
        CellStringFormat.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.LineLimit

        'Here we alternate the slightly color of the alternating rows
        While CurrentRow < gridRows
            Dim RowFont As Font = TheDataGridView.DefaultCellStyle.Font
            Dim ThisForeColor As Color = TheDataGridView.DefaultCellStyle.ForeColor
            RowFore = New SolidBrush(ThisForeColor)
            Dim RowColor As Color = Color.White
            RowBack = New SolidBrush(RowColor)
            AlternatingBack = New SolidBrush(RowColor)
            x = XPosition()
            ' The row background spans the whole slice width stored by Calculate. Its height, like
            ' each cell's, comes from OptionGridRowHeight(index, row).
            Dim RectF As RectangleF = New RectangleF(x, CurrentY, mColumnPointsWidth.Item(mColumnPoint), OptionGridRowHeight(index, CurrentRow))

            If CurrentRow Mod 2 = 0 Then
                g.FillRectangle(RowBack, RectF)
            Else
                g.FillRectangle(AlternatingBack, RectF)
            End If

            For Ic = mColumnPoints.Item(mColumnPoint).GetValue(0) To mColumnPoints.Item(mColumnPoint).GetValue(1) - 1
                If TheDataGridView.Columns(Ic).Visible = True Then
                    If TheDataGridView.Columns.Item(Ic).DefaultCellStyle.Alignment.ToString().Contains("Right") = True Then
                        CellStringFormat.Alignment = StringAlignment.Far
                    ElseIf TheDataGridView.Columns.Item(Ic).DefaultCellStyle.Alignment.ToString().Contains("Center") = True Then
                        CellStringFormat.Alignment = StringAlignment.Center
                    Else
                        CellStringFormat.Alignment = StringAlignment.Near
                    End If

                    ' Cell text comes from OptionGridData(index, column, row) rather than from the
                    ' grid cells, with alignment chosen per column by the same name test as the
                    ' header.
                    Dim ColWidth As Single = OptionGridColWidth(index, Ic)
                    Dim ColRect As RectangleF = New RectangleF(x, CurrentY, ColWidth, OptionGridRowHeight(index, CurrentRow))
                    g.DrawString(OptionGridData(index, Ic, CurrentRow), RowFont, RowFore, ColRect, CellStringFormat)
                    If TheDataGridView.CellBorderStyle <> DataGridViewCellBorderStyle.None Then
                        g.DrawRectangle(RowGridPen, x, CurrentY, ColWidth, OptionGridRowHeight(index, CurrentRow))
                    End If
                    x += ColWidth
                End If
            Next
            RowFore.Dispose()
            RowBack.Dispose()
            AlternatingBack.Dispose()
            CurrentY += OptionGridRowHeight(index, CurrentRow)
            ' When the next row would pass the bottom margin, the method returns True and leaves
            ' CurrentRow on the next row. The next page then continues with the same column range.
            If CurrentRow + 1 < gridRows AndAlso CInt(CurrentY + OptionGridRowHeight(index, CurrentRow + 1)) > PageHeight - BottomMargin Then
                CurrentRow += 1
                printMoreColumns = True
                Return printMoreColumns
            End If

            CurrentRow += 1
        End While

        ' The slice is finished, so rows restart at 0 for the next slice. After the last slice
        ' mColumnPoint wraps to 0 and the method returns False. Example: with two slices that each
        ' fit on one page, page 1 returns True and page 2 returns False.
        CurrentRow = 0
        mColumnPoint += 1
        If mColumnPoint = mColumnPoints.Count Then
            mColumnPoint = 0
            printMoreColumns = False
        Else
            printMoreColumns = True
        End If
        Return printMoreColumns
    End Function
    ''' <summary>
    ''' Entry point for printing one page's table part, meant to be called once per page with
    ''' CurrentY already placed. The caller keeps printing while it returns True. Any exception
    ''' shows a message box and returns False, which ends printing.
    ''' </summary>
    Public Function DrawDataGridView(ByRef g As Graphics, index As Integer, GridCols As Integer, GridRows As Integer) As Boolean
        Try
            Return DrawRows(g, index, GridCols, GridRows)
        Catch ex As Exception
            MsgBox(ex.Message + vbCr + ex.ToString(), MsgBoxStyle.Information, "Error print grid")
            Return False
        End Try

    End Function

End Class
