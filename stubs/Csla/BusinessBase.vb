' Stand-in for the CSLA .NET framework's Csla namespace (editable objects), written for this project from the program's calls.
Imports System.Linq.Expressions

Namespace Csla

  ''' <summary>An editable object: fields by registered property, new/dirty/deleted/child state, Save.</summary>
  <Serializable>
  Public MustInherit Class BusinessBase(Of T As BusinessBase(Of T))
    Implements Core.ISavable, INotifyPropertyChanged, IEditableObject, IChildState, IPortalTarget

    Private ReadOnly mFields As New Core.FieldDataManager(GetType(T))
    Private mIsNew, mIsDirty, mIsDeleted, mIsChild, mSnapDirty As Boolean
    Private mSnapshot As Dictionary(Of String, Object)

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Event Saved As EventHandler(Of Core.SavedEventArgs)

    Protected Sub New()
    End Sub

#Region " Properties "
    Protected Shared Function RegisterProperty(Of P)(expr As Expression(Of Func(Of T, Object))) As PropertyInfo(Of P)
      Return PropertyRegistry.Register(Of P)(GetType(T), expr, RelationshipTypes.None)
    End Function

    Protected Shared Function RegisterProperty(Of P)(expr As Expression(Of Func(Of T, Object)), friendlyName As String, relationship As RelationshipTypes) As PropertyInfo(Of P)
      Return PropertyRegistry.Register(Of P)(GetType(T), expr, relationship)
    End Function

    Protected Function GetProperty(Of P)(pi As PropertyInfo(Of P)) As P
      Return mFields.Read(pi)
    End Function

    ''' <summary>
    ''' Unlike CSLA, no authorization check or business rules run and no PropertyChanging is raised
    ''' here; the stub only compares, stores, marks dirty and raises PropertyChanged.
    ''' </summary>
    Protected Sub SetProperty(Of P)(pi As PropertyInfo(Of P), value As P)
      If Object.Equals(mFields.Read(pi), value) Then Return
      Store(pi.Name, value)
      MarkDirty()
      OnPropertyChanged(pi.Name)
    End Sub

    ''' <summary>Sets a value without marking dirty or raising events.</summary>
    Protected Sub LoadProperty(Of P)(pi As PropertyInfo(Of P), value As P)
      Store(pi.Name, value)
    End Sub

    Protected ReadOnly Property BypassPropertyChecks As IDisposable
      Get
        ' CSLA suspends rule and authorization checks while this is held; the stub has none to
        ' suspend, so it returns a disposable that does nothing.
        Return New NoOpDisposable()
      End Get
    End Property

    Protected ReadOnly Property FieldManager As Core.FieldDataManager
      Get
        Return mFields
      End Get
    End Property

    ' A child list's changes are re-raised as the parent's property, and its dirtiness is the parent's.
    Private Sub Store(name As String, value As Object)
      Dim old As Object = Nothing
      mFields.Values.TryGetValue(name, old)
      If old IsNot Nothing AndAlso old Is value Then Return
      Hook(old, False)
      mFields.Values(name) = value
      Hook(value, True)
    End Sub

    Private Sub Hook(v As Object, attach As Boolean)
      Dim list = TryCast(v, IBindingList)
      If list Is Nothing OrElse Not TypeOf v Is IChildState Then Return
      If attach Then AddHandler list.ListChanged, AddressOf ChildListChanged Else RemoveHandler list.ListChanged, AddressOf ChildListChanged
    End Sub

    Private Sub ChildListChanged(sender As Object, e As ListChangedEventArgs)
      Select Case e.ListChangedType
        Case ListChangedType.ItemAdded, ListChangedType.ItemChanged, ListChangedType.ItemDeleted, ListChangedType.ItemMoved
          ChildChanged(sender)
      End Select
    End Sub

    Private Sub ChildChanged(child As Object)
      For Each kv In mFields.Values.ToList()
        If kv.Value Is child Then OnPropertyChanged(kv.Key)
      Next
    End Sub

    Private Sub OnPropertyChanged(name As String)
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub
#End Region

