Imports C1.Win.C1InputPanel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon
Imports C1.Win.C1DynamicHelp
Imports C1.Win.C1Command

Partial Public Class RibbonFormMain

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RibbonFormMain))
        Me.C1RibbonMain = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenuMain = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.RibbonButtonAppMenuOptions = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonAppMenuExit = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonAppMenuChooseDatasource = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonAppMenuSelectOrganization = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonAppMenuSpecifyContact = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonBottomToolBarMain = New C1.Win.C1Ribbon.RibbonBottomToolBar()
        Me.RibbonConfigToolBarMain = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQatMain = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonTabStatistics = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupStatisticsPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonStatisticsPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelStatisticsUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTabAllocations = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupAllocationsPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonAllocationsPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelAllocationsUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTabStaffing = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupStaffingPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonStaffingPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelStaffingUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTabNeeds = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupNeedsPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonNeedsPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelNeedsUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTabTraining = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupTrainingPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonTrainingPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelTrainingUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTabRetirements = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroupRetirementsPageActions = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonRetirementsPageActionsSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelRetirementsUnsavedChanges = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTopToolBarMain = New C1.Win.C1Ribbon.RibbonTopToolBar()
        Me.C1StatusBarMain = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonLabelMainDataSourceName = New C1.Win.C1Ribbon.RibbonLabel()
        Me.C1SplitContainerTaskGuide = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelTaskGuide = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1DynamicHelpTaskGuide = New C1.Win.C1DynamicHelp.C1DynamicHelp()
        Me.C1InputPanelStatisticsContents = New C1.Win.C1InputPanel.C1InputPanel()
        Me.hdrStatisticsAcres = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblTribalTrustAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numTribalTrustAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblAllottedTrustAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numAllocatedTrustAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblGovernmentAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numGovernmentAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblCommercialTimberlandAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numCommercialTimberlandAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblCommercialWoodlandAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numCommercialWoodlandAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblHarvestAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numHarvestAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblProtectionAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numProtectionAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblReserveForestAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numReserveForestAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.hdrStatisticsVolume = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblCommercialTimberlandVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numCommercialTimberlandVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblCommercialWoodlandVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numCommercialWoodlandVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTimberlandAAC = New C1.Win.C1InputPanel.InputLabel()
        Me.numTimberlandAAC = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblWoodlandAAC = New C1.Win.C1InputPanel.InputLabel()
        Me.numWoodlandAAC = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblOfferedVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numOfferedVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblSoldVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numSoldVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblHarvestedVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numHarvestedVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFreeUseVolume = New C1.Win.C1InputPanel.InputLabel()
        Me.numFreeUseVolume = New C1.Win.C1InputPanel.InputNumericBox()
        Me.hdrStatisticsValue = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblSoldValue = New C1.Win.C1InputPanel.InputLabel()
        Me.numSoldValue = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblHarvestValue = New C1.Win.C1InputPanel.InputLabel()
        Me.numHarvestValue = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFreeUseValue = New C1.Win.C1InputPanel.InputLabel()
        Me.numFreeUseValue = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblConversionFactors = New C1.Win.C1InputPanel.InputLabel()
        Me.lblCordToBoardFeet = New C1.Win.C1InputPanel.InputLabel()
        Me.numCordToBoardFeet = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblThousandBoardFeetToTon = New C1.Win.C1InputPanel.InputLabel()
        Me.numThousandBoardFeetToTon = New C1.Win.C1InputPanel.InputNumericBox()
        Me.hdrStatisticsOtherCost = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblForestRoads = New C1.Win.C1InputPanel.InputLabel()
        Me.lblRoadConstructionMiles = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadConstructionMiles = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRoadConstructionCost = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadConstructionCost = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRoadReconstructionMiles = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadReconstructionMiles = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRoadReconstructionCost = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadReconstructionCost = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRoadMaintenanceMiles = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadMaintenanceMiles = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRoadMaintenanceCost = New C1.Win.C1InputPanel.InputLabel()
        Me.numRoadMaintenanceCost = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblActivities = New C1.Win.C1InputPanel.InputLabel()
        Me.lblPlantedAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numPlantedAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblThinnedAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numThinnedAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblHazardReductionAcres = New C1.Win.C1InputPanel.InputLabel()
        Me.numHazardReductionAcres = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblSalesSupervised = New C1.Win.C1InputPanel.InputLabel()
        Me.numSalesSupervised = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblPaidPermits = New C1.Win.C1InputPanel.InputLabel()
        Me.numPaidPermits = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFreeUseIssued = New C1.Win.C1InputPanel.InputLabel()
        Me.numFreeUseIssued = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblStandExams = New C1.Win.C1InputPanel.InputLabel()
        Me.numStandExams = New C1.Win.C1InputPanel.InputNumericBox()
        Me.hdrStatisticsFacilities = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblProcessingFacilityDistance = New C1.Win.C1InputPanel.InputLabel()
        Me.numProcessingFacilityDistance = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblHauledToFacilities = New C1.Win.C1InputPanel.InputLabel()
        Me.numHauledToFacilities = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblServiceAreaFacilities = New C1.Win.C1InputPanel.InputLabel()
        Me.numServiceAreaFacilities = New C1.Win.C1InputPanel.InputNumericBox()
        Me.C1InputPanelAllocationsContents = New C1.Win.C1InputPanel.C1InputPanel()
        Me.hdrAllocationsSectionFederal = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.lblTribalPriorityAllocation = New C1.Win.C1InputPanel.InputLabel()
        Me.numTribalPriorityAllocation = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblCentralOperations = New C1.Win.C1InputPanel.InputLabel()
        Me.numCentralOperations = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblRegionalOperations = New C1.Win.C1InputPanel.InputLabel()
        Me.numRegionalOperations = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblOtherRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numOtherRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTotalRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numTotalRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.lblFMIPNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numFMIPNonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblDevelopmentNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numDevelopmentNonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblWoodlandNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numWoodlandNonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTHINonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numTHINonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblOtherNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numOtherNonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTotalNonRecurring = New C1.Win.C1InputPanel.InputLabel()
        Me.numTotalNonRecurring = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblSpecial = New C1.Win.C1InputPanel.InputLabel()
        Me.lblIRMP = New C1.Win.C1InputPanel.InputLabel()
        Me.numIRMP = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblESA = New C1.Win.C1InputPanel.InputLabel()
        Me.numESA = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFPM = New C1.Win.C1InputPanel.InputLabel()
        Me.numFPM = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblPresidentPlan = New C1.Win.C1InputPanel.InputLabel()
        Me.numPresidentPlan = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblOtherSpecial = New C1.Win.C1InputPanel.InputLabel()
        Me.numOtherSpecial = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTotalSpecial = New C1.Win.C1InputPanel.InputLabel()
        Me.numTotalSpecial = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFireEmergency = New C1.Win.C1InputPanel.InputLabel()
        Me.lblFirePreparedness = New C1.Win.C1InputPanel.InputLabel()
        Me.numFirePreparedness = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFireHazardReduction = New C1.Win.C1InputPanel.InputLabel()
        Me.numFireHazardReduction = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblEmergencyStabilization = New C1.Win.C1InputPanel.InputLabel()
        Me.numEmergencyStabilization = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTotalFireEmergency = New C1.Win.C1InputPanel.InputLabel()
        Me.numTotalFireEmergency = New C1.Win.C1InputPanel.InputNumericBox()
        Me.hdrAllocationsSectionTribal = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblStumpageReinvestment = New C1.Win.C1InputPanel.InputLabel()
        Me.numStumpageReinvestment = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFMDEarned = New C1.Win.C1InputPanel.InputLabel()
        Me.numFMDEarned = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblFMDCarryover = New C1.Win.C1InputPanel.InputLabel()
        Me.numFMDCarryover = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblForestLandAssistance = New C1.Win.C1InputPanel.InputLabel()
        Me.numForestLandAssistance = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblInvestmentsSaleAppraisals = New C1.Win.C1InputPanel.InputLabel()
        Me.numInvestmentsSaleAppraisals = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblGrantsEndowments = New C1.Win.C1InputPanel.InputLabel()
        Me.numGrantsEndowments = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblEnterpriseContributions = New C1.Win.C1InputPanel.InputLabel()
        Me.numEnterpriseContributions = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblClaimSettlements = New C1.Win.C1InputPanel.InputLabel()
        Me.numClaimSettlements = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblGamingContributions = New C1.Win.C1InputPanel.InputLabel()
        Me.numGamingContributions = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblForestUseFees = New C1.Win.C1InputPanel.InputLabel()
        Me.numForestUseFees = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblOtherContributions = New C1.Win.C1InputPanel.InputLabel()
        Me.numOtherContributions = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblInKindLaborValue = New C1.Win.C1InputPanel.InputLabel()
        Me.numInKindLaborValue = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblInKindCapitalValue = New C1.Win.C1InputPanel.InputLabel()
        Me.numInKindCapitalValue = New C1.Win.C1InputPanel.InputNumericBox()
        Me.lblTotalTribalContributributions = New C1.Win.C1InputPanel.InputLabel()
        Me.numTotalTribalContributions = New C1.Win.C1InputPanel.InputNumericBox()
        Me.C1SizerMain = New C1.Win.C1Sizer.C1Sizer()
        Me.PanelRetirementsContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelRetirements = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerRetirementJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelRetirementJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridRetirementJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceRetirementJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1FlexGridRetirementSectionDetail = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceRetirementSheetDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.PanelTrainingContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelTraining = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerTrainingJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelTrainingJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridTrainingJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceTrainingJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1FlexGridTrainingSectionDetail = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceTrainingSheetDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.PanelNeedsContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelNeeds = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerNeedsJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelNeedsJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridNeedsJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceNeedsJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1FlexGridNeedsSectionDetail = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceNeedsSheetDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.PanelStaffingContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelStaffing = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerStaffingJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelStaffingJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridStaffingJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceStaffingJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1DockingTabStaffing = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPageStaffingFederal = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1FlexGridStaffingSectionDetailFederal = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceStaffingSheetDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1DockingTabPageStaffingTribal = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1FlexGridStaffingSectionDetailTribal = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.PanelAllocationsContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelAllocations = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerAllocationsJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelAllocationsJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridAllocationsJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceAllocationsJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.PanelStatisticsContents = New System.Windows.Forms.Panel()
        Me.C1SizerPanelStatistics = New C1.Win.C1Sizer.C1Sizer()
        Me.C1SplitContainerStatisticsJustifications = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelStatisticsJustifications = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1FlexGridStatisticsJustifications = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BindingSourceStatisticsJustifications = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceRetirementSection = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceTrainingSection = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceNeedsSection = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceStaffingSection = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceAllocationsSectionDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceStatisticsSectionDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.RibbonLabelSelectedOrganization = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabelSelectedPeriod = New C1.Win.C1Ribbon.RibbonLabel()
        CType(Me.C1RibbonMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1StatusBarMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SplitContainerTaskGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerTaskGuide.SuspendLayout()
        Me.C1SplitterPanelTaskGuide.SuspendLayout()
        CType(Me.C1InputPanelStatisticsContents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1InputPanelAllocationsContents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerMain.SuspendLayout()
        Me.PanelRetirementsContents.SuspendLayout()
        CType(Me.C1SizerPanelRetirements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelRetirements.SuspendLayout()
        CType(Me.C1SplitContainerRetirementJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerRetirementJustifications.SuspendLayout()
        Me.C1SplitterPanelRetirementJustifications.SuspendLayout()
        CType(Me.C1FlexGridRetirementJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceRetirementJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridRetirementSectionDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceRetirementSheetDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTrainingContents.SuspendLayout()
        CType(Me.C1SizerPanelTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelTraining.SuspendLayout()
        CType(Me.C1SplitContainerTrainingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerTrainingJustifications.SuspendLayout()
        Me.C1SplitterPanelTrainingJustifications.SuspendLayout()
        CType(Me.C1FlexGridTrainingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTrainingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridTrainingSectionDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTrainingSheetDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNeedsContents.SuspendLayout()
        CType(Me.C1SizerPanelNeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelNeeds.SuspendLayout()
        CType(Me.C1SplitContainerNeedsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerNeedsJustifications.SuspendLayout()
        Me.C1SplitterPanelNeedsJustifications.SuspendLayout()
        CType(Me.C1FlexGridNeedsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceNeedsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridNeedsSectionDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceNeedsSheetDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStaffingContents.SuspendLayout()
        CType(Me.C1SizerPanelStaffing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelStaffing.SuspendLayout()
        CType(Me.C1SplitContainerStaffingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerStaffingJustifications.SuspendLayout()
        Me.C1SplitterPanelStaffingJustifications.SuspendLayout()
        CType(Me.C1FlexGridStaffingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceStaffingJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTabStaffing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabStaffing.SuspendLayout()
        Me.C1DockingTabPageStaffingFederal.SuspendLayout()
        CType(Me.C1FlexGridStaffingSectionDetailFederal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceStaffingSheetDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPageStaffingTribal.SuspendLayout()
        CType(Me.C1FlexGridStaffingSectionDetailTribal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAllocationsContents.SuspendLayout()
        CType(Me.C1SizerPanelAllocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelAllocations.SuspendLayout()
        CType(Me.C1SplitContainerAllocationsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerAllocationsJustifications.SuspendLayout()
        Me.C1SplitterPanelAllocationsJustifications.SuspendLayout()
        CType(Me.C1FlexGridAllocationsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceAllocationsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStatisticsContents.SuspendLayout()
        CType(Me.C1SizerPanelStatistics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerPanelStatistics.SuspendLayout()
        CType(Me.C1SplitContainerStatisticsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerStatisticsJustifications.SuspendLayout()
        Me.C1SplitterPanelStatisticsJustifications.SuspendLayout()
        CType(Me.C1FlexGridStatisticsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceStatisticsJustifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceRetirementSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTrainingSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceNeedsSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceStaffingSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceAllocationsSectionDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceStatisticsSectionDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1RibbonMain
        '
        Me.C1RibbonMain.ApplicationMenuHolder = Me.RibbonApplicationMenuMain
        Me.C1RibbonMain.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1RibbonMain.BottomToolBarHolder = Me.RibbonBottomToolBarMain
        Me.C1RibbonMain.ConfigToolBarHolder = Me.RibbonConfigToolBarMain
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1RibbonMain, Nothing)
        Me.C1RibbonMain.Location = New System.Drawing.Point(0, 0)
        Me.C1RibbonMain.Name = "C1RibbonMain"
        Me.C1RibbonMain.QatHolder = Me.RibbonQatMain
        Me.C1RibbonMain.Size = New System.Drawing.Size(1016, 156)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabStatistics)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabAllocations)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabStaffing)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabNeeds)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabTraining)
        Me.C1RibbonMain.Tabs.Add(Me.RibbonTabRetirements)
        Me.C1RibbonMain.TopToolBarHolder = Me.RibbonTopToolBarMain
        '
        'RibbonApplicationMenuMain
        '
        Me.RibbonApplicationMenuMain.BottomPaneItems.Add(Me.RibbonButtonAppMenuOptions)
        Me.RibbonApplicationMenuMain.BottomPaneItems.Add(Me.RibbonButtonAppMenuExit)
        Me.RibbonApplicationMenuMain.DropDownWidth = 300
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonApplicationMenuMain, Nothing)
        Me.RibbonApplicationMenuMain.LeftPaneItems.Add(Me.RibbonButtonAppMenuChooseDatasource)
        Me.RibbonApplicationMenuMain.LeftPaneItems.Add(Me.RibbonSeparator1)
        Me.RibbonApplicationMenuMain.LeftPaneItems.Add(Me.RibbonButtonAppMenuSelectOrganization)
        Me.RibbonApplicationMenuMain.LeftPaneItems.Add(Me.RibbonButtonAppMenuSpecifyContact)
        Me.RibbonApplicationMenuMain.Name = "RibbonApplicationMenuMain"
        '
        'RibbonButtonAppMenuOptions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAppMenuOptions, Nothing)
        Me.RibbonButtonAppMenuOptions.Name = "RibbonButtonAppMenuOptions"
        Me.RibbonButtonAppMenuOptions.SmallImage = CType(resources.GetObject("RibbonButtonAppMenuOptions.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonAppMenuOptions.Text = "Options"
        '
        'RibbonButtonAppMenuExit
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAppMenuExit, Nothing)
        Me.RibbonButtonAppMenuExit.Name = "RibbonButtonAppMenuExit"
        Me.RibbonButtonAppMenuExit.SmallImage = CType(resources.GetObject("RibbonButtonAppMenuExit.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonAppMenuExit.Text = "Exit"
        '
        'RibbonButtonAppMenuChooseDatasource
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAppMenuChooseDatasource, Nothing)
        Me.RibbonButtonAppMenuChooseDatasource.LargeImage = CType(resources.GetObject("RibbonButtonAppMenuChooseDatasource.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonAppMenuChooseDatasource.Name = "RibbonButtonAppMenuChooseDatasource"
        Me.RibbonButtonAppMenuChooseDatasource.Text = "Choose FPA Database..."
        '
        'RibbonSeparator1
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonSeparator1, Nothing)
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        '
        'RibbonButtonAppMenuSelectOrganization
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAppMenuSelectOrganization, Nothing)
        Me.RibbonButtonAppMenuSelectOrganization.LargeImage = CType(resources.GetObject("RibbonButtonAppMenuSelectOrganization.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonAppMenuSelectOrganization.Name = "RibbonButtonAppMenuSelectOrganization"
        Me.RibbonButtonAppMenuSelectOrganization.Text = "Select Organization..."
        '
        'RibbonButtonAppMenuSpecifyContact
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAppMenuSpecifyContact, Nothing)
        Me.RibbonButtonAppMenuSpecifyContact.LargeImage = CType(resources.GetObject("RibbonButtonAppMenuSpecifyContact.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonAppMenuSpecifyContact.Name = "RibbonButtonAppMenuSpecifyContact"
        Me.RibbonButtonAppMenuSpecifyContact.Text = "Specify Contact..."
        '
        'RibbonBottomToolBarMain
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonBottomToolBarMain, Nothing)
        Me.RibbonBottomToolBarMain.Name = "RibbonBottomToolBarMain"
        '
        'RibbonConfigToolBarMain
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonConfigToolBarMain, Nothing)
        Me.RibbonConfigToolBarMain.Name = "RibbonConfigToolBarMain"
        '
        'RibbonQatMain
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonQatMain, Nothing)
        Me.RibbonQatMain.Name = "RibbonQatMain"
        '
        'RibbonTabStatistics
        '
        Me.RibbonTabStatistics.Groups.Add(Me.RibbonGroupStatisticsPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabStatistics, Nothing)
        Me.RibbonTabStatistics.Name = "RibbonTabStatistics"
        Me.RibbonTabStatistics.Text = "Statistics"
        '
        'RibbonGroupStatisticsPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupStatisticsPageActions, Nothing)
        Me.RibbonGroupStatisticsPageActions.Items.Add(Me.RibbonButtonStatisticsPageActionsSave)
        Me.RibbonGroupStatisticsPageActions.Items.Add(Me.RibbonLabelStatisticsUnsavedChanges)
        Me.RibbonGroupStatisticsPageActions.Name = "RibbonGroupStatisticsPageActions"
        Me.RibbonGroupStatisticsPageActions.Text = "Page Actions"
        '
        'RibbonButtonStatisticsPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonStatisticsPageActionsSave, Nothing)
        Me.RibbonButtonStatisticsPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonStatisticsPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonStatisticsPageActionsSave.Name = "RibbonButtonStatisticsPageActionsSave"
        Me.RibbonButtonStatisticsPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonStatisticsPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonStatisticsPageActionsSave.Text = "Save"
        '
        'RibbonLabelStatisticsUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelStatisticsUnsavedChanges, Nothing)
        Me.RibbonLabelStatisticsUnsavedChanges.Name = "RibbonLabelStatisticsUnsavedChanges"
        Me.RibbonLabelStatisticsUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelStatisticsUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelStatisticsUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTabAllocations
        '
        Me.RibbonTabAllocations.Groups.Add(Me.RibbonGroupAllocationsPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabAllocations, Nothing)
        Me.RibbonTabAllocations.Name = "RibbonTabAllocations"
        Me.RibbonTabAllocations.Text = "Allocations"
        '
        'RibbonGroupAllocationsPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupAllocationsPageActions, Nothing)
        Me.RibbonGroupAllocationsPageActions.Items.Add(Me.RibbonButtonAllocationsPageActionsSave)
        Me.RibbonGroupAllocationsPageActions.Items.Add(Me.RibbonLabelAllocationsUnsavedChanges)
        Me.RibbonGroupAllocationsPageActions.Name = "RibbonGroupAllocationsPageActions"
        Me.RibbonGroupAllocationsPageActions.Text = "Page Actions"
        '
        'RibbonButtonAllocationsPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonAllocationsPageActionsSave, Nothing)
        Me.RibbonButtonAllocationsPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonAllocationsPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonAllocationsPageActionsSave.Name = "RibbonButtonAllocationsPageActionsSave"
        Me.RibbonButtonAllocationsPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonAllocationsPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonAllocationsPageActionsSave.Text = "Save"
        '
        'RibbonLabelAllocationsUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelAllocationsUnsavedChanges, Nothing)
        Me.RibbonLabelAllocationsUnsavedChanges.Name = "RibbonLabelAllocationsUnsavedChanges"
        Me.RibbonLabelAllocationsUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelAllocationsUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelAllocationsUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTabStaffing
        '
        Me.RibbonTabStaffing.Groups.Add(Me.RibbonGroupStaffingPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabStaffing, Nothing)
        Me.RibbonTabStaffing.Name = "RibbonTabStaffing"
        Me.RibbonTabStaffing.Text = "Staffing"
        '
        'RibbonGroupStaffingPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupStaffingPageActions, Nothing)
        Me.RibbonGroupStaffingPageActions.Items.Add(Me.RibbonButtonStaffingPageActionsSave)
        Me.RibbonGroupStaffingPageActions.Items.Add(Me.RibbonLabelStaffingUnsavedChanges)
        Me.RibbonGroupStaffingPageActions.Name = "RibbonGroupStaffingPageActions"
        Me.RibbonGroupStaffingPageActions.Text = "Page Actions"
        '
        'RibbonButtonStaffingPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonStaffingPageActionsSave, Nothing)
        Me.RibbonButtonStaffingPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonStaffingPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonStaffingPageActionsSave.Name = "RibbonButtonStaffingPageActionsSave"
        Me.RibbonButtonStaffingPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonStaffingPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonStaffingPageActionsSave.Text = "Save"
        '
        'RibbonLabelStaffingUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelStaffingUnsavedChanges, Nothing)
        Me.RibbonLabelStaffingUnsavedChanges.Name = "RibbonLabelStaffingUnsavedChanges"
        Me.RibbonLabelStaffingUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelStaffingUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelStaffingUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTabNeeds
        '
        Me.RibbonTabNeeds.Groups.Add(Me.RibbonGroupNeedsPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabNeeds, Nothing)
        Me.RibbonTabNeeds.Name = "RibbonTabNeeds"
        Me.RibbonTabNeeds.Text = "Needs"
        '
        'RibbonGroupNeedsPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupNeedsPageActions, Nothing)
        Me.RibbonGroupNeedsPageActions.Items.Add(Me.RibbonButtonNeedsPageActionsSave)
        Me.RibbonGroupNeedsPageActions.Items.Add(Me.RibbonLabelNeedsUnsavedChanges)
        Me.RibbonGroupNeedsPageActions.Name = "RibbonGroupNeedsPageActions"
        Me.RibbonGroupNeedsPageActions.Text = "Page Actions"
        '
        'RibbonButtonNeedsPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonNeedsPageActionsSave, Nothing)
        Me.RibbonButtonNeedsPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonNeedsPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonNeedsPageActionsSave.Name = "RibbonButtonNeedsPageActionsSave"
        Me.RibbonButtonNeedsPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonNeedsPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonNeedsPageActionsSave.Text = "Save"
        '
        'RibbonLabelNeedsUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelNeedsUnsavedChanges, Nothing)
        Me.RibbonLabelNeedsUnsavedChanges.Name = "RibbonLabelNeedsUnsavedChanges"
        Me.RibbonLabelNeedsUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelNeedsUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelNeedsUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTabTraining
        '
        Me.RibbonTabTraining.Groups.Add(Me.RibbonGroupTrainingPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabTraining, Nothing)
        Me.RibbonTabTraining.Name = "RibbonTabTraining"
        Me.RibbonTabTraining.Text = "Training"
        '
        'RibbonGroupTrainingPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupTrainingPageActions, Nothing)
        Me.RibbonGroupTrainingPageActions.Items.Add(Me.RibbonButtonTrainingPageActionsSave)
        Me.RibbonGroupTrainingPageActions.Items.Add(Me.RibbonLabelTrainingUnsavedChanges)
        Me.RibbonGroupTrainingPageActions.Name = "RibbonGroupTrainingPageActions"
        Me.RibbonGroupTrainingPageActions.Text = "Page Actions"
        '
        'RibbonButtonTrainingPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonTrainingPageActionsSave, Nothing)
        Me.RibbonButtonTrainingPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonTrainingPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonTrainingPageActionsSave.Name = "RibbonButtonTrainingPageActionsSave"
        Me.RibbonButtonTrainingPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonTrainingPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonTrainingPageActionsSave.Text = "Save"
        '
        'RibbonLabelTrainingUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelTrainingUnsavedChanges, Nothing)
        Me.RibbonLabelTrainingUnsavedChanges.Name = "RibbonLabelTrainingUnsavedChanges"
        Me.RibbonLabelTrainingUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelTrainingUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelTrainingUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTabRetirements
        '
        Me.RibbonTabRetirements.Groups.Add(Me.RibbonGroupRetirementsPageActions)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTabRetirements, Nothing)
        Me.RibbonTabRetirements.Name = "RibbonTabRetirements"
        Me.RibbonTabRetirements.Text = "Retirements"
        '
        'RibbonGroupRetirementsPageActions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonGroupRetirementsPageActions, Nothing)
        Me.RibbonGroupRetirementsPageActions.Items.Add(Me.RibbonButtonRetirementsPageActionsSave)
        Me.RibbonGroupRetirementsPageActions.Items.Add(Me.RibbonLabelRetirementsUnsavedChanges)
        Me.RibbonGroupRetirementsPageActions.Name = "RibbonGroupRetirementsPageActions"
        Me.RibbonGroupRetirementsPageActions.Text = "Page Actions"
        '
        'RibbonButtonRetirementsPageActionsSave
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonButtonRetirementsPageActionsSave, Nothing)
        Me.RibbonButtonRetirementsPageActionsSave.LargeImage = CType(resources.GetObject("RibbonButtonRetirementsPageActionsSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonRetirementsPageActionsSave.Name = "RibbonButtonRetirementsPageActionsSave"
        Me.RibbonButtonRetirementsPageActionsSave.SmallImage = CType(resources.GetObject("RibbonButtonRetirementsPageActionsSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonRetirementsPageActionsSave.Text = "Save"
        '
        'RibbonLabelRetirementsUnsavedChanges
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelRetirementsUnsavedChanges, Nothing)
        Me.RibbonLabelRetirementsUnsavedChanges.Name = "RibbonLabelRetirementsUnsavedChanges"
        Me.RibbonLabelRetirementsUnsavedChanges.SmallImage = CType(resources.GetObject("RibbonLabelRetirementsUnsavedChanges.SmallImage"), System.Drawing.Image)
        Me.RibbonLabelRetirementsUnsavedChanges.Text = "Unsaved Changes"
        '
        'RibbonTopToolBarMain
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonTopToolBarMain, Nothing)
        Me.RibbonTopToolBarMain.Name = "RibbonTopToolBarMain"
        '
        'C1StatusBarMain
        '
        Me.C1StatusBarMain.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1StatusBarMain, Nothing)
        Me.C1StatusBarMain.LeftPaneItems.Add(Me.RibbonLabelSelectedOrganization)
        Me.C1StatusBarMain.LeftPaneItems.Add(Me.RibbonLabelSelectedPeriod)
        Me.C1StatusBarMain.Location = New System.Drawing.Point(0, 739)
        Me.C1StatusBarMain.Name = "C1StatusBarMain"
        Me.C1StatusBarMain.RightPaneItems.Add(Me.RibbonLabelMainDataSourceName)
        Me.C1StatusBarMain.Size = New System.Drawing.Size(1016, 23)
        '
        'RibbonLabelMainDataSourceName
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelMainDataSourceName, Nothing)
        Me.RibbonLabelMainDataSourceName.Name = "RibbonLabelMainDataSourceName"
        Me.RibbonLabelMainDataSourceName.Text = "Label"
        '
        'C1SplitContainerTaskGuide
        '
        Me.C1SplitContainerTaskGuide.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerTaskGuide.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerTaskGuide.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerTaskGuide.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerTaskGuide.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerTaskGuide, Nothing)
        Me.C1SplitContainerTaskGuide.Location = New System.Drawing.Point(767, 4)
        Me.C1SplitContainerTaskGuide.Name = "C1SplitContainerTaskGuide"
        Me.C1SplitContainerTaskGuide.Panels.Add(Me.C1SplitterPanelTaskGuide)
        Me.C1SplitContainerTaskGuide.Size = New System.Drawing.Size(245, 575)
        Me.C1SplitContainerTaskGuide.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerTaskGuide.TabIndex = 0
        Me.C1SplitContainerTaskGuide.ToolTipGradient = C1.Win.C1SplitContainer.ToolTipGradient.[Default]
        '
        'C1SplitterPanelTaskGuide
        '
        Me.C1SplitterPanelTaskGuide.Controls.Add(Me.C1DynamicHelpTaskGuide)
        Me.C1SplitterPanelTaskGuide.Height = 575
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelTaskGuide, Nothing)
        Me.C1SplitterPanelTaskGuide.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelTaskGuide.Name = "C1SplitterPanelTaskGuide"
        Me.C1SplitterPanelTaskGuide.Size = New System.Drawing.Size(245, 554)
        Me.C1SplitterPanelTaskGuide.TabIndex = 0
        Me.C1SplitterPanelTaskGuide.Text = "Task Guide"
        '
        'C1DynamicHelpTaskGuide
        '
        Me.C1DynamicHelpTaskGuide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.Location = New System.Drawing.Point(0, 0)
        Me.C1DynamicHelpTaskGuide.Name = "C1DynamicHelpTaskGuide"
        Me.C1DynamicHelpTaskGuide.Size = New System.Drawing.Size(245, 554)
        Me.C1DynamicHelpTaskGuide.TabIndex = 0
        '
        'C1InputPanelStatisticsContents
        '
        Me.C1InputPanelStatisticsContents.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1InputPanelStatisticsContents.DataSource = Me.BindingSourceStatisticsSectionDetail
        Me.C1InputPanelStatisticsContents.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1InputPanelStatisticsContents, Nothing)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.hdrStatisticsAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblTribalTrustAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numTribalTrustAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblAllottedTrustAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numAllocatedTrustAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblGovernmentAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numGovernmentAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblCommercialTimberlandAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numCommercialTimberlandAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblCommercialWoodlandAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numCommercialWoodlandAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblHarvestAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numHarvestAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblProtectionAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numProtectionAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblReserveForestAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numReserveForestAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.hdrStatisticsVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblCommercialTimberlandVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numCommercialTimberlandVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblCommercialWoodlandVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numCommercialWoodlandVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblTimberlandAAC)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numTimberlandAAC)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblWoodlandAAC)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numWoodlandAAC)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblOfferedVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numOfferedVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblSoldVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numSoldVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblHarvestedVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numHarvestedVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblFreeUseVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numFreeUseVolume)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.hdrStatisticsValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblSoldValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numSoldValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblHarvestValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numHarvestValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblFreeUseValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numFreeUseValue)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblConversionFactors)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblCordToBoardFeet)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numCordToBoardFeet)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblThousandBoardFeetToTon)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numThousandBoardFeetToTon)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.hdrStatisticsOtherCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblForestRoads)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadConstructionMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadConstructionMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadConstructionCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadConstructionCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadReconstructionMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadReconstructionMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadReconstructionCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadReconstructionCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadMaintenanceMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadMaintenanceMiles)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblRoadMaintenanceCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numRoadMaintenanceCost)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblActivities)
        Call InitializeStatisticsPanel()
        Call InitializeAllocationsPanel()
        Call InitializeSectionPanels()
        Call InitializeBindingSourcesAndForm()
    End Sub

End Class
