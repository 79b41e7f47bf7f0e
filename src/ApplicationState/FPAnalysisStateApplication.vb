' Holds the application's current selections and the loaded report with its six sections, and
' drives the main form's menus and tabs from them. The selected organization and period feed
' LoadFPAReport, which fetches the report through an adapter created by the context and then
' fetches each section by the report's id. GetSection and SaveSection then hand out or persist
' those sections, chosen by their concrete domain type. Data source changes go to the context and
' then to CheckForStateChange, which subclasses override to swap the context's current state.
' UpdateUI enables controls based on connectivity, the selection and whether a report is loaded.
Imports System.Reflection
Imports log4net
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain


Namespace ApplicationState

  Public Class FPAnalysisStateApplication
    Inherits StateApplicationBase
    Implements IFPAnalysisApplicationState

#Region "State Variable Declarations"

    ''' <summary>
    ''' These values live in each instance, and the derived constructors pass on only the context,
    ''' so a state object created on a transition starts with these and the report fields empty.
    ''' </summary>
    Private StateSelectedOrganization As IReservationInfoItem = Nothing
    Private StateSelectedPeriod As IReportPeriodInfoItem = Nothing

    Private StateFPAReport As Domain.IFPAReport

    Private StateStatisticsSection As Domain.IStatisticSectionDetail
    Private StateAllocationsSection As Domain.IAllocationsSectionDetail
    Private StateStaffingSection As Domain.IStaffingSheetSection
    Private StateNeedsSection As Domain.INeedsSheetSection
    Private StateTrainingSection As Domain.ITrainingSheetSection
    Private StateRetirementsSection As Domain.IRetirementSheetSection

    ''' <summary>
    ''' Set by LoadFPAReport when the report or any section fails to load, and reset to False only
    ''' at the start of the next load.
    ''' </summary>
    Private StateFPAReportSectionHasLoadError As Boolean = False

    ''' <summary>
    ''' GetCurrentMethod runs in this class's field initializer, so every derived state logs under
    ''' FPAnalysisStateApplication rather than under its own type.
    ''' </summary>
    Private Logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod.DeclaringType)

#End Region

#Region "Constructors"

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New(context)
    End Sub

