Namespace Global.Quarara.Core.Data

    ''' <summary>
    ''' Creates data providers and the connection string they use.
    ''' </summary>
    Public Interface IDalFactory

        Function CreateDataProvider(Of T As IDataProvider)(connectionString As String) As T

        Function CreateConnectionStringBuilder() As System.Data.Common.DbConnectionStringBuilder

    End Interface

End Namespace
