' Stand-in for the CSLA .NET framework's Csla namespace (property metadata), written for this project from the program's calls.
Imports System.Linq.Expressions

Namespace Csla

  <Flags>
  Public Enum RelationshipTypes
    None = 0
    Child = 1
  End Enum

  Public Class PropertyInfo(Of T)
    Implements Core.IPropertyInfo

    Friend Sub New(name As String, relationship As RelationshipTypes)
      Me.Name = name
      RelationshipType = relationship
    End Sub

    Public ReadOnly Property Name As String Implements Core.IPropertyInfo.Name
    Public ReadOnly Property RelationshipType As RelationshipTypes Implements Core.IPropertyInfo.RelationshipType
    Public ReadOnly Property Type As Type Implements Core.IPropertyInfo.Type
      Get
        Return GetType(T)
      End Get
    End Property
  End Class

  ''' <summary>The properties registered per owner type, in registration order.</summary>
  Friend NotInheritable Class PropertyRegistry
    Private Shared ReadOnly Map As New Dictionary(Of Type, List(Of Core.IPropertyInfo))

    Friend Shared Function Register(Of P)(owner As Type, expr As LambdaExpression, relationship As RelationshipTypes) As PropertyInfo(Of P)
      Dim body = expr.Body
      ' A value-typed property comes wrapped in a boxing Convert.
      While TypeOf body Is UnaryExpression
        body = DirectCast(body, UnaryExpression).Operand
      End While
      Dim name = DirectCast(body, MemberExpression).Member.Name
      Dim pi As New PropertyInfo(Of P)(name, relationship)
      SyncLock Map
        If Not Map.ContainsKey(owner) Then Map(owner) = New List(Of Core.IPropertyInfo)
        Map(owner).Add(pi)
      End SyncLock
      Return pi
    End Function

    Friend Shared Function GetList(owner As Type) As List(Of Core.IPropertyInfo)
      SyncLock Map
        Return If(Map.ContainsKey(owner), New List(Of Core.IPropertyInfo)(Map(owner)), New List(Of Core.IPropertyInfo))
      End SyncLock
    End Function
  End Class

  ''' <summary>A child object its parent saves and cleans (a child BusinessBase or a BusinessListBase).</summary>
  Friend Interface IChildState
    ReadOnly Property IsDirty As Boolean
    Sub SaveChild()
    Sub SetOld()
  End Interface

  ''' <summary>What DataPortal sets on an editable object it builds.</summary>
  Friend Interface IPortalTarget
    Sub SetNew()
    Sub SetChild()
    Sub RunCreate()
  End Interface

  Friend NotInheritable Class NoOpDisposable
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
  End Class

End Namespace
