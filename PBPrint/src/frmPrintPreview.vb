' Shows one preview page per panel type from the shared mPublic data: a drawing picture, project
' and type labels, colour-legend labels, an option grid and three note boxes. The user can page
' through the types, show or hide sections, print, export, or paste pages into the drawing. Load
' captures the base panel heights and reads the show/hide flags from the INI file. Shown then
' paints every page once so PaintAllPages can record each type's grid rows, heights and widths,
' which printing reads back. PrintPage draws one printed page per call and uses Next_Type and more
' to resume on the next call, while Wait makes most handlers return during the Shown pass.
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop
Imports AcadApplication = Autodesk.AutoCAD.Interop.AcadApplication

Public Class frmPrintPreview
#Region "Declare Variables"
    ''' <summary>
    ''' Section flags start as shown here. GetPageLayout replaces them with values read from the INI
    ''' file, or forces the two legend flags to False when mPublic.showColorLegend is off.
    ''' </summary>
    Private boolShowSurfaceColor As Boolean = True
    Private booShowFabricColorLegend As Boolean = True
    Private boolShowNote As Boolean
    Private boolShowPageNum As Boolean
    Private boolShowCharge As Boolean
    ''' <summary>
    ''' Declared WithEvents so that MyPrint_PrintPage handles its PrintPage event. The same instance
    ''' serves both preview and print, and SetupThePrinting replaces its printer and page settings
    ''' each time.
    ''' </summary>
    Dim WithEvents myPrintDocument As New PrintDocument
    ''' <summary>
    ''' Rebuilt by every successful SetupThePrinting and used by PrintPage to draw. It is Nothing
    ''' until the first setup completes.
    ''' </summary>
    Dim MyPrint As cPrintPreview
    ''' <summary>
    ''' Index of the panel type that the next PrintPage call starts from. It advances by one per
    ''' finished type and goes back to 0 after the last page, so each new job starts at the first
    ''' type.
    ''' </summary>
    Dim Next_Type As Integer 'Keep Next_Type
    ''' <summary>
    ''' True only while the Shown handler paints all pages. Handlers that test it return at once, so
    ''' they cannot act on a half-filled grid.
    ''' </summary>
    Dim Wait As Boolean = False 'bolean variable to wait to stop event

    ''' <summary>
    ''' Base heights taken at Load before any layout change. ChangePagelayout adds the heights of
    ''' hidden panels to these values, and FormClosed restores them.
    ''' </summary>
    Private OptionGridHeight As Integer
    Private typeHeight As Integer
    ''' <summary>
    ''' Kept between PrintPage calls. True means the current type's grid overflowed the last page,
    ''' so the next page continues the grid without redrawing the header sections.
    ''' </summary>
    Private more As Boolean 'Does grid has more data in next page
    Private PageLandscape As Boolean = False 'Is Page Landscape 
    Private Minimazed As Boolean = False
    Private cmm As New PBComm.cComm
    Private pasted As Boolean
    Private ClosePreview As Boolean 'close form
    Private minFormHeight As Integer = 80 'minimum Form height
    ''' <summary>
    ''' Both objects are captured when the form is constructed. Paste sends its commands to
    ''' objACADDoc, so pasting targets the document that was active at that moment.
    ''' </summary>
    Private objACAD As AcadApplication = CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication)
    Private objACADDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
