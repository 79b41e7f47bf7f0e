' Stand-in for ComponentOne's C1.Framework namespace, written for this project from
' the forms' calls (the real controls can't be had here).
Namespace C1.Framework
  Public Enum AutoSizeElement
    Width
    Both
  End Enum
End Namespace
