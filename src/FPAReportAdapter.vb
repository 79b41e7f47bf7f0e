' Both fetch methods pass the IDalFactory and reservation code, plus a period id in the second,
' straight to FPAReport's static factory methods. They return the report unchanged, adding no
' logic of their own.
Imports Quarara.FPAnalysis.UI
Imports Quarara.FPAnalysis.Domain
Imports Quarara.Core
Imports Quarara.FPAnalysis.Core.UI

Imports Quarara.Core.Data
Public Class FPAReportAdapter
    Implements IDomainFactoryAdapter

    Public Function FetchFPAReportForReservationCode(dalFactory As IDalFactory, reservationCode As String) As FPAReport
        Return FPAReport.GetFPAReportForReservationCode(dalFactory, reservationCode)
    End Function

    Public Function FetchFPAReportForReservationCodeAndPeriodId(dalFactory As IDalFactory, reservationCode As String, periodId As Integer) As FPAReport
        Return FPAReport.GetFPAReportForReservationCodeAndPeriodId(dalFactory, reservationCode, periodId)
    End Function

End Class