#End Region
#Region "Public Methods"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Is Form Height Minimazed
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MinimazeForm() As Boolean
        Get
            Return Minimazed
        End Get
    End Property

    ''' <summary>
    ''' Get Surface Legend Image
    '''       When Legend is Shown
    '''       Image Taken From ProjectPanel Form
    ''' </summary>
    ''' <returns>Bitmap picture</returns>
    ''' <remarks></remarks>
    Public Function SurfaceLegendImage() As Bitmap
        ' GetPageLayout puts this shared image behind pnlSurface. FormHeight and FormWidth below
        ' return the same shared sizes that Load applies to the form.
        Return mPublic.surfaceImage
    End Function


    ''' <summary>
    ''' Retun Form Height
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Function FormHeight() As Integer
        Return mPublic.FormPreviewHeight
    End Function

    ''' <summary>
    ''' Retun Form Width
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Function FormWidth() As Integer
        Return mPublic.FormPreviewWidth
    End Function

    ''' <summary>
    ''' Set True or False For Closing Print Preview Form
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property ClosePrintPreview() As Boolean
        Get
            ' mnuExit sets this flag before closing, so a caller can tell that exit apart from
            ' other closes. The toolbar "X" item closes the form without setting it.
            Return ClosePreview
        End Get
        Set(ByVal value As Boolean)
            ClosePreview = value
        End Set
    End Property
#End Region
#Region "Private Methods"
#Region " Print Form "

    ''' <summary>
    ''' Remove All Labels That Created At Runtime
    ''' If True Delete Label
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RemoveControls()
        ' Runtime labels are found by their names, "lblColorText_Out0" up to "lblColorText_Out"
        ' plus ColorLabelIndex. Calling this before CreateControls keeps repeated SetControlArray
        ' calls from stacking duplicate labels.
        For i As Integer = 0 To mPublic.ColorLabelIndex
            For Each crtl As Control In pnlType.Controls
                If crtl.Name = "lblColorText_Out" & i.ToString Then
                    pnlType.Controls.Remove(crtl)
                End If
            Next
        Next
        ' Second pass, the same as the first but for the inside-colour labels.
        For i As Integer = 0 To mPublic.ColorLabelIndex
            For Each crtl As Control In pnlType.Controls
                If crtl.Name = "lblColorText_In" & i.ToString Then
                    pnlType.Controls.Remove(crtl)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Create Label that texts inside and outside Color Area
    ''' </summary>
    ''' <param name="showLabels">False = Labels Hidden True = Labels Shown</param>
    ''' <remarks></remarks>
    Private Sub CreateControls(ByVal showLabels As Boolean)
        ' Both label columns stack down from y = 102, with outside labels at x = 40 and inside
        ' labels at x = 370. Each label sits its own height plus 1 below the one before. For
        ' example, with a label height of 23, labels 0, 1 and 2 go to y 102, 126 and 150.
        Dim pt As New Point(0, 102)
        ' ReDim sizes both arrays to ColorLabelIndex + 1 entries, one for each label the loops
        ' create, and drops any earlier references.
        ReDim mPublic.ColorText_Out(mPublic.ColorLabelIndex)
        ReDim mPublic.ColorText_In(mPublic.ColorLabelIndex)
        For i As Integer = 0 To mPublic.ColorLabelIndex
            Dim lbl As New Label
            With lbl
                .Name = "lblColorText_Out" & i.ToString
                .Text = "C" & i.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(pt.X + 40, pt.Y)
                pt.Y += .Height + 1
                ' The label is added to the form and then reparented to pnlType, so it ends up as
                ' a child of pnlType. Its Location is then read in pnlType coordinates.
                Me.Controls.Add(lbl)
                .Parent = pnlType
                ' This only sets the starting visibility. PaintPage later shows or hides each
                ' label on its own, depending on whether the page has text for it.
                .Visible = showLabels
                .Anchor = AnchorStyles.None
                .BringToFront()
            End With
            ' Kept by index so that PaintPage can set the text and top of outside label ii
            ' directly.
            mPublic.ColorText_Out(i) = lbl
        Next
        pt = New Point(0, 102)
        For i As Integer = 0 To mPublic.ColorLabelIndex
            Dim lbl As New Label
            With lbl
                .Name = "lblColorText_In" & i.ToString
                .Text = "C" & i.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(pt.X + 370, pt.Y)
                pt.Y += .Height + 1
                Me.Controls.Add(lbl)
                .Parent = pnlType
                .Anchor = AnchorStyles.None
                .Visible = showLabels
                .BringToFront()
            End With
            mPublic.ColorText_In(i) = lbl
        Next
    End Sub

    ''' <summary>
    ''' Set Controls Array
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetControlArray()
        ' The order matters: old labels go first, then new ones are built, then the two
        ' fabric-legend labels are bound to ColorLegend_Text slots 0 and 1, which PaintPage
        ' writes.
        RemoveControls()
        CreateControls(mPublic.ShowColorLabel)
        mPublic.ColorLegend_Text(0) = lblFabricColorLegend1
        mPublic.ColorLegend_Text(1) = lblFabricColorLegend2
    End Sub

    ''' <summary>
    ''' Selector For Preview A Print 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPrintPreview()
        ' Does nothing while Shown is still painting pages, or when the user cancels the print
        ' setup.
        If Wait Then Return
        If Not SetupThePrinting() Then Return 'Return if setup is canceled
        Dim controller As PrintController = myPrintDocument.PrintController
        ' A new dialog is built per call. TopMost keeps it above this form, which the Activated
        ' handler also makes TopMost.
        Dim myPrintPreview As New PrintPreviewDialog
        With myPrintPreview
            .Document = myPrintDocument
            .Document.DefaultPageSettings = myPrintDocument.DefaultPageSettings
            .Document.DocumentName = myPrintDocument.DocumentName
            .Width = 700
            .Height = 800
            .Icon = mPublic.FormIcon
            .StartPosition = FormStartPosition.CenterScreen
            .MinimizeBox = False
            .TopMost = True
            .Text = "Print Preview"
            ' ShowDialog blocks while the preview renders pages through MyPrint_PrintPage. That
            ' handler resets Next_Type to 0 after the last page, so a later print starts from the
            ' first type.
            .ShowDialog()
        End With
        ' Mono's preview leaves its own print controller on the document; Print needs the one it had.
        myPrintDocument.PrintController = controller
    End Sub

    ''' <summary>
    ''' Menu Print Preview Click Event
    ''' Selector
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        DoPrintPreview()
    End Sub

    ''' <summary>
    ''' Print Document
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPrint()
        If Wait Then Return
        If Not SetupThePrinting() Then Return 'Return if setup is canceled
        ' The document is only sent to the printer after SetupThePrinting has built a new MyPrint
        ' for this job.
        PrintPanelTypeDoc()
    End Sub

    ''' <summary>
    ''' Menu Print Click Event
    ''' Selector
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        DoPrint()
    End Sub

    ''' <summary>
    ''' Send Document To Printer
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintPanelTypeDoc()
        ' Print drives MyPrint_PrintPage for every page. Afterwards each type's page image is
        ' copied back from PanelTypeDocument_tmp into PanelTypeDocument, for types 0 to TypeCount
        ' - 1.
        myPrintDocument.Print()
        For i As Int16 = 0 To mPublic.TypeCount - 1
            mPublic.PanelTypeDocument(i) = mPublic.PanelTypeDocument_tmp(i)
        Next
    End Sub

    ''' <summary>
    '''  Setup The Print Document
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Private Function SetupThePrinting() As Boolean
        ' Returns False when the user cancels the print dialog, and callers then stop. On OK it
        ' configures the document and asks whether to center the report.
        Dim MyPrinterSettings As New PrintDialog


        With MyPrinterSettings
            .AllowCurrentPage = False 'disable 
            .AllowPrintToFile = False 'disable
            .AllowSelection = False 'disable
            .AllowSomePages = True
            .PrintToFile = False 'disable
            .ShowHelp = False 'disable
            .ShowNetwork = False 'disable
            ' The dialog is seeded with the last orientation, and the user's choice is kept.
            ' Portrait or landscape therefore carries over between prints while the form stays
            ' open.
            .PrinterSettings.DefaultPageSettings.Landscape = Me.PageLandscape
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.PageLandscape = .PrinterSettings.DefaultPageSettings.Landscape
            Else
                Return False 'Setup Is Canceled
            End If
        End With

        With myPrintDocument
            .DocumentName = "Project Panel"
            ' The dialog's printer and page settings replace the document's own. The margins are
            ' then forced to 40 hundredths of an inch on every side, whatever the page settings
            ' held.
            .PrinterSettings = MyPrinterSettings.PrinterSettings
            .DefaultPageSettings = MyPrinterSettings.PrinterSettings.DefaultPageSettings
            .DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 40, 40, 40) 'set margin
        End With
        ' A new cPrintPreview is built over grdOption and this document. Its third argument
        ' follows the centering answer, and its fourth is always True.
        If MsgBox("Do you want the report to be centered on the page?", MsgBoxStyle.YesNo, "Centered On the Page?") = MsgBoxResult.Yes Then
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, True, True)
        Else
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, False, True)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Printing Procedure
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MyPrint_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles myPrintDocument.PrintPage
        ' Mono's printer graphics place text in another unit than shapes and pictures. So the page
        ' is drawn in hundredths of an inch on a bitmap at the printer's resolution, and the bitmap
        ' is drawn over the page when this call ends.
        Dim page As New Bitmap(CInt(e.PageBounds.Width * e.Graphics.DpiX / 100), CInt(e.PageBounds.Height * e.Graphics.DpiY / 100))
        ' The bitmap's pixel size is PageBounds (hundredths of an inch) times dpi / 100. At
        ' resolution 100 with the scale transform below, drawing coordinates stay in hundredths of
        ' an inch. For example, a Letter page of 850 by 1100 at 600 dpi gives 5100 by 6600 pixels,
        ' and x = 100 lands on pixel 600.
        page.SetResolution(100, 100)
        Dim g As Graphics = Graphics.FromImage(page)
        g.ScaleTransform(e.Graphics.DpiX / 100, e.Graphics.DpiY / 100)
        Try
            ' The loop starts from Next_Type. Each call draws at most one printed page and exits
            ' with HasMorePages set, so the loop only runs on past its first pass when the last
            ' type finishes.
            For i As Integer = Next_Type To mPublic.TypeCount - 1
                With MyPrint
                    ' Layout is recalculated and the page number drawn on every page, including
                    ' pages that continue a grid.
                    .Calculate(g)
                    .DrawPageNumber(g)
                    ' The surface image, fabric legend, type drawing and notes appear only on a
                    ' type's first page. Pages that follow an overflow (more = True) carry only
                    ' the page number and the rest of the grid.
                    If more = False Then
                        If boolShowSurfaceColor Then
                            .DrawSurfaceImage(g, boolShowSurfaceColor)
                        End If
                        If booShowFabricColorLegend Then
                            .DrawFabricLedgend(g, booShowFabricColorLegend)
                        End If
                        .DrawPanelType(g, i, boolShowPageNum)
                        .DrawNotes(g, boolShowNote, i)
                    End If

                    ' Draws type i's grid using the row count that PaintAllPages recorded. The
                    ' result is True when rows of this type are left over for another page.
                    more = .DrawDataGridView(g, i, 5, mPublic.OptionGridRows(i))
                    ' Overflow case: ask for another page and leave Next_Type as it is, so the
                    ' next call continues the same type i.
                    If more = True Then
                        e.HasMorePages = True
                        Exit Sub
                    Else
                        ' Type i is done and more types remain, so the next call moves to the next
                        ' type. The drawing position is reset to 0,0 so that type starts at the
                        ' top of a fresh page. For example, with 3 types and no overflow, the
                        ' three calls print types 0, 1 and 2.
                        If i < (mPublic.TypeCount - 1) Then
                            e.HasMorePages = True
                            Next_Type += 1
                            MyPrint.CurrentX = 0
                            MyPrint.CurrentY = 0
                            Exit Sub
                        End If
                    End If
                End With
            Next
            ' Reached only when the last type's grid has ended. Resetting Next_Type lets the next
            ' preview or print start again at type 0.
            e.HasMorePages = False
            Next_Type = 0
        Catch ex As Exception
            ' The error text is shown to the user. HasMorePages keeps whatever value it had, so an
            ' error on a first attempt ends the job after this page.
            MessageBox.Show(ex.Message & vbCr & ex.ToString, "Print error")
        Finally
            ' This runs even after an error. The bitmap graphics are disposed first, then whatever
            ' was drawn is stretched over the printer page, and the bitmap is released.
            g.Dispose()
            e.Graphics.DrawImage(page, e.PageBounds)
            page.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' This Procedure is not used
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrinterSetup()
        ' Prints straight to the printer on OK, without going through SetupThePrinting, so MyPrint
        ' stays as the last setup left it.
        Dim pdlg As New PrintDialog
        With pdlg
            .Document = myPrintDocument
            If pdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                myPrintDocument.Print()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Setup The Documents Page Dimentions
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PageSetup()
        ' The dialog starts from fresh default page and printer settings, not the document's
        ' current ones. SetupThePrinting replaces both again from its own dialog before each
        ' preview or print.
        Dim pgsetup As New PageSetupDialog
        With pgsetup
            .PageSettings = New Drawing.Printing.PageSettings
            .PrinterSettings = New Drawing.Printing.PrinterSettings
            .AllowPrinter = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                myPrintDocument.DefaultPageSettings = .PageSettings
                myPrintDocument.PrinterSettings = .PrinterSettings
                .Document = myPrintDocument
            End If
        End With
    End Sub
#End Region
#Region " Export "

    ''' <summary>
    ''' Export Panel Options To Word Document
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Export2Word()
        ' The export form runs modally. DoEvents then lets pending messages run before control
        ' returns to the menu or toolbar handler.
        Dim frmExport As New frmExportToWord
        With frmExport
            .ShowDialog()
        End With
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Export Panel Options To Excel Document
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Export2Excel()
        ' Same pattern as the Word export, using the Excel export form.
        Dim frmExport As New frmExportToExcel
        With frmExport
            .ShowDialog()
        End With
        Application.DoEvents()
    End Sub


#End Region
#Region "Form View"

    ''' <summary>
    ''' Show or Hide Page Number
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowPageNum()
        ' Each Show routine sets one section's visibility and saves its flag under the INI "Print"
        ' section. CStr writes "True" or "False", which CBool in GetPageLayout reads back.
        pnlPage.Visible = boolShowPageNum
        cmm.INI_Write("Print", "Page Label", CStr(boolShowPageNum), mPublic.strINIPath)
    End Sub

    ''' <summary>
    ''' Show or Hide Note TextBox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub showNoteTextBox()
        pnlNote.Visible = boolShowNote
        cmm.INI_Write("Print", "Note TextBox", CStr(boolShowNote), mPublic.strINIPath)
    End Sub

    ''' <summary>
    ''' Show or Hide Charges
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowCharges()
        ' Column 4 holds the UL values that FillOptionGrid loads, so this hides or shows that
        ' column in the preview grid.
        grdOption.Columns(4).Visible = boolShowCharge
        cmm.INI_Write("Print", "Charge", CStr(boolShowCharge), mPublic.strINIPath)
    End Sub

    ''' <summary>
    ''' Show or Hide Surface Color Legend
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowSurfaceColorLegend()
        pnlSurface.Visible = boolShowSurfaceColor
        cmm.INI_Write("Print", "Surface Color", CStr(boolShowSurfaceColor), mPublic.strINIPath)
    End Sub

    ''' <summary>
    ''' Show or Hide Fabric Color Legend
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowFabricColorLegend()
        pnlLegend.Visible = booShowFabricColorLegend
        cmm.INI_Write("Print", "Fabric Color", CStr(booShowFabricColorLegend), mPublic.strINIPath)
    End Sub

    ''' <summary>
    ''' Change The Location And Height of Form Elements
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangePagelayout()
        ' Visible legend panels stack from the top, and pnlType sits right below them. pnlType
        ' grows by the height of each hidden legend panel. For example, with typeHeight 300 and a
        ' 60-high pnlLegend hidden but pnlSurface shown, pnlType starts at pnlSurface.Bottom and
        ' is 360 high.
        If boolShowSurfaceColor Then
            If booShowFabricColorLegend Then
                pnlSurface.Top = 0
                pnlLegend.Top = pnlSurface.Bottom
                pnlType.Top = pnlLegend.Bottom
                pnlType.Height = typeHeight
            Else
                pnlSurface.Top = 0
                pnlType.Top = pnlSurface.Bottom
                pnlType.Height = typeHeight + pnlLegend.Height
            End If
        Else
            If booShowFabricColorLegend Then
                pnlLegend.Top = 0
                pnlType.Top = pnlLegend.Bottom
                pnlType.Height = typeHeight + pnlSurface.Height
            Else
                pnlType.Top = 0
                pnlType.Height = typeHeight + pnlLegend.Height + pnlSurface.Height
            End If
        End If
        pnlTypeInfo.Top = pnlPicture.Bottom
        ' pnlNote is pulled 2 pixels up into pnlPreview's bottom edge.
        pnlNote.Top = pnlPreview.Bottom - 2
        ' When notes are hidden, pnlOptions moves up to pnlNote.Top and takes over the note space
        ' less 6. For example, OptionGridHeight 200 and a pnlNote height of 80 give 274.
        pnlOptions.Height = IIf(boolShowNote, OptionGridHeight, OptionGridHeight + pnlNote.Height - 6)
        pnlOptions.Top = IIf(boolShowNote, pnlNote.Bottom, pnlNote.Top)
    End Sub
    ''' <summary>
    ''' Call All The Procedure To View The Form Elements
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetPageLayout()
        ' The surface image is loaded and the panel shown first. ShowSurfaceColorLegend then sets
        ' the panel's final visibility from the flag.
        pnlSurface.BackgroundImage = SurfaceLegendImage()
        pnlSurface.Visible = True

        ' ChangePagelayout computes every height from these two base values, captured at load,
        ' so the panels start again from them.
        pnlOptions.Height = OptionGridHeight
        pnlType.Height = typeHeight

        ' The legend menus are offered only when colour legends exist. Either way, the two Show
        ' calls below write the flags to the INI file, so turning legends off also stores "False"
        ' for both keys.
        If mPublic.showColorLegend Then

            mnuSurface.Visible = True
            mnuFab.Visible = True
            ' CBool turns the stored text back into the flag and the menu check mark follows it.
            ' Stored text that CBool cannot parse raises an error.
            boolShowSurfaceColor = CBool(cmm.INI_Read("Print", "Surface Color", mPublic.strINIPath, "True"))
            mnuSurface.Checked = boolShowSurfaceColor
            booShowFabricColorLegend = CBool(cmm.INI_Read("Print", "Fabric Color", mPublic.strINIPath, "True"))
            mnuFab.Checked = booShowFabricColorLegend

        Else
            mnuSurface.Visible = False
            mnuFab.Visible = False
            boolShowSurfaceColor = False
            booShowFabricColorLegend = False
        End If
        ShowSurfaceColorLegend()
        ShowFabricColorLegend()

        boolShowPageNum = CBool(cmm.INI_Read("Print", "Page Label", mPublic.strINIPath, "True"))
        mnuPageNumber.Checked = boolShowPageNum
        ShowPageNum()

        boolShowNote = CBool(cmm.INI_Read("Print", "Note TextBox", mPublic.strINIPath, "True"))
        mnuNoteBox.Checked = boolShowNote
        showNoteTextBox()

        boolShowCharge = CBool(cmm.INI_Read("Print", "Charge", mPublic.strINIPath, "True"))
        mnuCharge.Checked = boolShowCharge

        ' ShowCharges hides or shows grid column 4 before the layout pass below.
        ShowCharges()
        ' Pending messages from the visibility changes are processed before ChangePagelayout reads
        ' panel bottoms.
        Application.DoEvents()
        ChangePagelayout()

    End Sub
#End Region
#Region " Save Notes As Bitmap "

    ''' <summary>
    ''' Save All Page Layout As Bitmap
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveAsBitmap()
        ' The default folder is the project path. Cancelling the dialog leaves without writing
        ' anything, and OK switches to the folder the dialog returns.
        Dim path As String = mPublic.strTheProjectPath
        Dim bmp As String
        Dim frm As New dlgSaveBitmap(mPublic.strTheProjectPath)
        With frm
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    path = .SaveTo
                Case Else
                    Exit Sub
            End Select
        End With
        Try
            ' One bitmap per panel type is written, named after the type. An error stops the loop
            ' at that type, and files written before it remain.
            For i As Integer = 0 To mPublic.TypeCount - 1
                bmp = path & "\" & mPublic.PanelTypeName(i) & ".bmp"
                If File.Exists(bmp) Then File.Delete(bmp)
                ' Written through a stream, so that the path is taken as File takes it.
                Using stream As FileStream = File.Create(bmp)
                    mPublic.PanelTypeDocument(i).Save(stream, Imaging.ImageFormat.Bmp)
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Save panel type as bitmap")
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Save Notes To .PTY File
    ''' </summary>
    ''' <param name="myIndex">Present Index</param>
    ''' <remarks></remarks>
    Private Sub SaveNotes(ByVal myIndex As Short)
        ' No file is opened between the three FreeFile calls, so they return the same number. With
        ' n = 1 the numbers are 1 for reading, 100 for the temporary file and 2 for appending.
        Dim projectFileNumber As Integer = FreeFile()
        Dim tempFile As Integer = FreeFile() + 99
        Dim projectFile As Integer = FreeFile() + 1
        pnlPreview.Focus()
        Try
            Dim find As Boolean = False

            ' The first Input open also requires the .pty file to exist. If it does not, the catch
            ' reports the error before anything is written.
            FileOpen(projectFileNumber, mPublic.strTheProjectPath & "\" & _
                                        mPublic.PanelTypeName(myIndex) & ".pty", _
                                        OpenMode.Input, , OpenShare.Default)
            Dim line As String
            ' The first pass only checks whether a "[Notes]" line exists anywhere in the file.
            While Not EOF(projectFileNumber)
                line = LineInput(projectFileNumber)
                If line = "[Notes]" Then
                    find = True
                    Exit While
                End If
            End While
            FileClose(projectFileNumber)
            ' The file is rewritten up to the marker and the rest is dropped. Lines before
            ' "[Notes]" are copied to a TMP file, and the TMP file then replaces the original.
            ' "[Notes]" must therefore be the last section, because anything after it is lost on
            ' save.
            If find Then
                FileOpen(projectFileNumber, mPublic.strTheProjectPath & "\" & _
                                    mPublic.PanelTypeName(myIndex) & ".pty", _
                                    OpenMode.Input, , OpenShare.Default)
                FileOpen(tempFile, mPublic.strTheProjectPath & "\" & _
                                        mPublic.PanelTypeName(myIndex) & "TMP.pty", _
                                        OpenMode.Output, , OpenShare.Default)
                Dim text As String
                While Not EOF(projectFileNumber)
                    text = LineInput(projectFileNumber)
                    If text <> "[Notes]" Then
                        PrintLine(tempFile, text)
                    Else
                        Exit While
                    End If
                End While
                FileClose(tempFile)
                FileClose(projectFileNumber)
                Kill(mPublic.strTheProjectPath & "\" & _
                                 mPublic.PanelTypeName(myIndex) & ".pty")
                Rename(mPublic.strTheProjectPath & "\" & _
                                          mPublic.PanelTypeName(myIndex) & "TMP.pty", mPublic.strTheProjectPath & "\" & _
                                          mPublic.PanelTypeName(myIndex) & ".pty")
            End If
            ' The shared Notes array is updated so that PaintPage and printing use the saved text.
            mPublic.Notes(myIndex, 0) = txtNote_1.Text
            mPublic.Notes(myIndex, 1) = txtNote_2.Text
            mPublic.Notes(myIndex, 2) = txtNote_3.Text
            ' Append adds a fresh "[Notes]" section at the end of the file, which the rewrite
            ' above kept free of any older one.
            FileOpen(projectFile, mPublic.strTheProjectPath & "\" & _
                                    mPublic.PanelTypeName(myIndex) & ".pty", _
                                    OpenMode.Append, , OpenShare.Default)
            PrintLine(projectFile, "[Notes]")
            PrintLine(projectFile, "Notes_0=" & mPublic.Notes(myIndex, 0))
            PrintLine(projectFile, "Notes_1=" & mPublic.Notes(myIndex, 1))
            PrintLine(projectFile, "Notes_2=" & mPublic.Notes(myIndex, 2))
            FileClose(projectFile)
            tbText.Text = "Saved"
        Catch ex As Exception
            MsgBox(ex.ToString & vbCr & ex.Message, MsgBoxStyle.Critical, "ProjectPanel")
        End Try
    End Sub

    ''' <summary>
    ''' Fill Grid Option
    ''' </summary>
    ''' <param name="n">Index</param>
    ''' <remarks></remarks>
    Private Sub FillOptionGrid(ByVal n As Integer)
        ' Without option data the grid keeps whatever it showed before.
        If mPublic.PanelOptionsView Is Nothing Then
            Exit Sub
        End If
        With grdOption
            ' Setting RowCount to 0 first clears the old rows. ItemCount + 1 rows follow because
            ' the items run from 0 to ItemCount inclusive. For example, ItemCount 4 gives 5 rows.
            .RowCount = 0
            .RowCount = mPublic.PanelOptionsView(n).ItemCount + 1
            For i As Integer = 1 To 3
                .Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next
            For i As Integer = 0 To mPublic.PanelOptionsView(n).ItemCount
                ' The header keeps each item's original index, so after the sort below the header
                ' numbers show where each row came from.
                .Rows(i).HeaderCell.Value = i.ToString
                grdOption(1, i).Value = mPublic.PanelOptionsView(n).PN(i)
                grdOption(2, i).Value = mPublic.PanelOptionsView(n).OC(i)
                grdOption(3, i).Value = mPublic.PanelOptionsView(n).OD(i)
                grdOption(4, i).Value = mPublic.PanelOptionsView(n).UL(i)
                grdOption(5, i).Value = mPublic.PanelOptionsView(n).IndexLevel(i)
                grdOption(0, i).Value = mPublic.PanelOptionsView(n).Side(i)
            Next
            ' Rows are sorted by column 0 (Side) after filling. PaintAllPages reads rows by
            ' position, so the data it records and prints is in this sorted order.
            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            ' With wrapping on in columns 1 to 3, AutoResizeRows sets each row's height from its
            ' wrapped text. PaintAllPages records those heights for printing.
            .AutoResizeRows()

        End With
    End Sub

    ''' <summary>
    ''' Paint Page
    ''' </summary>
    ''' <param name="Index">Index</param>
    ''' <remarks></remarks>
    Public Sub PaintPage(ByVal Index As Short)
        If mPublic.showColorLegend Then
            For i As Int32 = 0 To 1
                ' The two fabric-legend labels take that page's legend text, with two spaces in
                ' front.
                mPublic.ColorLegend_Text(i).Text = "  " & mPublic.Fabric_Color_Legend(Index, i)
            Next
            ' The pass with i = 0 fills the outside labels from slot 0 of OutsideColorTextLabel.
            ' The pass with i = 1 fills the inside labels from slot 1 of InsideColorTextLabel. An
            ' empty entry hides its label, and any other entry sets its text and top and follows
            ' ShowColorLabel.
            For i As Int32 = 0 To 1
                If i = 0 Then
                    For ii As Integer = 0 To mPublic.ColorLabelIndex
                        If mPublic.OutsideColorTextLabel(Index, i, ii) <> "" Then
                            mPublic.ColorText_Out(ii).Text = mPublic.OutsideColorTextLabel(Index, i, ii)
                            mPublic.ColorText_Out(ii).Top = mPublic.OutsideColorTextTop(Index, i, ii)
                            mPublic.ColorText_Out(ii).Visible = mPublic.ShowColorLabel
                        Else
                            mPublic.ColorText_Out(ii).Visible = False
                        End If
                    Next
                Else
                    For ii As Integer = 0 To mPublic.ColorLabelIndex
                        If mPublic.InsideColorTextLabel(Index, i, ii) <> "" Then
                            mPublic.ColorText_In(ii).Text = mPublic.InsideColorTextLabel(Index, i, ii)
                            mPublic.ColorText_In(ii).Top = mPublic.InsideColorTextTop(Index, i, ii)
                            mPublic.ColorText_In(ii).Visible = mPublic.ShowColorLabel
                        Else
                            mPublic.ColorText_In(ii).Visible = False
                        End If
                    Next
                End If
            Next
        End If
        picPanelTypePreview.Image = mPublic.PanelTypeDocument(Index)
        lblProjectName.Text = mPublic.strTheProjectName
        lblPanelType.Text = mPublic.PanelTypeName(Index)
        lblTypeDesc.Text = mPublic.PanelTypeDescription(Index)
        ' lblM holds the 1-based page number. The save and navigation handlers turn it back into
        ' an index as lblM - 1.
        lblM.Text = CStr(Index + 1)
        lblN.Text = CStr(mPublic.TypeCount)


        ' CurrentPage tracks the page on screen, which copy, paste and PanelTypeToExport all use.
        mPublic.CurrentPage = Index
        FillOptionGrid(Index)
        ' The note boxes are reloaded from the shared array, so moving to another page replaces
        ' unsaved edits with the stored notes.
        txtNote_1.Text = mPublic.Notes(Index, 0)
        txtNote_2.Text = mPublic.Notes(Index, 1)
        txtNote_3.Text = mPublic.Notes(Index, 2)
    End Sub

