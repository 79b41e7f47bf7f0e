' Declares the program's state contract on top of the shared state: a selected organization and
' period, the loaded report and its load flags, opening and closing a data source, and section
' fetch and save by type.
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Namespace ApplicationState

    Public Interface IFPAnalysisApplicationState

        Inherits IApplicationState

        Property SelectedOrganization As IReservationInfoItem
        Property SelectedPeriod As IReportPeriodInfoItem

        ReadOnly Property OrganizationIsSelected As Boolean
        ReadOnly Property FPAReport As IFPAReport
        ReadOnly Property FPAReportIsLoaded As Boolean
        ReadOnly Property FPAReportSectionHasLoadError As Boolean

        Sub OpenDataSource(ByVal dataSourceFile As String)

        Sub CloseDataSource()

        Sub LoadFPAReport()
        Function GetFPAReportInformation(ByVal reservationCode As String) As IFPAReportInformation

        ''' <summary>
        ''' T is limited to reference types, so Nothing is a valid result for both calls.
        ''' </summary>
        Function GetSection(Of T As Class)() As T
        Function SaveSection(Of T As Class)() As T

    End Interface

End Namespace
