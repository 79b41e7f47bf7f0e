' Stand-in for the CSLA .NET framework's Csla namespace (DataPortal), written for this project from the program's calls.
Imports System.Reflection

Namespace Csla

  ''' <summary>
  ''' Builds objects through their private constructor and runs their data methods locally; the
  ''' non-public DataPortal_Fetch/Delete and Child_* methods are found by reflection.
  ''' </summary>
  Public NotInheritable Class DataPortal

    Private Sub New()
    End Sub

    Public Shared Function Create(Of T)() As T
      Dim obj = NewObject(Of T)()
      Dim target = TryCast(obj, IPortalTarget)
      target?.SetNew()
      target?.RunCreate()
      Return obj
    End Function

    Public Shared Function Fetch(Of T)(criteria As Object) As T
      Dim obj = NewObject(Of T)()
      CallMethod(obj, "DataPortal_Fetch", New Object() {criteria})
      TryCast(obj, IChildState)?.SetOld()
      Return obj
    End Function

    Public Shared Sub Delete(Of T)(criteria As Object)
      CallMethod(NewObject(Of T)(), "DataPortal_Delete", New Object() {criteria})
    End Sub

    Public Shared Function CreateChild(Of T)() As T
      Dim obj = NewObject(Of T)()
      Dim target = TryCast(obj, IPortalTarget)
      target?.SetChild()
      target?.SetNew()
      Return obj
    End Function

    Public Shared Function FetchChild(Of T)(ParamArray args() As Object) As T
      Dim obj = NewObject(Of T)()
      TryCast(obj, IPortalTarget)?.SetChild()
      CallMethod(obj, "Child_Fetch", args)
      TryCast(obj, IChildState)?.SetOld()
      Return obj
    End Function

    Friend Shared Sub CallChild(obj As Object, name As String)
      CallMethod(obj, name, New Object() {})
    End Sub

    Private Shared Function NewObject(Of T)() As T
      Try
        Return DirectCast(Activator.CreateInstance(GetType(T), True), T)
      Catch ex As TargetInvocationException
        Throw Unwrap(ex)
      End Try
    End Function

    ' Runs the instance method of that name whose parameters fit the arguments' runtime types,
    ' preferring an exact match.
    Private Shared Sub CallMethod(obj As Object, name As String, args() As Object)
      Dim found As MethodInfo = Nothing
      Dim exact = False
      Dim t = obj.GetType()
      While t IsNot Nothing AndAlso Not exact
        For Each m In t.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
          Dim ps = m.GetParameters()
          If m.Name <> name OrElse ps.Length <> args.Length Then Continue For
          Dim fits = True, same = True
          For i = 0 To ps.Length - 1
            Dim pt = ps(i).ParameterType
            If args(i).GetType() IsNot pt Then
              same = False
              fits = fits AndAlso pt.IsInstanceOfType(args(i))
            End If
          Next
          If fits AndAlso (found Is Nothing OrElse same) Then
            found = m
            exact = same
            If exact Then Exit For
          End If
        Next
        t = t.BaseType
      End While
      If found Is Nothing Then Throw New MissingMethodException(obj.GetType().FullName, name)
      Try
        found.Invoke(obj, args)
      Catch ex As TargetInvocationException
        Throw Unwrap(ex)
      End Try
    End Sub

    ' Rethrows the method's own exception with its original stack.
    Private Shared Function Unwrap(ex As TargetInvocationException) As Exception
      Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(If(ex.InnerException, ex)).Throw()
      Return ex
    End Function

  End Class

End Namespace