#Region " State "
    <Browsable(False)>
    Public ReadOnly Property IsNew As Boolean
      Get
        Return mIsNew
      End Get
    End Property

    ''' <summary>Changed itself, or holds a changed child.</summary>
    <Browsable(False)>
    Public ReadOnly Property IsDirty As Boolean Implements IChildState.IsDirty
      Get
        Return mIsDirty OrElse mFields.Values.Values.Any(Function(v) TypeOf v Is IChildState AndAlso DirectCast(v, IChildState).IsDirty)
      End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property IsSavable As Boolean
      Get
        ' There are no rules, so a dirty root is always valid.
        Return IsDirty AndAlso Not mIsChild
      End Get
    End Property

    Protected Sub MarkNew()
      mIsNew = True
      mIsDeleted = False
      MarkDirty()
    End Sub

    ''' <summary>Clean and not new, children included.</summary>
    Protected Sub MarkOld()
      mIsNew = False
      mIsDirty = False
      ' CSLA's MarkOld changes only this object, while this stub also marks every child field old.
      For Each v In mFields.Values.Values.ToList()
        TryCast(v, IChildState)?.SetOld()
      Next
    End Sub

    Protected Sub MarkDirty()
      mIsDirty = True
    End Sub

    Protected Sub MarkAsChild()
      mIsChild = True
    End Sub

    Friend Sub MarkRemoved()
      mIsDeleted = True
      MarkDirty()
    End Sub
#End Region

#Region " Data access "
    Protected Overridable Sub DataPortal_Create()
    End Sub

    Protected Overridable Sub DataPortal_Insert()
      Throw New NotSupportedException("DataPortal_Insert is not implemented.")
    End Sub

    Protected Overridable Sub DataPortal_Update()
      Throw New NotSupportedException("DataPortal_Update is not implemented.")
    End Sub

    Protected Overridable Sub DataPortal_DeleteSelf()
      Throw New NotSupportedException("DataPortal_DeleteSelf is not implemented.")
    End Sub

    Protected Overridable Sub AddBusinessRules()
    End Sub

    ''' <summary>Saves a root object when dirty; raises Saved in every case and returns this object.</summary>
    Public Function Save() As T
      If mIsChild Then Throw New InvalidOperationException("A child object cannot be saved directly.")
      If IsDirty Then
        If mIsNew Then
          DataPortal_Insert()
        Else
          DataPortal_Update()
        End If
        MarkOld()
        mSnapshot = Nothing
      End If
      RaiseEvent Saved(Me, New Core.SavedEventArgs())
      ' With CSLA's data portal, Save normally returns a new copy of the object; this stub returns
      ' the same instance.
      Return DirectCast(Me, T)
    End Function

    Private Function ISavable_Save() As Object Implements Core.ISavable.Save
      Return Save()
    End Function

    ' Saving as a child, through the parent's FieldManager.UpdateChildren or a list.
    Private Sub SaveChild() Implements IChildState.SaveChild
      If mIsDeleted Then
        If Not mIsNew Then DataPortal.CallChild(Me, "Child_DeleteSelf")
      ElseIf mIsNew Then
        DataPortal.CallChild(Me, "Child_Insert")
      ElseIf IsDirty Then
        DataPortal.CallChild(Me, "Child_Update")
      End If
      MarkOld()
    End Sub

    Private Sub SetOld() Implements IChildState.SetOld
      MarkOld()
    End Sub

    Private Sub SetNew() Implements IPortalTarget.SetNew
      MarkNew()
    End Sub

    Private Sub SetChild() Implements IPortalTarget.SetChild
      MarkAsChild()
    End Sub

    Private Sub RunCreate() Implements IPortalTarget.RunCreate
      DataPortal_Create()
    End Sub
#End Region

#Region " IEditableObject "
    ' One snapshot of the plain (non-child) fields; nested BeginEdit calls are ignored.
    Private Sub IEditableObject_BeginEdit() Implements IEditableObject.BeginEdit
      If mSnapshot IsNot Nothing Then Return
      mSnapshot = New Dictionary(Of String, Object)
      For Each kv In mFields.Values
        ' CSLA's undo cascades into child objects, but this stub leaves them out, so CancelEdit
        ' never restores a child.
        If Not TypeOf kv.Value Is IChildState Then mSnapshot.Add(kv.Key, kv.Value)
      Next
      mSnapDirty = mIsDirty
    End Sub

    Private Sub IEditableObject_CancelEdit() Implements IEditableObject.CancelEdit
      Dim snap = mSnapshot
      If snap Is Nothing Then Return
      mSnapshot = Nothing
      Dim names As New List(Of String)
      For Each kv In mFields.Values.ToList()
        If Not TypeOf kv.Value Is IChildState AndAlso Not snap.ContainsKey(kv.Key) Then
          mFields.Values.Remove(kv.Key)
          names.Add(kv.Key)
        End If
      Next
      For Each kv In snap
        mFields.Values(kv.Key) = kv.Value
        names.Add(kv.Key)
      Next
      mIsDirty = mSnapDirty
      names.ForEach(AddressOf OnPropertyChanged)
    End Sub

    Private Sub IEditableObject_EndEdit() Implements IEditableObject.EndEdit
      mSnapshot = Nothing
    End Sub
#End Region

  End Class

End Namespace
