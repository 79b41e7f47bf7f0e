' Stand-in for ComponentOne's C1.Win.C1InputPanel namespace, written for this project from the
' program's calls. Each item hosts a WinForms control; the panel lays the items out in order.
Imports System.Globalization

Namespace C1.Win.C1InputPanel

  Public Enum BreakType
    None
    Row
    Column
  End Enum

  Public Enum InputContentAlignment
    Near
    Center
    Far
    Spread
  End Enum

  ''' <summary>Items left to right; Break Row starts a new row after the item, Column a new column
  ''' at the top of the current section. Group headers and separators span the width and start a
  ''' new section.</summary>
  Public Class C1InputPanel
    Inherits ScrollableControl
    Implements ISupportInitialize

    Private _init As Boolean
    Public ReadOnly Property Items As InputComponentCollection
    Public Property DataSource As Object
    Public Property AutoSizeElement As C1.Framework.AutoSizeElement
    Public Property SmoothScrolling As Boolean

    Public Sub New()
      Items = New InputComponentCollection(Me)
      AutoScroll = True
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      _init = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      _init = False
      Arrange()
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
      MyBase.OnResize(e)
      Arrange()
    End Sub

    Friend Sub Arrange()
      If _init Then Return
      Const M = 6, G = 4
      Dim off = AutoScrollPosition
      Dim fullW = Math.Max(ClientSize.Width - 2 * M, 100)
      Dim secTop = M, colLeft = M, colRight = M, x = M, y = M, rowH = 0, bottom = M, right = M
      For i = 0 To Items.Count - 1
        Dim it = Items(i), c = it.Ctl
        c.TabIndex = i
        If it.FullRow Then
          y = If(i = 0, M, bottom + G)
          c.SetBounds(M + off.X, y + off.Y, fullW, it.Height)
          y += it.Height + G
          secTop = y : colLeft = M : colRight = M : x = M : rowH = 0 : bottom = y - G
          Continue For
        End If
        c.SetBounds(x + off.X, y + off.Y, it.Width, it.Height)
        rowH = Math.Max(rowH, it.Height)
        colRight = Math.Max(colRight, x + it.Width)
        right = Math.Max(right, colRight)
        bottom = Math.Max(bottom, y + it.Height)
        Select Case it.Break
          Case BreakType.None
            x += it.Width + G
          Case BreakType.Row
            x = colLeft : y += rowH + G : rowH = 0
          Case BreakType.Column
            colLeft = colRight + 4 * G : x = colLeft : y = secTop : rowH = 0
        End Select
      Next
      AutoScrollMinSize = New Size(right + M, bottom + M)
    End Sub
  End Class

  Public Class InputComponentCollection
    Inherits System.Collections.ObjectModel.Collection(Of InputComponent)
    Private ReadOnly _panel As C1InputPanel

    Friend Sub New(panel As C1InputPanel)
      _panel = panel
    End Sub

    ''' <summary>
    ''' Only insertion is handled here. Removing, replacing or clearing items leaves the old
    ''' controls on the panel at their last bounds, whereas ComponentOne's panel takes a removed
    ''' item off the panel.
    ''' </summary>
    Protected Overrides Sub InsertItem(index As Integer, item As InputComponent)
      MyBase.InsertItem(index, item)
      item.Panel = _panel
      _panel.Controls.Add(item.Ctl)
      _panel.Arrange()
    End Sub
  End Class

  ''' <summary>Base of the items: owns a WinForms control, relays its KeyUp/LostFocus, and is an
  ''' IBindableComponent whose bindings are written back when the field is left or Enter pressed.</summary>
  Public MustInherit Class InputComponent
    Implements IBindableComponent

    Friend ReadOnly Ctl As Control
    Friend Panel As C1InputPanel
    Private _ctx As BindingContext
    Private _bindings As ControlBindingsCollection
    Private ReadOnly _watched As New List(Of IBindingList)
    Private _w, _h As Integer
    Private _break As BreakType

    Public Event KeyUp As KeyEventHandler
    Public Event LostFocus As EventHandler
    Public Event Disposed As EventHandler Implements IComponent.Disposed

    Protected Sub New(c As Control, width As Integer, brk As BreakType)
      Ctl = c
      _w = width
      _h = 23
      _break = brk
      AddHandler c.KeyUp, Sub(s, e) RaiseEvent KeyUp(Me, e)
      AddHandler c.KeyDown, Sub(s As Object, e As KeyEventArgs) If e.KeyCode = Keys.Enter Then Commit()
      AddHandler c.Leave, Sub(s, e) Commit()
      AddHandler c.Enter, Sub(s, e) Panel?.ScrollControlIntoView(c)
      AddHandler c.LostFocus,
        Sub(s, e)
          Commit()
          RaiseEvent LostFocus(Me, e)
        End Sub
    End Sub

    Friend Overridable ReadOnly Property FullRow As Boolean
      Get
        Return False
      End Get
    End Property

    ''' <summary>Takes pending input, then writes the bindings to the data source.</summary>
    Protected Overridable Sub Commit()
      If _bindings Is Nothing Then Return
      For Each b As Binding In _bindings
        If Not b.IsBinding Then Continue For
        Try
          b.WriteValue()
        Catch ex As Exception
          ' rejected by the source (e.g. empty for a number): its value is shown again below
        End Try
        b.ReadValue()
      Next
    End Sub

    Public Event BoundValueChanged As EventHandler

    Protected Sub OnBoundValueChanged()
      RaiseEvent BoundValueChanged(Me, EventArgs.Empty)
    End Sub

    Public ReadOnly Property InputPanel As C1InputPanel
      Get
        Return Panel
      End Get
    End Property

    Public Property Name As String

    Public Property TabStop As Boolean
      Get
        Return Ctl.TabStop
      End Get
      Set(value As Boolean)
        Ctl.TabStop = value
      End Set
    End Property

    Public Property Width As Integer
      Get
        Return _w
      End Get
      Set(value As Integer)
        _w = value : Panel?.Arrange()
      End Set
    End Property

    Public Property Height As Integer
      Get
        Return _h
      End Get
      Set(value As Integer)
        _h = value : Panel?.Arrange()
      End Set
    End Property

    Public Property Break As BreakType
      Get
        Return _break
      End Get
      Set(value As BreakType)
        _break = value : Panel?.Arrange()
      End Set
    End Property

    Public Function Focus() As Boolean
      Return Ctl.Focus()
    End Function

    Public Property BindingContext As BindingContext Implements IBindableComponent.BindingContext
      Get
        If _ctx Is Nothing Then _ctx = New BindingContext()
        Return _ctx
      End Get
      Set(value As BindingContext)
        _ctx = value
        If _bindings IsNot Nothing Then
          For Each b As Binding In _bindings
            BindingContext.UpdateBinding(value, b)
          Next
        End If
      End Set
    End Property

    Public ReadOnly Property DataBindings As ControlBindingsCollection Implements IBindableComponent.DataBindings
      Get
        If _bindings Is Nothing Then
          _bindings = New ControlBindingsCollection(Me)
          AddHandler _bindings.CollectionChanged, AddressOf BindingAdded
        End If
        Return _bindings
      End Get
    End Property

    ''' <summary>Re-reads the bindings when their source reports a change (Mono's Binding only
    ''' listens to "PropChanged" events, not INotifyPropertyChanged).</summary>
    Private Sub BindingAdded(sender As Object, e As CollectionChangeEventArgs)
      Dim l = TryCast(TryCast(e.Element, Binding)?.DataSource, IBindingList)
      If e.Action <> CollectionChangeAction.Add OrElse l Is Nothing OrElse _watched.Contains(l) Then Return
      _watched.Add(l)
      AddHandler l.ListChanged,
        Sub(s, a)
          If Ctl.ContainsFocus Then Return
          For Each b As Binding In _bindings
            If b.DataSource Is s AndAlso b.IsBinding Then b.ReadValue()
          Next
        End Sub
    End Sub

    Public Property Site As ISite Implements IComponent.Site

    Public Sub Dispose() Implements IDisposable.Dispose
      Ctl.Dispose()
      RaiseEvent Disposed(Me, EventArgs.Empty)
    End Sub
  End Class

  Public Class InputLabel
    Inherits InputComponent

    Public Sub New()
      MyBase.New(New Label With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft}, 0, BreakType.None)
      Ctl.TabStop = False
    End Sub

    Public Property Text As String
      Get
        Return Ctl.Text
      End Get
      Set(value As String)
        Ctl.Text = value
        If Width = 0 Then Width = TextRenderer.MeasureText(value, Ctl.Font).Width + 6
      End Set
    End Property

    Public Property Font As Font
      Get
        Return Ctl.Font
      End Get
      Set(value As Font)
        Ctl.Font = value
      End Set
    End Property

    Public Property HorizontalAlign As InputContentAlignment
      Get
        Return CType(Array.IndexOf({ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight}, DirectCast(Ctl, Label).TextAlign), InputContentAlignment)
      End Get
      Set(value As InputContentAlignment)
        DirectCast(Ctl, Label).TextAlign = If(value = InputContentAlignment.Center, ContentAlignment.MiddleCenter,
                                            If(value = InputContentAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
      End Set
    End Property
  End Class

  Public Class InputGroupHeader
    Inherits InputComponent

    Public Sub New()
      MyBase.New(New Label With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft,
                                 .BackColor = SystemColors.GradientInactiveCaption}, 0, BreakType.Row)
      Ctl.TabStop = False
      Ctl.Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)
      Height = 22
    End Sub

    Friend Overrides ReadOnly Property FullRow As Boolean
      Get
        Return True
      End Get
    End Property

    Public Property Text As String
      Get
        Return Ctl.Text
      End Get
      Set(value As String)
        Ctl.Text = value
      End Set
    End Property
  End Class

  Public Class InputSeparator
    Inherits InputComponent

    Public Sub New()
      MyBase.New(New Label With {.AutoSize = False, .BorderStyle = BorderStyle.Fixed3D}, 0, BreakType.Row)
      Ctl.TabStop = False
      Height = 2
    End Sub

    Friend Overrides ReadOnly Property FullRow As Boolean
      Get
        Return True
      End Get
    End Property
  End Class

  ''' <summary>A TextBox holding a Decimal (or Nothing when empty); shown with Format/DecimalPlaces
  ''' except while focused.</summary>
  Public Class InputNumericBox
    Inherits InputComponent

    Private _value As Object
    Private _showing As Boolean
    Private _format As String = ""
    Private _places As Integer

    ''' <summary>
    ''' Increment and ShowSpinButtons are only stored. The field is a plain TextBox with no spin
    ''' buttons, so the value cannot be stepped, unlike ComponentOne's numeric box, which shows spin
    ''' buttons that step by Increment.
    ''' </summary>
    Public Property Increment As Decimal = 1D
    Public Property Minimum As Decimal = Decimal.MinValue
    Public Property Maximum As Decimal = Decimal.MaxValue
    Public Property ShowSpinButtons As Boolean = True

    Public Sub New()
      MyBase.New(New TextBox(), 100, BreakType.Row)
      AddHandler Ctl.TextChanged, AddressOf TextEdited
      AddHandler Ctl.GotFocus, Sub(s, e) Show(False)
    End Sub

    Private ReadOnly Property Box As TextBox
      Get
        Return DirectCast(Ctl, TextBox)
      End Get
    End Property

    Private Sub TextEdited(sender As Object, e As EventArgs)
      If _showing Then Return
      Dim t = Box.Text.Trim(), d As Decimal
      If t = "" Then
        SetValue(Nothing)
      ElseIf Decimal.TryParse(t, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then
        SetValue(Math.Min(Math.Max(d, Minimum), Maximum))
      Else
        Return
      End If
      OnBoundValueChanged()
    End Sub

    Private Sub SetValue(v As Object)
      _value = If(v Is Nothing OrElse TypeOf v Is DBNull, Nothing, CObj(Convert.ToDecimal(v, CultureInfo.CurrentCulture)))
    End Sub

    Private Sub Show(formatted As Boolean)
      _showing = True
      If _value Is Nothing Then
        Box.Text = ""
      ElseIf formatted AndAlso _format <> "" Then
        Box.Text = DirectCast(_value, Decimal).ToString(_format & _places, CultureInfo.CurrentCulture)
      Else
        Box.Text = DirectCast(_value, Decimal).ToString(CultureInfo.CurrentCulture)
      End If
      _showing = False
    End Sub

    Protected Overrides Sub Commit()
      MyBase.Commit()
      Show(Not Box.Focused)
    End Sub

    ''' <summary>Decimal, or Nothing when the field is empty.</summary>
    Public Property Value As Object
      Get
        Return _value
      End Get
      Set(v As Object)
        SetValue(v)
        Show(Not Box.Focused)
        OnBoundValueChanged()
      End Set
    End Property

    Public Property BoundValue As Object
      Get
        Return _value
      End Get
      Set(v As Object)
        SetValue(v)
        Show(Not Box.Focused)
      End Set
    End Property

    Public Property Format As String
      Get
        Return _format
      End Get
      Set(v As String)
        _format = If(v, "") : Show(Not Box.Focused)
      End Set
    End Property

    Public Property DecimalPlaces As Integer
      Get
        Return _places
      End Get
      Set(v As Integer)
        _places = v : Show(Not Box.Focused)
      End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
      Get
        Return Box.TextAlign
      End Get
      Set(v As HorizontalAlignment)
        Box.TextAlign = v
      End Set
    End Property

    Public Property [ReadOnly] As Boolean
      Get
        Return Box.ReadOnly
      End Get
      Set(v As Boolean)
        Box.ReadOnly = v
      End Set
    End Property
  End Class

  Public Class InputTextBox
    Inherits InputComponent

    Public Property VerticalAlign As InputContentAlignment

    Public Sub New()
      MyBase.New(New TextBox(), 150, BreakType.Row)
      AddHandler Ctl.TextChanged, Sub(s, e) OnBoundValueChanged()
    End Sub

    Public Property BoundValue As Object
      Get
        Return Ctl.Text
      End Get
      Set(v As Object)
        Ctl.Text = If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString())
      End Set
    End Property

    Public Property Multiline As Boolean
      Get
        Return DirectCast(Ctl, TextBox).Multiline
      End Get
      Set(v As Boolean)
        With DirectCast(Ctl, TextBox)
          .Multiline = v
          .ScrollBars = If(v, ScrollBars.Vertical, ScrollBars.None)
        End With
      End Set
    End Property
  End Class

  Public Class InputCheckBox
    Inherits InputComponent

    Public Sub New()
      MyBase.New(New CheckBox(), 150, BreakType.Row)
      AddHandler DirectCast(Ctl, CheckBox).CheckedChanged, Sub(s, e) OnBoundValueChanged()
      AddHandler Ctl.Click, Sub(s, e) Commit()
    End Sub

    Public Property Text As String
      Get
        Return Ctl.Text
      End Get
      Set(v As String)
        Ctl.Text = v
        Width = Math.Max(Width, TextRenderer.MeasureText(v, Ctl.Font).Width + 24)
      End Set
    End Property

    Public Property BoundValue As Object
      Get
        Return DirectCast(Ctl, CheckBox).Checked
      End Get
      Set(v As Object)
        DirectCast(Ctl, CheckBox).Checked = v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso Convert.ToBoolean(v)
      End Set
    End Property
  End Class

  Public Class InputDatePicker
    Inherits InputComponent

    Public Sub New()
      MyBase.New(New DateTimePicker With {.Format = DateTimePickerFormat.Short}, 120, BreakType.Row)
      AddHandler DirectCast(Ctl, DateTimePicker).ValueChanged, Sub(s, e) OnBoundValueChanged()
    End Sub

    ''' <summary>The picked date; an empty or out-of-range source value leaves the picker as it is.</summary>
    Public Property BoundValue As Object
      Get
        Return DirectCast(Ctl, DateTimePicker).Value
      End Get
      Set(v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull OrElse Convert.ToString(v) = "" Then Return
        Dim d = Convert.ToDateTime(v, CultureInfo.CurrentCulture)
        If d >= DateTimePicker.MinimumDateTime AndAlso d <= DateTimePicker.MaximumDateTime Then DirectCast(Ctl, DateTimePicker).Value = d
      End Set
    End Property
  End Class
End Namespace
