' Stand-in for ComponentOne's C1.Win.C1FlexGrid namespace, written for this project from the
' program's calls: a DataGridView showing the rows of a bound list, with filters and grouping.
Imports System.Globalization

Namespace C1.Win.C1FlexGrid.Util.BaseControls
  Public Enum BorderStyleEnum
    None
    FixedSingle
  End Enum
End Namespace

Namespace C1.Win.C1FlexGrid

  Public Enum AllowDraggingEnum
    None
  End Enum

  Public Enum AllowMergingEnum
    Nodes
  End Enum

  Public Enum KeyActionEnum
    MoveDown
    MoveAcross
  End Enum

  Public Enum TreeStyleFlags
    Lines
  End Enum

  Public Enum VisualStyle
    Custom
  End Enum

  ''' <summary>
  ''' Carries no Row, Col or Cancel in this stub, unlike C1FlexGrid's RowColEventArgs, which has all
  ''' three, so a BeforeAddRow handler here gets no row or column from it.
  ''' </summary>
  Public Class RowColEventArgs
    Inherits EventArgs
  End Class

  ''' <summary>Keeps only rows whose value in the column (as text) is one of ShowValues.</summary>
  Public Class ValueFilter
    Public Property ShowValues As String()
  End Class

  ''' <summary>Groups rows by the value of a property, in order of first appearance.</summary>
  Public Class GroupDescription
    Public ReadOnly Property PropertyName As String

    Public Sub New(propertyName As String)
      Me.PropertyName = propertyName
    End Sub
  End Class

  Public Class FlexTree
    Public Property Column As Integer
    Public Property HandleInvisibleChildren As Boolean
    Public Property Style As TreeStyleFlags
  End Class

  ''' <summary>A ColumnInfo entry; binds the item property of its name. Width 0 hides it.</summary>
  Public Class FlexColumn
    Private ReadOnly _grid As C1FlexGrid
    Private _width As Integer = -1
    Private _filter As ValueFilter
    Public ReadOnly Property Name As String
    Friend ReadOnly Property Caption As String

    Friend Sub New(grid As C1FlexGrid, name As String, caption As String)
      _grid = grid
      Me.Name = name
      Me.Caption = caption
    End Sub

    Public Property Width As Integer
      Get
        Return _width
      End Get
      Set(value As Integer)
        _width = value
        _grid.ApplyWidths()
      End Set
    End Property

    Public Property Filter As ValueFilter
      Get
        Return _filter
      End Get
      Set(value As ValueFilter)
        _filter = value
        _grid.Changed()
      End Set
    End Property
  End Class

  Public Class FlexColumns
    Private ReadOnly _list As New List(Of FlexColumn)

    Friend ReadOnly Property List As List(Of FlexColumn)
      Get
        Return _list
      End Get
    End Property

    Default Public ReadOnly Property Item(name As String) As FlexColumn
      Get
        Dim c = _list.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
        If c Is Nothing Then Throw New ArgumentException("No column '" & name & "' in ColumnInfo.")
        Return c
      End Get
    End Property
  End Class

  ''' <summary>Row 0 is the header row; row i is the i-th shown row (group headers included).</summary>
  Public Class FlexRow
    Private ReadOnly _view As DataGridView
    Private ReadOnly _index As Integer

    Friend Sub New(view As DataGridView, index As Integer)
      _view = view
      _index = index
    End Sub

    Public Property Height As Integer
      Get
        Return If(_index = 0, _view.ColumnHeadersHeight, _view.Rows(_index - 1).Height)
      End Get
      Set(value As Integer)
        If _index = 0 Then _view.ColumnHeadersHeight = Math.Max(value, 4) Else _view.Rows(_index - 1).Height = Math.Max(value, 3)
      End Set
    End Property
  End Class

  Public Class FlexRows
    Private ReadOnly _view As DataGridView

    Friend Sub New(view As DataGridView)
      _view = view
    End Sub

    ''' <summary>1 + shown rows; the rows come from the bound list, so setting it changes nothing.</summary>
    Public Property Count As Integer
      Get
        Return _view.Rows.Count + 1
      End Get
      Set(value As Integer)
      End Set
    End Property

    Public Property DefaultSize As Integer
      Get
        Return _view.RowTemplate.Height
      End Get
      Set(value As Integer)
        _view.RowTemplate.Height = value
      End Set
    End Property

    Default Public ReadOnly Property Item(index As Integer) As FlexRow
      Get
        Return New FlexRow(_view, index)
      End Get
    End Property
  End Class

  ''' <summary>Shows the bound list (a BindingSource or any IList) through ColumnInfo's columns.
  ''' Cell edits are written to the item's property; typing in the last (new) row raises
  ''' BeforeAddRow and edits the item the handler added (or one added with AddNew); Delete removes
  ''' the selected rows' items.</summary>
  Public Class C1FlexGrid
    Inherits Control
    Implements ISupportInitialize

    Private Class GroupTag
      Public Text As String
    End Class

    Private Shared ReadOnly NewRowTag As New Object()
    Private ReadOnly _view As New FlexView(Me)
    Private _source As Object
    Private _list As IList
    Private _columnInfo As String
    Private _groups As New List(Of GroupDescription)
    Private _keys As New Dictionary(Of Object, String)
    Private ReadOnly _items As New List(Of Object)
    Private _newItem As Object
    Private _init, _loading, _adding, _pending As Boolean

    Public Event BeforeAddRow(sender As Object, e As RowColEventArgs)

    Public ReadOnly Property Cols As New FlexColumns()
    Public ReadOnly Property Rows As FlexRows
    ''' <summary>
    ''' Tree is stored but never read: no outline lines or collapse buttons are drawn and group rows
    ''' cannot be collapsed, unlike C1FlexGrid, whose tree draws them; here group levels show only
    ''' as indented header text.
    ''' </summary>
    Public ReadOnly Property Tree As New FlexTree()
    Public Property AllowAddNew As Boolean
    Public Property AllowDelete As Boolean
    Public Property AllowDragging As AllowDraggingEnum
    ''' <summary>
    ''' AllowFiltering and AllowMerging are only stored: headers get no filter buttons and cells
    ''' never merge, unlike C1FlexGrid, which acts on both; rows are filtered only through a
    ''' column's Filter set in code.
    ''' </summary>
    Public Property AllowFiltering As Boolean
    Public Property AllowMerging As AllowMergingEnum
    ''' <summary>
    ''' AutoGenerateColumns is ignored: columns come only from ColumnInfo, unlike C1FlexGrid, which
    ''' creates a column for each property of the bound data when it is True.
    ''' </summary>
    Public Property AutoGenerateColumns As Boolean
    ''' <summary>
    ''' HideGroupedColumns is never read, so a grouped column stays visible until its Width is set
    ''' to 0, unlike C1FlexGrid, which hides grouped columns when it is True.
    ''' </summary>
    Public Property HideGroupedColumns As Boolean
    Public Property KeyActionEnter As KeyActionEnum = KeyActionEnum.MoveDown
    Public Property KeyActionTab As KeyActionEnum = KeyActionEnum.MoveAcross
    ''' <summary>
    ''' StyleInfo and VisualStyle are stored and not applied, so colours come from DataGridView
    ''' defaults and system colours, unlike C1FlexGrid, which builds its cell styles from StyleInfo.
    ''' </summary>
    Public Property StyleInfo As String
    Public Property VisualStyle As Global.C1.Win.C1FlexGrid.VisualStyle
    Public Property GroupHeaderFormat As String = "{value} ({count})"

    Public Sub New()
      Rows = New FlexRows(_view)
      With _view
        .Dock = DockStyle.Fill
        .AllowUserToAddRows = False
        .AllowUserToDeleteRows = False
        .AllowUserToResizeRows = False
        .RowHeadersWidth = 24
        .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        .BackgroundColor = SystemColors.Window
        .BorderStyle = Global.System.Windows.Forms.BorderStyle.None
      End With
      AddHandler _view.CellBeginEdit, AddressOf OnCellBeginEdit
      AddHandler _view.CellValueChanged, AddressOf OnCellValueChanged
      AddHandler _view.CellEndEdit, AddressOf OnCellEndEdit
      AddHandler _view.KeyDown, AddressOf OnViewKeyDown
      AddHandler _view.RowPostPaint, AddressOf OnRowPostPaint
      Controls.Add(_view)
    End Sub

    Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
      Get
        Return If(_view.BorderStyle = Global.System.Windows.Forms.BorderStyle.None, Util.BaseControls.BorderStyleEnum.None, Util.BaseControls.BorderStyleEnum.FixedSingle)
      End Get
      Set(value As Util.BaseControls.BorderStyleEnum)
        _view.BorderStyle = If(value = Util.BaseControls.BorderStyleEnum.None, Global.System.Windows.Forms.BorderStyle.None, Global.System.Windows.Forms.BorderStyle.FixedSingle)
      End Set
    End Property

    ''' <summary>"Prop1;Prop2=Caption;..." — one column per entry, named after and bound to the
    ''' item property of that name; the caption defaults to the name.</summary>
    Public Property ColumnInfo As String
      Get
        Return _columnInfo
      End Get
      Set(value As String)
        _columnInfo = value
        Cols.List.Clear()
        For Each entry In If(value, "").Split(";"c)
          Dim parts = entry.Split({"="c}, 2)
          Dim name = parts(0).Trim()
          If name <> "" Then Cols.List.Add(New FlexColumn(Me, name, If(parts.Length > 1, parts(1).Trim(), name)))
        Next
        _view.Columns.Clear()
        For Each c In Cols.List
          ' Every column holds text and is never sortable in this stub, unlike C1FlexGrid, which
          ' keeps typed values and sorts on a header click by default; typed text is converted
          ' back to the property type only when OnCellValueChanged writes it.
          _view.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c.Name, .HeaderText = c.Caption, .ValueType = GetType(String),
                                                                .SortMode = DataGridViewColumnSortMode.NotSortable})
        Next
        ApplyWidths()
        Changed()
      End Set
    End Property

    Public Property DataSource As Object
      Get
        Return _source
      End Get
      Set(value As Object)
        If TypeOf _list Is IBindingList Then RemoveHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
        _source = value
        _list = If(TryCast(value, IList), TryCast(TryCast(value, IListSource)?.GetList(), IList))
        If TypeOf _list Is IBindingList Then AddHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
        Dim bs = TryCast(value, BindingSource), member = bs?.DataMember
        ' Mono drops a DataMember set during initialization when the DataSource follows; .NET keeps it.
        If bs IsNot Nothing Then AddHandler bs.DataMemberChanged,
          Sub(s, e)
            If bs.DataMember <> "" Then member = bs.DataMember Else If _init AndAlso member <> "" AndAlso bs.DataSource IsNot Nothing Then bs.DataMember = member
          End Sub
        Changed()
      End Set
    End Property

    ''' <summary>Applied whenever the rows are rebuilt; a changed list is picked up on the next
    ''' message loop turn.</summary>
    Public Property GroupDescriptions As List(Of GroupDescription)
      Get
        Changed(True)
        Return _groups
      End Get
      Set(value As List(Of GroupDescription))
        _groups = If(value, New List(Of GroupDescription))
        Changed(True)
      End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      _init = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      _init = False
      Rebuild()
    End Sub

    ''' <summary>Rebuilds now, and if asked (a list the caller may still fill) once more later.</summary>
    Friend Sub Changed(Optional later As Boolean = False)
      Rebuild()
      If later AndAlso Not _pending AndAlso IsHandleCreated Then
        _pending = True
        BeginInvoke(New MethodInvoker(Sub()
                                        _pending = False
                                        Rebuild()
                                      End Sub))
      End If
    End Sub

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
      MyBase.OnHandleCreated(e)
      Rebuild()
    End Sub

    Friend Sub ApplyWidths()
      Dim lastFill As DataGridViewColumn = Nothing
      For Each c In Cols.List
        Dim col = _view.Columns(c.Name)
        col.Visible = c.Width <> 0
        col.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        If c.Width > 0 Then col.Width = c.Width
        If c.Width < 0 Then lastFill = col
      Next
      If lastFill IsNot Nothing Then lastFill.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Shared Function ValueOf(item As Object, name As String) As Object
      Dim pd = TypeDescriptor.GetProperties(item).Find(name, True)
      Return If(pd Is Nothing, Nothing, pd.GetValue(item))
    End Function

    Private Function Shown(item As Object) As Boolean
      For Each c In Cols.List
        If c.Filter?.ShowValues IsNot Nothing AndAlso
           Not c.Filter.ShowValues.Contains(Convert.ToString(ValueOf(item, c.Name), CultureInfo.CurrentCulture)) Then Return False
      Next
      Return True
    End Function

    ''' <summary>What decides where (and whether) an item is shown.</summary>
    Private Function LayoutKey(item As Object) As String
      Return Shown(item) & vbTab & String.Join(vbTab, _groups.Select(Function(g) Convert.ToString(ValueOf(item, g.PropertyName), CultureInfo.CurrentCulture)))
    End Function

    Private Sub Rebuild()
      If _init OrElse _adding Then Return
      If _view.IsCurrentCellInEditMode Then _view.CancelEdit() : _view.EndEdit()
      _loading = True
      _view.Rows.Clear()
      _keys.Clear()
      _items.Clear()
      If _list IsNot Nothing AndAlso _view.Columns.Count > 0 Then
        Dim items As New List(Of Object)
        For Each item In _list
          _keys(item) = LayoutKey(item)
          _items.Add(item)
          If Shown(item) Then items.Add(item)
        Next
        AddGroups(items, 0)
        If AllowAddNew Then AddNewRow()
      End If
      _loading = False
    End Sub

    Private Sub AddNewRow()
      Dim i = _view.Rows.Add()
      _view.Rows(i).Tag = NewRowTag
      _view.Rows(i).HeaderCell.Value = "*"
    End Sub

    Private Sub AddGroups(items As List(Of Object), level As Integer)
      If level >= _groups.Count Then
        For Each item In items
          Dim i = _view.Rows.Add()
          _view.Rows(i).Tag = item
          Fill(_view.Rows(i))
        Next
        Return
      End If
      Dim name = _groups(level).PropertyName
      Dim groups As New List(Of KeyValuePair(Of String, List(Of Object)))
      For Each item In items
        Dim key = Convert.ToString(ValueOf(item, name), CultureInfo.CurrentCulture)
        Dim idx = groups.FindIndex(Function(g) g.Key = key)
        If idx < 0 Then groups.Add(New KeyValuePair(Of String, List(Of Object))(key, New List(Of Object))) : idx = groups.Count - 1
        groups(idx).Value.Add(item)
      Next
      For Each g In groups
        Dim i = _view.Rows.Add()
        With _view.Rows(i)
          .Tag = New GroupTag With {.Text = New String(" "c, 4 * level) & If(GroupHeaderFormat, "").Replace("{value}", g.Key).Replace("{count}", g.Value.Count.ToString())}
          .ReadOnly = True
          .DefaultCellStyle.BackColor = SystemColors.ControlLight
          .DefaultCellStyle.SelectionBackColor = SystemColors.ControlDark
        End With
        AddGroups(g.Value, level + 1)
      Next
    End Sub

    ''' <summary>Shows the item's values in its row (except in the cell being edited).</summary>
    Private Sub Fill(row As DataGridViewRow)
      Dim was = _loading
      _loading = True
      For Each c In Cols.List
        Dim cell = row.Cells(c.Name)
        If cell.IsInEditMode Then Continue For
        Dim pd = TypeDescriptor.GetProperties(row.Tag).Find(c.Name, True)
        cell.Value = If(pd Is Nothing, Nothing, Convert.ToString(pd.GetValue(row.Tag), CultureInfo.CurrentCulture))
        cell.ReadOnly = pd Is Nothing OrElse pd.IsReadOnly
      Next
      _loading = was
    End Sub

    Private Function RowOf(item As Object) As DataGridViewRow
      For Each r As DataGridViewRow In _view.Rows
        If r.Tag Is item Then Return r
      Next
      Return Nothing
    End Function

    Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
      If _adding Then Return
      If e.ListChangedType = ListChangedType.ItemChanged AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < _list.Count Then
        Dim item = _list(e.NewIndex)
        Dim known As String = Nothing
        If _keys.TryGetValue(item, known) AndAlso known = LayoutKey(item) Then
          Dim r = RowOf(item)
          If r IsNot Nothing Then Fill(r)
          Return
        End If
        If _view.IsCurrentCellInEditMode Then Return
      End If
      ' Mono's child BindingSource resets (and reports new descriptors) on each change of its parent,
      ' even mid-edit: the same items in the same layout only refresh their rows.
      If (e.ListChangedType = ListChangedType.Reset OrElse e.ListChangedType >= ListChangedType.PropertyDescriptorAdded) AndAlso _list.Cast(Of Object)().SequenceEqual(_items) AndAlso
         _items.All(Function(i) _keys.ContainsKey(i) AndAlso _keys(i) = LayoutKey(i)) Then
        For Each r As DataGridViewRow In _view.Rows
          If r.Tag IsNot Nothing AndAlso _keys.ContainsKey(r.Tag) Then Fill(r)
        Next
        Return
      End If
      Rebuild()
    End Sub

    Private Sub OnCellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
      Dim row = _view.Rows(e.RowIndex)
      If row.Tag IsNot NewRowTag Then Return
      Dim before = _list.Count
      _adding = True
      Try
        RaiseEvent BeforeAddRow(Me, New RowColEventArgs())
        If _list.Count = before AndAlso TypeOf _list Is IBindingList Then DirectCast(_list, IBindingList).AddNew()
      Finally
        _adding = False
      End Try
      If _list.Count = before Then e.Cancel = True : Return
      Dim item = _list(_list.Count - 1)
      _newItem = item
      row.Tag = item
      row.HeaderCell.Value = Nothing
      _keys(item) = LayoutKey(item)
      _items.Add(item)
      Fill(row)
      BeginInvoke(New MethodInvoker(Sub() If _view.Rows.Count = 0 OrElse _view.Rows(_view.Rows.Count - 1).Tag IsNot NewRowTag Then AddNewRow()))
    End Sub

    ''' <summary>Writes an edited cell to the item's property, converting the typed text.</summary>
    Private Sub OnCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
      If _loading OrElse e.RowIndex < 0 Then Return
      Dim row = _view.Rows(e.RowIndex), item = row.Tag
      If item Is Nothing OrElse item Is NewRowTag OrElse TypeOf item Is GroupTag Then Return
      Dim pd = TypeDescriptor.GetProperties(item).Find(_view.Columns(e.ColumnIndex).Name, True)
      If pd Is Nothing OrElse pd.IsReadOnly Then Return
      Dim t = Convert.ToString(row.Cells(e.ColumnIndex).Value, CultureInfo.CurrentCulture)
      Try
        If pd.PropertyType Is GetType(String) Then
          pd.SetValue(item, t)
        ElseIf t.Trim() <> "" Then
          pd.SetValue(item, pd.Converter.ConvertFromString(Nothing, CultureInfo.CurrentCulture, t.Trim()))
        ElseIf Not pd.PropertyType.IsValueType OrElse Nullable.GetUnderlyingType(pd.PropertyType) IsNot Nothing Then
          pd.SetValue(item, Nothing)
        End If
        TryCast(_list, ICancelAddNew)?.EndNew(_list.IndexOf(item))
        If item Is _newItem Then _newItem = Nothing
      Catch ex As Exception
        ' rejected: the row shows the item's value again
      End Try
      _keys(item) = LayoutKey(item)
      BeginInvoke(New MethodInvoker(Sub() If row.DataGridView IsNot Nothing Then Fill(row)))
    End Sub

    ''' <summary>A row just added whose edit ended with no value committed (Escape) is cancelled,
    ''' and the new row shows again.</summary>
    Private Sub OnCellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
      Dim item = _newItem
      _newItem = Nothing
      ' Mono's BindingSource cancels only its own AddNew; .NET's hands the call on to its list.
      Dim list = If(TryCast(_list, BindingSource)?.List, _list)
      If item IsNot Nothing Then BeginInvoke(New MethodInvoker(Sub() TryCast(list, ICancelAddNew)?.CancelNew(list.IndexOf(item))))
    End Sub

    Private Sub OnViewKeyDown(sender As Object, e As KeyEventArgs)
      If e.KeyCode <> Keys.Delete OrElse Not AllowDelete OrElse _view.IsCurrentCellInEditMode OrElse _list Is Nothing Then Return
      Dim rows As New List(Of DataGridViewRow)(_view.SelectedRows.Cast(Of DataGridViewRow)())
      If rows.Count = 0 AndAlso _view.CurrentRow IsNot Nothing Then rows.Add(_view.CurrentRow)
      For Each r In rows
        If r.Tag IsNot Nothing AndAlso r.Tag IsNot NewRowTag AndAlso Not TypeOf r.Tag Is GroupTag Then _list.Remove(r.Tag)
      Next
      e.Handled = True
    End Sub

    ''' <summary>Group header text across the whole row.</summary>
    Private Sub OnRowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
      Dim g = TryCast(_view.Rows(e.RowIndex).Tag, GroupTag)
      If g Is Nothing Then Return
      Dim left = e.RowBounds.Left + If(_view.RowHeadersVisible, _view.RowHeadersWidth, 0)
      Dim r As New Rectangle(left, e.RowBounds.Top, e.RowBounds.Right - left, e.RowBounds.Height)
      Using b As New SolidBrush(SystemColors.ControlLight)
        e.Graphics.FillRectangle(b, r)
      End Using
      Using f As New Font(_view.Font, FontStyle.Bold)
        TextRenderer.DrawText(e.Graphics, g.Text, f, r, SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
      End Using
    End Sub

    ''' <summary>Enter moves across when KeyActionEnter is MoveAcross; any click focuses.</summary>
    Private Class FlexView
      Inherits DataGridView
      Private ReadOnly _owner As C1FlexGrid

      Public Sub New(owner As C1FlexGrid)
        _owner = owner
      End Sub

      ' Mono focuses only on cell clicks; a row header click must take the keys (Delete) too.
      Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        If Not ContainsFocus Then Focus()
        MyBase.OnMouseDown(e)
      End Sub

      Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
        ' Mono's Escape cancels the edit without raising CellEndEdit; .NET raises it.
        If e.KeyCode = Keys.Escape AndAlso IsCurrentCellInEditMode Then
          CancelEdit()
          OnCellEndEdit(New DataGridViewCellEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex))
          Return True
        End If
        If e.KeyCode = Keys.Enter AndAlso _owner.KeyActionEnter = KeyActionEnum.MoveAcross Then
          Return MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Tab))
        End If
        Return MyBase.ProcessDataGridViewKey(e)
      End Function
    End Class
  End Class
End Namespace