#End Region
#Region "ToolStrib Menu Events"
#Region "Navigate"
    ''' <summary>
    ''' pageIndex is the index NavigatePage moves from and checks against 0 and TypeCount - 1.
    ''' </summary>
    Private pageIndex As Int16 'Page Index
    ''' <summary>
    ''' Moves from pageIndex and stops at the ends with a message. For example, with 3 types and
    ''' pageIndex 1, "NextPage" paints page 2, and a second "NextPage" shows "This is the last
    ''' page.".
    ''' </summary>
    Private Sub NavigatePage(ByVal direction As String, ByVal pg As Int16)
        Select Case direction
            Case "PrePage"
                If pageIndex <= 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Select
                End If
                pageIndex -= 1
                PaintPage(pageIndex)
            Case "NextPage"
                If pageIndex = mPublic.TypeCount - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Select
                End If
                pageIndex += 1
                PaintPage(pageIndex)
            Case "Last"
                If pageIndex = mPublic.TypeCount - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Select
                End If
                pageIndex = mPublic.TypeCount - 1
                PaintPage(pageIndex)
            Case "First"
                If pageIndex = 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Select
                End If
                pageIndex = 0
                PaintPage(0)
        End Select
    End Sub

    ''' <summary>
    ''' Enter and Down move focus to the next note box, and Up moves to the previous one. PageDown,
    ''' PageUp, Home and End turn the page through NavigatePage.
    ''' </summary>
    Private Sub TextBoxKeyDown(ByVal sender As TextBox, ByVal e As KeyEventArgs)
        Dim myIndex As Short = CInt(lblM.Text) - 1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If sender Is txtNote_1 Then
                txtNote_2.Focus()
            ElseIf sender Is txtNote_2 Then
                txtNote_3.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If sender Is txtNote_2 Then
                txtNote_1.Focus()
            ElseIf sender Is txtNote_3 Then
                txtNote_2.Focus()
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            NavigatePage("NextPage", myIndex)
        ElseIf e.KeyCode = Keys.PageUp Then
            NavigatePage("PrePage", myIndex)
        ElseIf e.KeyCode = Keys.Home Then
            NavigatePage("First", myIndex)
        ElseIf e.KeyCode = Keys.End Then
            NavigatePage("Last", myIndex)
        End If
    End Sub
    Private Sub txtNote_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_1.KeyDown
        ' MaxTextLength runs during KeyDown, before the typed character is added. The width it
        ' checks is therefore that of the text before this key.
        TextBoxKeyDown(txtNote_1, e)
        MaxTextLength(txtNote_1)
    End Sub
    Private Sub txtNote_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_1.LostFocus
        ' Clearing the selection on leaving keeps text from staying highlighted when the box is
        ' not focused.
        txtNote_1.SelectionLength = 0
    End Sub

    Private Sub txtNote_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_2.KeyDown
        TextBoxKeyDown(txtNote_2, e)
        MaxTextLength(txtNote_2)
    End Sub
    Private Sub txtNote_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_2.LostFocus
        txtNote_2.SelectionLength = 0
    End Sub


    Private Sub txtNote_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_3.KeyDown
        TextBoxKeyDown(txtNote_3, e)
        MaxTextLength(txtNote_3)
    End Sub
    Private Sub txtNote_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_3.LostFocus
        txtNote_3.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The limit goes back to 100 characters on every key. Once the text is wider than 375 pixels,
    ''' the limit is frozen at the current length so no more characters fit. For example, 40
    ''' characters measuring 380 pixels cap the box at 40, and deleting below 375 restores 100 on
    ''' the next key.
    ''' </summary>
    Private Sub MaxTextLength(ByVal sender As TextBox)
        sender.MaxLength = 100
        If TextSize(sender.Text, sender.Font.Name, sender.Font.Size).Width > 375 Then
            sender.MaxLength = Len(sender.Text)
        End If

    End Sub


    Private Function TextSize(ByVal txt As String, ByVal fnt_name As String, ByVal fnt_size As Single) As SizeF
        ' A font with the same name and size but default style is measured on a Graphics from this
        ' form. The Using block disposes both objects.
        Using fnt As New Font(fnt_name, fnt_size), gr As Graphics = Me.CreateGraphics()
            Return gr.MeasureString(txt, fnt)
        End Using
    End Function
