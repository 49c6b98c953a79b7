Imports System.Drawing
Imports System.Windows.Forms
Imports PBComm

''' <summary>
''' The print preview's jobs, run on the preview that LoadPrintPreview opens for two panel types
''' (A and B) of a project folder, through its own menus, buttons and dialogs.
''' </summary>
Public Class PBPrintTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pbprint" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' This ini is handed to LoadPrintPreview, and the tests read its Print section back to see
    ''' what the preview wrote.
    ''' </summary>
    Private ReadOnly ini As String = folder & "\Print.ini"
    Private ReadOnly comm As New cComm
    Private preview As Form

    Public Sub New()
        Directory.CreateDirectory(folder)
        For Each type As String In {"A", "B"}
            ' Each type file starts with just these two lines. NotesAreSavedIntoTheirPanelTypeFile
            ' compares the whole file against them.
            File.WriteAllLines(folder & "\" & type & ".pty", {"[Panel Type]", "Name=" & type})
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied to an array first because closing a form removes it from that
        ' collection while it is being enumerated. Closing every form, dialogs included, leaves
        ' none for the next test.
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            window.Close()
        Next
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Picture(ByVal color As Color) As Bitmap
        ' Each picture is 300 by 200. Pasted expects 150 by 100, which is this size at 50%.
        Dim bmp As New Bitmap(300, 200)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(color)
        End Using
        Return bmp
    End Function

    ''' <summary>Opens the preview of the given types as the designer does, and waits until it is shown.</summary>
    Private Function OpenPreview(Optional ByVal types As String() = Nothing, Optional ByVal isProjectSpc As Boolean = False, Optional ByVal colors As String = Nothing, Optional ByVal inFolder As String = Nothing) As Form
        types = If(types, {"A", "B"})
        Dim count As Integer = types.Length
        ' Every type gets one option row on level 1. Its OD text holds four lines in one string.
        Dim options(count - 1) As cPanelBuilder.PanelOptionPreviewType
        Dim notes(count - 1, 2) As String
        Dim legend(count - 1, 1) As String
        For i As Integer = 0 To count - 1
            options(i).ItemCount = 0
            options(i).Side = {"L"} : options(i).PN = {"PN" & i} : options(i).OC = {"OC"} : options(i).OD = {String.Join(Environment.NewLine, {"Option", "Frame", "Glides", "Top cap"})}
            options(i).UL = {"1"} : options(i).IndexLevel = {1}
            legend(i, 0) = "Fabric 1,Fabric 2" : legend(i, 1) = "Fabric 1,Fabric 2"
        Next
        ' When inFolder is Nothing, each name gets the test folder as a prefix. When it is "",
        ' bare names such as "A.pty" are passed.
        Dim files As String() = types.Select(Function(t) If(inFolder, folder & "\") & t & ".pty").ToArray()
        ' The first type's picture is red and every later one is blue. The Select overload that
        ' takes an index is used only to tell the first apart.
        Dim pictures As Bitmap() = types.Select(Function(t, i) Picture(If(i = 0, Color.Red, Color.Blue))).ToArray()
        ' Quantities default to "1|1" per type and colours to "a|b" per type, joined with ";". The
        ' last argument is True only when the caller gives colours. LoadPrintPreview must return
        ' True.
        Assert.True(New PBPrint.cPanelTypePreview().LoadPrintPreview(pictures, String.Join(";", types.Select(Function(t) "1|1")), If(colors, String.Join(";", types.Select(Function(t) "a|b"))), files, legend, 710, Picture(Color.Green), notes, 0, count, types, options, SystemIcons.Application, ini, isProjectSpc, 530, colors IsNot Nothing))
        ' The preview is found by its form name, and Settle lets it finish showing before the
        ' tests touch its controls.
        preview = Application.OpenForms("frmPrintPreview")
        Dialogs.Settle()
        Return preview
    End Function

    ''' <summary>How often pattern is found in the file, read byte by byte as text.</summary>
    Private Shared Function Matches(ByVal fileName As String, ByVal pattern As String) As Integer
        ' Code page 28591 maps each byte to exactly one character, so a binary PDF can be searched
        ' with a regex without any bytes being lost or merged.
        Return System.Text.RegularExpressions.Regex.Matches(System.Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(fileName)), pattern).Count
    End Function

    Private Function Item(ByVal name As String) As ToolStripItem
        ' The search goes level by level by Name: first the items of every tool strip on the
        ' preview, then the drop-down items of any menu items found. ToArray fixes each level
        ' before the next pass, and a name found nowhere throws ArgumentException.
        Dim items As IEnumerable(Of ToolStripItem) = preview.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)())
        Do
            Dim found As ToolStripItem = items.FirstOrDefault(Function(i) i.Name = name)
            If found IsNot Nothing Then Return found
            items = items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)()).ToArray()
        Loop While items.Any()
        Throw New ArgumentException(name)
    End Function

    Private Function Text(ByVal name As String) As String
        ' Only the first control with that name anywhere in the preview is used. A name that
        ' matches nothing makes the (0) index throw.
        Return preview.Controls.Find(name, True)(0).Text
    End Function

    <Fact>
    Public Sub PagesMoveWithTheButtonsAndTheKeys()
        ' The colours "a|;a|b" leave A's second colour empty while B has both.
        OpenPreview(colors:="a|;a|b")
        Assert.Equal({"1", "A"}, {Text("lblM"), Text("lblPanelType")})
        Assert.False(preview.Controls.Find("lblColorText_In0", True)(0).Visible)
        ' Exactly one window has to open during the two NextPage clicks; it is answered with OK.
        ' The second click leaves the page at 2, the last one.
        Using New Dialogs("OK")
            Item("NextPage").PerformClick()
            Assert.Equal({"2", "B"}, {Text("lblM"), Text("lblPanelType")})
            ' The colour label that A leaves empty shows B's text.
            Assert.True(preview.Controls.Find("lblColorText_In0", True)(0).Visible)
            Item("NextPage").PerformClick()
            Assert.Equal("2", Text("lblM"))
        End Using
        Item("First").PerformClick()
        Assert.Equal("1", Text("lblM"))
        Item("Last").PerformClick()
        Assert.Equal("2", Text("lblM"))
        Item("PrePage").PerformClick()
        Assert.Equal("1", Text("lblM"))

        Dim note As Control = preview.Controls.Find("txtNote_1", True)(0)
        ' The page keys act on a note box as well: PageDown moves on one page and Home goes back
        ' to the first.
        Dialogs.KeyDown(note, Keys.PageDown)
        Assert.Equal("2", Text("lblM"))
        Dialogs.KeyDown(note, Keys.Home)
        Assert.Equal("1", Text("lblM"))
    End Sub
    <Fact>
    Public Sub OneTypeHidesOnlyTheNavigation()
        ' A type file named without its folder opens too.
        OpenPreview({"A"}, inFolder:="")
        Assert.True(Item("PDF").Available)
        Assert.False(Item("PrePage").Available Or Item("First").Available Or Item("NextPage").Available Or Item("Last").Available)
    End Sub

    <Fact>
    Public Sub NotesAreSavedIntoTheirPanelTypeFile()
        OpenPreview()
        ' On page 2 the notes belong to B. txtNote_1 and txtNote_2 are saved as Notes_0 and
        ' Notes_1, Notes_2 stays empty, and A.pty is left as the constructor wrote it.
        Item("NextPage").PerformClick()
        preview.Controls.Find("txtNote_1", True)(0).Text = "first"
        ' Save sits on a tool strip rather than in a menu, so Dialogs.Click clicks it with the
        ' mouse.
        Dialogs.Click(Item("Save"))
        preview.Controls.Find("txtNote_2", True)(0).Text = "second"
        Dialogs.Click(Item("Save"))

        Assert.Equal({"[Panel Type]", "Name=B", "[Notes]", "Notes_0=first", "Notes_1=second", "Notes_2="}, File.ReadAllLines(folder & "\B.pty"))
        Assert.Equal({"[Panel Type]", "Name=A"}, File.ReadAllLines(folder & "\A.pty"))
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheDocument()
        OpenPreview()
        Dim shown As PrintPreviewDialog = Nothing
        ' The three answers go to the windows in the order they open. The last one keeps the
        ' PrintPreviewDialog it receives and closes it, so its document can be checked afterwards.
        Using New Dialogs("OK", "Yes", Sub(f)
                                             shown = DirectCast(f, PrintPreviewDialog)
                                             f.Close()
                                         End Sub)
            Dialogs.Click(Item("Printpreview"))
        End Using
        Assert.Equal("Project Panel", shown.Document.DocumentName)
        ' The pages draw each option row in the recorded height and the grid's DefaultCellStyle font.
        Dim heights As Integer(,) = GetType(PBPrint.cPanelTypePreview).Assembly.GetType("PBPrint.mPublic").GetField("OptionGridRowHeight").GetValue(Nothing)
        Dim grid As DataGridView = preview.Controls.Find("grdOption", True)(0)
        Using g As Graphics = grid.CreateGraphics()
            Assert.True(g.MeasureString(grid(3, 0).Value, grid.DefaultCellStyle.Font).Height <= heights(0, 0))
        End Using
    End Sub

    ''' <summary>
    ''' Print, also after a Print Preview, writes a page for each type, drawn as a picture of the
    ''' page, as the preview shows it (the printer's own text would land elsewhere).
    ''' </summary>
    <Fact>
    Public Sub PrintWritesEveryTypeToThePrinter()
        ' The test expects the printer to write a new file into HOME/PDF. The count taken
        ' beforehand keeps files left there by earlier runs from counting.
        Dim printed As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before As Integer = If(Directory.Exists(printed), Directory.GetFiles(printed).Length, 0)
        OpenPreview()
        Using New Dialogs("OK", "Yes", Sub(f) f.Close())
            Dialogs.Click(Item("Printpreview"))
        End Using
        Using New Dialogs("OK", "No")
            Dialogs.Click(Item("Print"))
        End Using
        Dim until As Date = Now.AddSeconds(30)
        ' The loop waits up to 30 seconds for the new file, settling every 500 ms so the windows
        ' keep handling their messages.
        Do While Now < until AndAlso (Not Directory.Exists(printed) OrElse Directory.GetFiles(printed).Length = before)
            Dialogs.Settle(500)
        Loop
        Assert.Equal(before + 1, Directory.GetFiles(printed).Length)
        Dim pdf As String = Directory.GetFiles(printed).OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
        ' The lookahead skips the /Pages tree node, so only page objects are counted: one for each
        ' of the two types.
        Assert.Equal(2, Matches(pdf, "/Type\s*/Page(?!s)"))
        Assert.Equal(0, Matches(pdf, "/Font"))
    End Sub
    <Fact>
    Public Sub PageSetupTakesTheChosenPage()
        OpenPreview()
        Using New Dialogs(Sub(f)
                              ' The landscape choice is made through the radio button named
                              ' radio_landscape. The document is then read from the preview's
                              ' non-public myPrintDocument property.
                              Dialogs.Find(Of RadioButton)(f, Function(r) r.Name = "radio_landscape").Checked = True
                              Dialogs.Press(f, "OK")
                          End Sub)
            Item("mnuPageSetup").PerformClick()
        End Using
        Dim document As Printing.PrintDocument = preview.GetType().GetProperty("myPrintDocument", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(preview)
        Assert.True(document.DefaultPageSettings.Landscape)
    End Sub

    <Fact>
    Public Sub CopyPutsThePageOnTheClipboard()
        OpenPreview()
        ' Clearing first makes sure any image on the clipboard came from Copy.
        Clipboard.Clear()
        Item("mnuCopy").PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub SaveAsBitmapWritesABitmapOfEachTypeWhereChosen()
        OpenPreview()
        Dim chosen As String = Directory.CreateDirectory(folder & "/bitmaps").FullName
        Using New Dialogs(Sub(f)
                              ' The dialog's text box has to start out holding the project folder
                              ' before it is pointed at the bitmaps subfolder.
                              Assert.Equal(folder, Dialogs.Find(Of TextBox)(f, Function(t) True).Text)
                              Dialogs.Find(Of TextBox)(f, Function(t) True).Text = chosen
                              Dialogs.Press(f, "OK")
                          End Sub)
            Item("mnuBitmap").PerformClick()
        End Using
        For Each type As String In {"A", "B"}
            ' Each file must decode as a BMP, checked by its RawFormat GUID, not just by its
            ' extension.
            Assert.Equal(Imaging.ImageFormat.Bmp.Guid, Image.FromFile(chosen & "/" & type & ".bmp").RawFormat.Guid)
        Next
    End Sub

    <Fact>
    Public Sub PdfHoldsOnlyItsOwnTypesPicture()
        OpenPreview()
        ' One OK answers the window for each type's PDF, and each PDF must hold exactly one image
        ' object.
        Using New Dialogs("OK", "OK")
            Dialogs.Click(Item("PDF"))
        End Using
        For Each type As String In {"A", "B"}
            Assert.Equal(1, Matches(folder & "\" & type & ".pdf", "/Subtype\s*/Image"))
        Next
        ' A PDF that can't be written is reported.
        File.Delete(folder & "/A.pdf")
        ' A folder named A.pdf blocks the file from being written. The single answer then requires
        ' that the one window opening is titled "PDF Error".
        Directory.CreateDirectory(folder & "/A.pdf")
        Using New Dialogs(Sub(f)
                              Assert.Equal("PDF Error", f.Text)
                              Dialogs.Press(f, "OK")
                          End Sub)
            Dialogs.Click(Item("PDF"))
        End Using
    End Sub

    ''' <summary>
    ''' The printed grid is split into column ranges that each fit between the margins, past a
    ''' hidden column and an empty database cell; without page numbers too, the pages end; centred,
    ''' a range sits halfway between the margins.
    ''' </summary>
    <Fact>
    Public Sub PrintedGridIsSplitIntoRangesCentredBetweenTheMargins()
        OpenPreview()
        ' Column 0 is hidden and column 1 holds DBNull, so the ranges have to be built past both.
        ' Each column is 400 wide.
        Dim grid As New DataGridView With {.ColumnCount = 4, .AllowUserToAddRows = False}
        grid.Columns(0).Visible = False
        For Each column As DataGridViewColumn In grid.Columns
            column.Width = 400
        Next
        grid.Rows.Add("L", DBNull.Value, "b", "c")
        Dim lefts As New List(Of Single)
        ' A Dialogs with no answers makes any window that opens fail the test when it is disposed.
        Using none As New Dialogs(), page As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(page)
            For Each margin As Integer In {0, 100}
                Dim document As New Printing.PrintDocument
                ' The left and right margins add up to 100 in both passes, so the width between
                ' them stays the same and only the left margin changes.
                document.DefaultPageSettings.Margins = New Printing.Margins(margin, 100 - margin, 40, 40)
                Dim print As New PBPrint.cPrintPreview(grid, document, True, False)
                Dim pages As Integer = 0
                Do
                    print.Calculate(g)
                    print.DrawPageNumber(g)
                    pages += 1
                Loop While print.DrawDataGridView(g, 0, 5, 1) AndAlso pages < 5
                Assert.Equal(3, pages)
                print.DrawSurfaceImage(g, True)
                lefts.Add(print.CurrentX)
            Next
        End Using
        ' With the same width between the margins, a centred range starts 100 further right when
        ' the left margin goes from 0 to 100.
        Assert.Equal(100.0F, lefts(1) - lefts(0))
    End Sub

    ''' <summary>
    ''' In the export dialog: a new book or document (or the existing one, through the file dialog),
    ''' type B ticked, Export at 50%, Save.
    ''' </summary>
    Private Sub Export(ByVal button As String, ByVal start As String, Optional ByVal existing As String = Nothing)
        Dim answers As New List(Of Object) From {
            Sub(f As Form)
                Dialogs.Press(f, start)
                Dim types As CheckedListBox = Dialogs.Find(Of CheckedListBox)(f, Function(l) True)
                Assert.Equal({"A", "B"}, types.Items.Cast(Of String)())
                ' Only B is ticked and selected, so only B is exported, at 50% from the combo box.
                types.SetItemChecked(1, True)
                types.SelectedIndex = 1
                Dialogs.Find(Of ComboBox)(f, Function(c) True).Text = "50%"
                Dialogs.Press(f, "Export")
                Dialogs.Press(f, "Save")
                Dialogs.Press(f, "Close")
            End Sub}
        If existing IsNot Nothing Then
            ' The second answer meets the file dialog that the start button opens while the first
            ' answer is still running. It picks the combo box of exactly the ComboBox type with
            ' DropDown style, so derived combo boxes are skipped.
            answers.Add(Sub(f As Form)
                            Dialogs.Find(Of ComboBox)(f, Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = existing
                            Dialogs.Press(f, "Open")
                        End Sub)
        End If
        Using New Dialogs(answers.ToArray())
            Dialogs.Click(Item(button))
        End Using
    End Sub

    ''' <summary>Where the stand-in's saved file says each picture went; each is type B at 50%.</summary>
    Private Function Pasted(ByVal fileName As String) As String()
        Return File.ReadAllLines(folder & "\" & fileName).Select(Function(line)
                                                                    ' Each line holds a place, a tab, and then the
                                                                    ' base64 bytes of the pasted picture. Each picture
                                                                    ' must be 150 by 100: the 300 by 200 picture at 50%.
                                                                    Dim parts As String() = line.Split(ControlChars.Tab)
                                                                    Assert.Equal(New Size(150, 100), Image.FromStream(New MemoryStream(Convert.FromBase64String(parts(1)))).Size)
                                                                    Return parts(0)
                                                                End Function).ToArray()
    End Function

    <Fact>
    Public Sub ExportToExcelPastesTheTickedTypesIntoANewOrAnExistingBook()
        OpenPreview()
        Export("ExcelApp", "New Workbook")
        ' A new book gets one line. Exporting into that same book again adds a second line.
        Assert.Equal({"A1"}, Pasted("Book1.xls"))
        Export("ExcelApp", "Exist Workbook", folder & "/Book1.xls")
        Assert.Equal({"A1", "A1"}, Pasted("Book1.xls"))
    End Sub

    <Fact>
    Public Sub ExportToWordPastesTheTickedTypesIntoANewOrAnExistingDocument()
        OpenPreview()
        Export("WordApp", "New Document")
        Assert.Equal({"end"}, Pasted("Document1.doc"))
        Export("WordApp", "Exist Document", folder & "/Document1.doc")
        Assert.Equal({"end", "end"}, Pasted("Document1.doc"))
    End Sub

    <Fact>
    Public Sub PasteToAutoCADSendsPasteclip()
        OpenPreview()
        Dim output As New StringWriter
        Dim console As TextWriter = System.Console.Out
        ' Console output is redirected to capture the command that is sent. The Finally restores
        ' it even if the click throws.
        System.Console.SetOut(output)
        Try
            Item("ACAD").PerformClick()
        Finally
            System.Console.SetOut(console)
        End Try
        Assert.Equal("AutoCAD command: _.pasteclip" & Environment.NewLine, output.ToString())
        ' After pasting, the preview is hidden and the page's image is on the clipboard.
        Assert.False(preview.Visible)
        Assert.True(Clipboard.ContainsImage())
        preview.Close()

        OpenPreview(isProjectSpc:=True)
        ' In a project preview, both the toolbar button and the menu item for this are disabled.
        Assert.False(Item("ACAD").Enabled Or Item("mnuPasteToACAD").Enabled)
    End Sub

    <Fact>
    Public Sub ViewTogglesAreSavedAndAppliedAtTheNextPreview()
        OpenPreview()
        ' With the note box shown, the options panel below it ends inside the window.
        Dim options As Control = preview.Controls.Find("pnlOptions", True)(0)
        Assert.True(options.Bottom <= options.Parent.ClientSize.Height)
        ' Each toggle is clicked once and must write "False" under its key in the Print section.
        For Each toggle As String() In {({"mnuSurface", "Surface Color"}), ({"mnuFab", "Fabric Color"}), ({"mnuPageNumber", "Page Label"}), ({"mnuNoteBox", "Note TextBox"}), ({"mnuCharge", "Charge"})}
            Item(toggle(0)).PerformClick()
            Assert.Equal("False", comm.INI_Read("Print", toggle(1), ini, ""))
        Next
        preview.Close()

        ' The reopened preview applies the saved values: the note box item is unchecked, the note
        ' and surface panels are hidden, and grid column 4 is hidden.
        OpenPreview()
        Assert.False(DirectCast(Item("mnuNoteBox"), ToolStripMenuItem).Checked)
        Assert.False(preview.Controls.Find("pnlNote", True)(0).Visible Or preview.Controls.Find("pnlSurface", True)(0).Visible)
        Assert.False(DirectCast(preview.Controls.Find("grdOption", True)(0), DataGridView).Columns(4).Visible)
    End Sub

    <Fact>
    Public Sub PrintSelectionHandsBackTheTickedTypes()
        Dim print As New PBPrint.cPanelTypePreview
        Using New Dialogs(Sub(f)
                              Dim types As CheckedListBox = Dialogs.Find(Of CheckedListBox)(f, Function(l) True)
                              ' The selection dialog lists the .pty files of the folder. Ticking B
                              ' and pressing OK makes DoPrint return 1.
                              Assert.Equal({"A.pty", "B.pty"}, types.Items.Cast(Of String)().OrderBy(Function(t) t))
                              types.SetItemChecked(types.Items.IndexOf("B.pty"), True)
                              Dialogs.Press(f, "OK")
                          End Sub, "Cancel")
            Assert.Equal(1, print.DoPrint(folder, SystemIcons.Application))
            Assert.Equal(1, print.TotalPanelTypeToPrint)
            ' SelectedTypesToPrint can hold empty entries, so they are dropped before it is
            ' compared.
            Assert.Equal({"B.pty"}, print.SelectedTypesToPrint.Where(Function(t) t <> ""))
            ' The second call is answered with Cancel and returns 0.
            Assert.Equal(0, print.DoPrint(folder, SystemIcons.Application))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithExitOrXWritesPrintClosed()
        For Each close As String In {"mnuExit", "X"}
            ' Resetting PrintClosed to False before each pass proves that each way of closing
            ' writes it itself.
            comm.INI_Write("Print", "PrintClosed", "False", ini)
            ' The handle is taken before closing so that it can be checked afterwards for a window
            ' still attached to it.
            Dim handle As IntPtr = OpenPreview().Handle
            Dialogs.Click(Item(close))
            Dialogs.Settle()
            Assert.Null(Application.OpenForms("frmPrintPreview"))
            ' No window is left on the closed form's handle: Form.ActiveForm would fail on it.
            Assert.Null(NativeWindow.FromHandle(handle))
            Assert.Equal("True", comm.INI_Read("Print", "PrintClosed", ini, ""))
        Next
    End Sub
End Class
