' Stand-in for ComponentOne's docking tab control: a plain tab control and its pages.
Imports System.Windows.Forms

Namespace Win.C1Command
    Public Class C1DockingTab
        Inherits TabControl
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage
    End Class
End Namespace
