' Stand-in for ComponentOne's C1.Win.C1Sizer namespace, written for this project from the program's
' calls: a container laying its children out on a grid of percentage rows and columns.
Imports System.Globalization

Namespace C1.Win.C1Sizer

  Public Class C1Sizer
    Inherits Panel
    Implements ISupportInitialize
    Private _def As String = ""
    Private _rows As Single() = {}, _cols As Single() = {}
    Private _init As Boolean
    ' Each child's cell span: X/Y = first column/row, Width/Height = columns/rows spanned.
    Private ReadOnly _cells As New Dictionary(Of Control, Rectangle)

    ' "row%:flag:flag;..." & vbTab & "col%:flag:flag;..."; the flags are kept, not used.
    Public Property GridDefinition As String
      Get
        Return _def
      End Get
      Set(value As String)
        _def = If(value, "")
        Dim parts = _def.Split(ControlChars.Tab)
        _rows = Parse(parts(0))
        _cols = Parse(If(parts.Length > 1, parts(1), ""))
        _cells.Clear()
        If Not _init Then PerformLayout()
      End Set
    End Property

    Private Shared Function Parse(s As String) As Single()
      Return s.Split(";"c).Where(Function(p) p.Trim() <> "").
        Select(Function(p) Single.Parse(p.Split(":"c)(0), CultureInfo.InvariantCulture)).ToArray()
    End Function

    ' Start and end of each band along a length; what the percentages leave is shared out as
    ' equal gaps before, between and after the bands.
    Private Shared Function Bands(pcts As Single(), length As Integer) As Integer()
      If pcts.Length = 0 Then Return {0, length}
      Dim gap = Math.Max(0.0F, 100.0F - pcts.Sum()) / (pcts.Length + 1)
      Dim r(pcts.Length * 2 - 1) As Integer, p = gap
      For i = 0 To pcts.Length - 1
        r(2 * i) = CInt(p * length / 100)
        p += pcts(i)
        r(2 * i + 1) = CInt(p * length / 100)
        p += gap
      Next
      Return r
    End Function

    Private Shared Function BandAt(b As Integer(), v As Integer) As Integer
      For i = b.Length \ 2 - 1 To 1 Step -1
        If v >= b(2 * i) Then Return i
      Next
      Return 0
    End Function

    ' Gives children not yet placed the cells their current bounds fall in.
    Private Sub AssignCells()
      Dim rb = Bands(_rows, ClientSize.Height), cb = Bands(_cols, ClientSize.Width)
      For Each c As Control In Controls
        If _cells.ContainsKey(c) Then Continue For
        Dim tx = Math.Min(3, c.Width \ 4), ty = Math.Min(3, c.Height \ 4)
        Dim c0 = BandAt(cb, c.Left + tx), c1 = Math.Max(c0, BandAt(cb, c.Right - tx))
        Dim r0 = BandAt(rb, c.Top + ty), r1 = Math.Max(r0, BandAt(rb, c.Bottom - ty))
        _cells(c) = New Rectangle(c0, r0, c1 - c0 + 1, r1 - r0 + 1)
      Next
    End Sub

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
      MyBase.OnLayout(e)
      If _init Then Return
      AssignCells()
      Dim rb = Bands(_rows, ClientSize.Height), cb = Bands(_cols, ClientSize.Width)
      For Each c As Control In Controls
        Dim s = _cells(c)
        Dim x = cb(2 * s.X), y = rb(2 * s.Y)
        c.SetBounds(x, y, cb(2 * s.Right - 1) - x, rb(2 * s.Bottom - 1) - y)
      Next
    End Sub

    Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
      _cells.Remove(e.Control)
      MyBase.OnControlRemoved(e)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      _init = True
    End Sub

    ' Cells are taken from the designer bounds here, before the first resize.
    Public Sub EndInit() Implements ISupportInitialize.EndInit
      _init = False
      AssignCells()
      PerformLayout()
    End Sub
  End Class
End Namespace
