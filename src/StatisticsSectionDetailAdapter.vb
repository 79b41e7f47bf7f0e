' Exposes one fetch that passes the data-access factory and report id straight to
' StatisticSectionDetail's shared factory method and returns its result.
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.Core.Data

Public Class StatisticsSectionDetailAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchStatisticsSectionDetailForReportId(dalFactory As IDalFactory, reportId As Integer) As StatisticSectionDetail

        Return StatisticSectionDetail.GetStatisticSectionDetailForReportId(dalFactory, reportId)

    End Function

End Class
