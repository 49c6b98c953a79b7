Partial Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Off_Modular_MID_1 As System.Windows.Forms.Label
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top8 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top7 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top6 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top5 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top4 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top3 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top2 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_Top1 As System.Windows.Forms.Label
    Friend WithEvents Tab_Page_12 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents PanelOptions_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Ex_BaseFrame_6 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_Page_9 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Bottom_Glass3 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Glass_Frame3 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Bottom_Glass2 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Glass_Frame2 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Bottom_Glass1 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Glass_Frame1 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Bottom_Glass0 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
