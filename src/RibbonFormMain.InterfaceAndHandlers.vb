' Provides the main ribbon window's side of the form interfaces and handles its menu, tab, save,
' grid and numeric-field events. Initialize must run before the form loads: it stores one state
' object in each section tab's Tag and sets FormState, which Load, tab selection and every menu
' handler then use to refresh the UI. Choosing an organization and period loads the report through
' ApplicationState, fetches its six sections into form fields and binds them to the UI only if the
' report loaded. Saving goes through SaveAllSections from both the save buttons and closing.
' Numeric fields recompute their group totals when they lose focus, and Enter moves focus to the
' next field.
Imports System.ComponentModel
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1InputPanel
Imports C1.Win.C1Ribbon
Imports Csla.Windows
Imports Quarara.FPAnalysis.Core.UI
Imports log4net
Imports System.Reflection
Imports Quarara.FPAnalysis.ApplicationState
Imports Csla

Partial Public Class RibbonFormMain

    Private WithEvents RibbonLabelAllocationsUnsavedChanges As RibbonLabel
    Private WithEvents RibbonLabelStatisticsUnsavedChanges As RibbonLabel
    Private WithEvents RibbonLabelStaffingUnsavedChanges As RibbonLabel
    Private WithEvents RibbonLabelNeedsUnsavedChanges As RibbonLabel
    Private WithEvents RibbonLabelTrainingUnsavedChanges As RibbonLabel
    Private WithEvents RibbonLabelRetirementsUnsavedChanges As RibbonLabel

    Private WithEvents C1DockingTabStaffing As C1.Win.C1Command.C1DockingTab
    Private WithEvents C1DockingTabPageStaffingFederal As C1.Win.C1Command.C1DockingTabPage
    Private WithEvents C1DockingTabPageStaffingTribal As C1.Win.C1Command.C1DockingTabPage

    Private WithEvents RibbonLabelSelectedOrganization As RibbonLabel
    Private WithEvents RibbonLabelSelectedPeriod As RibbonLabel

    ''' <summary>
    ''' Logger named after the declaring type, found at run time through reflection.
    ''' </summary>
    Private ReadOnly Logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeTaskGuide()
    End Sub

    ''' <summary>
    ''' Points the dynamic help at a compiled help file in the executable's folder and maps the form
    ''' itself to the introduction topic. Its topic map is loaded and refreshed later, in the Load
    ''' handler.
    ''' </summary>
    Private Sub InitializeTaskGuide()
        Dim mapItem As New C1.Win.C1DynamicHelp.MapItem()

        C1DynamicHelpTaskGuide.HelpSource =
            System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\FPAnalysisT1.chm"
        C1DynamicHelpTaskGuide.Resolver = New DynamicHelpCustomUIElementResolver()

        mapItem.HelpTopicTrigger = C1.Win.C1DynamicHelp.HelpTopicTrigger.[Default]
        mapItem.ItemType = C1.Win.C1DynamicHelp.MapItemType.Normal
        mapItem.ShowDefaultTopicFirst = True
        mapItem.UIElement = Me
        mapItem.Url = "Documents/Introduction.htm"
        mapItem.UseDefaultTrigger = True

        C1DynamicHelpTaskGuide.SetHelpTopic(Me, mapItem)
    End Sub

    ''' <summary>
    ''' Only backing store for the context; the typed ApplicationContext property below reads and
    ''' writes through it, so both interface views always see the same object.
    ''' </summary>
    Private Property BaseApplicationContext As IApplicationContext Implements IMainForm.ApplicationContext

    ''' <summary>
    ''' Not cached: each read goes through the current context, so replacing the context also
    ''' changes the state returned here.
    ''' </summary>
    Private ReadOnly Property BaseApplicationState As IApplicationState Implements IMainForm.ApplicationState
        Get
            Return ApplicationContext.CurrentApplicationState
        End Get
    End Property

    ''' <summary>
    ''' DirectCast throws InvalidCastException if the stored context was set through IMainForm with
    ''' an object that is not an IWPAnalysisApplicationContext.
    ''' </summary>
    Public Property ApplicationContext As IWPAnalysisApplicationContext Implements IFPAnalysisMainForm.ApplicationContext
        Get
            Return DirectCast(BaseApplicationContext, IWPAnalysisApplicationContext)
        End Get
        Set(ByVal value As IWPAnalysisApplicationContext)
            BaseApplicationContext = value
        End Set
    End Property

    Public ReadOnly Property ApplicationState As IFPAnalysisApplicationState Implements IFPAnalysisMainForm.ApplicationState
        Get
            Return DirectCast(BaseApplicationState, IFPAnalysisApplicationState)
        End Get
    End Property

    Public Property FormState As IMainFormState Implements IMainForm.FormState

    ''' <summary>
    ''' Recomputes all five allocation totals. Each calculation reads only its own input fields and
    ''' writes its own total, so the order of these calls does not matter.
    ''' </summary>
    Public Sub CalculateAllocationSums() Implements IFPAnalysisMainForm.CalculateAllocationSums
        CalculateRecurringAllocations()
        CalculateNonRecurringAllocations()
        CalculateSpecialAllocations()
        CalculateFireEmergencyAllocations()
        CalculateTribalContributions()
    End Sub

    Public Overloads Property Icon As Drawing.Icon Implements IMainForm.Icon
        Get
            Return MyBase.Icon
        End Get
        Set(ByVal value As Drawing.Icon)
            MyBase.Icon = value
        End Set
    End Property

    Public Overloads Property Text As String Implements IMainForm.Text
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    Public ReadOnly Property ApplicationRibbon As C1Ribbon Implements IFPAnalysisMainForm.ApplicationRibbon
        Get
            Return C1RibbonMain
        End Get
    End Property

    Public ReadOnly Property ApplicationTabs As RibbonTabCollection Implements IFPAnalysisMainForm.ApplicationTabs
        Get
            Return C1RibbonMain.Tabs
        End Get
    End Property

    Public ReadOnly Property ApplicationMenu As RibbonApplicationMenu Implements IFPAnalysisMainForm.ApplicationMenu
        Get
            Return C1RibbonMain.ApplicationMenu
        End Get
    End Property

    Public ReadOnly Property ApplicationMenuSelectOrganization As RibbonButton _
        Implements IFPAnalysisMainForm.ApplicationMenuSelectOrganization
        Get
            Return RibbonButtonAppMenuSelectOrganization
        End Get
    End Property

    Public ReadOnly Property ApplicationMenuSpecifyContact As RibbonButton _
        Implements IFPAnalysisMainForm.ApplicationMenuSpecifyContact
        Get
            Return RibbonButtonAppMenuSpecifyContact
        End Get
    End Property

    Public ReadOnly Property ApplicationTaskGuide As C1.Win.C1DynamicHelp.C1DynamicHelp _
        Implements IFPAnalysisMainForm.ApplicationTaskGuide
        Get
            Return C1DynamicHelpTaskGuide
        End Get
    End Property

    ''' <summary>
    ''' Only the federal staffing grid is exposed here; the tribal grid is reached only inside this
    ''' form.
    ''' </summary>
    Public ReadOnly Property ApplicationStaffingGrid As C1FlexGrid Implements IFPAnalysisMainForm.ApplicationStaffingGrid
        Get
            Return C1FlexGridStaffingSectionDetailFederal
        End Get
    End Property

    Public Property MainStatusDataSourceName As String Implements IFPAnalysisMainForm.MainStatusDataSourceName
        Get
            Return RibbonLabelMainDataSourceName.Text
        End Get
        Set(ByVal value As String)
            RibbonLabelMainDataSourceName.Text = value
        End Set
    End Property

    Public Property MainStatusDataSourceToolTip As String Implements IFPAnalysisMainForm.MainStatusDataSourceToolTip
        Get
            Return RibbonLabelMainDataSourceName.ToolTip
        End Get
        Set(ByVal value As String)
            RibbonLabelMainDataSourceName.ToolTip = value
        End Set
    End Property

    Public Property MainStatusSelectedOrganization As String Implements IFPAnalysisMainForm.MainStatusSelectedOrganization
        Get
            Return RibbonLabelSelectedOrganization.Text
        End Get
        Set(ByVal value As String)
            RibbonLabelSelectedOrganization.Text = value
        End Set
    End Property

    Public Property MainStatusSelectedPeriod As String Implements IFPAnalysisMainForm.MainStatusSelectedPeriod
        Get
            Return RibbonLabelSelectedPeriod.Text
        End Get
        Set(ByVal value As String)
            RibbonLabelSelectedPeriod.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Maps a section content panel to that section's unsaved-changes ribbon label by comparing
    ''' control names. An unknown control reads as False and is ignored when set; if two panels
    ''' shared a name, the first matching case would win.
    ''' </summary>
    Public Property SaveWarningVisibleFor(contentControl As Control) As Boolean _
        Implements IFPAnalysisMainForm.SaveWarningVisibleFor
        Get
            Select Case contentControl.Name
                Case PanelStatisticsContents.Name
                    Return RibbonLabelStatisticsUnsavedChanges.Visible
                Case PanelAllocationsContents.Name
                    Return RibbonLabelAllocationsUnsavedChanges.Visible
                Case PanelStaffingContents.Name
                    Return RibbonLabelStaffingUnsavedChanges.Visible
                Case PanelNeedsContents.Name
                    Return RibbonLabelNeedsUnsavedChanges.Visible
                Case PanelTrainingContents.Name
                    Return RibbonLabelTrainingUnsavedChanges.Visible
                Case PanelRetirementsContents.Name
                    Return RibbonLabelRetirementsUnsavedChanges.Visible
                Case Else
                    Return False
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case contentControl.Name
                Case PanelStatisticsContents.Name
                    RibbonLabelStatisticsUnsavedChanges.Visible = value
                Case PanelAllocationsContents.Name
                    RibbonLabelAllocationsUnsavedChanges.Visible = value
                Case PanelStaffingContents.Name
                    RibbonLabelStaffingUnsavedChanges.Visible = value
                Case PanelNeedsContents.Name
                    RibbonLabelNeedsUnsavedChanges.Visible = value
                Case PanelTrainingContents.Name
                    RibbonLabelTrainingUnsavedChanges.Visible = value
                Case PanelRetirementsContents.Name
                    RibbonLabelRetirementsUnsavedChanges.Visible = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Must be called before the form loads: Load and the menu handlers call FormState members,
    ''' which would throw NullReferenceException while FormState is still Nothing.
    ''' </summary>
    Public Sub Initialize() Implements IMainForm.Initialize
        InitializeMainFormStates()

        ' Starts in a neutral state; Load then moves it to the Statistics tab's state.
        FormState = New MainFormState.StateMainFormNoState(Me)
    End Sub

    ''' <summary>
    ''' Each section tab's Tag holds the state object for its content panel, and
    ''' OnRibbonTabSelectTab reads it back from the tab that fired. All six panels start hidden.
    ''' </summary>
    Private Sub InitializeMainFormStates()
        RibbonTabStatistics.Tag = New MainFormState.StateMainFormStatistics(Me, PanelStatisticsContents)
        RibbonTabAllocations.Tag = New MainFormState.StateMainFormAllocations(Me, PanelAllocationsContents)
        RibbonTabStaffing.Tag = New MainFormState.StateMainFormStaffing(Me, PanelStaffingContents)
        RibbonTabNeeds.Tag = New MainFormState.StateMainFormNeeds(Me, PanelNeedsContents)
        RibbonTabTraining.Tag = New MainFormState.StateMainFormTraining(Me, PanelTrainingContents)
        RibbonTabRetirements.Tag = New MainFormState.StateMainFormRetirements(Me, PanelRetirementsContents)

        PanelStatisticsContents.Visible = False
        PanelAllocationsContents.Visible = False
        PanelStaffingContents.Visible = False
        PanelNeedsContents.Visible = False
        PanelTrainingContents.Visible = False
        PanelRetirementsContents.Visible = False
    End Sub

    ''' <summary>
    ''' Loads and refreshes the help topic map, refreshes the application state's UI, then selects
    ''' the Statistics state and refreshes the form state's UI. The state must be selected before
    ''' the form UI is updated.
    ''' </summary>
    Private Sub RibbonFormMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        C1DynamicHelpTaskGuide.TopicMap.Load()

        C1DynamicHelpTaskGuide.TopicMap.Refresh()

        ApplicationState.UpdateUI()
        FormState.SetStateSelected(DirectCast(RibbonTabStatistics.Tag, IMainFormState))
        FormState.UpdateUI()
    End Sub

    ''' <summary>
    ''' Answering No cancels the close and keeps the form open. Yes saves every section, subject to
    ''' SaveAllSections' guard, before the form goes away.
    ''' </summary>
    Private Sub RibbonFormMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Exit Application?", "FPAnalysis", MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
           System.Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            SaveAllSections()
        End If
    End Sub

    ''' <summary>
    ''' Both UI refreshes run even when the dialog is cancelled, so the status display matches
    ''' whatever data source is current.
    ''' </summary>
    Private Sub RibbonButtonChooseDatasource_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles RibbonButtonAppMenuChooseDatasource.Click
        Using dialog As New OpenFileDialog()
            If dialog.ShowDialog = DialogResult.OK Then
                ApplicationState.OpenDataSource(dialog.FileName)
            End If
        End Using
        ApplicationState.UpdateUI()
        FormState.UpdateUI()
    End Sub

    ''' <summary>
    ''' Replaces the current report only when the dialog returns OK and both an organization and a
    ''' period were chosen; otherwise the state is unchanged. The form UI refresh at the end runs in
    ''' every case, even on cancel.
    ''' </summary>
    Private Sub RibbonButtonAppMenuSelectOrganization_Click(sender As Object,
                                                            e As EventArgs) _
            Handles RibbonButtonAppMenuSelectOrganization.Click
        Using ribbonFormOrganizationSelection As New RibbonFormOrganizationSelection
            With ApplicationState
                ' A new selector is created for each dialog, built from this form's context.
                ribbonFormOrganizationSelection.OrganizationSelector = New OrganizationSelector(Me.ApplicationContext)
                If ribbonFormOrganizationSelection.ShowDialog = DialogResult.OK Then

                    If ribbonFormOrganizationSelection.OrganizationSelector.OrganizationIsSelected AndAlso
                        ribbonFormOrganizationSelection.OrganizationSelector.PeriodIsSelected Then

                        .SelectedOrganization = ribbonFormOrganizationSelection.OrganizationSelector.SelectedOrganization
                        .SelectedPeriod = ribbonFormOrganizationSelection.OrganizationSelector.SelectedPeriod

                        ' LoadFPAReport comes first so GetSection below reads the newly selected
                        ' report. A load error is shown to the user, but the steps below still
                        ' run.
                        .LoadFPAReport()
                        If .FPAReportSectionHasLoadError Then
                            MessageBox.Show($"An error loading requested report data for {.SelectedOrganization.Name} {.SelectedPeriod.ReportYear} has occurred.{Environment.NewLine}{Environment.NewLine}See log for details.", "Load Report Error", MessageBoxButtons.OK)
                        End If

                        ' All six form section fields are replaced even after a load error, so
                        ' later saves and grid handlers work on the sections of the newly selected
                        ' report.
                        FormStatisticsSectionDetail = .GetSection(Of Domain.StatisticSectionDetail)()
                        FormAllocationsSectionDetail = .GetSection(Of Domain.AllocationsSectionDetail)()
                        FormStaffingSection = .GetSection(Of Domain.StaffingSheetSection)()
                        FormNeedsSection = .GetSection(Of Domain.NeedsSheetSection)()
                        FormTrainingSection = .GetSection(Of Domain.TrainingSheetSection)()
                        FormRetirementSection = .GetSection(Of Domain.RetirementSheetSection)()

                        ' Binding happens only for a loaded report. If loading failed, the binding
                        ' trees built for the previous report stay as they were.
                        If .FPAReportIsLoaded Then
                            BindUIStatisticsSection()
                            BindUIAllocationsSection()
                            BindUIStaffingSection()
                            BindUINeedsSection()
                            BindUITrainingSection()
                            BindUIRetirementSection()
                        End If
                    End If

                    ' Inside the With block this is the same object as the With target; it
                    ' refreshes the status display after a successful OK.
                    ApplicationState.UpdateUI()
                End If
            End With
        End Using
        FormState.UpdateUI()
    End Sub

    Private Sub RibbonButtonAppMenuSpecifyContact_Click(sender As Object,
                                                        e As EventArgs) _
            Handles RibbonButtonAppMenuSpecifyContact.Click

        ' An organization must already be selected, because its Code is read to fetch the report
        ' information before the dialog opens.
        Using specifyContact As New RibbonFormSpecifyContact(ApplicationState.GetFPAReportInformation(ApplicationState.SelectedOrganization.Code))
            With specifyContact
                If .ShowDialog = DialogResult.OK Then
                    ApplicationState.UpdateUI()
                End If
            End With
        End Using
        FormState.UpdateUI()
    End Sub

    Private Sub RibbonButtonAppMenuExit_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles RibbonButtonAppMenuExit.Click
        Me.Close()
    End Sub

#Region "Main Form State Handler"

    ''' <summary>
    ''' Shared by all six section tabs: the tab that raised the event supplies, through its Tag, the
    ''' state to switch to.
    ''' </summary>
    Private Sub OnRibbonTabSelectTab(ByVal sender As Object, ByVal e As EventArgs) _
        Handles RibbonTabStatistics.Select, RibbonTabAllocations.Select, RibbonTabStaffing.Select,
        RibbonTabNeeds.Select,
        RibbonTabTraining.Select, RibbonTabRetirements.Select
        ' Tab selection can arrive before Initialize has assigned FormState; such events are
        ' dropped rather than acted on.
        If FormState Is Nothing Then
            Exit Sub
        End If

        FormState.SetStateSelected(DirectCast(DirectCast(sender, RibbonTab).Tag, IMainFormState))
        FormState.UpdateUI()
    End Sub

    ''' <summary>
    ''' Every section's save button saves all six sections, not just the visible one.
    ''' </summary>
    Private Sub PageActionsSaveClicked(sender As Object, e As EventArgs) Handles _
        RibbonButtonStatisticsPageActionsSave.Click,
        RibbonButtonAllocationsPageActionsSave.Click,
        RibbonButtonStaffingPageActionsSave.Click,
        RibbonButtonNeedsPageActionsSave.Click, RibbonButtonTrainingPageActionsSave.Click,
        RibbonButtonRetirementsPageActionsSave.Click
        SaveAllSections()
        FormState.UpdateUI()
    End Sub

    ''' <summary>
    ''' Nothing is written when no report is loaded or when the state reports a section load error,
    ''' so sections from a failed load are not saved back.
    ''' </summary>
    Private Sub SaveAllSections()
        If Not ApplicationState.FPAReportIsLoaded OrElse ApplicationState.FPAReportSectionHasLoadError Then
            Return
        End If

        SaveStatisticsSection()
        SaveAllocationsSection()
        SaveStaffingSection()
        SaveNeedsSection()
        SaveTrainingSection()
        SaveRetirementSection()
    End Sub

