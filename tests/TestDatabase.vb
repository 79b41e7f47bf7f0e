Imports Mono.Data.Sqlite

''' <summary>
''' Makes a fresh database file from the shipped schema plus tests/data/seed.sql, with a unique
''' name (the connection manager keeps connections per connection string).
''' </summary>
Public Module TestDatabase

  Public Function Create() As String
    Dim folder = AppDomain.CurrentDomain.BaseDirectory
    Dim file = Path.Combine(Path.GetTempPath(), "fpa-" & Guid.NewGuid().ToString("N") & ".db")
    Using connection As New SqliteConnection("Data Source=" & file)
      connection.Open()
      For Each script In {Path.Combine(folder, "Schema.sql"), Path.Combine(folder, "data", "seed.sql")}
        Using command = connection.CreateCommand()
          command.CommandText = IO.File.ReadAllText(script)
          command.ExecuteNonQuery()
        End Using
      Next
    End Using
    Return file
  End Function

  ''' <summary>A value read straight from the file, beside the program's own data layer.</summary>
  Public Function Scalar(file As String, sql As String) As Object
    Using connection As New SqliteConnection("Data Source=" & file)
      connection.Open()
      Using command = connection.CreateCommand()
        command.CommandText = sql
        Return command.ExecuteScalar()
      End Using
    End Using
  End Function

End Module
