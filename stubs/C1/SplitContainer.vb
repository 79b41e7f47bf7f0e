' Stand-in for ComponentOne's C1.Win.C1SplitContainer namespace, written for this project from the
' program's calls: captioned panels stacked top to bottom, the last one filling the rest.
Namespace C1.Win.C1SplitContainer

  Public Enum ToolTipGradient
    [Default]
    Control
    Blue
  End Enum

  Public Class C1SplitContainer
    Inherits Control
    Implements ISupportInitialize

    Public ReadOnly Property Panels As C1SplitterPanelCollection
    Public Property AutoSizeElement As C1.Framework.AutoSizeElement
    Public Property CollapsingAreaColor As Color
    Public Property FixedLineColor As Color
    Public Property SplitterColor As Color
    Public Property ToolTipGradient As ToolTipGradient

    Public Sub New()
      Panels = New C1SplitterPanelCollection(Me)
    End Sub

    ' Earlier panels dock at the top with their own heights; the last fills.
    Friend Sub Arrange()
      For i = 0 To Panels.Count - 1
        Dim p = Panels(i)
        If Not Controls.Contains(p) Then Controls.Add(p)
        p.Dock = If(i = Panels.Count - 1, DockStyle.Fill, DockStyle.Top)
        Controls.SetChildIndex(p, Panels.Count - 1 - i)
      Next
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      PerformLayout()
    End Sub
  End Class

  Public Class C1SplitterPanelCollection
    Inherits ObjectModel.Collection(Of C1SplitterPanel)
    Private ReadOnly _owner As C1SplitContainer

    Friend Sub New(owner As C1SplitContainer)
      _owner = owner
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As C1SplitterPanel)
      MyBase.InsertItem(index, item)
      _owner.Arrange()
    End Sub
  End Class

  ' A panel with its Text as a 21-pixel header strip; children go below it.
  Public Class C1SplitterPanel
    Inherits Panel
    Private Const HeaderH As Integer = 21

    Public Sub New()
      Padding = New Padding(0, HeaderH, 0, 0)
      DoubleBuffered = True
      ResizeRedraw = True
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
      MyBase.OnTextChanged(e)
      Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      Dim r As New Rectangle(0, 0, Width, HeaderH)
      Using br As New Drawing2D.LinearGradientBrush(r, ControlPaint.LightLight(BackColor), BackColor, 90.0F)
        e.Graphics.FillRectangle(br, r)
      End Using
      e.Graphics.DrawLine(SystemPens.ControlDark, 0, HeaderH - 1, Width, HeaderH - 1)
      Using f As New Font(Font, FontStyle.Bold)
        TextRenderer.DrawText(e.Graphics, Text, f, New Rectangle(6, 0, Width - 6, HeaderH), ForeColor,
                              TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
      End Using
    End Sub
  End Class
End Namespace
