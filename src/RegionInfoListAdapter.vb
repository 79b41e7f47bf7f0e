' Fetches the info list of all regions through the RegionInfoList factory method, passing along
' the given data-access factory.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class RegionInfoListAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchAllRegionsInfoList(dalFactory As IDalFactory) As RegionInfoList
        Return Domain.RegionInfoList.GetAllRegionsInfoList(dalFactory)
    End Function
End Class