#End Region
#Region " Menu Export "
    Private Sub mnuWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWord.Click
        If Wait Then Exit Sub
        Export2Word()
    End Sub

    Private Sub ExportToPDF()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The rectangle comes from the existing component's page before the loop and shrinks
            ' by 72 on each side. For example, a 612 by 792 rectangle becomes 468 by 648, starting
            ' at 72,72.
            Dim rc As RectangleF = C1Pdf.PageRectangle
            rc.Inflate(-72, -72)
            For i As Integer = 0 To mPublic.TypeCount - 1
                ' A new document per type gives each type its own one-page PDF named after the
                ' type. An existing file of that name is deleted first.
                C1Pdf = New C1PdfDocument
                C1Pdf.DrawImage(mPublic.PanelTypeDocument(i), rc)
                If File.Exists(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(i) & ".pdf") Then
                    Kill(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(i) & ".pdf")
                End If
                C1Pdf.Save(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(i) & ".pdf")
                ' When a default value is registered for ".pdf", the file is opened through the
                ' shell. Otherwise the user is told where it was saved. An error stops the loop,
                ' and the cursor is reset afterwards.
                If My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\.pdf", "", Nothing) IsNot Nothing Then
                    Diagnostics.Process.Start(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(i) & ".pdf")
                Else
                    MsgBox(mPublic.PanelTypeName(i) & ".pdf has been saved at " & vbCr & Chr(34) & mPublic.strTheProjectPath & Chr(34) & ".", MsgBoxStyle.Information, "ProjectPanel")
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "PDF Error")
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub mnuPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPDF.Click
        If Wait Then Exit Sub
        ExportToPDF()
    End Sub

    Private Sub mnuExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExcel.Click
        If Wait Then Exit Sub
        Export2Excel()
    End Sub
