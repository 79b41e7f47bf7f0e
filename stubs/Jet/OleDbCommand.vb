' Stand-in for the Access/Jet OLE DB provider (System.Data.OleDb) over SQLite, written for this project.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

  ''' <summary>
  ''' A Jet command. StoredProcedure runs the saved query of that name (table SavedQueries);
  ''' parameters bind by position, the saved SQL naming them @p1, @p2, ...
  ''' </summary>
  Public Class OleDbCommand
    Implements IDisposable

    Private ReadOnly Connection As OleDbConnection
    Private Command As SqliteCommand

    Friend Sub New(connection As OleDbConnection)
      Me.Connection = connection
    End Sub

    Public Property CommandText As String
    Public Property CommandType As CommandType = CommandType.Text
    Public ReadOnly Property Parameters As New OleDbParameterCollection()

    Public Function ExecuteReader() As IDataReader
      Return Prepare().ExecuteReader()
    End Function

    Public Function ExecuteNonQuery() As Integer
      Return Prepare().ExecuteNonQuery()
    End Function

    Private Function Prepare() As SqliteCommand
      If Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
      Dim sql = CommandText
      If CommandType = CommandType.StoredProcedure Then
        Using find = Connection.Sqlite.CreateCommand()
          find.CommandText = "SELECT SqlText FROM SavedQueries WHERE Name = @name"
          find.Parameters.AddWithValue("@name", CommandText)
          sql = TryCast(find.ExecuteScalar(), String)
        End Using
        If sql Is Nothing Then Throw New InvalidOperationException("No saved query named " & CommandText)
      End If
      Dispose()
      Command = Connection.Sqlite.CreateCommand()
      Command.CommandText = sql
      For i = 0 To Parameters.Count - 1
        Command.Parameters.AddWithValue("@p" & (i + 1), ToSqlite(Parameters(i).Value))
      Next
      Return Command
    End Function

    ''' <summary>Guid as lowercase text, Boolean as 1/0, DateTime as text.</summary>
    Private Shared Function ToSqlite(value As Object) As Object
      If value Is Nothing Then Return DBNull.Value
      If TypeOf value Is Guid Then Return DirectCast(value, Guid).ToString("D")
      If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
      If TypeOf value Is DateTime Then Return DirectCast(value, DateTime).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
      ' A Single keeps the digits it shows (1.1 stays 1.1, not 1.10000002384).
      If TypeOf value Is Single Then Return Double.Parse(DirectCast(value, Single).ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
      Return value
    End Function

    ''' <summary>A reader already returned stays usable (SQLite disposes the command after it).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
      If Command IsNot Nothing Then Command.Dispose()
      Command = Nothing
    End Sub

  End Class

  Public Class OleDbParameterCollection
    Inherits List(Of OleDbParameter)

    ' Parameters bind by position; the name isn't kept.
    Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
      Dim parameter As New OleDbParameter With {.Value = value}
      Add(parameter)
      Return parameter
    End Function

  End Class

  Public Class OleDbParameter
    Public Property Value As Object
  End Class

End Namespace
