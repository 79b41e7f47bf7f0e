Imports C1.Win.C1Ribbon
Imports C1.Win.C1InputPanel
Imports C1.Win.C1List
Imports C1.Win.C1FlexGrid
Imports CSLA
Imports C1.Win.C1DynamicHelp
Imports C1.Win.C1SplitContainer


Partial Class RibbonFormMain

    Private WithEvents RibbonButtonStaffingPageActionsSave As RibbonButton

    Private WithEvents BindingSourceStaffingSheetDetails As BindingSource
    Private WithEvents BindingSourceNeedsSection As BindingSource
    Private WithEvents C1FlexGridNeedsSectionDetail As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceNeedsSheetDetails As BindingSource
    Private WithEvents BindingSourceTrainingSection As BindingSource
    Private WithEvents C1FlexGridTrainingSectionDetail As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceTrainingSheetDetails As BindingSource
    Private WithEvents BindingSourceRetirementSection As BindingSource
    Private WithEvents BindingSourceRetirementSheetDetails As BindingSource
    Private WithEvents C1FlexGridRetirementSectionDetail As C1.Win.C1FlexGrid.C1FlexGrid

    Private WithEvents BindingSourceStatisticsJustifications As BindingSource
    Private WithEvents C1FlexGridStatisticsJustifications As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents C1FlexGridAllocationsJustifications As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceAllocationsJustifications As BindingSource
    Private WithEvents BindingSourceStaffingJustifications As BindingSource
    Private WithEvents C1FlexGridStaffingJustifications As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceNeedsJustifications As BindingSource
    Private WithEvents C1FlexGridNeedsJustifications As C1.Win.C1FlexGrid.C1FlexGrid

    Private WithEvents BindingSourceTrainingJustifications As BindingSource
    Private WithEvents C1FlexGridTrainingJustifications As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents BindingSourceRetirementJustifications As BindingSource
    Private WithEvents C1FlexGridRetirementJustifications As C1.Win.C1FlexGrid.C1FlexGrid

    Private WithEvents RibbonGroupNeedsPageActions As RibbonGroup
    Private WithEvents RibbonButtonNeedsPageActionsSave As RibbonButton
    Private WithEvents RibbonGroupTrainingPageActions As RibbonGroup
    Private WithEvents RibbonButtonTrainingPageActionsSave As RibbonButton
    Private WithEvents RibbonGroupRetirementsPageActions As RibbonGroup
    Private WithEvents RibbonButtonRetirementsPageActionsSave As RibbonButton
    Private WithEvents C1SplitContainerStatisticsJustifications As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelStatisticsJustifications As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1SplitterPanelAllocationsJustifications As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1SplitContainerStaffingJustifications As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelStaffingJustifications As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1SplitContainerNeedsJustifications As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelNeedsJustifications As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1SplitContainerTrainingJustifications As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelTrainingJustifications As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1SplitContainerRetirementJustifications As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelRetirementJustifications As C1.Win.C1SplitContainer.C1SplitterPanel

    Private WithEvents C1DynamicHelpTaskGuide As C1.Win.C1DynamicHelp.C1DynamicHelp
    Private WithEvents lblTHINonRecurring As InputLabel
    Private WithEvents numTHINonRecurring As InputNumericBox

    Private WithEvents numOtherRecurring As InputNumericBox

    Private WithEvents lblTotalRecurring As InputLabel
    Private WithEvents numTotalRecurring As InputNumericBox
    Private WithEvents lblTotalNonRecurring As InputLabel
    Private WithEvents numTotalNonRecurring As InputNumericBox
    Private WithEvents lblTotalSpecial As InputLabel
    Private WithEvents numTotalSpecial As InputNumericBox
    Private WithEvents lblTotalFireEmergency As InputLabel
    Private WithEvents numTotalFireEmergency As InputNumericBox
    Private WithEvents lblTotalTribalContributributions As InputLabel
    Private WithEvents numTotalTribalContributions As InputNumericBox

End Class