#End Region
#Region "Menu Save - Bitmap - Exit - Page Setup"
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If Wait Then Exit Sub
        ' Notes are saved for the page number shown in lblM.
        SaveNotes(CShort(lblM.Text) - 1)
    End Sub
    Private Sub mnuPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
        If Wait Then Exit Sub
        PageSetup()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Sets the flag, which ClosePrintPreview exposes, and closes the form.
        ClosePreview = True
        Me.Close()
    End Sub
    Private Sub mnuBitmap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBitmap.Click
        If Wait Then Exit Sub
        SaveAsBitmap()
    End Sub
#End Region
    Dim bCopy As Boolean
#Region "Copy To ClipBoard"
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        If Wait Then Exit Sub
        CopyToClipboard(mPublic.CurrentPage)
        ' This flag is set after each copy of the current page to the clipboard.
        bCopy = True
    End Sub


    ''' <summary>
    ''' Each type is painted in turn so the grid holds its rows. The cells, row heights and column
    ''' widths are then copied into shared arrays indexed by type, which printing reads.
    ''' </summary>
    Private Sub PaintAllPages()
        For i As Int16 = 0 To mPublic.TypeCount - 1
            PaintPage(i)
            mPublic.OptionGridRows(i) = mPublic.PanelOptionsView(i).ItemCount + 1
            For g As Integer = 0 To mPublic.OptionGridRows(i) - 1
                ' Column 1 is stored through ToString, while the other columns keep the cell's
                ' value as it is.
                mPublic.OptionGridData(i, 1, g) = grdOption(1, g).Value.ToString
                mPublic.OptionGridData(i, 2, g) = grdOption(2, g).Value
                mPublic.OptionGridData(i, 3, g) = grdOption(3, g).Value
                mPublic.OptionGridData(i, 4, g) = grdOption(4, g).Value
                mPublic.OptionGridData(i, 5, g) = grdOption(5, g).Value
                mPublic.OptionGridData(i, 0, g) = grdOption(0, g).Value
                mPublic.OptionGridRowHeight(i, g) = grdOption.Rows(g).Height
                ' Printing draws the cells in the grid's DefaultCellStyle font, not in the rows'
                ' font that sized the row, so the recorded height also holds each cell's lines in it.
                For c As Integer = 0 To 4
                    ' The measure loop covers columns 0 to 4 and keeps the larger height. For
                    ' example, a 22-pixel row whose tallest cell measures 34 is recorded as 34.
                    mPublic.OptionGridRowHeight(i, g) = Math.Max(mPublic.OptionGridRowHeight(i, g), TextRenderer.MeasureText(CStr(grdOption(c, g).Value), grdOption.DefaultCellStyle.Font).Height)
                Next
            Next
            mPublic.OptionGridColWidth(i, 0) = grdOption.Columns(0).Width
            mPublic.OptionGridColWidth(i, 1) = grdOption.Columns(1).Width
            mPublic.OptionGridColWidth(i, 2) = grdOption.Columns(2).Width
            mPublic.OptionGridColWidth(i, 3) = grdOption.Columns(3).Width
            mPublic.OptionGridColWidth(i, 4) = grdOption.Columns(4).Width
            mPublic.OptionGridColWidth(i, 5) = grdOption.Columns(5).Width
        Next
        ' The form ends on the first page. With a single type, the loop already left page 0 on
        ' screen.
        If mPublic.TypeCount > 1 Then
            PaintPage(0)
        End If
    End Sub
