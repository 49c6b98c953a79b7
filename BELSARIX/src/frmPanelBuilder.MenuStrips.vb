' Declares the form's toolbar, main menu, menu items and a tile context menu as WithEvents fields,
' so methods of the class can handle their events through Handles clauses.
Partial Public Class frmPanelBuilder
    Inherits System.Windows.Forms.Form

    Protected WithEvents MnuToolBar As ToolStrip
    Public WithEvents btHelp As ToolStripButton

    Protected WithEvents mnuMain As MenuStrip
    Public WithEvents mnuFile As ToolStripMenuItem

    Public WithEvents mnuHelp As ToolStripMenuItem
    Protected WithEvents mnuPopupTile As ContextMenuStrip

End Class
