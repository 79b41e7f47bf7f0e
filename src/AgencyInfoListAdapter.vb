' Exposes the AgencyInfoList factory call through an adapter object, so callers fetch a region's
' agency list by passing in the DAL factory.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class AgencyInfoListAdapter
  Implements IDomainFactoryAdapter

  Public Function FetchAgencyInfoListForRegionCode(dalFactory As IDalFactory, regionCode As String) As AgencyInfoList
    Return AgencyInfoList.GetAgencyInfoListForRegionCode(dalFactory, regionCode)
  End Function

End Class
