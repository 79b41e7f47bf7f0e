' Declares one retirement sheet row, keyed to its sheet through RetirementsSheetID (plural) and to
' a type and program category. It carries display names and four Single fields.
Imports Quarara.Core.Data

Namespace Domain

    Public Interface IRetirementSheetSectionDetail

        Property Id As Integer
        Property RetirementsSheetID As Integer
        Property TypeID As Integer
        Property ProgramCategoryID As Integer

        Property TypeName As String
        Property Category As String
        Property Professional As Single
        Property Technical As Single
        Property Support As Single
        Property TempSeasonal As Single

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
