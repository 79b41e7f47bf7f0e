' Reads the region list from an OLE DB stored procedure over a connection manager that is created
' on first use and kept, then releases that manager when this object is disposed.
Imports System.Data.OleDb
Imports Csla.Data
Imports Quarara.Core.Data

Namespace Data.AdoMSAccess
    ''' <summary>
    ''' 大区信息dao
    ''' </summary>
    Public Class RegionData
        Inherits Quarara.Core.Data.DataProvider
        Implements IRegionData

        ' 构造器
        Public Sub New()
            Me.New(String.Empty)
        End Sub

        ' 构造器
        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub

        ' 数据连接
        Private DataConnectionManager As ConnectionManager(Of OleDbConnection)

        ''' <summary>
        ''' 取得大区信息列表
        ''' </summary>
        Public Function FetchInfoList() As System.Data.IDataReader Implements IRegionData.FetchInfoList
            ' The manager is created on the first call and reused after that; False tells
            ' GetManager to take the value as a connection string itself, not as a configured
            ' name.
            If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(Me.ConnectionString, False)
            Using cmd As OleDbCommand = DataConnectionManager.Connection.CreateCommand()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "GetRegionInfoList"
                ' The reader uses the manager's connection, which stays open until Dispose, so
                ' read it fully before disposing.
                Return cmd.ExecuteReader
            End Using
        End Function

        ' 销毁数据连接
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                ' The manager stays Nothing if FetchInfoList was never called.
                If DataConnectionManager IsNot Nothing Then
                    DataConnectionManager.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