#End Region
#Region " Menu Show Hide "
    ''' <summary>
    ''' The legend and note toggles save their flag and then relayout, because hiding these panels
    ''' changes other panels' positions. The page-number and charge toggles do not relayout.
    ''' </summary>
    Private Sub mnuFab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFab.Click
        If Wait Then Exit Sub
        With mnuFab
            .Checked = Not .Checked
            booShowFabricColorLegend = .Checked
            ShowFabricColorLegend()
            ChangePagelayout()
        End With
    End Sub

    Private Sub mnuSurface_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSurface.Click
        If Wait Then Exit Sub
        With mnuSurface
            .Checked = Not .Checked
            boolShowSurfaceColor = .Checked
            ShowSurfaceColorLegend()
            ChangePagelayout()
        End With
    End Sub

    Private Sub mnuPageNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPageNumber.Click
        If Wait Then Exit Sub
        With mnuPageNumber
            .Checked = Not .Checked
            boolShowPageNum = .Checked
            ShowPageNum()
        End With
    End Sub

    Private Sub mnuNoteBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteBox.Click
        If Wait Then Exit Sub
        With mnuNoteBox
            .Checked = Not .Checked
            boolShowNote = .Checked
            showNoteTextBox()
            ChangePagelayout()
        End With
    End Sub

    Private Sub mnuCharge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCharge.Click
        If Wait Then Exit Sub
        With mnuCharge
            .Checked = Not .Checked
            boolShowCharge = .Checked
            ShowCharges()
        End With
    End Sub
