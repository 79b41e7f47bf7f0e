Partial Class RibbonFormMain

#Region " Private Fields "

    ' ============================================================================
    '   Private Fields
    ' ============================================================================

    Private WithEvents C1RibbonMain As C1.Win.C1Ribbon.C1Ribbon
    Private WithEvents RibbonApplicationMenuMain As C1.Win.C1Ribbon.RibbonApplicationMenu
    Private WithEvents RibbonBottomToolBarMain As C1.Win.C1Ribbon.RibbonBottomToolBar
    Private WithEvents RibbonConfigToolBarMain As C1.Win.C1Ribbon.RibbonConfigToolBar
    Private WithEvents RibbonTopToolBarMain As C1.Win.C1Ribbon.RibbonTopToolBar
    Private WithEvents RibbonQatMain As C1.Win.C1Ribbon.RibbonQat
    Private WithEvents C1StatusBarMain As C1.Win.C1Ribbon.C1StatusBar

    ' ============================================================================
    '  Main Ribbon Page Tabs
    ' ============================================================================
    Private WithEvents RibbonTabStatistics As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonTabAllocations As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonTabStaffing As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonTabNeeds As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonTabTraining As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonTabRetirements As C1.Win.C1Ribbon.RibbonTab

    ' ============================================================================
    '  RibbonLabels
    ' ============================================================================
    Private WithEvents RibbonLabelMainDataSourceName As C1.Win.C1Ribbon.RibbonLabel

    Private WithEvents RibbonButtonAppMenuChooseDatasource As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButtonAppMenuSelectOrganization As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButtonAppMenuSpecifyContact As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButtonAppMenuOptions As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButtonAppMenuExit As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents BindingSourceStatisticsSectionDetail As BindingSource
    Private WithEvents BindingSourceAllocationsSectionDetail As BindingSource

    ' ============================================================================
    '  Main Ribbon Page Actions Group
    ' ============================================================================
    Private WithEvents RibbonGroupStatisticsPageActions As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButtonStatisticsPageActionsSave As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroupAllocationsPageActions As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButtonAllocationsPageActionsSave As C1.Win.C1Ribbon.RibbonButton

    Private WithEvents C1SplitContainerTaskGuide As C1.Win.C1SplitContainer.C1SplitContainer

    ' Statistics Page Fields
    Private WithEvents C1InputPanelStatisticsContents As C1.Win.C1InputPanel.C1InputPanel
    Private WithEvents hdrStatisticsAcres As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents lblTribalTrustAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numTribalTrustAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblAllottedTrustAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numAllocatedTrustAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblGovernmentAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numGovernmentAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblCommercialTimberlandAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numCommercialTimberlandAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblCommercialWoodlandAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numCommercialWoodlandAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblHarvestAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numHarvestAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblProtectionAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numProtectionAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblReserveForestAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numReserveForestAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents hdrStatisticsVolume As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents lblCommercialTimberlandVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numCommercialTimberlandVolume As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblCommercialWoodlandVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numCommercialWoodlandVolume As C1.Win.C1InputPanel.InputNumericBox

#End Region

End Class
