Namespace Domain

    ''' <summary>
    ''' Exposes the members of the FPAReport Root object
    ''' </summary>
    Public Interface IFPAReport

        ''' <summary>
        ''' OrganizationID and PeriodID together say which organization and period this report
        ''' covers.
        ''' </summary>
        Property Id As Integer
        Property OrganizationID As String
        Property PeriodID As Integer

    End Interface

End Namespace