#End Region
#Region " Tool Strip "
    Private Sub tbrPrint_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tbrPrint.ItemClicked
        If Wait Then Exit Sub
        ' The clicked item's Tag picks the action, and items whose Tag matches none of these do
        ' nothing here. The "X" item closes without setting ClosePreview.
        Select Case e.ClickedItem.Tag.ToString
            Case "Save"
                SaveNotes(CShort(lblM.Text) - 1)
            Case "WordApp"
                Export2Word()
            Case "PDF"
                ExportToPDF()
            Case "ExcelApp"
                Export2Excel()
            Case "X"
                Me.Close()
            Case "Target"
                SetFormSize()
            Case "Preview"
                DoPrintPreview()
            Case "Print"
                DoPrint()
        End Select
    End Sub
    ''' <summary>
    ''' Minimaze or Restore Form Height
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormSize()
        ' The toggle only changes the Minimazed flag and the arrow image, which MinimazeForm
        ' exposes. Load hides Target unless the form runs inside ProjectSpec, so outside it this
        ' does nothing.
        If Target.Visible Then
            If Not Minimazed Then
                Minimazed = True
                Target.Image = My.Resources.arrowGreenDown
            Else
                Minimazed = False
                Target.Image = My.Resources.arrowGreenup
            End If
        End If
    End Sub
#End Region
    '------------------------------------ ACAD
#Region "International"
    Public Sub acadCommand(ByRef Cmd As String)
        ' The application window is brought forward by its caption, then Cmd plus a carriage
        ' return is queued on the active document's command line. The active document is looked up
        ' on each call.
        Dim acadApp As AcadApplication = CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication)
        AppActivate(acadApp.Caption)
        Dim acadDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        acadDoc.SendStringToExecute(Cmd & vbCr, True, False, False)
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While a paste is in progress, the timer polls the right mouse button. A negative result
        ' means the button is down, which ends paste mode and shows the form that DoPasteToAutoCAD
        ' hid.
        If PasteToAutoCAD Then
            If PBComm.cCaptureKey.GetAsyncKeyState(Keys.RButton) < 0 Then
                PasteToAutoCAD = False
                Show()
            End If
        End If
    End Sub
