' Stand-in for ComponentOne's C1.Win.C1Command namespace, written for this project from the
' program's calls: the docking tab is a WinForms TabControl whose pages are TabPages.
Namespace C1.Win.C1Command

  Public Enum TabStyleEnum
    Classic
  End Enum

  Public Enum VisualStyle
    Office2010Blue
  End Enum

  Public Class C1DockingTab
    Inherits TabControl
    Implements ISupportInitialize

    Public Property TabsSpacing As Integer
    Public Property TabStyle As TabStyleEnum
    Public Property TabTextAlignment As StringAlignment
    Public Property VisualStyle As VisualStyle
    Public Property VisualStyleBase As VisualStyle

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class C1DockingTabPage
    Inherits TabPage
  End Class
End Namespace