#End Region

#Region "FlexGrid Row/Column Handlers"

    ''' <summary>
    ''' The six BeforeAddRow handlers below each add a new item to the justification collection of
    ''' the matching section. This needs that section to be loaded, since the form field would
    ''' otherwise be Nothing.
    ''' </summary>
    Private Sub C1FlexGridStatisticsJustifications_BeforeAddRow(ByVal sender As Object,
                                                                ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridStatisticsJustifications.BeforeAddRow
        FormStatisticsSectionDetail.SectionJustifications.AddNew()
    End Sub

    Private Sub C1FlexGridAllocationsJustifications_BeforeAddRow(ByVal sender As Object,
                                                                 ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridAllocationsJustifications.BeforeAddRow
        FormAllocationsSectionDetail.SectionJustifications.AddNew()
    End Sub

    Private Sub C1FlexGridStaffingJustifications_BeforeAddRow(ByVal sender As Object,
                                                              ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridStaffingJustifications.BeforeAddRow
        FormStaffingSection.SectionJustifications.AddNew()
    End Sub

    Private Sub C1FlexGridNeedsJustifications_BeforeAddRow(ByVal sender As Object,
                                                           ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridNeedsJustifications.BeforeAddRow
        FormNeedsSection.SectionJustifications.AddNew()
    End Sub

    Private Sub C1FlexGridTrainingJustifications_BeforeAddRow(ByVal sender As Object,
                                                              ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridTrainingJustifications.BeforeAddRow
        FormTrainingSection.SectionJustifications.AddNew()
    End Sub

    Private Sub C1FlexGridRetirementJustifications_BeforeAddRow(ByVal sender As Object,
                                                                ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
        Handles C1FlexGridRetirementJustifications.BeforeAddRow
        FormRetirementSection.SectionJustifications.AddNew()
    End Sub

#End Region

#Region "Input Panel Handlers"
    ''' <summary>
    ''' Enter moves focus forward within the panel that holds the sender, skipping items whose
    ''' TabStop is off. Any other key does nothing.
    ''' </summary>
    Private Sub MoveToNextFieldOnEnter(sender As Object, e As KeyEventArgs) _
        Handles numTribalTrustAcres.KeyUp, numAllocatedTrustAcres.KeyUp, numGovernmentAcres.KeyUp,
                numCommercialTimberlandAcres.KeyUp, numCommercialWoodlandAcres.KeyUp, numHarvestAcres.KeyUp,
                numProtectionAcres.KeyUp, numReserveForestAcres.KeyUp, numCommercialTimberlandVolume.KeyUp,
                numCommercialWoodlandVolume.KeyUp, numTimberlandAAC.KeyUp, numWoodlandAAC.KeyUp,
                numOfferedVolume.KeyUp, numSoldVolume.KeyUp, numHarvestedVolume.KeyUp, numFreeUseVolume.KeyUp,
                numSoldValue.KeyUp, numHarvestValue.KeyUp, numFreeUseValue.KeyUp, numCordToBoardFeet.KeyUp,
                numThousandBoardFeetToTon.KeyUp, numRoadConstructionMiles.KeyUp, numRoadConstructionCost.KeyUp,
                numRoadReconstructionMiles.KeyUp, numRoadReconstructionCost.KeyUp, numRoadMaintenanceMiles.KeyUp,
                numRoadMaintenanceCost.KeyUp, numPlantedAcres.KeyUp, numThinnedAcres.KeyUp,
                numHazardReductionAcres.KeyUp, numSalesSupervised.KeyUp, numPaidPermits.KeyUp,
                numFreeUseIssued.KeyUp,
                numStandExams.KeyUp, numProcessingFacilityDistance.KeyUp, numHauledToFacilities.KeyUp,
                numServiceAreaFacilities.KeyUp, numTribalPriorityAllocation.KeyUp, numCentralOperations.KeyUp,
                numRegionalOperations.KeyUp, numFMIPNonRecurring.KeyUp, numDevelopmentNonRecurring.KeyUp,
                numWoodlandNonRecurring.KeyUp, numOtherNonRecurring.KeyUp, numIRMP.KeyUp, numESA.KeyUp, numFPM.KeyUp,
                numPresidentPlan.KeyUp, numOtherSpecial.KeyUp, numFirePreparedness.KeyUp, numFireHazardReduction.KeyUp,
                numEmergencyStabilization.KeyUp, numStumpageReinvestment.KeyUp, numFMDEarned.KeyUp,
                numFMDCarryover.KeyUp, numForestLandAssistance.KeyUp, numInvestmentsSaleAppraisals.KeyUp,
                numGrantsEndowments.KeyUp, numEnterpriseContributions.KeyUp, numClaimSettlements.KeyUp,
                numGamingContributions.KeyUp, numForestUseFees.KeyUp, numOtherContributions.KeyUp,
                numInKindLaborValue.KeyUp, numInKindCapitalValue.KeyUp, numTHINonRecurring.KeyUp, numOtherRecurring.KeyUp

        ' Sender must be an InputComponent placed in an input panel. Its index locates the
        ' starting point for the search.
        Dim thisInputPanel As C1InputPanel = DirectCast(sender, InputComponent).InputPanel
        Dim currentIndex = thisInputPanel.Items.IndexOf(DirectCast(sender, InputComponent))

        If Not e.KeyCode.Equals(Keys.Enter) Then
            Exit Sub
        End If

        ' At the last item the index is reset to -1, so the search wraps around and starts again
        ' from item 0.
        If currentIndex >= thisInputPanel.Items.Count - 1 Then
            currentIndex = -1
        End If

        ' The first item after the current one with TabStop set gets focus. When the item checked
        ' has no TabStop, the inner loop gives focus to the first TabStop item from the start of
        ' the panel and ends that inner search; the outer loop then goes on with the next item.
        For i = currentIndex + 1 To thisInputPanel.Items.Count - 1
            Dim component As InputComponent = thisInputPanel.Items(i)
            If component.TabStop Then
                component.Focus()
                Exit For
            End If

            For k = 0 To thisInputPanel.Items.Count - 1
                Dim componentFromStart As InputComponent = thisInputPanel.Items(k)
                If componentFromStart.TabStop Then
                    componentFromStart.Focus()
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Any change in one of the four recurring fields refreshes its total once the field loses
    ''' focus.
    ''' </summary>
    Private Sub RecurringAllocationField_LostFocus(sender As Object, e As EventArgs) Handles numTribalPriorityAllocation.LostFocus, numCentralOperations.LostFocus, numRegionalOperations.LostFocus, numOtherRecurring.LostFocus
        CalculateRecurringAllocations()
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rounds fractional values to the nearest integer, with halves going to the
    ''' even neighbour: 1.5 and 2.5 become 2 and 2, so the total is 4, not 4.0. A value outside the
    ''' Int32 range, or a sum that overflows, throws OverflowException.
    ''' </summary>
    Private Sub CalculateRecurringAllocations()
        numTotalRecurring.Value = Convert.ToInt32(numTribalPriorityAllocation.Value) _
                                  + Convert.ToInt32(numRegionalOperations.Value) _
                                  + Convert.ToInt32(numOtherRecurring.Value) _
                                  + Convert.ToInt32(numCentralOperations.Value)
    End Sub

    ''' <summary>
    ''' The five non-recurring fields, including the THI field, trigger this total.
    ''' </summary>
    Private Sub NonRecurringAllocationField_LostFocus(sender As Object, e As EventArgs) _
        Handles numFMIPNonRecurring.LostFocus, numDevelopmentNonRecurring.LostFocus, numWoodlandNonRecurring.LostFocus, numOtherNonRecurring.LostFocus, numTHINonRecurring.LostFocus
        CalculateNonRecurringAllocations()
    End Sub

    ''' <summary>
    ''' Sums the five non-recurring fields after integer conversion; the same rounding and overflow
    ''' rules as the recurring total apply.
    ''' </summary>
    Private Sub CalculateNonRecurringAllocations()
        numTotalNonRecurring.Value = Convert.ToInt32(numFMIPNonRecurring.Value) _
                                     + Convert.ToInt32(numDevelopmentNonRecurring.Value) _
                                     + Convert.ToInt32(numWoodlandNonRecurring.Value) _
                                     + Convert.ToInt32(numTHINonRecurring.Value) _
                                     + Convert.ToInt32(numOtherNonRecurring.Value)
    End Sub

    ''' <summary>
    ''' Any of the five special allocation fields refreshes the special total when it loses focus.
    ''' </summary>
    Private Sub SpecialAllocationField_LostFocus(sender As Object, e As EventArgs) Handles numIRMP.LostFocus, numESA.LostFocus, numFPM.LostFocus, numPresidentPlan.LostFocus, numOtherSpecial.LostFocus
        CalculateSpecialAllocations()
    End Sub

    ''' <summary>
    ''' Adds five rounded integers; for example, values of 100, 0, 250, 0 and 50 give a special
    ''' total of 400.
    ''' </summary>
    Private Sub CalculateSpecialAllocations()
        numTotalSpecial.Value = Convert.ToInt32(numIRMP.Value) _
                                + Convert.ToInt32(numESA.Value) _
                                + Convert.ToInt32(numFPM.Value) _
                                + Convert.ToInt32(numPresidentPlan.Value) _
                                + Convert.ToInt32(numOtherSpecial.Value)
    End Sub

    ''' <summary>
    ''' The three fire and emergency fields refresh their total when any of them loses focus.
    ''' </summary>
    Private Sub FireEmergencyAllocationField_LostFocus(sender As Object, e As EventArgs) Handles numFirePreparedness.LostFocus, numFireHazardReduction.LostFocus, numEmergencyStabilization.LostFocus
        CalculateFireEmergencyAllocations()
    End Sub

    ''' <summary>
    ''' Sums three rounded integers: preparedness, hazard reduction and emergency stabilization.
    ''' </summary>
    Private Sub CalculateFireEmergencyAllocations()
        numTotalFireEmergency.Value = Convert.ToInt32(numFirePreparedness.Value) _
                                      + Convert.ToInt32(numFireHazardReduction.Value) _
                                      + Convert.ToInt32(numEmergencyStabilization.Value)
    End Sub

    ''' <summary>
    ''' Each of the thirteen contribution fields, including both in-kind values, refreshes the total
    ''' contributions when it loses focus.
    ''' </summary>
    Private Sub TribalContributionsAllocationField_LostFocus(sender As Object, e As EventArgs) Handles numStumpageReinvestment.LostFocus, numFMDEarned.LostFocus, numFMDCarryover.LostFocus, numForestLandAssistance.LostFocus, numInvestmentsSaleAppraisals.LostFocus, numGrantsEndowments.LostFocus, numEnterpriseContributions.LostFocus, numClaimSettlements.LostFocus, numGamingContributions.LostFocus, numForestUseFees.LostFocus, numOtherContributions.LostFocus, numInKindLaborValue.LostFocus, numInKindCapitalValue.LostFocus
        CalculateTribalContributions()
    End Sub

    ''' <summary>
    ''' The thirteen terms are added left to right as Int32, so overflow can occur partway through
    ''' the sum, not just at the end.
    ''' </summary>
    Private Sub CalculateTribalContributions()
        numTotalTribalContributions.Value = Convert.ToInt32(numStumpageReinvestment.Value) _
                                            + Convert.ToInt32(numFMDEarned.Value) _
                                            + Convert.ToInt32(numFMDCarryover.Value) _
                                            + Convert.ToInt32(numForestLandAssistance.Value) _
                                            + Convert.ToInt32(numInvestmentsSaleAppraisals.Value) _
                                            + Convert.ToInt32(numGrantsEndowments.Value) _
                                            + Convert.ToInt32(numEnterpriseContributions.Value) _
                                            + Convert.ToInt32(numClaimSettlements.Value) _
                                            + Convert.ToInt32(numGamingContributions.Value) _
                                            + Convert.ToInt32(numForestUseFees.Value) _
                                            + Convert.ToInt32(numOtherContributions.Value) _
                                            + Convert.ToInt32(numInKindLaborValue.Value) _
                                            + Convert.ToInt32(numInKindCapitalValue.Value)
    End Sub

