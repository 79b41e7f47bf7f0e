' Maps ribbon and status bar elements to a parent and a name, and maps that pair back to the
' element. An element is named by its ID or, when it has none, by a numeric position string.
' ResolveControl works out the parent and name, falling back to IndexOf, which encodes a position
' with offsets of 1000 and 2000 that tell which collection or pane holds the element.
' FindUIElement decodes the same scheme to fetch the element from its parent, so the encodings in
' IndexOf and FindUIElement must be changed together. GetChildAtPoint hit-tests a C1Ribbon at a
' screen point.
Imports C1.Win.C1DynamicHelp
Imports C1.Win.C1Ribbon

Public Class RibbonUIElementResolverHelper

    Private Sub New()
        ' prevents an instance of an object from being created
    End Sub

    ''' <summary>
    ''' Returns the child of parent identified by name. A name that parses as an integer is taken as
    ''' an encoded position, and any other string is used as a collection key; a parent of an
    ''' unhandled type leaves the result Nothing.
    ''' </summary>
    Public Shared Function FindUIElement(parent As Object, name As String) As Object
        Dim uiElement As Object = Nothing

        Dim nIndex As Integer
        ' A failed parse means key lookup, and so does the name "-1", which parses but then reads
        ' as no index.
        If Not Integer.TryParse(name, nIndex) Then
            nIndex = -1
        End If

        ' Any exception from a lookup, such as an out-of-range index or a failed cast, is
        ' swallowed by the empty Catch, and the caller gets Nothing.
        Try


            If TypeOf parent Is RibbonGroup Then
                If nIndex <> -1 Then
                    uiElement = CType(parent, RibbonGroup).Items(nIndex)
                Else
                    uiElement = CType(parent, RibbonGroup).Items(name)
                End If
            ElseIf TypeOf parent Is RibbonTab Then
                If nIndex <> -1 Then
                    uiElement = CType(parent, RibbonTab).Groups(nIndex)
                Else
                    uiElement = CType(parent, RibbonTab).Groups(name)
                End If
            ElseIf TypeOf parent Is RibbonDropDownBase Then
                ' The application menu, combo box and gallery are tested before the generic
                ' drop-down case because they use offset ranges that a plain Items lookup would
                ' not decode.
                If TypeOf parent Is RibbonApplicationMenu Then
                    Dim appMenu As RibbonApplicationMenu = CType(parent, RibbonApplicationMenu)
                    If nIndex <> -1 Then
                        ' The ranges mirror IndexOf: 0 to 999 is the bottom pane, 1000 to 1999 the
                        ' left pane, and 2000 and up the right pane; for example "1003" gives
                        ' LeftPaneItems(3).
                        If nIndex < 1000 Then
                            uiElement = appMenu.BottomPaneItems(nIndex)
                        ElseIf nIndex < 2000 Then
                            uiElement = appMenu.LeftPaneItems(nIndex - 1000)
                        Else
                            uiElement = appMenu.RightPaneItems(nIndex - 2000)
                        End If
                    Else
                        ' By key, panes are searched bottom, then left, then right, and the right
                        ' pane is queried without a Contains check.
                        If appMenu.BottomPaneItems.Contains(name) Then
                            uiElement = appMenu.BottomPaneItems(name)
                        ElseIf appMenu.LeftPaneItems.Contains(name) Then
                            uiElement = appMenu.LeftPaneItems(name)
                        Else
                            uiElement = appMenu.RightPaneItems(name)
                        End If
                    End If
                ElseIf TypeOf parent Is RibbonComboBox Then
                    ' Only numeric names are resolved here, and a non-numeric name leaves the
                    ' result Nothing. Below 1000 selects MenuItems, otherwise Items at nIndex
                    ' minus 1000.
                    If nIndex <> -1 Then
                        If nIndex < 1000 Then
                            uiElement = CType(parent, RibbonComboBox).MenuItems(nIndex)
                        Else
                            uiElement = CType(parent, RibbonComboBox).Items(nIndex - 1000)
                        End If
                    End If
                ElseIf TypeOf parent Is RibbonGallery Then
                    ' Same scheme as the combo box: "2" yields MenuItems(2) and "1002" yields
                    ' Items(2).
                    If nIndex <> -1 Then
                        If nIndex < 1000 Then
                            uiElement = CType(parent, RibbonGallery).MenuItems(nIndex)
                        Else
                            uiElement = CType(parent, RibbonGallery).Items(nIndex - 1000)
                        End If
                    End If
                ElseIf nIndex <> -1 Then
                    ' Other drop-down types hold their Items directly, with no offset, as in IndexOf.
                    uiElement = CType(parent, RibbonDropDownBase).Items(nIndex)
                Else
                    uiElement = CType(parent, RibbonDropDownBase).Items(name)
                End If
            ElseIf TypeOf parent Is RibbonItemContainer Then
                If nIndex <> -1 Then
                    ' Indices of 1000 and above, and keys not found in Items, are looked up in
                    ' RibbonQat.MenuItems, matching the Qat case in IndexOf; for a container that
                    ' is not a RibbonQat the cast throws and the Catch yields Nothing.
                    If nIndex < 1000 Then
                        uiElement = CType(parent, RibbonItemContainer).Items(nIndex)
                    Else
                        uiElement = CType(parent, RibbonQat).MenuItems(nIndex - 1000)
                    End If
                Else
                    If CType(parent, RibbonItemContainer).Items.Contains(name) Then
                        uiElement = CType(parent, RibbonItemContainer).Items(name)
                    Else
                        uiElement = CType(parent, RibbonQat).MenuItems(name)
                    End If
                End If
            ElseIf TypeOf parent Is RibbonListItem Then
                If nIndex <> -1 Then
                    uiElement = CType(parent, RibbonListItem).Items(nIndex)
                Else
                    uiElement = CType(parent, RibbonListItem).Items(name)
                End If
            ElseIf TypeOf parent Is C1Ribbon Then
                Dim ribbon As C1Ribbon = CType(parent, C1Ribbon)
                If nIndex <> -1 Then
                    ' Slots 0, 1 and 2 are the application menu, config toolbar and Qat, and tabs
                    ' carry a 1000 offset, so "1001" is Tabs(1); values from 3 to 999 give a
                    ' negative tab index, which throws and is caught.
                    If nIndex = 0 Then
                        uiElement = ribbon.ApplicationMenu
                    ElseIf nIndex = 1 Then
                        uiElement = ribbon.ConfigToolBar
                    ElseIf nIndex = 2 Then
                        uiElement = ribbon.Qat
                    Else
                        uiElement = ribbon.Tabs(nIndex - 1000)
                    End If
                Else
                    uiElement = ribbon.Tabs(name)
                End If
            ElseIf TypeOf parent Is C1StatusBar Then
                Dim statusBar As C1StatusBar = CType(parent, C1StatusBar)
                If nIndex <> -1 Then
                    ' Left pane below 1000, right pane at offset 1000.
                    If nIndex < 1000 Then
                        uiElement = statusBar.LeftPaneItems(nIndex)
                    Else
                        uiElement = statusBar.RightPaneItems(nIndex - 1000)
                    End If
                Else
                    ' Key lookup tries the left pane first and falls back to the right pane when
                    ' the left returns Nothing.
                    uiElement = statusBar.LeftPaneItems(name)
                    If uiElement Is Nothing Then
                        uiElement = statusBar.RightPaneItems(name)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try


        Return uiElement
    End Function


    ''' <summary>
    ''' Hit-tests only a C1Ribbon parent, with pt taken in screen coordinates and converted to the
    ''' ribbon's client coordinates before GetItemAt; any other parent yields Nothing.
    ''' </summary>
    Public Shared Function GetChildAtPoint(parent As Object, pt As Point) As Object
        Dim uiElement As Object = Nothing
        If TypeOf parent Is C1Ribbon Then
            Dim ribbon As C1Ribbon = CType(parent, C1Ribbon)
            uiElement = ribbon.GetItemAt(ribbon.PointToClient(pt))
        End If
        Return uiElement
    End Function


    ''' <summary>
    ''' Builds the parent and name that FindUIElement can later use to find uiElement again, or
    ''' returns Nothing for an unsupported type or a TextBox not hosted by a ribbon item.
    ''' </summary>
    Public Shared Function ResolveControl(uiElement As Object) As UIElementInfo
        Dim info As UIElementInfo = New UIElementInfo(uiElement)
        If TypeOf uiElement Is RibbonTab Then
            Dim tab As RibbonTab = CType(uiElement, RibbonTab)
            info.Name = tab.ID
            info.Parent = tab.Ribbon
        ElseIf TypeOf uiElement Is RibbonGroup Then
            Dim group As RibbonGroup = CType(uiElement, RibbonGroup)
            info.Name = group.ID
            ' A group not placed on a tab takes the ribbon itself as its parent.
            If group.Tab IsNot Nothing Then
                info.Parent = group.Tab
            Else
                info.Parent = group.Ribbon
            End If
        ElseIf TypeOf uiElement Is RibbonItem Then
            ' specifically for the scenario when RibbonItem's IsTextBoxHosted property
            ' is set to true and the query control is the TextBox
            Dim item As RibbonItem = CType(uiElement, RibbonItem)
            info.Name = item.ID
            ' Parent precedence is the containing element, then the tab, then the ribbon.
            If item.Parent IsNot Nothing Then
                info.Parent = item.Parent
            ElseIf item.Tab IsNot Nothing Then
                info.Parent = item.Tab
            Else
                info.Parent = item.Ribbon
            End If
        ElseIf TypeOf uiElement Is TextBox Then
            ' This trick is for enabling DH when user invokes contexts help for ComboBox's editor textbox directly.
            Dim textBox As TextBox = CType(uiElement, TextBox)
            ' The hosting ribbon item becomes the parent, and the TextBox's own control name is
            ' the key.
            Dim ownerItem As RibbonItem = C1Ribbon.GetHostRibbonItem(textBox)
            If ownerItem Is Nothing Then
                Return Nothing
            End If
            info.Parent = ownerItem
            info.Name = textBox.Name
        Else
            Return Nothing
        End If

        ' In VB, comparing with "" is also true for Nothing, so a missing or empty ID falls back
        ' to the encoded position, e.g. the third item of a group becomes "2"; if the element is
        ' not found in its parent, the name stays empty.
        If info.Name = "" Then
            Dim index As Integer = IndexOf(info)
            If index <> -1 Then info.Name = index.ToString()
        End If

        Return info
    End Function


    ''' <summary>
    ''' Returns the encoded position of info.UIElement within info.Parent, using the same offsets
    ''' FindUIElement decodes, or -1. TryCast gives Nothing when the element is not of the
    ''' collection's item type.
    ''' </summary>
    Public Shared Function IndexOf(info As UIElementInfo) As Integer
        Dim nIndex As Integer = -1
        Dim parent = info.Parent
        If TypeOf parent Is RibbonGroup Then
            'item within group
            nIndex = CType(parent, RibbonGroup).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
        ElseIf TypeOf parent Is RibbonTab Then
            'group within tab
            nIndex = CType(parent, RibbonTab).Groups.IndexOf(TryCast(info.UIElement, RibbonGroup))
        ElseIf TypeOf parent Is RibbonDropDownBase Then

            If TypeOf parent Is RibbonApplicationMenu Then
                Dim appMenu As RibbonApplicationMenu = CType(parent, RibbonApplicationMenu)
                ' Panes are searched bottom, left, then right, matching the key order in
                ' FindUIElement; e.g. the fourth left-pane item gives 3 + 1000 = 1003.
                nIndex = appMenu.BottomPaneItems.IndexOf(TryCast(info.UIElement, RibbonItem))

                If nIndex < 0 Then
                    nIndex = appMenu.LeftPaneItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                    If nIndex >= 0 Then
                        nIndex += 1000
                    Else
                        nIndex = appMenu.RightPaneItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                        If nIndex >= 0 Then
                            nIndex += 2000
                        End If
                    End If
                End If

            ElseIf TypeOf parent Is RibbonComboBox Then
                ' Menu items keep their raw position, while entries of Items are shifted by 1000.
                nIndex = CType(parent, RibbonComboBox).MenuItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                If nIndex < 0 Then
                    nIndex = CType(parent, RibbonComboBox).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
                    If nIndex >= 0 Then
                        nIndex += 1000
                    End If
                End If
            ElseIf TypeOf parent Is RibbonGallery Then
                nIndex = CType(parent, RibbonGallery).MenuItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                If nIndex < 0 Then
                    nIndex = CType(parent, RibbonGallery).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
                    If nIndex >= 0 Then
                        nIndex += 1000
                    End If
                End If
            Else
                nIndex = CType(parent, RibbonDropDownBase).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
            End If

        ElseIf TypeOf parent Is RibbonItemContainer Then
            nIndex = CType(parent, RibbonItemContainer).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
            ' Only a Qat falls through to its MenuItems, encoded with a 1000 offset.
            If TypeOf parent Is RibbonQat AndAlso nIndex = -1 Then
                nIndex = CType(parent, RibbonQat).MenuItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                If nIndex >= 0 Then
                    nIndex += 1000
                End If
            End If
        ElseIf TypeOf parent Is RibbonListItem Then
            nIndex = CType(parent, RibbonListItem).Items.IndexOf(TryCast(info.UIElement, RibbonItem))
        ElseIf TypeOf parent Is C1Ribbon Then
            Dim ribbon As C1Ribbon = CType(parent, C1Ribbon)
            ' The three fixed ribbon parts are compared first; a tab is encoded with offset 1000,
            ' so the first tab gives 1000.
            If ribbon.ApplicationMenu.Equals(info.UIElement) Then
                nIndex = 0
            ElseIf ribbon.ConfigToolBar.Equals(info.UIElement) Then
                nIndex = 1
            ElseIf ribbon.Qat.Equals(info.UIElement) Then
                nIndex = 2
            Else
                nIndex = ribbon.Tabs.IndexOf(TryCast(info.UIElement, RibbonTab))
                If nIndex >= 0 Then
                    nIndex += 1000
                End If
            End If
        ElseIf TypeOf parent Is C1StatusBar Then
            Dim statusBar As C1StatusBar = CType(parent, C1StatusBar)
            ' Left pane positions are raw and right pane positions get 1000 added, e.g. the second
            ' right-pane item is 1001.
            nIndex = statusBar.LeftPaneItems.IndexOf(TryCast(info.UIElement, RibbonItem))

            If nIndex < 0 Then
                nIndex = statusBar.RightPaneItems.IndexOf(TryCast(info.UIElement, RibbonItem))
                If nIndex >= 0 Then
                    nIndex += 1000
                End If

            End If
        End If

        ' Any negative result from a collection search becomes -1, the not-found value
        ' ResolveControl checks for.
        If nIndex < 0 Then nIndex = -1
        Return nIndex
    End Function
End Class
