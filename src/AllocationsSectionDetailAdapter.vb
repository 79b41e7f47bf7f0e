' Forwards a DAL factory and a report id to the AllocationsSectionDetail factory method, so
' application state can load the allocations section through an adapter instead of calling the
' domain class directly.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class AllocationsSectionDetailAdapter
  Implements IDomainFactoryAdapter

  Public Function FetchAllocationsSectionDetailForReportId(ByVal dalFactory As IDalFactory, ByVal reportId As Integer) As AllocationsSectionDetail
    Return AllocationsSectionDetail.GetAllocationsSectionDetailForReportId(dalFactory, reportId)
  End Function

End Class
