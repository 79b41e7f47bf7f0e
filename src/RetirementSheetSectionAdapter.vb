' Loads the retirement sheet section for a single report id through RetirementSheetSection's
' factory method, passing along the caller's data-access factory, and serves as a domain factory
' adapter.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class RetirementSheetSectionAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchRetirementSheetSectionForReportId(dalFactory As IDalFactory,
                                                           reportId As Integer) As RetirementSheetSection
        Return RetirementSheetSection.GetRetirementSheetSectionForReportId(dalFactory, reportId)
    End Function
End Class
