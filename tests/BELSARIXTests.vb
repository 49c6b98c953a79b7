Option Explicit On
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports BELSARIX
Imports BELSARIX.mDeclare

''' <summary>
''' The panel type files and the symbol rules of the designer, run through frmPanelBuilder's own
''' methods on a shown form.
''' </summary>
Public Class BELSARIXTests
    Inherits DesignerTest

    Public Overrides Sub Dispose()
        preview?.Close()
        MyBase.Dispose()
    End Sub

    Private Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(frmPanelBuilder).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(designer, args)
    End Function

    Private ReadOnly tag2 As FieldInfo = GetType(frmPanelBuilder).GetField("strTag2", BindingFlags.Instance Or BindingFlags.NonPublic)

    ''' <summary>
    ''' Clicks a button of the panel types page's toolbar, or of its overflow drop-down where the
    ''' button sits there.
    ''' </summary>
    Private Sub ClickType(ByVal item As ToolStripItem)
        Dialogs.Raise(item.GetCurrentParent(), "OnItemClicked", New ToolStripItemClickedEventArgs(item))
    End Sub

    Private preview As Form

    ''' <summary>The print preview that is open, its panel type and note, and its page count.</summary>
    Private Function Previewed() As String()
        preview = Application.OpenForms("frmPrintPreview")
        Dim text = Function(name As String) preview.Controls.Find(name, True)(0).Text
        Return {text("lblPanelType"), text("txtNote_1"), text("lblN")}
    End Function

    ''' <summary>Closes the print preview with its X button and lets the designer come back.</summary>
    Private Sub ClosePreview()
        Dialogs.Click(preview.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = "X"))
        Dialogs.Settle(800)
    End Sub

    ''' <summary>
    ''' A door type with a stack-on, its frames' options from the catalog, and a fabric tile outside
    ''' and a steel tile inside, saved by the Save job as type name.
    ''' </summary>
    Private Sub SaveDoorType(ByVal name As String)
        cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door
        cPanel(0).DoorSwingRight = True
        cPanel(0).DoorKnob = True
        cPanel(0).TopCap = "L"
        cPanel(0).PartNumber = mPanelInfo.FindPartNumber_Panel(cPanel(0).Type, True, "82", "xx")
        Run("SetPanelFrameHeights", 0, cPRIDALINPanel.PanelHeights.PH_82)
        ReadCatalog(0, True, "PN=P-MLDRR8242", "PD=Door frame", "G0=", "PO=", "OG=Panel Type", "ON=X", "OD=Type", "G1=", "PO=", "OG=Finish", "ON=GR", "OD=Grey", "PO=", "OG=Lock", "ON=K2", "OD=Keyed")
        cPanel(0).StackOnCount = 1
        cPanel(1).Type = cPRIDALINPanel.PanelTypes.PT_StackOn
        Run("SetPanelFrameHeights", 1, cPRIDALINPanel.PanelHeights.PH_24)
        Run("IncompleteOptions", 1)

        cTile(3).Type = PRIDALINPad.TileTypes.Tackable
        cTile(3).TileHeight = PRIDALINPad.TileHeights.TH_16
        cTile(3).ButtonColor = Color.FromArgb(10, 20, 30)
        cTile(3).Level = 5
        Run("SnapTileIntoPlace", 3S, DragButton.PBDragButton.PanelLocations.plOutside)
        cTile(3).Visible = True
        cTile(7).Type = PRIDALINPad.TileTypes.Quad_Elect_Paint
        cTile(7).TileHeight = PRIDALINPad.TileHeights.TH_8
        cTile(7).Level = 1
        Run("SnapTileIntoPlace", 7S, DragButton.PBDragButton.PanelLocations.Inside_Panel)
        cTile(7).Visible = True
        ReadCatalog(7, False, "PN=P-M2TEQ08xx", "PD=Quad tile", "PO=", "OG=Paint", "ON=P1", "OD=Paint one")
        tag2.SetValue(designer, "G7")
        designer.cboTypes.Text = name
        designer.txtPanelTypeDescription.Text = "Door with stack-on"
        Dialogs.Click(designer.btSave)
    End Sub

    ''' <summary>
    ''' What the designer holds of the frames and tiles, one line each.
    ''' </summary>
    Private Function Design() As String()
        Dim lines As New List(Of String)
        Dim options = Function(s As PBComm.cSifDataStructure.SIFDataStructure) If(s.ONs Is Nothing, "", String.Join(",", s.ONs.Cast(Of String)) & "|" & String.Join(",", s.ODs.Cast(Of String)) & "|" & String.Join(",", s.OGs.Cast(Of String)) & "|" & s.PD)
        lines.Add(String.Join(";", cPanel(0).TopCap, cPanel(0).DoorKnob, cPanel(0).DoorSwingRight, cPanel(0).StackOnCount, cPanel(0).TypeDescription, designer.lblTotalHeight.Text))
        For Each p As cPRIDALINPanel In cPanel
            lines.Add(String.Join(";", p.Visible, p.Type, p.Height, p.PartNumber, p.Complete, p.FrameON_Counter, p.GTable_Counter, options(p.sifData)))
        Next
        For Each t As PRIDALINPad In cTile
            lines.Add(String.Join(";", t.Placed, t.Visible, t.Type, t.ButtonColor.ToArgb, t.Caption, t.Level, t.PanelLocation, t.TileHeight, t.Top, t.Left, t.PartNumber, t.Complete, options(t.sifData)))
        Next
        Return lines.ToArray()
    End Function

    <Fact>
    Public Sub ASavedTypeOpensWithTheSameFramesAndTiles()
        SaveDoorType("D1")
        Dim saved As String() = Design()
        Assert.Contains("P-MLDRR82xx", saved(1))
        Assert.Contains("P-M2BT24xx", saved(2))
        Assert.Contains("P-M2TTK16xx", saved(7))

        ' A double-click or Enter in the type list, the toolbars and the menu open the selected type.
        designer.lstTypesList.SelectedItem = "D1.pty"
        For Each open As Action In {Sub() Dialogs.Raise(designer.lstTypesList, "OnDoubleClick", EventArgs.Empty), Sub() Dialogs.KeyDown(designer.lstTypesList, Keys.Enter),
                                    Sub() Dialogs.Click(designer.btOpen), Sub() designer.mnuOpen.PerformClick(), Sub() ClickType(designer.btnOpenPanelType)}
            Run("ClearFrame")
            designer.cboTypes.Text = ""
            designer.txtPanelTypeDescription.Text = ""
            tag2.SetValue(designer, "")
            Assert.NotEqual(saved, Design())
            open()
            Assert.Equal(saved, Design())
            Assert.Equal({"D1", "Door with stack-on", "G7"}, {designer.cboTypes.Text, designer.txtPanelTypeDescription.Text, tag2.GetValue(designer)})
        Next
        Assert.Equal("D1 GR K2 ", cPanel(0).FrameOptions)
        Assert.Equal("P1 ", cTile(7).TileOptions)
    End Sub

    <Fact>
    Public Sub NewClearsThePanel()
        SaveDoorType("D1")
        Dialogs.Click(designer.btNew)
        Assert.True(cPanel.All(Function(p) Not p.Visible AndAlso p.PartNumber = "") AndAlso cTile.All(Function(t) Not t.Placed AndAlso Not t.Visible))
        Assert.False(designer.OutsidePanel_0.Visible Or designer.InsidePanel_1.Visible Or designer.picDoorO.Visible)
        Assert.Equal({"", "", "0"}, {designer.cboTypes.Text, designer.txtPanelTypeDescription.Text, designer.lblTotalHeight.Text})
    End Sub

    ''' <summary>
    ''' Enter in the description saves a new type. Saving over it asks: Cancel keeps the file,
    ''' Replace (Yes) writes it again, Save As (No) writes it under the name asked for, and refuses a
    ''' name with a character that a file name can't hold, as the type name box refuses the key.
    ''' An empty name is refused.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesTheTypeAndAsksBeforeReplacingIt()
        Dim description = Function(name As String) File.ReadAllLines(folder & "\" & name & ".pty").Single(Function(l) l.StartsWith("Panel Type Discription="))
        Dim saveAs = Function(name As String) New Dialogs("No", Sub(f As Form)
                                                                   Dialogs.Find(Of TextBox)(f, Function(t) True).Text = name
                                                                   Dialogs.Press(f, "OK")
                                                               End Sub)
        designer.cboTypes.Text = "E1"
        designer.txtPanelTypeDescription.Text = "first"
        Dialogs.Raise(designer.txtPanelTypeDescription, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(5, Directory.GetFiles(strTheSIFFiles_Dir, "*E1.sif").Length)
        Assert.True(File.Exists(strThe3DSym_Dir & "\E1.msb"))

        designer.txtPanelTypeDescription.Text = "second"
        Using New Dialogs("Cancel")
            Dialogs.Click(designer.btSave)
        End Using
        Assert.Equal("Panel Type Discription=first", description("E1"))
        Using New Dialogs("Yes")
            designer.mnuSave.PerformClick()
        End Using
        Assert.Equal("Panel Type Discription=second", description("E1"))
        Using saveAs("E/2")
            Dialogs.Raise(designer.cboTypes, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        End Using
        Using saveAs("E2")
            ClickType(designer.btnSavePanelType)
        End Using
        Assert.Equal({"E1.pty", "E2.pty"}, Directory.GetFiles(folder, "*.pty").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.Equal(5, Directory.GetFiles(strTheSIFFiles_Dir, "*E2.sif").Length)
        Assert.True(File.Exists(strThe3DSym_Dir & "\E2.msb"))
        Assert.Equal({"E1.pty", "E2.pty"}, designer.lstTypesList.Items.Cast(Of String))

        Dim key As New KeyPressEventArgs("?"c)
        Dialogs.Raise(designer.cboTypes, "OnKeyPress", key)
        Assert.True(key.Handled)
        designer.cboTypes.Text = " "
        Using New Dialogs("OK")
            Dialogs.Click(designer.btSave)
        End Using
        Assert.Equal(2, Directory.GetFiles(folder, "*.pty").Length)
    End Sub

    ''' <summary>
    ''' Delete asks, then removes the selected types from the list and their files; the open type
    ''' deleted, the panel is cleared. Select selects every type and Refresh keeps them listed; both
    ''' sit in the toolbar's overflow.
    ''' </summary>
    <Fact>
    Public Sub DeleteRemovesTheSelectedTypesAndTheirFiles()
        For Each name As String In {"K1", "K2", "K3"}
            designer.cboTypes.Text = name
            Run("SaveFiles")
        Next
        Run("SetPanelFrameHeights", 0, cPRIDALINPanel.PanelHeights.PH_34)
        ClickType(designer.tlbPanelType.OverflowButton)
        ClickType(designer.ToolStripButton6)
        Assert.Equal(3, designer.lstTypesList.SelectedItems.Count)
        ClickType(designer.mnuRefreshType)
        Assert.Equal({"K1.pty", "K2.pty", "K3.pty"}, designer.lstTypesList.Items.Cast(Of String))

        designer.lstTypesList.SetSelected(0, False)
        Using New Dialogs("No")
            ClickType(designer.mnuDeleteType)
        End Using
        Assert.Equal(3, Directory.GetFiles(folder, "*.pty").Length)
        Using New Dialogs("Yes")
            ClickType(designer.mnuDeleteType)
        End Using
        Assert.Equal({"K1.pty"}, designer.lstTypesList.Items.Cast(Of String))
        Assert.Equal({"K1.pty", "K1.msb", "24K1.sif", "30K1.sif", "36K1.sif", "42K1.sif", "48K1.sif"}.OrderBy(Function(f) f), Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.False(cPanel(0).Visible)
    End Sub

    ''' <summary>
    ''' Opened by cPBAM as the project window does, the designer previews its type only once saved:
    ''' it hides while the preview shows the type with its notes, and comes back with its design
    ''' once the preview has closed (PrintClosed=True), which cPBAM tells.
    ''' </summary>
    <Fact>
    Public Sub PrintPreviewHidesTheDesignerUntilThePreviewCloses()
        Dim comm As New PBComm.cComm
        Dim ini As String = comm.iniPath("BELSARIX")
        Dim oldIni As String = If(File.Exists(ini), File.ReadAllText(ini), Nothing)
        Dim shown As frmPanelBuilder = Nothing
        SaveDoorType("D1")
        File.AppendAllLines(folder & "\D1.pty", {"[Notes]", "Notes_0=first note"})
        comm.INI_Write("BELSARIX", "Project Path", folder, ini)
        comm.INI_Write("BELSARIX", "SIF Path", strTheSIFFiles_Dir, ini)
        comm.INI_Write("BELSARIX", "3DSym Path", strThe3DSym_Dir, ini)
        Try
            Using New Dialogs(Sub(f As frmPanelBuilder)
                                  shown = f
                                  f.lstTypesList.SelectedIndex = 0
                                  Dialogs.KeyDown(f.lstTypesList, Keys.Enter)
                                  typeChanged = True
                                  Dialogs.Click(f.btPrintPreview)
                                  typeChanged = False
                                  Dialogs.Click(f.btPrintPreview)
                              End Sub, "OK")
                Call New cPBAM().LaunchPanelBuilder(True, False)
            End Using
            Assert.False(shown.Visible Or cPBAM.PrintPreviewClosed)
            Assert.Equal({"D1", "first note", "1"}, Previewed())
            ClosePreview()
            Assert.True(shown.Visible And cPBAM.PrintPreviewClosed)
            Assert.Equal({"D1.pty"}, shown.lstTypesList.Items.Cast(Of String))
            Assert.Equal("P-M2BT24xx", shown.lblFrame1PN.Text)
            shown.mnuClose.PerformClick()
        Finally
            If oldIni Is Nothing Then File.Delete(ini) Else File.WriteAllText(ini, oldIni)
        End Try
    End Sub

    ''' <summary>
    ''' The panel types page previews the selected types, a page each (a type without option rows
    ''' too), and asks for a selection first.
    ''' </summary>
    <Fact>
    Public Sub PreviewOfTheSelectedTypesHasAPageForEach()
        SaveDoorType("D1")
        Dialogs.Click(designer.btNew)
        designer.cboTypes.Text = "E0"
        Run("SaveFiles")
        Using New Dialogs("OK")
            ClickType(designer.btnPreviewPanelType)
        End Using
        designer.lstTypesList.SetSelected(0, True)
        designer.lstTypesList.SetSelected(1, True)
        ClickType(designer.btnPreviewPanelType)
        Assert.False(designer.Visible)
        Assert.Equal({"D1", "", "2"}, Previewed())
        ClosePreview()
        Assert.True(designer.Visible)
    End Sub

    ''' <summary>
    ''' Print asks which of the project's types to print, and opens the print preview of those, from
    ''' which they are printed.
    ''' </summary>
    <Fact>
    Public Sub PrintPreviewsTheTypesChosenInThePrintSelection()
        SaveDoorType("D1")
        designer.cboTypes.Text = "S1"
        Run("SaveFiles")
        Using New Dialogs(Sub(f)
                              Dim types As CheckedListBox = Dialogs.Find(Of CheckedListBox)(f, Function(l) True)
                              types.SetItemChecked(types.Items.IndexOf("S1.pty"), True)
                              Dialogs.Press(f, "OK")
                          End Sub)
            Dialogs.Click(designer.btPrint)
        End Using
        Assert.Equal({"S1", "", "1"}, Previewed())
    End Sub

    ''' <summary>
    ''' The preview lists the option codes beside their descriptions, one line each, a tile's option
    ''' without a code and a frame's without a description too.
    ''' </summary>
    <Fact>
    Public Sub PreviewKeepsEachOptionCodeBesideItsDescription()
        SaveDoorType("D1")
        ReadCatalog(7, False, "PN=P-M2TEQ08xx", "PD=Quad tile", "PO=", "OD=No code", "PO=", "OG=Paint", "ON=P1", "OD=Paint one")
        ReadCatalog(0, True, "PN=P-MLDRR8242", "PD=Door frame", "PO=", "ON=GR", "PO=", "ON=K2", "OD=Keyed")
        designer.cboTypes.Text = "D2"
        Run("SaveFiles")
        Dialogs.Click(designer.btPrintPreview)
        Previewed()
        Dim rows = CType(preview.Controls.Find("grdOption", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow)
        Dim row = Function(pn As String) rows.Single(Function(r) CStr(r.Cells(1).Value) = pn).Cells.Cast(Of DataGridViewCell).Skip(2).Take(2).Select(Function(c) CStr(c.Value))
        Assert.Equal({Environment.NewLine & "P1", "No code" & Environment.NewLine & "Paint one"}, row("P-M2TEQ08xx"))
        Assert.Equal({"GR" & Environment.NewLine & "K2", Environment.NewLine & "Keyed"}, row("P-MLDRR82xx"))
    End Sub

    <Fact>
    Public Sub ADoorAndAStandardFrameAreMadeInEveryWidth()
        SaveDoorType("D1")
        Assert.Equal({"24D1.sif", "30D1.sif", "36D1.sif", "42D1.sif", "48D1.sif"}, Directory.GetFiles(strTheSIFFiles_Dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Dim msb As String() = File.ReadAllLines(strThe3DSym_Dir & "\D1.msb")
        Assert.Contains("NumSym=10", msb)
        Assert.Equal({"PW=24", "PW=24", "PW=30", "PW=30", "PW=36", "PW=36", "PW=42", "PW=42", "PW=48", "PW=48"}, msb.Where(Function(l) l.StartsWith("PW=")))
        Assert.Equal("-36__DRR_2", Run("Symbol2DName", 36, True))
        Assert.Contains("SN=-24_82_DRR_3", msb)
        Assert.Contains("SN=-42__EQI_2", msb)
        Assert.Contains("SN=-48_82_DRR_3", msb)
        Assert.Contains("SN=-48_24_BT_3", msb)
        Assert.Contains("SN=-36_08_EQ_3", msb)
        Assert.Contains("SN=-30_16_TK_3", msb)
        Assert.Contains("IP=18,1.6563,24", msb)
        ' Each symbol holds as many components as its NumComp says.
        For n As Integer = 1 To 10
            Dim section As String = "[Comp_" & n & "_"
            Assert.Equal("NumComp=" & msb.Count(Function(l) l.StartsWith(section)), msb(Array.IndexOf(msb, "[Sym_" & n & "]") + 1))
        Next

        cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Standard
        cPanel(0).PartNumber = mPanelInfo.FindPartNumber_Panel(cPanel(0).Type, True, "82", "xx")
        designer.cboTypes.Text = "S1"
        Run("SaveFiles")
        Assert.Equal(5, Directory.GetFiles(strTheSIFFiles_Dir, "*S1.sif").Length)
        Assert.Contains("SN=-24__FR_2", File.ReadAllLines(strThe3DSym_Dir & "\S1.msb"))
        Assert.Contains("SN=-30_82_FR_3", File.ReadAllLines(strThe3DSym_Dir & "\S1.msb"))
    End Sub

    <Fact>
    Public Sub FabricColoursTakeTheNextLabelAndOtherTilesTheirCaption()
        cTile(0).Type = PRIDALINPad.TileTypes.Tackable
        cTile(1).Type = PRIDALINPad.TileTypes.Off_Modular_MID
        cTile(2).Type = PRIDALINPad.TileTypes.Steel
        Assert.Equal("F1", Run("FindTileColorLabel", Color.Red, 0))
        Assert.Equal("F2", Run("FindTileColorLabel", Color.Blue, 1))
        Assert.Equal("F1", Run("FindTileColorLabel", Color.FromArgb(255, 0, 0), 1))
        Assert.Equal("Steel", Run("FindTileColorLabel", Color.Red, 2))
        Assert.Equal({"F1", "F2", ""}, ColorText.Skip(1).Take(3))
    End Sub

    ''' <summary>
    ''' cPBAM opens the designer with every declared control made, its control arrays and picture
    ''' arrays filled, its tiles in the design area, the tile levels from its layout and the
    ''' project's types listed; Close ends it and tells the project window.
    ''' </summary>
    <Fact>
    Public Sub TheDesignerOpensWholeThroughCPBAM()
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim comm As New PBComm.cComm
        Dim ini As String = comm.iniPath("BELSARIX")
        Dim oldPath As String = comm.INI_Read("BELSARIX", "Project Path", ini, "")
        File.WriteAllText(folder & "\T1.pty", "")
        comm.INI_Write("BELSARIX", "Project Path", folder, ini)
        Try
            Using New Dialogs(Sub(f As frmPanelBuilder)
                                  Try
                                      Dim missing As New List(Of String)
                                      For Each p As PropertyInfo In GetType(frmPanelBuilder).GetProperties(flags)
                                          If GetType(System.ComponentModel.Component).IsAssignableFrom(p.PropertyType) AndAlso p.Name <> "_AISPAD" AndAlso p.GetValue(f) Is Nothing Then missing.Add(p.Name)
                                      Next
                                      For Each fi As FieldInfo In GetType(frmPanelBuilder).GetFields(flags)
                                          Dim items As Array = TryCast(fi.GetValue(f), Array)
                                          If fi.FieldType.IsArray AndAlso Not fi.FieldType.GetElementType().IsValueType AndAlso fi.FieldType <> GetType(String()) AndAlso (items Is Nothing OrElse items.Cast(Of Object).Contains(Nothing)) Then missing.Add(fi.Name)
                                      Next
                                      Assert.Empty(missing)
                                      Assert.Equal(3, cPanel.Length)
                                      Assert.Equal(32, cTile.Count(Function(t) t.Parent Is f.pnlDesign AndAlso Not t.Visible))
                                      Assert.Equal({"T1.pty"}, f.lstTypesList.Items.Cast(Of String))
                                      Assert.Equal(f.pnltype.Top + f.OutsidePanel_Lag.Top - 20, CInt(Tile_Level1))
                                      Assert.Equal(7S, mTileInfo.CheckTileLevel(Tile_Level7 + 5))
                                      Assert.False(New cPBAM().PanelClosed)
                                  Finally
                                      f.mnuClose.PerformClick()
                                  End Try
                              End Sub)
                Call New cPBAM().LaunchPanelBuilder(True, False)
            End Using
        Finally
            comm.INI_Write("BELSARIX", "Project Path", oldPath, ini)
        End Try
        Assert.True(New cPBAM().PanelClosed)
    End Sub

    ''' <summary>
    ''' The view toggles of the menu and the toolbar show and hide what they name, and the toolbar's
    ''' Help button opens About.
    ''' </summary>
    <Fact>
    Public Sub TheViewTogglesAndAboutWork()
        Run("SetPanelFrameHeights", 0, cPRIDALINPanel.PanelHeights.PH_34)
        Assert.True(designer.lblFrame0PN.Visible)
        designer.mnuPN.PerformClick()
        designer.mnuGraphic.PerformClick()
        designer.mnuStatusbar.PerformClick()
        designer.mnuOnTop.PerformClick()
        designer.mnuPath.PerformClick()
        Assert.False(designer.lblFrame0PN.Visible)
        Assert.True(cTile.All(Function(t) t.Picture Is Nothing))
        Assert.False(designer.StatusBar.Visible)
        Assert.True(designer.TopMost)
        Assert.EndsWith(folder, designer.Text)
        designer.btPN.PerformClick()
        Assert.True(designer.lblFrame0PN.Visible)
        Assert.True(designer.mnuPN.Checked)
        Dim about As String = Nothing
        Using New Dialogs(Sub(f)
                              about = f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                              Dialogs.Press(f, "OK")
                          End Sub)
            Dialogs.Click(designer.btHelp)
            Dialogs.Settle()
        End Using
        Assert.StartsWith("About: ProjectPanel for PRIDALIN Matrix" & vbCrLf & "Version ", about)
    End Sub
End Class
