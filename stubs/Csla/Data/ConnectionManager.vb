' Stand-in for the CSLA .NET framework's Csla.Data.ConnectionManager, written for this project.

Namespace Global.Csla.Data

  ''' <summary>
  ''' Shares one open connection per connection string. Each GetManager call returns a handle that
  ''' holds the connection until its own Dispose (repeat Disposes count once); the connection
  ''' closes when no hold remains. A handle that is never disposed keeps the connection open.
  ''' </summary>
  Public Class ConnectionManager(Of C As {IDbConnection, New})
    Implements IDisposable

    Private Class Holder
      Public Connection As C
      Public Holds As Integer
    End Class

    Private Shared ReadOnly Connections As New Dictionary(Of String, Holder)
    Private ReadOnly Key As String
    Private ReadOnly Entry As Holder
    Private Released As Boolean

    Private Sub New(key As String, entry As Holder)
      Me.Key = key
      Me.Entry = entry
    End Sub

    ''' <summary>isDatabaseName False: the argument is the connection string itself.</summary>
    Public Shared Function GetManager(connectionString As String, isDatabaseName As Boolean) As ConnectionManager(Of C)
      If isDatabaseName Then Throw New NotSupportedException("Named connection strings are not supported.")
      SyncLock Connections
        Dim entry As Holder = Nothing
        If Not Connections.TryGetValue(connectionString, entry) Then
          Dim cn As New C()
          Try
            cn.ConnectionString = connectionString
            cn.Open()
          Catch
            cn.Dispose()
            Throw
          End Try
          entry = New Holder With {.Connection = cn}
          Connections.Add(connectionString, entry)
        End If
        entry.Holds += 1
        Return New ConnectionManager(Of C)(connectionString, entry)
      End SyncLock
    End Function

    ''' <summary>The shared connection, open.</summary>
    Public ReadOnly Property Connection As C
      Get
        Return Entry.Connection
      End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
      SyncLock Connections
        If Released Then Return
        Released = True
        Entry.Holds -= 1
        If Entry.Holds = 0 Then
          Connections.Remove(Key)
          Entry.Connection.Dispose()
        End If
      End SyncLock
    End Sub

  End Class

End Namespace
