Option Explicit On
Option Infer On
Imports System.Data.OleDb
Namespace Data.AdoMSAccess
    Public Class ReportPeriodData
        Inherits Quarara.Core.Data.DataProvider
        Implements IReportPeriodData

        Private DataConnectionManager As Csla.Data.ConnectionManager(Of OleDbConnection)

        Public Sub New()
            Me.New(String.Empty)
        End Sub

        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub

        Public Function FetchInfoList() As IDataReader Implements IReportPeriodData.FetchInfoList
            If DataConnectionManager Is Nothing Then DataConnectionManager = Csla.Data.ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)

            Using cmd = DataConnectionManager.Connection.CreateCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "GetAnalysisPeriodList"

                Return cmd.ExecuteReader
            End Using
        End Function

        ''' <summary>
        ''' Frees resources that are used by this type.
        ''' </summary>
        ''' <param name="disposing"></param>
        ''' <remarks>
        ''' Called directly or indirectly by a call to Dispose(). Dispose can be called by the user, 
        ''' or automatically during the execution of a <see cref="Using"/> block.
        ''' </remarks>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If (Not DataConnectionManager Is Nothing) Then
                    DataConnectionManager.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
