' Stand-in for the CSLA .NET framework's Csla.Core namespace, written for this project from the program's calls.
Namespace Csla.Core

  ''' <summary>An object that saves itself.</summary>
  Public Interface ISavable
    Function Save() As Object
  End Interface

  Public Class SavedEventArgs
    Inherits EventArgs
  End Class

  Public Interface IPropertyInfo
    ReadOnly Property Name As String
    ReadOnly Property RelationshipType As RelationshipTypes
    ReadOnly Property Type As Type
  End Interface

  Public Interface IFieldData
    ReadOnly Property Value As Object
  End Interface

  ''' <summary>The field values of one object, keyed by property name.</summary>
  <Serializable>
  Public Class FieldDataManager
    Private ReadOnly mOwner As Type
    Friend ReadOnly Values As New Dictionary(Of String, Object)

    Friend Sub New(owner As Type)
      mOwner = owner
      ' Runs the owner's Shared initialisers, which register its properties.
      Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(owner.TypeHandle)
    End Sub

    ''' <summary>Every property registered for the owner type, in registration order.</summary>
    Public Function GetRegisteredProperties() As List(Of IPropertyInfo)
      Return PropertyRegistry.GetList(mOwner)
    End Function

    Public Function GetFieldData(p As IPropertyInfo) As IFieldData
      Dim v As Object = Nothing
      If Not Values.TryGetValue(p.Name, v) AndAlso p.Type.IsValueType Then v = Activator.CreateInstance(p.Type)
      Return New FieldData(v)
    End Function

    ''' <summary>Saves every Child-registered field that holds an object.</summary>
    Public Sub UpdateChildren(parent As Object)
      For Each p In GetRegisteredProperties()
        Dim v As Object = Nothing
        If (p.RelationshipType And RelationshipTypes.Child) <> 0 AndAlso Values.TryGetValue(p.Name, v) Then
          TryCast(v, IChildState)?.SaveChild()
        End If
      Next
    End Sub

    Friend Function Read(Of P)(pi As PropertyInfo(Of P)) As P
      Dim v As Object = Nothing
      If Values.TryGetValue(pi.Name, v) AndAlso v IsNot Nothing Then Return DirectCast(v, P)
      Return Nothing
    End Function

    Private Class FieldData
      Implements IFieldData
      Public Sub New(v As Object)
        Value = v
      End Sub
      Public ReadOnly Property Value As Object Implements IFieldData.Value
    End Class
  End Class

End Namespace
