Imports Quarara.Core.Data

Namespace Domain

    ''' <summary>
    ''' Defines the members of the collection of child items contained by a TrainingSheetSection.
    ''' </summary>
    Public Interface ITrainingSheetSectionDetails

        ''' <summary>
        ''' Factory hand-off for the whole collection, separate from each detail's own
        ''' SetDalFactory.
        ''' </summary>
        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
