' Exposes one fetch that passes the data-access factory and report id straight to
' TrainingSheetSection's shared factory method and returns its result.
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.Core.Data

Public Class TrainingSheetSectionAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchTrainingSheetSectionForReportId(dalFactory As IDalFactory, reportId As Integer) As TrainingSheetSection

        Return TrainingSheetSection.GetTrainingSheetSectionForReportId(dalFactory, reportId)

    End Function

End Class
