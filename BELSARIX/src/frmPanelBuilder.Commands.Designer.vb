Partial Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Embossed_1 As System.Windows.Forms.Label
    Friend WithEvents Embossed_0 As System.Windows.Forms.Label
    Friend WithEvents Tab_Page_6 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Utility_1 As System.Windows.Forms.Label
    Friend WithEvents Tab_Page_0 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Tackable8 As System.Windows.Forms.Label
    Friend WithEvents Tackable7 As System.Windows.Forms.Label
    Friend WithEvents Tackable6 As System.Windows.Forms.Label
    Friend WithEvents Tackable5 As System.Windows.Forms.Label
    Friend WithEvents Tackable4 As System.Windows.Forms.Label
    Friend WithEvents Tackable3 As System.Windows.Forms.Label
    Friend WithEvents Tackable2 As System.Windows.Forms.Label
    Friend WithEvents Tackable1 As System.Windows.Forms.Label
    Friend WithEvents Tab_Page_8 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_8 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_7 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_6 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_5 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_4 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_3 As System.Windows.Forms.Label
    Friend WithEvents Off_Modular_MID_2 As System.Windows.Forms.Label
End Class