#End Region
#Region " Paste"

    ''' <summary>
    ''' Copy Current Page To Clipboard
    ''' </summary>
    ''' <param name="index">Page Index</param>
    ''' <remarks></remarks>
    Private Sub CopyToClipboard(ByVal index As Integer)
        ' The clipboard is cleared, then the page bitmap is placed on it under the "Bitmap"
        ' format.
        Clipboard.Clear()
        Clipboard.SetData("Bitmap", mPublic.PanelTypeDocument(index))
    End Sub

    ''' <summary>
    ''' Paste Active Page To AutoCAD
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ACAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ACAD.Click, mnuPasteToACAD.Click
        DoPasteToAutoCAD(mPublic.CurrentPage, False)
    End Sub


    Private Sub mnuPasteAllToACAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteAllToACAD.Click
        ' The last index is passed with pasteAll True, so DoPasteToAutoCAD pastes every page from
        ' 0 up to it.
        DoPasteToAutoCAD(mPublic.TypeCount - 1, True)
    End Sub
    ''' <summary>
    ''' Select To Paste One Page Or All 
    ''' </summary>
    ''' <param name="index">Index</param>
    ''' <param name="pasteAll">Paste Whole Document</param>
    ''' <remarks></remarks>
    Private Sub DoPasteToAutoCAD(Optional ByVal index As Integer = 0, Optional ByVal pasteAll As Boolean = True)
        If Wait Then Return
        ' The form is hidden and the paste flag set, and Timer1 watches for a right click to bring
        ' the form back.
        Hide()
        PasteToAutoCAD = True
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Paste Error")
            Return
        End Try
        If pasteAll Then
            ' For example, with 3 types this pastes pages 0, 1 and 2. Each Paste replaces the
            ' clipboard before queueing its own paste command.
            For i As Integer = 0 To index
                Paste(i)
            Next
        Else
            Paste(index)
        End If

    End Sub


    ''' <summary>
    ''' Paste DRAWING To AutoCAD
    ''' </summary>
    ''' <param name="Index">Index</param>
    ''' <remarks></remarks>
    Private Sub Paste(ByVal Index As Integer)
        CopyToClipboard(Index)
        ' "_.pasteclip" uses the underscore for the English command name and the dot for the
        ' built-in command, followed by a carriage return to run it.
        objACADDoc.SendStringToExecute("_.pasteclip" & vbCr, True, False, False)
    End Sub

    Public Property PasteToAutoCAD() As Boolean
        Get
            Return pasted
        End Get
        Set(ByVal value As Boolean)
            pasted = value
        End Set
    End Property

    Public ReadOnly Property PanelTypeToExport() As Bitmap
        Get
            ' Returns the page image for CurrentPage, which is the page PaintPage last showed.
            Return mPublic.PanelTypeDocument(mPublic.CurrentPage)
        End Get
    End Property
#End Region

#Region "Paint Pages"
    Private Sub Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Last.Click
        ' Each button passes the shown page number, but NavigatePage moves from its pageIndex
        ' field.
        NavigatePage("Last", CInt(lblM.Text) - 1)
    End Sub

    Private Sub First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles First.Click
        If Wait Then Exit Sub
        NavigatePage("First", CInt(lblM.Text) - 1)
    End Sub

    Private Sub PrePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrePage.Click
        If Wait Then Exit Sub
        NavigatePage("PrePage", CInt(lblM.Text) - 1)
    End Sub

    Private Sub NextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextPage.Click
        If Wait Then Exit Sub
        NavigatePage("NextPage", CInt(lblM.Text) - 1)
    End Sub

#End Region
#End Region
    Private Sub frmPrintPreview_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseHover
        Me.Focus()
    End Sub

    Private Sub frmPrintPreview_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' During the paint pass, any runtime error skips to the next statement. Wait blocks the
        ' other handlers until every page has been recorded.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Wait = True
        PaintAllPages()
        Me.Cursor = Cursors.Default
        Wait = False
    End Sub

    Private Sub frmPrintPreview_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Activated sets full opacity and keeps the form above other windows.
        Me.Opacity = 100
        Me.TopMost = True
    End Sub

    Private Sub frmPrintPreview_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Base heights are restored and "PrintClosed" is written to the INI file. Paste mode ends
        ' and the timer stops, so no right-click polling goes on after close.
        pnlOptions.Height = OptionGridHeight
        pnlType.Height = typeHeight
        cmm.INI_Write("Print", "PrintClosed", "True", mPublic.strINIPath)
        PasteToAutoCAD = False
        Timer1.Enabled = False
    End Sub

    Private Sub frmPrintPreview_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = mPublic.FormIcon
        Me.Height = mPublic.FormPreviewHeight
        Me.Width = mPublic.FormPreviewWidth
        Dim m As PBComm.cDisableCloseButton
        ' The form is placed at the top right of the primary working area. For example, a
        ' 1920-wide area and a 700-wide form give x = 1220.
        Me.DesktopLocation = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, Screen.PrimaryScreen.WorkingArea.Top)
        m = New PBComm.cDisableCloseButton
        m.DisableCloseButton(Me.Handle)
        ' The labels are created before the base heights are captured, and the heights are
        ' captured before ChangePagelayout and GetPageLayout resize the panels.
        SetControlArray()
        OptionGridHeight = pnlOptions.Height
        typeHeight = pnlType.Height
        ' Indices follow the designer's AddRange order: 8 separator, 9 PrePage, 10 First,
        ' 11 NextPage, 12 Last. Reordering the toolbar changes which items these lines affect.
        If mPublic.TypeCount <= 1 Then
            With Me.tbrPrint
                .Items(12).Visible = False
                .Items(8).Visible = False
                .Items(9).Visible = False
                .Items(10).Visible = False
                .Items(11).Visible = False
            End With
        Else
            With Me.tbrPrint
                .Items(11).Visible = True
                .Items(12).Visible = True
                .Items(8).Visible = True
                .Items(9).Visible = True
                .Items(10).Visible = True
            End With

        End If
        ' This first layout uses the starting flags. GetPageLayout below reads the saved flags and
        ' lays the form out again.
        ChangePagelayout()
        ' Inside ProjectSpec, pasting is turned off and the Target button stays available.
        ' Otherwise pasting is allowed and Target is hidden.
        If mPublic.RunInsideProjectSpec Then
            mnuPasteToACAD.Enabled = False
            ACAD.Enabled = False

        Else
            mnuPasteToACAD.Enabled = True
            ACAD.Enabled = True
            Me.Target.Visible = False
        End If

        GetPageLayout()
        ' The timer starts last, so right-click polling for paste mode only begins once the form
        ' is set up.
        Timer1.Enabled = True
        m = Nothing
    End Sub
End Class
