' Exposes one fetch that passes the data-access factory and report id straight to
' StaffingSheetSection's shared factory method and returns its result.
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.Core.Data

Public Class StaffingSheetSectionAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchStaffingSheetSectionForReportId(dalFactory As IDalFactory, reportId As Integer) As StaffingSheetSection

        Return StaffingSheetSection.GetStaffingSheetSectionForReportId(dalFactory, reportId)

    End Function

End Class
