' Declares one generic method that returns a domain factory adapter for a type argument.
Namespace Core.UI

    Public Interface IApplicationFactory

        Function CreateDomainFactoryAdapter(Of T)() As IDomainFactoryAdapter

    End Interface

End Namespace
