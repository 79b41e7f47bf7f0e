Imports Quarara.FPAnalysis.UI
Imports Quarara.FPAnalysis.Domain
Imports Quarara.Core
Imports Quarara.FPAnalysis.Core.UI

Imports Quarara.Core.Data
''' <summary>
''' Represents the factory adapter used by our presenters to retrieve our needs sheet section domain object.
''' </summary>
Public Class NeedsSheetSectionAdapter
    Implements IDomainFactoryAdapter

    ''' <summary>
    ''' Passes the caller's DAL factory through, so the caller picks the data source. The
    ''' reportId selects which report's needs section is loaded.
    ''' </summary>
    Public Function FetchNeedsSheetSectionForReportId(dalFactory As IDalFactory, reportId As Integer) As NeedsSheetSection
        Return NeedsSheetSection.GetNeedsSheetSectionForReportId(dalFactory, reportId)
    End Function

End Class
