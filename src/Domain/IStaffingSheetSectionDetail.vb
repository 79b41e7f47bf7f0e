' Declares one staffing sheet row, keyed to its sheet, type and sub-function. It carries three
' display names and five Single fields. Contractor is the one it has beyond the four that the
' training and retirement rows share.
Imports Quarara.Core.Data

Namespace Domain

    Public Interface IStaffingSheetSectionDetail

        Property Id As Integer
        Property StaffingSheetID As Integer
        Property TypeID As Integer
        Property SubFunctionID As Integer

        Property TypeName As String
        Property ProgramFunction As String
        Property SubFunction As String
        Property Professional As Single
        Property Technical As Single
        Property Support As Single
        Property TempSeasonal As Single
        Property Contractor As Single

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
