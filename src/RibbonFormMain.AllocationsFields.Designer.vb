Partial Class RibbonFormMain

    Private WithEvents lblFreeUseIssued As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numFreeUseIssued As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblStandExams As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numStandExams As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents hdrStatisticsFacilities As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents lblProcessingFacilityDistance As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numProcessingFacilityDistance As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblHauledToFacilities As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numHauledToFacilities As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblServiceAreaFacilities As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numServiceAreaFacilities As C1.Win.C1InputPanel.InputNumericBox

#Region " Allocations Tab Controls "

    Private WithEvents C1InputPanelAllocationsContents As C1.Win.C1InputPanel.C1InputPanel
    Private WithEvents C1SizerMain As C1.Win.C1Sizer.C1Sizer
    Private WithEvents hdrAllocationsSectionFederal As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents hdrAllocationsSectionTribal As C1.Win.C1InputPanel.InputGroupHeader

    ' Recurring
    Private WithEvents lblRecurring As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblNonRecurring As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblSpecial As C1.Win.C1InputPanel.InputLabel

    Private WithEvents lblFireEmergency As C1.Win.C1InputPanel.InputLabel

    Private WithEvents lblTribalPriorityAllocation As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblCentralOperations As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblRegionalOperations As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblOtherRecurring As C1.Win.C1InputPanel.InputLabel

    ' Non Recurring
    Private WithEvents lblFMIPNonRecurring As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblDevelopmentNonRecurring As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblWoodlandNonRecurring As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblOtherNonRecurring As C1.Win.C1InputPanel.InputLabel

    ' Special
    Private WithEvents lblIRMP As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblESA As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblFPM As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblPresidentPlan As C1.Win.C1InputPanel.InputLabel

    Private WithEvents lblOtherSpecial As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblFirePreparedness As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblFireHazardReduction As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblEmergencyStabilization As C1.Win.C1InputPanel.InputLabel

    Private WithEvents numTribalPriorityAllocation As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numCentralOperations As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numRegionalOperations As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numFMIPNonRecurring As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numDevelopmentNonRecurring As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numWoodlandNonRecurring As C1.Win.C1InputPanel.InputNumericBox

    Private WithEvents numOtherNonRecurring As C1.Win.C1InputPanel.InputNumericBox

    Private WithEvents numIRMP As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numESA As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numFPM As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents numPresidentPlan As C1.Win.C1InputPanel.InputNumericBox

    Private WithEvents numOtherSpecial As C1.Win.C1InputPanel.InputNumericBox

#End Region


End Class
