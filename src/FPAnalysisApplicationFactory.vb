Imports Quarara.FPAnalysis.Core.UI

''' <summary>
''' Hands out, for each domain type, the adapter its caller casts to.
''' </summary>
Public Class FPAnalysisApplicationFactory
  Implements IApplicationFactory

  Public Function CreateDomainFactoryAdapter(Of T)() As IDomainFactoryAdapter Implements IApplicationFactory.CreateDomainFactoryAdapter
    ' Each Case compares Type objects for an exact match, so a subclass of a listed type falls
    ' through to Case Else. Every call returns a new adapter instance.
    Select Case GetType(T)
      Case GetType(Domain.FPAReport) : Return New FPAReportAdapter()
      Case GetType(Domain.FPAReportInformation) : Return New FPAReportInformationAdapter()
      Case GetType(Domain.StatisticSectionDetail) : Return New StatisticsSectionDetailAdapter()
      Case GetType(Domain.AllocationsSectionDetail) : Return New AllocationsSectionDetailAdapter()
      Case GetType(Domain.StaffingSheetSection) : Return New StaffingSheetSectionAdapter()
      Case GetType(Domain.NeedsSheetSection) : Return New NeedsSheetSectionAdapter()
      Case GetType(Domain.TrainingSheetSection) : Return New TrainingSheetSectionAdapter()
      Case GetType(Domain.RetirementSheetSection) : Return New RetirementSheetSectionAdapter()
      Case GetType(Domain.RegionInfoList) : Return New RegionInfoListAdapter()
      Case GetType(Domain.AgencyInfoList) : Return New AgencyInfoListAdapter()
      Case GetType(Domain.ReservationInfoList) : Return New ReservationInfoListAdapter()
      Case GetType(Domain.ReportPeriodList) : Return New ReportPeriodInfoListAdapter()
      ' Any unlisted type throws ArgumentException naming it, for example "No adapter for String."
      ' for GetType(String).
      Case Else : Throw New ArgumentException(String.Format("No adapter for {0}.", GetType(T).Name))
    End Select
  End Function

End Class
