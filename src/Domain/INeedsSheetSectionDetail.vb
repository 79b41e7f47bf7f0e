' Declares one row of a needs sheet, tied to its sheet and sub-function id. It carries display
' names, four Single fields, three Integer fields and an Int16 priority.
Imports Quarara.Core.Data

Namespace Domain

    Public Interface INeedsSheetSectionDetail

        Property Id As Integer
        Property NeedsSheetID As Integer
        Property SubFunctionID As Integer

        Property ProgramFunction As String
        Property SubFunction As String
        ''' <summary>
        ''' These four fields are Single, so a value such as 0.5 fits; the three fields after them
        ''' are Integer.
        ''' </summary>
        Property ProfessionalServices As Single
        Property Technical As Single
        Property Support As Single
        Property TempSeasonal As Single
        Property PersonalServices As Integer
        Property ServiceContracts As Integer
        Property Other As Integer
        Property Priority As Int16

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
