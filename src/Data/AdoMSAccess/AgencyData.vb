' Reads agency rows for a region from an OLE DB source by calling a stored procedure, returns the
' open data reader to the caller, and releases the connection manager on dispose.
Imports Csla.Data

Namespace Data.AdoMSAccess

  Public Class AgencyData
    Inherits Quarara.Core.Data.DataProvider
    Implements IAgencyData

    Private DataConnectionManager As ConnectionManager(Of System.Data.OleDb.OleDbConnection)

    Public Sub New()
      Me.New(String.Empty)
    End Sub

    Public Sub New(ByVal connectionString As String)
      MyBase.New(connectionString)
    End Sub

    Public Function FetchInfoListForRegionCode(ByVal regionCode As String) As System.Data.IDataReader Implements IAgencyData.FetchInfoListForRegionCode
      ' The manager is obtained on first use and then reused; False tells Csla that
      ' ConnectionString holds a connection string rather than a configuration name.
      If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of System.Data.OleDb.OleDbConnection).GetManager(Me.ConnectionString, False)
      Using cmd = DataConnectionManager.Connection.CreateCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "GetAgencyListForRegionCode"
        cmd.Parameters.AddWithValue("RegionCode", regionCode)
        ' The caller receives an open reader and should finish reading and close it before this
        ' object is disposed and the connection released.
        Return cmd.ExecuteReader()
      End Using
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then
        If DataConnectionManager IsNot Nothing Then
          ' Disposed only when disposing is True; the base dispose runs either way.
          DataConnectionManager.Dispose()
        End If
      End If
      Call MyBase.Dispose(disposing)
    End Sub

  End Class

End Namespace
