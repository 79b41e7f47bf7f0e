Imports C1.Win.C1DynamicHelp

''' <summary>
''' Lets the task guide identify ribbon and status-bar elements through RibbonUIElementResolverHelper.
''' </summary>
Public Class DynamicHelpCustomUIElementResolver
  Inherits UIElementResolver

  Public Overrides Function GetChildAtPoint(parent As Object, pt As Point) As Object
    Return RibbonUIElementResolverHelper.GetChildAtPoint(parent, pt)
  End Function

  Public Overrides Function ResolveControl(uiElement As Object) As UIElementInfo
    Return RibbonUIElementResolverHelper.ResolveControl(uiElement)
  End Function

End Class