#End Region

#Region "Data Binding Methods"

    ''' <summary>
    ''' Builds a binding source tree from the form's components, rooted at the statistics binding
    ''' source, and binds the current statistics section object to it. A new tree replaces the old
    ''' one on each organization selection.
    ''' </summary>
    Private Sub BindUIStatisticsSection()
        FormStatisticsSectionDetailBindingTree = BindingSourceHelper.InitializeBindingSourceTree(components, BindingSourceStatisticsSectionDetail)
        FormStatisticsSectionDetailBindingTree.Bind(FormStatisticsSectionDetail)
    End Sub

    ''' <summary>
    ''' Same pattern as the statistics section, using the allocations binding source and section
    ''' detail.
    ''' </summary>
    Private Sub BindUIAllocationsSection()
        FormAllocationsSectionDetailBindingTree = BindingSourceHelper.InitializeBindingSourceTree(components, BindingSourceAllocationsSectionDetail)
        FormAllocationsSectionDetailBindingTree.Bind(FormAllocationsSectionDetail)
    End Sub

    ''' <summary>
    ''' Binds one staffing section to two grids. A value filter on TypeName keeps only "Federal"
    ''' rows in one grid and only "Tribal" rows in the other. The filter and grouping settings are
    ''' applied before the section is bound.
    ''' </summary>
    Private Sub BindUIStaffingSection()
        Dim staffFilterFederalValue As New ValueFilter With {.ShowValues = {"Federal"}}
        Dim staffFilterTribalValue As New ValueFilter With {.ShowValues = {"Tribal"}}

        C1FlexGridStaffingSectionDetailFederal.Cols("TypeName").Filter = staffFilterFederalValue
        ' Doubles the header row height and hides the TypeName and ProgramFunction columns by
        ' giving them zero width. The rows are still grouped by ProgramFunction through the group
        ' description, so it shows as group headings rather than as a column.
        C1FlexGridStaffingSectionDetailFederal.Rows(0).Height = 2*C1FlexGridStaffingSectionDetailFederal.Rows.DefaultSize
        C1FlexGridStaffingSectionDetailFederal.Cols("TypeName").Width = 0
        C1FlexGridStaffingSectionDetailFederal.Cols("ProgramFunction").Width = 0
        C1FlexGridStaffingSectionDetailFederal.GroupDescriptions = New List(Of GroupDescription)
        C1FlexGridStaffingSectionDetailFederal.GroupDescriptions.Add(New GroupDescription("ProgramFunction"))

        ' Same layout as the federal grid; only the filter value differs.
        C1FlexGridStaffingSectionDetailTribal.Cols("TypeName").Filter = staffFilterTribalValue
        C1FlexGridStaffingSectionDetailTribal.Rows(0).Height = 2*C1FlexGridStaffingSectionDetailTribal.Rows.DefaultSize
        C1FlexGridStaffingSectionDetailTribal.Cols("TypeName").Width = 0
        C1FlexGridStaffingSectionDetailTribal.Cols("ProgramFunction").Width = 0
        C1FlexGridStaffingSectionDetailTribal.GroupDescriptions = New List(Of GroupDescription)
        C1FlexGridStaffingSectionDetailTribal.GroupDescriptions.Add(New GroupDescription("ProgramFunction"))

        ' Both grids show data from this single binding tree, so an edit made in either grid
        ' changes the same staffing section.
        FormStaffingSectionBindingTree = BindingSourceHelper.InitializeBindingSourceTree(components, BindingSourceStaffingSection)
        FormStaffingSectionBindingTree.Bind(FormStaffingSection)
    End Sub

#End Region

End Class
