Namespace Core.UI

    ''' <summary>
    ''' Marks the adapters that hand out domain objects; callers cast to the concrete adapter.
    ''' </summary>
    Public Interface IDomainFactoryAdapter
    End Interface

End Namespace
