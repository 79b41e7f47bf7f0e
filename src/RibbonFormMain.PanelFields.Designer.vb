Partial Class RibbonFormMain

    Private WithEvents numFirePreparedness As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numFireHazardReduction As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numEmergencyStabilization As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numStumpageReinvestment As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numFMDEarned As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numFMDCarryover As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numForestLandAssistance As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numInvestmentsSaleAppraisals As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numGrantsEndowments As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numEnterpriseContributions As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numClaimSettlements As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numGamingContributions As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numForestUseFees As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numOtherContributions As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numInKindLaborValue As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numInKindCapitalValue As C1.Win.C1InputPanel.InputNumericBox

    'Sub-Section/Line Item Labels
    Private WithEvents lblStumpageReinvestment As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblFMDEarned As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblFMDCarryover As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblForestLandAssistance As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblInvestmentsSaleAppraisals As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblGrantsEndowments As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblEnterpriseContributions As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblClaimSettlements As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblGamingContributions As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblForestUseFees As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblOtherContributions As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblInKindLaborValue As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblInKindCapitalValue As C1.Win.C1InputPanel.InputLabel

    'Containing Panels for display contents
    Private WithEvents PanelStaffingContents As System.Windows.Forms.Panel
    Private WithEvents PanelStatisticsContents As System.Windows.Forms.Panel
    Private WithEvents PanelAllocationsContents As System.Windows.Forms.Panel
    Private WithEvents PanelNeedsContents As System.Windows.Forms.Panel
    Private WithEvents PanelTrainingContents As System.Windows.Forms.Panel
    Private WithEvents PanelRetirementsContents As System.Windows.Forms.Panel

    'Sizers for each major Panel
    Private WithEvents C1SizerPanelStatistics As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1SizerPanelAllocations As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1SizerPanelStaffing As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1SizerPanelRetirements As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1SizerPanelTraining As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1SizerPanelNeeds As C1.Win.C1Sizer.C1Sizer

    'Controls for the staffing page
    Private WithEvents C1FlexGridStaffingSectionDetailFederal As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents C1FlexGridStaffingSectionDetailTribal As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceStaffingSection As System.Windows.Forms.BindingSource

    Private WithEvents RibbonGroupStaffingPageActions As C1.Win.C1Ribbon.RibbonGroup

End Class
