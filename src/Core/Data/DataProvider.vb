Namespace Global.Quarara.Core.Data

  ''' <summary>
  ''' Base of the data providers: keeps the connection string they work on.
  ''' </summary>
  Public MustInherit Class DataProvider
    Implements IDataProvider

    Protected Sub New(connectionString As String)
      Me.ConnectionString = connectionString
    End Sub

    Public ReadOnly Property ConnectionString As String

    Public Sub Dispose() Implements IDisposable.Dispose
      Dispose(True)
      GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Subclasses release their connections here and call MyBase.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
    End Sub

  End Class

End Namespace
