' Stand-in for the CSLA .NET framework's Csla namespace (lists, read-only objects, criteria), written for this project from the program's calls.
Imports System.Linq.Expressions

Namespace Csla

  ''' <summary>An editable child list that remembers its removed items until it is saved.</summary>
  <Serializable>
  Public MustInherit Class BusinessListBase(Of T As BusinessListBase(Of T, C), C As BusinessBase(Of C))
    Inherits BindingList(Of C)
    Implements IChildState

    Private ReadOnly mDeleted As New List(Of C)

    Protected Sub New()
      AllowNew = True
      AllowEdit = True
      AllowRemove = True
    End Sub

    <Browsable(False)>
    Public ReadOnly Property IsDirty As Boolean Implements IChildState.IsDirty
      Get
        Return mDeleted.Count > 0 OrElse Me.Any(Function(x) x.IsDirty OrElse x.IsNew)
      End Get
    End Property

    ''' <summary>Creates a real child through DataPortal.CreateChild and adds it.</summary>
    Protected Overrides Function AddNewCore() As Object
      Dim child = DataPortal.CreateChild(Of C)()
      Add(child)
      Return child
    End Function

    ' Tracked before the change is raised, so listeners already see the list dirty.
    Protected Overrides Sub RemoveItem(index As Integer)
      Track(Me(index))
      MyBase.RemoveItem(index)
    End Sub

    Private Sub Track(old As C)
      If old Is Nothing OrElse old.IsNew Then Return
      old.MarkRemoved()
      mDeleted.Add(old)
    End Sub

    ' Deletes the removed children, then inserts the new and updates the dirty ones.
    Private Sub SaveChild() Implements IChildState.SaveChild
      For Each x In mDeleted.ToList()
        DirectCast(x, IChildState).SaveChild()
        mDeleted.Remove(x)
      Next
      For Each x In Me.ToList()
        DirectCast(x, IChildState).SaveChild()
      Next
    End Sub

    Private Sub SetOld() Implements IChildState.SetOld
      mDeleted.Clear()
      For Each x In Me
        DirectCast(x, IChildState).SetOld()
      Next
    End Sub
  End Class

  ''' <summary>A list that only its own fetch may fill (set IsReadOnly False while loading).</summary>
  Public MustInherit Class ReadOnlyListBase(Of T As ReadOnlyListBase(Of T, C), C)
    Inherits BindingList(Of C)

    Protected Sub New()
      AllowNew = False
      AllowEdit = False
      AllowRemove = False
      IsReadOnly = True
    End Sub

    Protected Property IsReadOnly As Boolean

    Private Sub CheckWritable()
      If IsReadOnly Then Throw New NotSupportedException("The list is read-only.")
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As C)
      CheckWritable()
      MyBase.InsertItem(index, item)
    End Sub
  End Class

  ''' <summary>An object whose registered fields are only loaded, never edited.</summary>
  Public MustInherit Class ReadOnlyBase(Of T As ReadOnlyBase(Of T))
    Private ReadOnly mFields As New Core.FieldDataManager(GetType(T))

    Protected Sub New()
    End Sub

    Protected Shared Function RegisterProperty(Of P)(expr As Expression(Of Func(Of T, Object))) As PropertyInfo(Of P)
      Return PropertyRegistry.Register(Of P)(GetType(T), expr, RelationshipTypes.None)
    End Function

    Protected Function GetProperty(Of P)(pi As PropertyInfo(Of P)) As P
      Return mFields.Read(pi)
    End Function

    Protected Sub LoadProperty(Of P)(pi As PropertyInfo(Of P), value As P)
      mFields.Values(pi.Name) = value
    End Sub
  End Class

  ''' <summary>Fetch criteria carrying registered values.</summary>
  <Serializable>
  Public MustInherit Class CriteriaBase(Of T As CriteriaBase(Of T))
    Private ReadOnly mFields As New Core.FieldDataManager(GetType(T))

    Protected Sub New()
    End Sub

    Protected Shared Function RegisterProperty(Of P)(expr As Expression(Of Func(Of T, Object))) As PropertyInfo(Of P)
      Return PropertyRegistry.Register(Of P)(GetType(T), expr, RelationshipTypes.None)
    End Function

    Protected Function ReadProperty(Of P)(pi As PropertyInfo(Of P)) As P
      Return mFields.Read(pi)
    End Function

    Protected Sub LoadProperty(Of P)(pi As PropertyInfo(Of P), value As P)
      mFields.Values(pi.Name) = value
    End Sub
  End Class

End Namespace