#End Region

    ''' <summary>
    ''' Narrows the base context to the application-specific interface; a context that does not
    ''' implement it makes every use of this property throw InvalidCastException.
    ''' </summary>
    Public Shadows ReadOnly Property StateContext As IWPAnalysisApplicationContext
      Get
        Return DirectCast(MyBase.StateContext, IWPAnalysisApplicationContext)
      End Get
    End Property

    ''' <summary>
    ''' Shadows, not Overrides: code that holds a StateApplicationBase reference still gets the base
    ''' property typed as IMainForm.
    ''' </summary>
    Public Overridable Shadows ReadOnly Property StateForm As IFPAnalysisMainForm
      Get
        Return StateContext.MainForm
      End Get
    End Property

    Public Overridable Property SelectedOrganization As IReservationInfoItem Implements IFPAnalysisApplicationState.SelectedOrganization
      Get
        Return StateSelectedOrganization
      End Get
      Set(value As IReservationInfoItem)
        ' Assigning Nothing is ignored, so this setter can never clear the selection; it can only
        ' replace it.
        If value IsNot Nothing Then
          StateSelectedOrganization = value
        End If
      End Set
    End Property

    Public Overridable Property SelectedPeriod As IReportPeriodInfoItem Implements IFPAnalysisApplicationState.SelectedPeriod
      Get
        Return StateSelectedPeriod
      End Get
      Set(value As IReportPeriodInfoItem)
        ' Same rule as for the organization: Nothing leaves the current period in place.
        If value IsNot Nothing Then
          StateSelectedPeriod = value
        End If
      End Set
    End Property

    Public Overridable ReadOnly Property OrganizationIsSelected As Boolean Implements IFPAnalysisApplicationState.OrganizationIsSelected
      Get
        ' Checks only the organization; callers that read SelectedPeriod after this returns True
        ' rely on a period having been set as well.
        Return (SelectedOrganization IsNot Nothing)
      End Get
    End Property

    Public Overridable ReadOnly Property FPAReport As IFPAReport Implements IFPAnalysisApplicationState.FPAReport
      Get
        Return StateFPAReport
      End Get
    End Property

    Public Overridable ReadOnly Property FPAReportIsLoaded As Boolean Implements IFPAnalysisApplicationState.FPAReportIsLoaded
      Get
        Return (FPAReport IsNot Nothing)
      End Get
    End Property

    Public Overridable ReadOnly Property FPAReportSectionHasLoadError As Boolean Implements IFPAnalysisApplicationState.FPAReportSectionHasLoadError
      Get
        Return StateFPAReportSectionHasLoadError
      End Get
    End Property

    ''' <summary>
    ''' The path goes to the context first so that CheckForStateChange, which tests connectivity,
    ''' sees the new source; the derived state then decides whether to switch.
    ''' </summary>
    Public Overridable Sub OpenDataSource(ByVal dataSourceFile As String) Implements IFPAnalysisApplicationState.OpenDataSource
      StateContext.AssignDataSourcePath(dataSourceFile)
      CheckForStateChange()
    End Sub

    ''' <summary>
    ''' Clears the context's path and then lets the current state re-check connectivity, in the same
    ''' order as OpenDataSource.
    ''' </summary>
    Public Overridable Sub CloseDataSource() Implements IFPAnalysisApplicationState.CloseDataSource
      StateContext.AssignDataSourcePath(String.Empty)
      CheckForStateChange()
    End Sub

    ''' <summary>
    ''' Requires SelectedOrganization and SelectedPeriod to be set. If the report fetch throws, the
    ''' method returns early with the flag set, and the previous report and all six sections keep
    ''' their old values.
    ''' </summary>
    Public Sub LoadFPAReport() Implements IFPAnalysisApplicationState.LoadFPAReport
      ' The DirectCast assumes the context returns an FPAReportAdapter; it sits outside the Try,
      ' so an adapter of another type raises InvalidCastException to the caller.
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.FPAReport), FPAReportAdapter)
      ' Cleared before any fetch so that the flag reflects only this load.
      StateFPAReportSectionHasLoadError = False
      Try
        StateFPAReport = adapter.FetchFPAReportForReservationCodeAndPeriodId(StateContext.DalFactory, SelectedOrganization.Code, SelectedPeriod.Id)
      Catch ex As Exception
        Logger.Error(String.Format("An error loading requested report data for {0} {1} has occurred.", SelectedOrganization.Name, SelectedPeriod.ReportYear), ex)
        StateFPAReportSectionHasLoadError = True
        Return
      End Try
      ' Each section has its own Try so that one failure does not stop the rest. Any failure sets
      ' the flag and leaves that section empty, not holding an earlier report's section. If the
      ' fetch returned Nothing, every section fails here and sets the flag.
      Try
        LoadStatisticsSection()
      Catch ex As Exception
        Logger.Error("Unable to load statistics section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateStatisticsSection = Nothing
      End Try
      Try
        LoadAllocationsSection()
      Catch ex As Exception
        Logger.Error("Unable to load allocations section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateAllocationsSection = Nothing
      End Try
      Try
        LoadStaffingSection()
      Catch ex As Exception
        Logger.Error("Unable to load staffing section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateStaffingSection = Nothing
      End Try
      Try
        LoadNeedsSection()
      Catch ex As Exception
        Logger.Error("Unable to load needs section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateNeedsSection = Nothing
      End Try
      Try
        LoadTrainingSection()
      Catch ex As Exception
        Logger.Error("Unable to load training section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateTrainingSection = Nothing
      End Try
      Try
        LoadRetirementSection()
      Catch ex As Exception
        Logger.Error("Unable to load retirements section data for report.", ex)
        StateFPAReportSectionHasLoadError = True
        StateRetirementsSection = Nothing
      End Try
    End Sub

    ''' <summary>
    ''' Every section loader follows one pattern: get the adapter for the concrete domain type, then
    ''' fetch by FPAReport.Id. If FPAReport is Nothing, the loader throws, and LoadFPAReport catches
    ''' it.
    ''' </summary>
    Private Sub LoadStatisticsSection()
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.StatisticSectionDetail), StatisticsSectionDetailAdapter)
      StateStatisticsSection = adapter.FetchStatisticsSectionDetailForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    Private Sub LoadAllocationsSection()
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.AllocationsSectionDetail), AllocationsSectionDetailAdapter)
      StateAllocationsSection = adapter.FetchAllocationsSectionDetailForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    Private Sub LoadStaffingSection()
      Dim adapter = DirectCast(Me.StateContext.CreateDomainFactoryAdapter(Of Domain.StaffingSheetSection), StaffingSheetSectionAdapter)
      StateStaffingSection = adapter.FetchStaffingSheetSectionForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    Private Sub LoadNeedsSection()
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.NeedsSheetSection), NeedsSheetSectionAdapter)
      StateNeedsSection = adapter.FetchNeedsSheetSectionForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    Private Sub LoadTrainingSection()
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.TrainingSheetSection), TrainingSheetSectionAdapter)
      StateTrainingSection = adapter.FetchTrainingSheetSectionForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    Private Sub LoadRetirementSection()
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.RetirementSheetSection), RetirementSheetSectionAdapter)
      StateRetirementsSection = adapter.FetchRetirementSheetSectionForReportId(StateContext.DalFactory, FPAReport.Id)
    End Sub

    ''' <summary>
    ''' Independent of the loaded report: queries report information by reservation code through its
    ''' own adapter and touches no state field.
    ''' </summary>
    Public Function GetFPAReportInformation(reservationCode As String) As IFPAReportInformation Implements IFPAnalysisApplicationState.GetFPAReportInformation
      Dim adapter = DirectCast(StateContext.CreateDomainFactoryAdapter(Of Domain.FPAReportInformation), FPAReportInformationAdapter)
      Return adapter.FetchFPAReportInformationForReservationCode(StateContext.DalFactory, reservationCode)
    End Function

    ''' <summary>
    ''' Dispatches on the concrete domain type, not the interface. GetSection(Of
    ''' StatisticSectionDetail) returns the statistics section, while GetSection(Of
    ''' IStatisticSectionDetail) falls to Case Else and returns Nothing. A section cleared by a
    ''' failed load also comes back as Nothing.
    ''' </summary>
    Public Function GetSection(Of T As Class)() As T Implements IFPAnalysisApplicationState.GetSection
      Select Case GetType(T)
        Case GetType(Domain.StatisticSectionDetail) : Return DirectCast(Me.StateStatisticsSection, T)
        Case GetType(Domain.AllocationsSectionDetail) : Return DirectCast(Me.StateAllocationsSection, T)
        Case GetType(Domain.StaffingSheetSection) : Return DirectCast(Me.StateStaffingSection, T)
        Case GetType(Domain.NeedsSheetSection) : Return DirectCast(Me.StateNeedsSection, T)
        Case GetType(Domain.TrainingSheetSection) : Return DirectCast(Me.StateTrainingSection, T)
        Case GetType(Domain.RetirementSheetSection) : Return DirectCast(Me.StateRetirementsSection, T)
        Case Else : Return Nothing
      End Select
    End Function

    ''' <summary>
    ''' Saves the held section and replaces the field with whatever Save returns, so callers should
    ''' keep the returned object, not the one they edited. The section must be loaded, because a
    ''' Nothing field makes the Save call throw NullReferenceException. Unknown types return Nothing
    ''' without saving.
    ''' </summary>
    Public Function SaveSection(Of T As Class)() As T Implements IFPAnalysisApplicationState.SaveSection
      Select Case GetType(T)
        Case GetType(Domain.StatisticSectionDetail)
          StateStatisticsSection = DirectCast(StateStatisticsSection, Domain.StatisticSectionDetail).Save
          Return DirectCast(StateStatisticsSection, T)
        Case GetType(Domain.AllocationsSectionDetail)
          StateAllocationsSection = DirectCast(Me.StateAllocationsSection, Domain.AllocationsSectionDetail).Save
          Return DirectCast(StateAllocationsSection, T)
        Case GetType(Domain.StaffingSheetSection)
          StateStaffingSection = DirectCast(Me.StateStaffingSection, Domain.StaffingSheetSection).Save
          Return DirectCast(StateStaffingSection, T)
        Case GetType(Domain.NeedsSheetSection)
          StateNeedsSection = DirectCast(Me.StateNeedsSection, Domain.NeedsSheetSection).Save
          Return DirectCast(StateNeedsSection, T)
        Case GetType(Domain.TrainingSheetSection)
          StateTrainingSection = DirectCast(Me.StateTrainingSection, Domain.TrainingSheetSection).Save
          Return DirectCast(StateTrainingSection, T)
        Case GetType(Domain.RetirementSheetSection)
          StateRetirementsSection = DirectCast(Me.StateRetirementsSection, Domain.RetirementSheetSection).Save
          Return DirectCast(StateRetirementsSection, T)
        Case Else : Return Nothing
      End Select
    End Function

    ''' <summary>
    ''' Example: when connected, with an organization chosen and no report loaded, Select
    ''' Organization and Specify Contact are enabled and every ribbon tab is disabled; with no
    ''' connection, all of them are disabled.
    ''' </summary>
    Public Overrides Sub UpdateUI()
      MyBase.UpdateUI()
      ' Queried once and reused for every control, so all controls reflect the same connectivity
      ' check.
      Dim canConnectDb As Boolean = StateContext.CanConnectToDataSource()
      With StateForm
        .ApplicationMenuSelectOrganization.Enabled = canConnectDb
        .ApplicationMenuSpecifyContact.Enabled = canConnectDb AndAlso OrganizationIsSelected
        For Each tab As C1.Win.C1Ribbon.RibbonTab In .ApplicationTabs
          tab.Enabled = canConnectDb AndAlso FPAReportIsLoaded
        Next
      End With
    End Sub

  End Class

End Namespace
