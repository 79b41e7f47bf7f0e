' Fetches the reservations belonging to one agency code through ReservationInfoList's factory
' method, using the data-access factory the caller supplies.
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class ReservationInfoListAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchReservationInfoListForAgencyCode(dalFactory As IDalFactory, agencyCode As String) As _
        ReservationInfoList

        Return ReservationInfoList.GetReservationInfoListForAgencyCode(dalFactory, agencyCode)
    End Function
End Class
