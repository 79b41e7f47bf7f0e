' Stand-in for ComponentOne's C1.Win.C1Input namespace, written for this project from the program's
' calls: button, label and drop-down list built on their WinForms counterparts.
Namespace C1.Win.C1Input

  Public Enum VisualStyle
    Office2007Blue
  End Enum

  Public Class C1Button
    Inherits Button
    Implements ISupportInitialize

    ''' <summary>
    ''' These style properties are only stored and nothing reads them, so the button keeps the plain
    ''' WinForms look, unlike ComponentOne's button, which restyles itself to the chosen visual
    ''' style.
    ''' </summary>
    Public Property VisualStyle As VisualStyle
    Public Property VisualStyleBaseStyle As VisualStyle

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class C1Label
    Inherits Label
    Implements ISupportInitialize
    Private _value As Object

    Public Property VisualStyleBaseStyle As VisualStyle

    ' Shown as the label's text.
    Public Property Value As Object
      Get
        Return _value
      End Get
      Set(v As Object)
        _value = v
        Text = If(v Is Nothing, "", v.ToString())
      End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class C1ComboBox
    Inherits ComboBox
    Implements ISupportInitialize

    ' Raised when the user picks an item (not on Clear or SelectedIndex set from code).
    Public Event SelectedItemChanged As EventHandler
    Private _quiet As Boolean

    Public Property AllowSpinLoop As Boolean
    Public Property BorderStyle As BorderStyle
    Public Property GapHeight As Integer
    Public Property ImagePadding As Padding
    ''' <summary>
    ''' ItemsDisplayMember and ItemsValueMember are only stored, so each item shows its ToString
    ''' text, unlike ComponentOne's combo box, which shows the named field of each item.
    ''' </summary>
    Public Property ItemsDisplayMember As String
    Public Property ItemsValueMember As String

    Public Sub New()
      DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Public Overrides Property SelectedIndex As Integer
      Get
        Return MyBase.SelectedIndex
      End Get
      Set(value As Integer)
        _quiet = True
        Try
          MyBase.SelectedIndex = value
        Finally
          _quiet = False
        End Try
      End Set
    End Property

    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
      MyBase.OnSelectedIndexChanged(e)
      If Not _quiet AndAlso SelectedItem IsNot Nothing Then RaiseEvent SelectedItemChanged(Me, e)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class
End Namespace
