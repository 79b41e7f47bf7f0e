Namespace Global.Quarara.Core.Data

    ''' <summary>
    ''' A data provider; callers dispose it to release its connection.
    ''' </summary>
    Public Interface IDataProvider

        Inherits IDisposable

    End Interface

End Namespace
