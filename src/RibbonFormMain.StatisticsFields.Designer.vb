Partial Public Class RibbonFormMain

    Private WithEvents lblTimberlandAAC As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numTimberlandAAC As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblWoodlandAAC As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numWoodlandAAC As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblOfferedVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numOfferedVolume As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblSoldVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numSoldVolume As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblHarvestedVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numHarvestedVolume As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblFreeUseVolume As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numFreeUseVolume As C1.Win.C1InputPanel.InputNumericBox

    Private WithEvents hdrStatisticsValue As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents lblSoldValue As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numSoldValue As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblHarvestValue As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numHarvestValue As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblFreeUseValue As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numFreeUseValue As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblConversionFactors As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblCordToBoardFeet As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numCordToBoardFeet As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblThousandBoardFeetToTon As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numThousandBoardFeetToTon As C1.Win.C1InputPanel.InputNumericBox

    Private WithEvents hdrStatisticsOtherCost As C1.Win.C1InputPanel.InputGroupHeader
    Private WithEvents lblForestRoads As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblRoadConstructionMiles As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadConstructionMiles As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblRoadConstructionCost As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadConstructionCost As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblRoadReconstructionMiles As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadReconstructionMiles As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblRoadReconstructionCost As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadReconstructionCost As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblRoadMaintenanceMiles As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadMaintenanceMiles As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblRoadMaintenanceCost As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numRoadMaintenanceCost As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblActivities As C1.Win.C1InputPanel.InputLabel
    Private WithEvents lblPlantedAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numPlantedAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblThinnedAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numThinnedAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblHazardReductionAcres As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numHazardReductionAcres As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblSalesSupervised As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numSalesSupervised As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents lblPaidPermits As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numPaidPermits As C1.Win.C1InputPanel.InputNumericBox
End Class
