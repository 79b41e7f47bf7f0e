' Stand-in for ComponentOne's C1.Win.C1DynamicHelp namespace, written for this project from the
' program's calls. The help file isn't in the project and no help renderer is rebuilt: the pane
' shows the Url of the topic mapped (SetHelpTopic) to the element that triggered it.
Namespace C1.Win.C1DynamicHelp

  Public Enum HelpTopicTrigger
    [Default] ' FormShown for a Form, Click for anything else
    Click
    FormShown
  End Enum

  Public Enum MapItemType
    Normal
    UIElement
  End Enum

  Public Class MapItem
    Public Property HelpTopicTrigger As HelpTopicTrigger
    Public Property ItemType As MapItemType
    Public Property ShowDefaultTopicFirst As Boolean
    Public Property UseDefaultTrigger As Boolean
    Public Property UIElement As Object
    Public Property Url As String = ""
  End Class

  Public Class UIElementInfo
    Public Sub New(uiElement As Object)
      Me.UIElement = uiElement
    End Sub

    Public ReadOnly Property UIElement As Object
    Public Property Name As String = ""
    Public Property Parent As Object
  End Class

  ' Names and hit-tests UI elements for the help pane. This base handles Controls; the
  ' program overrides it for elements that aren't Controls (ribbon tabs, groups, items).
  Public Class UIElementResolver
    ' The element of parent under the screen point pt, or Nothing.
    Public Overridable Function GetChildAtPoint(parent As Object, pt As Point) As Object
      Dim c = TryCast(parent, Control)
      Return c?.GetChildAtPoint(c.PointToClient(pt))
    End Function

    ' The element's name and parent, or Nothing when it isn't handled.
    Public Overridable Function ResolveControl(uiElement As Object) As UIElementInfo
      Dim c = TryCast(uiElement, Control)
      If c Is Nothing Then Return Nothing
      Return New UIElementInfo(c) With {.Name = c.Name, .Parent = c.Parent}
    End Function
  End Class

  ' The pane's topic map; topics are set in code through SetHelpTopic, so there is no file to load.
  Public Class TopicMap
    Private ReadOnly _pane As C1DynamicHelp

    Friend Sub New(pane As C1DynamicHelp)
      _pane = pane
    End Sub

    Public Sub Load()
    End Sub

    ' Shows the pane's form topic again when that form is on screen.
    Public Sub Refresh()
      _pane.ShowFormTopic(_pane.FindForm())
    End Sub
  End Class

  Public Class C1DynamicHelp
    Inherits Control
    Implements IMessageFilter
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private ReadOnly _map As New Dictionary(Of Object, MapItem)

    Public Property HelpSource As String
    Public Property Resolver As UIElementResolver = New UIElementResolver()
    Public ReadOnly Property TopicMap As TopicMap

    Public Sub New()
      TopicMap = New TopicMap(Me)
      DoubleBuffered = True
      ResizeRedraw = True
      BackColor = Color.White
      Application.AddMessageFilter(Me)
    End Sub

    ' Maps target to a topic; Nothing removes its mapping.
    Public Sub SetHelpTopic(target As Object, mapItem As MapItem)
      If target Is Nothing Then Return
      If mapItem Is Nothing Then
        _map.Remove(target)
        Return
      End If
      _map(target) = mapItem
      Dim f = TryCast(target, Form)
      If f IsNot Nothing AndAlso TriggerOf(target) = HelpTopicTrigger.FormShown Then
        RemoveHandler f.Shown, AddressOf FormShown
        AddHandler f.Shown, AddressOf FormShown
        If f.Visible Then ShowFormTopic(f)
      End If
    End Sub

    Private Function TriggerOf(target As Object) As HelpTopicTrigger
      Dim t = _map(target).HelpTopicTrigger
      If t <> HelpTopicTrigger.Default Then Return t
      Return If(TypeOf target Is Form, HelpTopicTrigger.FormShown, HelpTopicTrigger.Click)
    End Function

    Private Sub FormShown(sender As Object, e As EventArgs)
      ShowFormTopic(DirectCast(sender, Form))
    End Sub

    Friend Sub ShowFormTopic(f As Form)
      If f IsNot Nothing AndAlso f.Visible AndAlso _map.ContainsKey(f) AndAlso TriggerOf(f) = HelpTopicTrigger.FormShown Then
        ShowTopic(_map(f).Url)
      End If
    End Sub

    ' The pane's text is the Url of the topic on show ("" before any).
    Private Sub ShowTopic(url As String)
      Text = If(url, "")
      Invalidate()
    End Sub

    ' Left clicks anywhere in this pane's form: the clicked element (for a ribbon, the element the
    ' Resolver finds under the mouse), then its parents, are looked up for a Click topic.
    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
      If m.Msg = WM_LBUTTONDOWN AndAlso _map.Count > 0 Then
        Dim c = Control.FromChildHandle(m.HWnd)
        If c IsNot Nothing AndAlso c.FindForm() IsNot Nothing AndAlso c.FindForm() Is FindForm() Then
          Try
            OnElementClick(If(Resolver.GetChildAtPoint(c, MousePosition), c))
          Catch ex As Exception
            ' A failing resolver must not break the click itself.
          End Try
        End If
      End If
      Return False
    End Function

    Private Sub OnElementClick(el As Object)
      For depth = 1 To 64
        If el Is Nothing Then Return
        If _map.ContainsKey(el) AndAlso TriggerOf(el) = HelpTopicTrigger.Click Then
          ShowTopic(_map(el).Url)
          Return
        End If
        el = If(TypeOf el Is Control, DirectCast(el, Control).Parent, Resolver.ResolveControl(el)?.Parent)
      Next
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      TextRenderer.DrawText(e.Graphics, Text, Font, Rectangle.Inflate(ClientRectangle, -6, -6), ForeColor,
                            TextFormatFlags.WordBreak Or TextFormatFlags.Left Or TextFormatFlags.Top)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      Application.RemoveMessageFilter(Me)
      MyBase.Dispose(disposing)
    End Sub
  End Class
End Namespace
