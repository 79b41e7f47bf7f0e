' Declares one report's allocations record as a flat set of Integer amounts. Blank lines split the
' amounts into recurring and non-recurring lines, special programs, fire and stumpage items, and
' other income and contributions. The record also exposes the justifications for its section and
' takes a data-access factory through SetDalFactory.
Imports Quarara.Core.Data

Namespace Domain

    ''' <summary>
    ''' Exposes the members needed to update the Allocations data fields of a report.
    ''' </summary>
    Public Interface IAllocationsSectionDetail

        ''' <summary>
        ''' Id identifies this record, and ReportID ties it to its report; both are integers, like
        ''' IFPAReport.Id.
        ''' </summary>
        Property Id As Integer
        Property ReportID As Integer
        Property TribalPriorityAllocation As Integer
        Property CentralOperations As Integer
        Property RegionalOperations As Integer
        Property OtherRecurring As Integer
        Property FMIPNonRecurring As Integer
        Property DevelopmentNonRecurring As Integer
        Property WoodlandNonRecurring As Integer
        Property THINonRecurring As Integer
        Property OtherNonRecurring As Integer

        ''' <summary>
        ''' Every amount field is Integer, so fractional amounts cannot be stored here.
        ''' </summary>
        Property IRMP As Integer
        Property ESA As Integer
        Property FPM As Integer
        Property PresidentPlan As Integer
        Property OtherSpecial As Integer

        Property FirePreparedness As Integer
        Property FireHazardReduction As Integer
        Property EmergencyStabilization As Integer
        Property StumpageReinvestment As Integer

        Property FMDEarned As Integer
        Property FMDCarryover As Integer
        Property ForestLandAssistance As Integer
        Property InvestmentsSaleAppraisals As Integer
        Property GrantsEndowments As Integer
        Property EnterpriseContributions As Integer
        Property ClaimSettlements As Integer
        Property GamingContributions As Integer
        Property ForestUseFees As Integer
        Property OtherContributions As Integer
        Property InKindLaborValue As Integer
        Property InKindCapitalValue As Integer


        ''' <summary>
        ''' Read-only, so callers work with the returned collection and cannot replace it.
        ''' </summary>
        ReadOnly Property SectionJustifications As Justifications


        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
