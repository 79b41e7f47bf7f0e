' Declares only SetDalFactory, through which the collection receives its data-access factory.
Imports Quarara.Core.Data

Namespace Domain
    Public Interface IJustifications

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface
End Namespace
