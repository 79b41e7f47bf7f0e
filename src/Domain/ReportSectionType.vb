' Lists the report sections; Unspecified comes first, so it is the default value 0.
Namespace Domain

    Public Enum ReportSectionType

        Unspecified
        Statistics
        Allocations
        Staffing
        Needs
        Training
        Retirements

    End Enum

End Namespace
