' Stand-in for ComponentOne's C1.Win.C1List namespace, written for this project from the program's
' calls: a captioned list of text rows that reports only the user's row changes.
Namespace C1.Win.C1List

  Public Enum DataModeEnum
    AddItem
  End Enum

  Public Enum LineStyleEnum
    None
  End Enum

  Public Class C1List
    Inherits UserControl
    Implements ISupportInitialize
    Private ReadOnly _caption As New Label With {.Dock = DockStyle.Top, .Height = 20, .Visible = False,
      .TextAlign = ContentAlignment.MiddleCenter, .BackColor = SystemColors.ControlDark, .ForeColor = SystemColors.ControlLightLight}
    Private ReadOnly _list As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False, .BorderStyle = BorderStyle.None}
    Private _quiet As Boolean

    ' Raised when the user picks a row (not on changes made from code).
    Public Event RowChange As EventHandler

    Public Property AddItemSeparator As Char
    ''' <summary>
    ''' AlternatingRows, ColumnHeaders and the other settings down to PropBag are only stored and
    ''' change nothing on screen, unlike ComponentOne's list, where for example AlternatingRows
    ''' shades every other row.
    ''' </summary>
    Public Property AlternatingRows As Boolean
    Public Property ColumnHeaders As Boolean
    Public Property ExtendRightColumn As Boolean
    Public Property ShowHeaderCheckBox As Boolean
    Public Property DataMode As DataModeEnum
    Public Property DeadAreaBackColor As Color
    Public Property RowSubDividerColor As Color
    Public Property MatchEntryTimeout As Long
    Public Property PropBag As String
    Public ReadOnly Property Images As New List(Of Image)
    Public ReadOnly Property PreviewInfo As New ListPreviewInfo
    Public ReadOnly Property PrintInfo As New ListPrintInfo
    Public ReadOnly Property RowDivider As New ListRowDivider

    Public Sub New()
      Controls.Add(_list)
      Controls.Add(_caption)
      AddHandler _list.SelectedIndexChanged, Sub() If Not _quiet Then RaiseEvent RowChange(Me, EventArgs.Empty)
    End Sub

    Public Property Caption As String
      Get
        Return _caption.Text
      End Get
      Set(value As String)
        _caption.Text = value
        _caption.Visible = Not String.IsNullOrEmpty(value)
      End Set
    End Property

    ''' <summary>
    ''' Each string becomes one row with a single cell. AddItemSeparator is never used to split it
    ''' into columns as ComponentOne's list does in AddItem mode, so SelectedText gives back the
    ''' whole string.
    ''' </summary>
    Public Sub AddItem(item As String)
      Quietly(Sub() _list.Items.Add(item))
    End Sub

    Public Sub ClearItems()
      Quietly(Sub() _list.Items.Clear())
    End Sub

    Public Property SelectedIndex As Integer
      Get
        Return _list.SelectedIndex
      End Get
      Set(value As Integer)
        Quietly(Sub() _list.SelectedIndex = value)
      End Set
    End Property

    Public ReadOnly Property SelectedText As String
      Get
        Return If(CStr(_list.SelectedItem), "")
      End Get
    End Property

    Private Sub Quietly(change As Action)
      _quiet = True
      Try
        change()
      Finally
        _quiet = False
      End Try
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class ListPreviewInfo
    Public Property Location As Point
    Public Property Size As Size
    Public Property ZoomFactor As Double
  End Class

  Public Class ListPrintInfo
    Public Property PageSettings As Printing.PageSettings
  End Class

  Public Class ListRowDivider
    Public Property Style As LineStyleEnum
  End Class
End Namespace
