' Stand-in for the CSLA .NET framework's Csla.Data.SafeDataReader, written for this project.
Imports System.Globalization

Namespace Global.Csla.Data

  ''' <summary>
  ''' Reads columns by name (case-insensitive); database nulls read as the type's empty value
  ''' (0, "", Guid.Empty, False, Date.MinValue). A missing column throws.
  ''' </summary>
  Public Class SafeDataReader
    Implements IDisposable

    Private ReadOnly Reader As IDataReader

    Public Sub New(dataReader As IDataReader)
      Reader = dataReader
    End Sub

    Public Function Read() As Boolean
      Return Reader.Read()
    End Function

    ''' <summary>The value of the named column, Nothing for a database null.</summary>
    Private Function Value(name As String) As Object
      For i = 0 To Reader.FieldCount - 1
        If String.Equals(Reader.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then
          Dim v = Reader.GetValue(i)
          Return If(IsDBNull(v), Nothing, v)
        End If
      Next
      Throw New IndexOutOfRangeException("No column named " & name)
    End Function

    Public Function GetInt32(name As String) As Integer
      Return Convert.ToInt32(Value(name), CultureInfo.InvariantCulture)
    End Function

    Public Function GetInt16(name As String) As Short
      Return Convert.ToInt16(Value(name), CultureInfo.InvariantCulture)
    End Function

    Public Function GetString(name As String) As String
      Return Convert.ToString(Value(name), CultureInfo.InvariantCulture)
    End Function

    Public Function GetFloat(name As String) As Single
      Return Convert.ToSingle(Value(name), CultureInfo.InvariantCulture)
    End Function

    Public Function GetBoolean(name As String) As Boolean
      Return Convert.ToBoolean(Value(name), CultureInfo.InvariantCulture)
    End Function

    Public Function GetDateTime(name As String) As DateTime
      Return Convert.ToDateTime(Value(name), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Reads the Guid's text.</summary>
    Public Function GetGuid(name As String) As Guid
      Dim s = Convert.ToString(Value(name), CultureInfo.InvariantCulture)
      Return If(s = "", Guid.Empty, New Guid(s))
    End Function

    ''' <summary>Closes the wrapped reader.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
      Reader.Dispose()
    End Sub

  End Class

End Namespace
