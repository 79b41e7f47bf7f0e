' Stand-in for ComponentOne's C1.Win.C1Ribbon namespace, written for this project from the program's
' calls: an owner-drawn ribbon (Dock=Top) and status bar (Dock=Bottom) over plain item objects.
Namespace C1.Win.C1Ribbon

  ''' <summary>
  ''' This is an empty Form subclass, so the window keeps the standard caption and frame rather than
  ''' the ribbon-styled ones that ComponentOne's ribbon form draws.
  ''' </summary>
  Public Class C1RibbonForm
    Inherits Form
  End Class

  ' Name, text and state shared by tabs, groups and items; Owner is what it was added to.
  Public MustInherit Class RibbonElement
    Private _text As String = ""
    Private _enabled As Boolean = True
    Private _visible As Boolean = True
    Friend Owner As Object
    Public Property Name As String = ""

    Public ReadOnly Property ID As String
      Get
        Return Name
      End Get
    End Property

    Public Property Text As String
      Get
        Return _text
      End Get
      Set(value As String)
        _text = If(value, "")
        Changed()
      End Set
    End Property

    Public Property Enabled As Boolean
      Get
        Return _enabled
      End Get
      Set(value As Boolean)
        _enabled = value
        Changed()
      End Set
    End Property

    Public Property Visible As Boolean
      Get
        Return _visible
      End Get
      Set(value As Boolean)
        _visible = value
        Changed()
      End Set
    End Property

    Public ReadOnly Property Ribbon As C1Ribbon
      Get
        Return Up(Of C1Ribbon)()
      End Get
    End Property

    ' Enabled, and so is everything it sits in.
    Friend ReadOnly Property Usable As Boolean
      Get
        Dim o = TryCast(Owner, RibbonElement)
        Return _enabled AndAlso (o Is Nothing OrElse o.Usable)
      End Get
    End Property

    ' The nearest owner of type T, or Nothing.
    Friend Function Up(Of T As Class)() As T
      Dim o = Owner
      Do While o IsNot Nothing AndAlso TryCast(o, T) Is Nothing
        o = TryCast(o, RibbonElement)?.Owner
      Loop
      Return TryCast(o, T)
    End Function

    ' Repaints the bar that shows this element.
    Friend Sub Changed()
      Up(Of RibbonBarBase)()?.Invalidate()
    End Sub
  End Class

  ' Items by position or by Name (Nothing when absent); adding one sets its owner.
  Public Class RibbonCollection(Of T As RibbonElement)
    Inherits ObjectModel.Collection(Of T)
    Private ReadOnly _owner As Object

    Friend Sub New(owner As Object)
      _owner = owner
    End Sub

    Default Public Overloads ReadOnly Property Item(name As String) As T
      Get
        Return Me.FirstOrDefault(Function(x) x.Name = name)
      End Get
    End Property

    Public Overloads Function Contains(name As String) As Boolean
      Return Item(name) IsNot Nothing
    End Function

    Protected Overrides Sub InsertItem(index As Integer, item As T)
      item.Owner = _owner
      MyBase.InsertItem(index, item)
      item.Changed()
    End Sub
  End Class

  Public Class RibbonTabCollection
    Inherits RibbonCollection(Of RibbonTab)
    Friend Sub New(owner As C1Ribbon)
      MyBase.New(owner)
    End Sub
  End Class

  Public Class RibbonTab
    Inherits RibbonElement
    Public Property Tag As Object
    Public ReadOnly Property Groups As New RibbonCollection(Of RibbonGroup)(Me)
    Public Event [Select] As EventHandler

    Friend Sub RaiseSelect()
      RaiseEvent [Select](Me, EventArgs.Empty)
    End Sub
  End Class

  Public Class RibbonGroup
    Inherits RibbonElement
    Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)(Me)

    Public ReadOnly Property Tab As RibbonTab
      Get
        Return Up(Of RibbonTab)()
      End Get
    End Property
  End Class

  Public MustInherit Class RibbonItem
    Inherits RibbonElement
    Private _small As Image

    ' The group, menu, container or status bar holding the item.
    Public ReadOnly Property Parent As Object
      Get
        Return Owner
      End Get
    End Property

    Public ReadOnly Property Tab As RibbonTab
      Get
        Return Up(Of RibbonTab)()
      End Get
    End Property

    Public Property SmallImage As Image
      Get
        Return _small
      End Get
      Set(value As Image)
        _small = value
        Changed()
      End Set
    End Property
  End Class

  Public Class RibbonButton
    Inherits RibbonItem
    Public Property LargeImage As Image
    Public Event Click As EventHandler

    Friend Sub PerformClick()
      RaiseEvent Click(Me, EventArgs.Empty)
    End Sub
  End Class

  Public Class RibbonLabel
    Inherits RibbonItem
    Private _tip As String = ""

    Public Property ToolTip As String
      Get
        Return _tip
      End Get
      Set(value As String)
        _tip = value
        Changed()
      End Set
    End Property
  End Class

  Public Class RibbonSeparator
    Inherits RibbonItem
  End Class

  ''' <summary>
  ''' Arrange lays out a container placed in a group as a single one-line item showing its own text,
  ''' so the container's Items are never drawn or clickable. ComponentOne's ribbon lays out the
  ''' items the container holds.
  ''' </summary>
  Public Class RibbonItemContainer
    Inherits RibbonItem
    Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  Public Class RibbonQat
    Inherits RibbonItemContainer
    Public ReadOnly Property MenuItems As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  Public Class RibbonTopToolBar
    Inherits RibbonItemContainer
  End Class

  Public Class RibbonBottomToolBar
    Inherits RibbonItemContainer
  End Class

  Public Class RibbonConfigToolBar
    Inherits RibbonItemContainer
  End Class

  Public Class RibbonListItem
    Inherits RibbonItem
    Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  ''' <summary>
  ''' In a group, Arrange treats combo boxes, galleries and other drop-downs as one-line items of
  ''' text and small image. Clicking them does nothing, and their Items and MenuItems never appear,
  ''' unlike ComponentOne's, which open a drop-down.
  ''' </summary>
  Public Class RibbonDropDownBase
    Inherits RibbonItem
    Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  Public Class RibbonComboBox
    Inherits RibbonDropDownBase
    Public ReadOnly Property MenuItems As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  Public Class RibbonGallery
    Inherits RibbonDropDownBase
    Public ReadOnly Property MenuItems As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  Public Class RibbonApplicationMenu
    Inherits RibbonDropDownBase
    Public Property DropDownWidth As Integer = 300
    Public ReadOnly Property LeftPaneItems As New RibbonCollection(Of RibbonItem)(Me)
    ''' <summary>
    ''' ShowMenu adds only the left and bottom panes, so right-pane items never appear, unlike
    ''' ComponentOne's application menu, which shows a right pane. DropDownWidth serves only as the
    ''' popup's minimum width.
    ''' </summary>
    Public ReadOnly Property RightPaneItems As New RibbonCollection(Of RibbonItem)(Me)
    Public ReadOnly Property BottomPaneItems As New RibbonCollection(Of RibbonItem)(Me)
  End Class

  ' Hit areas, hot tracking, tooltips and item drawing shared by C1Ribbon and C1StatusBar.
  Public MustInherit Class RibbonBarBase
    Inherits Control
    Implements ISupportInitialize
    Friend ReadOnly Areas As New List(Of KeyValuePair(Of Rectangle, RibbonElement))
    Friend Hot As RibbonElement
    Private ReadOnly _tip As New ToolTip()

    Public Property AutoSizeElement As C1.Framework.AutoSizeElement

    Friend Sub New(dockTo As DockStyle)
      Dock = dockTo
      DoubleBuffered = True
      ResizeRedraw = True
      BackColor = Color.FromArgb(221, 232, 246)
    End Sub

    ' Fills Areas for the current size and content.
    Friend MustOverride Sub Arrange()
    Friend MustOverride Sub PaintBar(g As Graphics)

    Friend Sub AddArea(r As Rectangle, el As RibbonElement)
      Areas.Add(New KeyValuePair(Of Rectangle, RibbonElement)(r, el))
    End Sub

    Friend Function Hit(pt As Point) As RibbonElement
      Arrange()
      For i = Areas.Count - 1 To 0 Step -1
        If Areas(i).Key.Contains(pt) Then Return Areas(i).Value
      Next
      Return Nothing
    End Function

    Friend Function TextWidth(s As String) As Integer
      Return TextRenderer.MeasureText(s, Font).Width
    End Function

    ' Width of a one-line item: small image and text.
    Friend Function SmallWidth(it As RibbonItem) As Integer
      Return If(it.SmallImage Is Nothing, 0, 19) + TextWidth(it.Text) + 8
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      Arrange()
      PaintBar(e.Graphics)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
      MyBase.OnMouseMove(e)
      Dim h = Hit(e.Location)
      If h IsNot Hot Then
        Hot = h
        Dim tip = TryCast(h, RibbonLabel)?.ToolTip
        If String.IsNullOrEmpty(tip) Then _tip.Hide(Me) Else _tip.Show(tip, Me, e.X, e.Y + 20, 5000)
        Invalidate()
      End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
      MyBase.OnMouseLeave(e)
      Hot = Nothing
      _tip.Hide(Me)
      Invalidate()
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
      MyBase.OnMouseClick(e)
      If e.Button = MouseButtons.Left Then Clicked(Hit(e.Location))
    End Sub

    Friend Overridable Sub Clicked(el As RibbonElement)
      Dim b = TryCast(el, RibbonButton)
      If b IsNot Nothing AndAlso b.Usable Then b.PerformClick()
    End Sub

    Friend Sub DrawItem(g As Graphics, el As RibbonElement, r As Rectangle)
      If TypeOf el Is RibbonSeparator Then
        g.DrawLine(Pens.LightSteelBlue, r.X + r.Width \ 2, r.Y + 2, r.X + r.Width \ 2, r.Bottom - 2)
        Return
      End If
      Dim ok = el.Usable
      Dim col = If(ok, ForeColor, SystemColors.GrayText)
      If el Is Hot AndAlso ok AndAlso TypeOf el Is RibbonButton Then
        Using br As New SolidBrush(Color.FromArgb(255, 226, 148))
          g.FillRectangle(br, r)
        End Using
        g.DrawRectangle(Pens.Goldenrod, r.X, r.Y, r.Width - 1, r.Height - 1)
      End If
      Dim large = TryCast(el, RibbonButton)?.LargeImage
      If large IsNot Nothing AndAlso r.Height > 40 Then
        g.DrawImage(large, New Rectangle(r.X + (r.Width - 32) \ 2, r.Y + 3, 32, 32))
        TextRenderer.DrawText(g, el.Text, Font, New Rectangle(r.X, r.Y + 38, r.Width, r.Height - 38), col,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak)
      Else
        Dim x = r.X + 4
        Dim small = DirectCast(el, RibbonItem).SmallImage
        If small IsNot Nothing Then
          g.DrawImage(small, New Rectangle(x, r.Y + (r.Height - 16) \ 2, 16, 16))
          x += 19
        End If
        TextRenderer.DrawText(g, el.Text, Font, New Rectangle(x, r.Y, r.Right - x, r.Height), col,
                              TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine)
      End If
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      Invalidate()
    End Sub
  End Class

  ' Tab strip with an application-menu button; the selected tab's groups below it.
  Public Class C1Ribbon
    Inherits RibbonBarBase
    Private Const TabH As Integer = 26, GroupsH As Integer = 96
    ''' <summary>
    ''' The quick access toolbar, config toolbar and top and bottom toolbars are only held here.
    ''' Arrange gives none of them an area, so their items are never drawn or clicked, whereas
    ''' ComponentOne's ribbon shows them.
    ''' </summary>
    Private _menu As RibbonApplicationMenu, _config As RibbonConfigToolBar, _qat As RibbonQat
    Private _top As RibbonTopToolBar, _bottom As RibbonBottomToolBar
    Private _sel As Integer
    Private _popup As ContextMenuStrip

    Public ReadOnly Property Tabs As RibbonTabCollection

    Public Sub New()
      MyBase.New(DockStyle.Top)
      Tabs = New RibbonTabCollection(Me)
      ApplicationMenuHolder = New RibbonApplicationMenu()
      ConfigToolBarHolder = New RibbonConfigToolBar()
      QatHolder = New RibbonQat()
      Height = TabH + GroupsH
    End Sub

    Private Function Adopt(Of T As RibbonElement)(el As T) As T
      el.Owner = Me
      Invalidate()
      Return el
    End Function

    Public WriteOnly Property ApplicationMenuHolder As RibbonApplicationMenu
      Set(value As RibbonApplicationMenu)
        _menu = Adopt(value)
      End Set
    End Property

    Public WriteOnly Property ConfigToolBarHolder As RibbonConfigToolBar
      Set(value As RibbonConfigToolBar)
        _config = Adopt(value)
      End Set
    End Property

    Public WriteOnly Property QatHolder As RibbonQat
      Set(value As RibbonQat)
        _qat = Adopt(value)
      End Set
    End Property

    Public WriteOnly Property TopToolBarHolder As RibbonTopToolBar
      Set(value As RibbonTopToolBar)
        _top = Adopt(value)
      End Set
    End Property

    Public WriteOnly Property BottomToolBarHolder As RibbonBottomToolBar
      Set(value As RibbonBottomToolBar)
        _bottom = Adopt(value)
      End Set
    End Property

    Public ReadOnly Property ApplicationMenu As RibbonApplicationMenu
      Get
        Return _menu
      End Get
    End Property

    Public ReadOnly Property ConfigToolBar As RibbonConfigToolBar
      Get
        Return _config
      End Get
    End Property

    Public ReadOnly Property Qat As RibbonQat
      Get
        Return _qat
      End Get
    End Property

    ' The tab, group, item or application menu at a client point, or Nothing.
    Public Function GetItemAt(pt As Point) As Object
      Return Hit(pt)
    End Function

    ' This ribbon hosts no text boxes, so no TextBox has an owning item.
    Public Shared Function GetHostRibbonItem(textBox As TextBox) As RibbonItem
      Return Nothing
    End Function

    ' The ribbon keeps its own height; docking sets the rest.
    Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
      MyBase.SetBoundsCore(x, y, width, TabH + GroupsH, specified)
    End Sub

    Private ReadOnly Property SelectedTab As RibbonTab
      Get
        Return If(_sel < Tabs.Count, Tabs(_sel), Nothing)
      End Get
    End Property

    Private ReadOnly Property MenuText As String
      Get
        Return If(_menu.Text <> "", _menu.Text, "File")
      End Get
    End Property

    Friend Overrides Sub Arrange()
      Areas.Clear()
      AddArea(New Rectangle(2, 2, Math.Max(50, TextWidth(MenuText) + 20), TabH - 4), _menu)
      Dim x = Areas(0).Key.Right + 8
      For Each t In Tabs.Where(Function(tb) tb.Visible)
        Dim w = TextWidth(t.Text) + 24
        AddArea(New Rectangle(x, 3, w, TabH - 3), t)
        x += w + 2
      Next
      If SelectedTab Is Nothing Then Return
      x = 4
      Dim top = TabH + 5, h = GroupsH - 30
      For Each g In SelectedTab.Groups.Where(Function(gr) gr.Visible)
        Dim gi = Areas.Count, cx = x + 4, rows = 0, colW = 0
        For Each it In g.Items.Where(Function(i) i.Visible)
          Dim big = TypeOf it Is RibbonSeparator OrElse TryCast(it, RibbonButton)?.LargeImage IsNot Nothing
          If big OrElse rows = 3 Then
            If colW > 0 Then cx += colW + 2
            rows = 0
            colW = 0
          End If
          If big Then
            Dim w = If(TypeOf it Is RibbonSeparator, 8, Math.Max(44, Math.Min(TextWidth(it.Text), 80) + 10))
            AddArea(New Rectangle(cx, top, w, h), it)
            cx += w + 2
          Else
            Dim w = SmallWidth(it)
            AddArea(New Rectangle(cx, top + rows * 22, w, 22), it)
            colW = Math.Max(colW, w)
            rows += 1
          End If
        Next
        cx += colW
        Dim gw = Math.Max(cx - x + 4, TextWidth(g.Text) + 16)
        Areas.Insert(gi, New KeyValuePair(Of Rectangle, RibbonElement)(New Rectangle(x, TabH + 3, gw, GroupsH - 6), g))
        x += gw + 4
      Next
    End Sub

    Friend Overrides Sub PaintBar(g As Graphics)
      Using strip As New SolidBrush(Color.FromArgb(191, 214, 242))
        g.FillRectangle(strip, 0, 0, Width, TabH)
      End Using
      g.DrawLine(Pens.LightSteelBlue, 0, TabH, Width, TabH)
      g.DrawLine(Pens.LightSteelBlue, 0, Height - 1, Width, Height - 1)
      Dim center = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
      For Each a In Areas
        Dim r = a.Key, el = a.Value
        If el Is _menu Then
          Using br As New SolidBrush(If(el Is Hot, Color.FromArgb(50, 110, 200), Color.FromArgb(30, 80, 160)))
            g.FillRectangle(br, r)
          End Using
          TextRenderer.DrawText(g, MenuText, Font, r, Color.White, center)
        ElseIf TypeOf el Is RibbonTab Then
          If el Is SelectedTab Then
            Using br As New SolidBrush(BackColor)
              g.FillRectangle(br, r.X, r.Y, r.Width, r.Height + 1)
            End Using
            g.DrawLines(Pens.LightSteelBlue, {New Point(r.X, r.Bottom), r.Location, New Point(r.Right, r.Y), New Point(r.Right, r.Bottom)})
          ElseIf el Is Hot AndAlso el.Enabled Then
            g.DrawRectangle(Pens.White, r.X, r.Y, r.Width, r.Height - 1)
          End If
          TextRenderer.DrawText(g, el.Text, Font, r, If(el.Enabled, ForeColor, SystemColors.GrayText), center)
        ElseIf TypeOf el Is RibbonGroup Then
          g.DrawRectangle(Pens.LightSteelBlue, r.X, r.Y, r.Width - 1, r.Height - 1)
          Dim cap As New Rectangle(r.X + 1, r.Bottom - 19, r.Width - 2, 18)
          Using br As New SolidBrush(Color.FromArgb(200, 219, 243))
            g.FillRectangle(br, cap)
          End Using
          TextRenderer.DrawText(g, el.Text, Font, cap, Color.FromArgb(21, 66, 139), center)
        Else
          DrawItem(g, el, r)
        End If
      Next
    End Sub

    Friend Overrides Sub Clicked(el As RibbonElement)
      Dim t = TryCast(el, RibbonTab)
      If el Is _menu Then
        ShowMenu()
      ElseIf t IsNot Nothing Then
        Dim i = Tabs.IndexOf(t)
        If t.Enabled AndAlso i <> _sel Then
          _sel = i
          Invalidate()
          t.RaiseSelect()
        End If
      Else
        MyBase.Clicked(el)
      End If
    End Sub

    ' Drops the application menu: left pane, then bottom pane buttons.
    Private Sub ShowMenu()
      _popup?.Dispose()
      _popup = New ContextMenuStrip() With {.MinimumSize = New Size(_menu.DropDownWidth, 0)}
      AddPane(_menu.LeftPaneItems)
      If _popup.Items.Count > 0 AndAlso _menu.BottomPaneItems.Count > 0 Then _popup.Items.Add(New ToolStripSeparator())
      AddPane(_menu.BottomPaneItems)
      _popup.Show(Me, New Point(2, TabH))
    End Sub

    Private Sub AddPane(items As IEnumerable(Of RibbonItem))
      For Each it In items.Where(Function(i) i.Visible)
        Dim b = TryCast(it, RibbonButton)
        If TypeOf it Is RibbonSeparator Then
          _popup.Items.Add(New ToolStripSeparator())
        ElseIf b IsNot Nothing Then
          Dim mi As New ToolStripMenuItem(b.Text, If(b.SmallImage, b.LargeImage)) With {.Enabled = b.Enabled, .Name = b.Name}
          AddHandler mi.Click, Sub() b.PerformClick()
          _popup.Items.Add(mi)
        End If
      Next
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then _popup?.Dispose()
      MyBase.Dispose(disposing)
    End Sub
  End Class

  ' Left and right panes of labels along the bottom of the form.
  Public Class C1StatusBar
    Inherits RibbonBarBase
    Public ReadOnly Property LeftPaneItems As RibbonCollection(Of RibbonItem)
    Public ReadOnly Property RightPaneItems As RibbonCollection(Of RibbonItem)

    Public Sub New()
      MyBase.New(DockStyle.Bottom)
      LeftPaneItems = New RibbonCollection(Of RibbonItem)(Me)
      RightPaneItems = New RibbonCollection(Of RibbonItem)(Me)
      Height = 23
    End Sub

    Friend Overrides Sub Arrange()
      Areas.Clear()
      Dim x = 4
      For Each it In LeftPaneItems.Where(Function(i) i.Visible)
        AddArea(New Rectangle(x, 1, SmallWidth(it), Height - 2), it)
        x += SmallWidth(it) + 8
      Next
      Dim right = RightPaneItems.Where(Function(i) i.Visible).ToList()
      x = Width - 4 - right.Sum(Function(i) SmallWidth(i) + 8) + 8
      For Each it In right
        AddArea(New Rectangle(x, 1, SmallWidth(it), Height - 2), it)
        x += SmallWidth(it) + 8
      Next
    End Sub

    Friend Overrides Sub PaintBar(g As Graphics)
      g.DrawLine(Pens.LightSteelBlue, 0, 0, Width, 0)
      For Each a In Areas
        DrawItem(g, a.Value, a.Key)
        Dim sx = If(LeftPaneItems.Contains(DirectCast(a.Value, RibbonItem)), a.Key.Right + 4, a.Key.X - 4)
        g.DrawLine(Pens.LightSteelBlue, sx, 4, sx, Height - 4)
      Next
    End Sub
  End Class
End Namespace
