' Stand-in for the Access/Jet OLE DB provider (System.Data.OleDb) over SQLite, written for this project.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

  ''' <summary>
  ''' A Jet connection: opens the SQLite database file named by the connection string's
  ''' "Data Source". A missing file or one that isn't an SQLite database fails to open, as with Jet.
  ''' </summary>
  Public Class OleDbConnection
    Implements IDbConnection

    Friend Sqlite As SqliteConnection

    Public Sub New()
    End Sub

    Public Sub New(connectionString As String)
      Me.ConnectionString = connectionString
    End Sub

    Public Property ConnectionString As String Implements IDbConnection.ConnectionString

    Public ReadOnly Property State As ConnectionState Implements IDbConnection.State
      Get
        Return If(Sqlite Is Nothing, ConnectionState.Closed, Sqlite.State)
      End Get
    End Property

    Public Sub Open() Implements IDbConnection.Open
      If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
      Dim builder As New Common.DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
      Dim path = If(builder.ContainsKey("Data Source"), CStr(builder("Data Source")), "")
      If Not IsDatabaseFile(path) Then Throw New InvalidOperationException("Could not open database '" & path & "': the file is missing or is not a database.")
      Close()
      Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = path, .FailIfMissing = True}.ConnectionString)
      Sqlite.Open()
    End Sub

    ''' <summary>True for an existing file that starts with the SQLite header.</summary>
    Private Shared Function IsDatabaseFile(path As String) As Boolean
      If path = "" OrElse Not IO.File.Exists(path) Then Return False
      Dim header(15) As Byte
      Using file = IO.File.OpenRead(path)
        If file.Read(header, 0, 16) < 16 Then Return False
      End Using
      Return Text.Encoding.ASCII.GetString(header) = "SQLite format 3" & ChrW(0)
    End Function

    Public Function CreateCommand() As OleDbCommand
      Return New OleDbCommand(Me)
    End Function

    Public Sub Close() Implements IDbConnection.Close
      If Sqlite IsNot Nothing Then Sqlite.Dispose()
      Sqlite = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
      Close()
    End Sub

    ' IDbConnection members nothing calls.
    Private ReadOnly Property ConnectionTimeout As Integer Implements IDbConnection.ConnectionTimeout
    Private ReadOnly Property Database As String = "" Implements IDbConnection.Database

    Private Function BeginTransaction() As IDbTransaction Implements IDbConnection.BeginTransaction
      Throw New NotSupportedException()
    End Function

    Private Function BeginTransaction(level As IsolationLevel) As IDbTransaction Implements IDbConnection.BeginTransaction
      Throw New NotSupportedException()
    End Function

    Private Sub ChangeDatabase(name As String) Implements IDbConnection.ChangeDatabase
      Throw New NotSupportedException()
    End Sub

    Private Function CreateDbCommand() As IDbCommand Implements IDbConnection.CreateCommand
      Throw New NotSupportedException()
    End Function

  End Class

End Namespace
