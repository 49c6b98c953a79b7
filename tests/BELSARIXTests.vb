Option Explicit On
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports BELSARIX
Imports BELSARIX.mDeclare

''' <summary>
''' The panel type files and the symbol rules of the designer, run through frmPanelBuilder's own
''' methods on a shown form that holds its declared controls and the arrays and objects its Load
''' sets up.
''' </summary>
Public Class BELSARIXTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "belsarix" & Guid.NewGuid().ToString("N"))
    Private ReadOnly designer As New frmPanelBuilder

    Public Sub New()
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim controls As New List(Of Control)
        For Each p As PropertyInfo In GetType(frmPanelBuilder).GetProperties(flags)
            If GetType(Control).IsAssignableFrom(p.PropertyType) AndAlso Not GetType(ToolStripDropDown).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then
                controls.Add(CType(Activator.CreateInstance(p.PropertyType), Control))
                p.SetValue(designer, controls.Last())
            End If
        Next
        designer.StatusBar.Items.Add("")
        designer.OutsidePanel_Lag.Top = 400
        designer.InsidePanel_Lag.Top = 400
        SetField("OutsidePanel", {designer.OutsidePanel_0, designer.OutsidePanel_1, designer.OutsidePanel_2})
        SetField("InsidePanel", {designer.InsidePanel_0, designer.InsidePanel_1, designer.InsidePanel_2})
        SetField("pnlPartnumber", {designer.pnlPartnumber0, designer.pnlPartnumber1, designer.pnlPartnumber2})
        SetField("lblFramePN", {designer.lblFrame0PN, designer.lblFrame1PN, designer.lblFrame2PN})
        SetField("lblFrameOPT", {designer.lblFrame0OPT, designer.lblFrame1OPT, designer.lblFrame2OPT})
        SetField("Ex_BaseFrame", {designer.Ex_BaseFrame_0, designer.Ex_BaseFrame_1, designer.Ex_BaseFrame_2, designer.Ex_BaseFrame_3, designer.Ex_BaseFrame_4, designer.Ex_BaseFrame_5, designer.Ex_BaseFrame_6})
        SetField("imgBaseFrame", New Bitmap(6) {})
        SetField("cmm", New PBComm.cComm)
        cPanel = {New cPRIDALINPanel, New cPRIDALINPanel, New cPRIDALINPanel}
        cTile = Enumerable.Range(0, 32).Select(Function(i) New PRIDALINPad).ToArray()
        designer.Controls.AddRange(controls.Concat(cTile).ToArray())
        strTheProjectPath = folder
        strThe3DSym_Dir = folder & "\3DSYM"
        strTheSIFFiles_Dir = folder & "\SIFFILES"
        Directory.CreateDirectory(strThe3DSym_Dir)
        Directory.CreateDirectory(strTheSIFFiles_Dir)
        designer.Show()
        Run("ClearFrame")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        designer.Close()
        Directory.Delete(folder, True)
    End Sub

    Private Sub SetField(ByVal name As String, ByVal value As Object)
        GetType(frmPanelBuilder).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(designer, value)
    End Sub

    Private Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(frmPanelBuilder).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(designer, args)
    End Function

    ''' <summary>
    ''' Gives frame or tile Index the options of a catalog out file, as the catalog reader does.
    ''' </summary>
    Private Sub ReadCatalog(ByVal index As Integer, ByVal isFrame As Boolean, ByVal ParamArray lines() As String)
        Dim outFile As String = Path.Combine(folder, "out.txt")
        File.WriteAllLines(outFile, lines)
        File.WriteAllText(Path.Combine(folder, "opt.txt"), "")
        mReadCatalog.ReadCatalogTempFile(index, outFile, Path.Combine(folder, "opt.txt"), isFrame)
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
        designer.cboTypes.Text = name
        designer.txtPanelTypeDescription.Text = "Door with stack-on"
        Run("SaveFiles")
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

        Run("ClearFrame")
        Assert.NotEqual(saved, Design())
        Assert.True(CBool(Run("Load_PTY", folder & "\D1.pty")))

        Assert.Equal(saved, Design())
        Assert.Equal("D1 GR K2 ", cPanel(0).FrameOptions)
        Assert.Equal("P1 ", cTile(7).TileOptions)
        Assert.Equal("D1", designer.cboTypes.Text)
        Assert.Equal("Door with stack-on", designer.txtPanelTypeDescription.Text)
    End Sub

    <Fact>
    Public Sub ADoorIsMadeFrom36InchesAndAStandardFrameInEveryWidth()
        SaveDoorType("D1")
        Assert.Equal({"36D1.sif", "42D1.sif", "48D1.sif"}, Directory.GetFiles(strTheSIFFiles_Dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Dim msb As String() = File.ReadAllLines(strThe3DSym_Dir & "\D1.msb")
        Assert.Contains("NumSym=6", msb)
        Assert.Equal({"PW=36", "PW=36", "PW=42", "PW=42", "PW=48", "PW=48"}, msb.Where(Function(l) l.StartsWith("PW=")))
        Assert.Equal("-36__DRR_2", Run("Symbol2DName", 36, True))
        Assert.Contains("SN=-42__EQI_2", msb)
        Assert.Contains("SN=-48_82_DRR_3", msb)
        Assert.Contains("SN=-48_24_BT_3", msb)
        Assert.Contains("SN=-36_08_EQ_3", msb)
        Assert.Contains("SN=-36_16_TK_3", msb)
        Assert.Contains("IP=18,1.6563,24", msb)
        ' Each symbol holds as many components as its NumComp says.
        For n As Integer = 1 To 6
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
End Class
