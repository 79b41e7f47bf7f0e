' Declares one training sheet row, keyed to its sheet, type and program category. It carries
' display names, four Single fields and an Int16 priority.
Imports Quarara.Core.Data

Namespace Domain

    Public Interface ITrainingSheetSectionDetail

        Property Id As Integer
        Property TrainingSheetID As Integer
        Property TypeID As Integer
        Property ProgramCategoryID As Integer

        Property TypeName As String
        Property Category As String
        Property Professional As Single
        Property Technical As Single
        Property Support As Single
        Property TempSeasonal As Single
        Property Priority As Int16

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
