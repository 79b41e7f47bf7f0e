' Stand-in for ComponentOne's C1.Framework and C1.Win namespaces, written for this project from
' the forms' calls (the real controls can't be had here).
Namespace C1.Framework
  Public Enum AutoSizeElement
    None
    Width
    Height
    Both
  End Enum
End Namespace

Namespace C1.Win
  Friend Module NamespaceAnchor
  End Module
End Namespace
