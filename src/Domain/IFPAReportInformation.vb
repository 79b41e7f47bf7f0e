' Declares a report's header record: integer and string ids, contact details, a team flag, a
' completion date, time taken as a Single, and free comments.
Namespace Domain
    Public Interface IFPAReportInformation

        Property Id As Integer
        Property OrganizationID As String
        Property PeriodID As Integer

        Property ContactName As String
        Property Phone As String
        Property Email As String
        Property CompletedAsTeam As Boolean
        Property CompletionDate As DateTime
        Property TimeToComplete As Single
        Property Comments As String

    End Interface
End Namespace
