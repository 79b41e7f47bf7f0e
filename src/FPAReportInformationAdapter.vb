' Passes an IDalFactory and reservation code straight to FPAReportInformation's static factory and
' returns its result unchanged, behind the IDomainFactoryAdapter type.
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.UI
Imports Quarara.Core
Imports Quarara.FPAnalysis.Core.UI

Imports Quarara.Core.Data
Public Class FPAReportInformationAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchFPAReportInformationForReservationCode(dalFactory As IDalFactory, reservationCode As String) As FPAReportInformation
        Return FPAReportInformation.GetFPAReportInformationForReservationCode(dalFactory, reservationCode)
    End Function

End Class
