' Fetches the full report period list through ReportPeriodList's factory method, passing the
' caller's data-access factory unchanged.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class ReportPeriodInfoListAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchAllReportPeriodsInfoList(dalFactory As IDalFactory) As ReportPeriodList
        Return ReportPeriodList.GetAllReportPeriodList(dalFactory)
    End Function
End Class
