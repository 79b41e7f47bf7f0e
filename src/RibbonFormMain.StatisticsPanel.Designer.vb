Partial Public Class RibbonFormMain

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeStatisticsPanel()
        ' Statistics Contents
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblPlantedAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numPlantedAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblThinnedAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numThinnedAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblHazardReductionAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numHazardReductionAcres)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblSalesSupervised)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numSalesSupervised)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblPaidPermits)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numPaidPermits)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblFreeUseIssued)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numFreeUseIssued)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblStandExams)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numStandExams)

        Me.C1InputPanelStatisticsContents.Items.Add(Me.hdrStatisticsFacilities)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblProcessingFacilityDistance)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numProcessingFacilityDistance)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblHauledToFacilities)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numHauledToFacilities)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.lblServiceAreaFacilities)
        Me.C1InputPanelStatisticsContents.Items.Add(Me.numServiceAreaFacilities)
        Me.C1InputPanelStatisticsContents.Location = New System.Drawing.Point(4, 4)
        Me.C1InputPanelStatisticsContents.Name = "C1InputPanelStatisticsContents"
        Me.C1InputPanelStatisticsContents.Size = New System.Drawing.Size(751, 463)
        Me.C1InputPanelStatisticsContents.TabIndex = 2

        ' Statistics Input Panel

        '
        'hdrStatisticsAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrStatisticsAcres, Nothing)
        Me.hdrStatisticsAcres.Name = "hdrStatisticsAcres"
        Me.hdrStatisticsAcres.Text = "&Acres"
        '
        'lblTribalTrustAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTribalTrustAcres, Nothing)
        Me.lblTribalTrustAcres.Name = "lblTribalTrustAcres"
        Me.lblTribalTrustAcres.Text = "&Tribal Trust"
        Me.lblTribalTrustAcres.Width = 100
        '
        'numTribalTrustAcres
        '
        Me.numTribalTrustAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "TribalTrustAcres", True))
        Me.numTribalTrustAcres.DecimalPlaces = 0
        Me.numTribalTrustAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTribalTrustAcres, Nothing)
        Me.numTribalTrustAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTribalTrustAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTribalTrustAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTribalTrustAcres.Name = "numTribalTrustAcres"
        Me.numTribalTrustAcres.ShowSpinButtons = False
        Me.numTribalTrustAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAllottedTrustAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblAllottedTrustAcres, Nothing)
        Me.lblAllottedTrustAcres.Name = "lblAllottedTrustAcres"
        Me.lblAllottedTrustAcres.Text = "&Allotted Trust"
        Me.lblAllottedTrustAcres.Width = 100
        '
        'numAllocatedTrustAcres
        '
        Me.numAllocatedTrustAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "AllocatedTrustAcres", True))
        Me.numAllocatedTrustAcres.DecimalPlaces = 0
        Me.numAllocatedTrustAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numAllocatedTrustAcres, Nothing)
        Me.numAllocatedTrustAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numAllocatedTrustAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numAllocatedTrustAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numAllocatedTrustAcres.Name = "numAllocatedTrustAcres"
        Me.numAllocatedTrustAcres.ShowSpinButtons = False
        Me.numAllocatedTrustAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGovernmentAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblGovernmentAcres, Nothing)
        Me.lblGovernmentAcres.Name = "lblGovernmentAcres"
        Me.lblGovernmentAcres.Text = "&Government"
        Me.lblGovernmentAcres.Width = 100
        '
        'numGovernmentAcres
        '
        Me.numGovernmentAcres.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numGovernmentAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "GovernmentAcres", True))
        Me.numGovernmentAcres.DecimalPlaces = 0
        Me.numGovernmentAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numGovernmentAcres, Nothing)
        Me.numGovernmentAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numGovernmentAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numGovernmentAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numGovernmentAcres.Name = "numGovernmentAcres"
        Me.numGovernmentAcres.ShowSpinButtons = False
        Me.numGovernmentAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCommercialTimberlandAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCommercialTimberlandAcres, Nothing)
        Me.lblCommercialTimberlandAcres.Name = "lblCommercialTimberlandAcres"
        Me.lblCommercialTimberlandAcres.Text = "&Commercial Timberland"
        Me.lblCommercialTimberlandAcres.Width = 140
        '
        'numCommercialTimberlandAcres
        '
        Me.numCommercialTimberlandAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "CommercialTimberlandAcres", True))
        Me.numCommercialTimberlandAcres.DecimalPlaces = 0
        Me.numCommercialTimberlandAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCommercialTimberlandAcres, Nothing)
        Me.numCommercialTimberlandAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCommercialTimberlandAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCommercialTimberlandAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCommercialTimberlandAcres.Name = "numCommercialTimberlandAcres"
        Me.numCommercialTimberlandAcres.ShowSpinButtons = False
        Me.numCommercialTimberlandAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCommercialWoodlandAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCommercialWoodlandAcres, Nothing)
        Me.lblCommercialWoodlandAcres.Name = "lblCommercialWoodlandAcres"
        Me.lblCommercialWoodlandAcres.Text = "Commercial &Woodland"
        Me.lblCommercialWoodlandAcres.Width = 140
        '
        'numCommercialWoodlandAcres
        '
        Me.numCommercialWoodlandAcres.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numCommercialWoodlandAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "CommercialWoodlandAcres", True))
        Me.numCommercialWoodlandAcres.DecimalPlaces = 0
        Me.numCommercialWoodlandAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCommercialWoodlandAcres, Nothing)
        Me.numCommercialWoodlandAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCommercialWoodlandAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCommercialWoodlandAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCommercialWoodlandAcres.Name = "numCommercialWoodlandAcres"
        Me.numCommercialWoodlandAcres.ShowSpinButtons = False
        Me.numCommercialWoodlandAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHarvestAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblHarvestAcres, Nothing)
        Me.lblHarvestAcres.Name = "lblHarvestAcres"
        Me.lblHarvestAcres.Text = "&Harvest"
        Me.lblHarvestAcres.Width = 100
        '
        'numHarvestAcres
        '
        Me.numHarvestAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "HarvestAcres", True))
        Me.numHarvestAcres.DecimalPlaces = 0
        Me.numHarvestAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numHarvestAcres, Nothing)
        Me.numHarvestAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHarvestAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHarvestAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHarvestAcres.Name = "numHarvestAcres"
        Me.numHarvestAcres.ShowSpinButtons = False
        Me.numHarvestAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProtectionAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblProtectionAcres, Nothing)
        Me.lblProtectionAcres.Name = "lblProtectionAcres"
        Me.lblProtectionAcres.Text = "&Protection"
        Me.lblProtectionAcres.Width = 100
        '
        'numProtectionAcres
        '
        Me.numProtectionAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ProtectionAcres", True))
        Me.numProtectionAcres.DecimalPlaces = 0
        Me.numProtectionAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numProtectionAcres, Nothing)
        Me.numProtectionAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numProtectionAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numProtectionAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numProtectionAcres.Name = "numProtectionAcres"
        Me.numProtectionAcres.ShowSpinButtons = False
        Me.numProtectionAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReserveForestAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblReserveForestAcres, Nothing)
        Me.lblReserveForestAcres.Name = "lblReserveForestAcres"
        Me.lblReserveForestAcres.Text = "Reserve &Forest"
        Me.lblReserveForestAcres.Width = 100
        '
        'numReserveForestAcres
        '
        Me.numReserveForestAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ReserveForestAcres", True))
        Me.numReserveForestAcres.DecimalPlaces = 0
        Me.numReserveForestAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numReserveForestAcres, Nothing)
        Me.numReserveForestAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numReserveForestAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numReserveForestAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numReserveForestAcres.Name = "numReserveForestAcres"
        Me.numReserveForestAcres.ShowSpinButtons = False
        Me.numReserveForestAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hdrStatisticsVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrStatisticsVolume, Nothing)
        Me.hdrStatisticsVolume.Name = "hdrStatisticsVolume"
        Me.hdrStatisticsVolume.Text = "Volume (actual Board Feet)"
        '
        'lblCommercialTimberlandVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCommercialTimberlandVolume, Nothing)
        Me.lblCommercialTimberlandVolume.Name = "lblCommercialTimberlandVolume"
        Me.lblCommercialTimberlandVolume.Text = "Commercial Timberland"
        Me.lblCommercialTimberlandVolume.Width = 140
        '
        'numCommercialTimberlandVolume
        '
        Me.numCommercialTimberlandVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "CommercialTimberlandVolume", True))
        Me.numCommercialTimberlandVolume.DecimalPlaces = 0
        Me.numCommercialTimberlandVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCommercialTimberlandVolume, Nothing)
        Me.numCommercialTimberlandVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCommercialTimberlandVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numCommercialTimberlandVolume.Name = "numCommercialTimberlandVolume"
        Me.numCommercialTimberlandVolume.ShowSpinButtons = False
        Me.numCommercialTimberlandVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCommercialWoodlandVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCommercialWoodlandVolume, Nothing)
        Me.lblCommercialWoodlandVolume.Name = "lblCommercialWoodlandVolume"
        Me.lblCommercialWoodlandVolume.Text = "C&ommercial Woodland"
        Me.lblCommercialWoodlandVolume.Width = 140
        '
        'numCommercialWoodlandVolume
        '
        Me.numCommercialWoodlandVolume.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numCommercialWoodlandVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "CommercialWoodlandVolume", True))
        Me.numCommercialWoodlandVolume.DecimalPlaces = 0
        Me.numCommercialWoodlandVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCommercialWoodlandVolume, Nothing)
        Me.numCommercialWoodlandVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCommercialWoodlandVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numCommercialWoodlandVolume.Name = "numCommercialWoodlandVolume"
        Me.numCommercialWoodlandVolume.ShowSpinButtons = False
        Me.numCommercialWoodlandVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimberlandAAC
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTimberlandAAC, Nothing)
        Me.lblTimberlandAAC.Name = "lblTimberlandAAC"
        Me.lblTimberlandAAC.Text = "Ti&mberland AAC"
        Me.lblTimberlandAAC.Width = 100
        '
        'numTimberlandAAC
        '
        Me.numTimberlandAAC.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "TimberlandAAC", True))
        Me.numTimberlandAAC.DecimalPlaces = 0
        Me.numTimberlandAAC.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTimberlandAAC, Nothing)
        Me.numTimberlandAAC.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTimberlandAAC.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numTimberlandAAC.Name = "numTimberlandAAC"
        Me.numTimberlandAAC.ShowSpinButtons = False
        Me.numTimberlandAAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWoodlandAAC
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblWoodlandAAC, Nothing)
        Me.lblWoodlandAAC.Name = "lblWoodlandAAC"
        Me.lblWoodlandAAC.Text = "Woo&dland AAC"
        Me.lblWoodlandAAC.Width = 100
        '
        'numWoodlandAAC
        '
        Me.numWoodlandAAC.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numWoodlandAAC.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "WoodlandAAC", True))
        Me.numWoodlandAAC.DecimalPlaces = 0
        Me.numWoodlandAAC.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numWoodlandAAC, Nothing)
        Me.numWoodlandAAC.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numWoodlandAAC.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numWoodlandAAC.Name = "numWoodlandAAC"
        Me.numWoodlandAAC.ShowSpinButtons = False
        Me.numWoodlandAAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOfferedVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblOfferedVolume, Nothing)
        Me.lblOfferedVolume.Name = "lblOfferedVolume"
        Me.lblOfferedVolume.Text = "Off&ered"
        Me.lblOfferedVolume.Width = 100
        '
        'numOfferedVolume
        '
        Me.numOfferedVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "OfferedVolume", True))
        Me.numOfferedVolume.DecimalPlaces = 0
        Me.numOfferedVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numOfferedVolume, Nothing)
        Me.numOfferedVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numOfferedVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numOfferedVolume.Name = "numOfferedVolume"
        Me.numOfferedVolume.ShowSpinButtons = False
        Me.numOfferedVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSoldVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblSoldVolume, Nothing)
        Me.lblSoldVolume.Name = "lblSoldVolume"
        Me.lblSoldVolume.Text = "So&ld"
        Me.lblSoldVolume.Width = 100
        '
        'numSoldVolume
        '
        Me.numSoldVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "SoldVolume", True))
        Me.numSoldVolume.DecimalPlaces = 0
        Me.numSoldVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numSoldVolume, Nothing)
        Me.numSoldVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSoldVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numSoldVolume.Name = "numSoldVolume"
        Me.numSoldVolume.ShowSpinButtons = False
        Me.numSoldVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHarvestedVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblHarvestedVolume, Nothing)
        Me.lblHarvestedVolume.Name = "lblHarvestedVolume"
        Me.lblHarvestedVolume.Text = "Harvested"
        Me.lblHarvestedVolume.Width = 100
        '
        'numHarvestedVolume
        '
        Me.numHarvestedVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "HarvestedVolume", True))
        Me.numHarvestedVolume.DecimalPlaces = 0
        Me.numHarvestedVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numHarvestedVolume, Nothing)
        Me.numHarvestedVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHarvestedVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numHarvestedVolume.Name = "numHarvestedVolume"
        Me.numHarvestedVolume.ShowSpinButtons = False
        Me.numHarvestedVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFreeUseVolume
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFreeUseVolume, Nothing)
        Me.lblFreeUseVolume.Name = "lblFreeUseVolume"
        Me.lblFreeUseVolume.Text = "Free Use"
        Me.lblFreeUseVolume.Width = 100
        '
        'numFreeUseVolume
        '
        Me.numFreeUseVolume.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "FreeUseVolume", True))
        Me.numFreeUseVolume.DecimalPlaces = 0
        Me.numFreeUseVolume.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFreeUseVolume, Nothing)
        Me.numFreeUseVolume.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFreeUseVolume.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numFreeUseVolume.Name = "numFreeUseVolume"
        Me.numFreeUseVolume.ShowSpinButtons = False
        Me.numFreeUseVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hdrStatisticsValue
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrStatisticsValue, Nothing)
        Me.hdrStatisticsValue.Name = "hdrStatisticsValue"
        Me.hdrStatisticsValue.Text = "Value (actual whole dollars)"
        '
        'lblSoldValue
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblSoldValue, Nothing)
        Me.lblSoldValue.Name = "lblSoldValue"
        Me.lblSoldValue.Text = "Sold"
        Me.lblSoldValue.Width = 100
        '
        'numSoldValue
        '
        Me.numSoldValue.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "SoldValue", True))
        Me.numSoldValue.DecimalPlaces = 0
        Me.numSoldValue.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numSoldValue, Nothing)
        Me.numSoldValue.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSoldValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSoldValue.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSoldValue.Name = "numSoldValue"
        Me.numSoldValue.ShowSpinButtons = False
        Me.numSoldValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHarvestValue
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblHarvestValue, Nothing)
        Me.lblHarvestValue.Name = "lblHarvestValue"
        Me.lblHarvestValue.Text = "Harvest"
        Me.lblHarvestValue.Width = 100
        '
        'numHarvestValue
        '
        Me.numHarvestValue.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "HarvestValue", True))
        Me.numHarvestValue.DecimalPlaces = 0
        Me.numHarvestValue.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numHarvestValue, Nothing)
        Me.numHarvestValue.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHarvestValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHarvestValue.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHarvestValue.Name = "numHarvestValue"
        Me.numHarvestValue.ShowSpinButtons = False
        Me.numHarvestValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFreeUseValue
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFreeUseValue, Nothing)
        Me.lblFreeUseValue.Name = "lblFreeUseValue"
        Me.lblFreeUseValue.Text = "Free Use"
        Me.lblFreeUseValue.Width = 100
        '
        'numFreeUseValue
        '
        Me.numFreeUseValue.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numFreeUseValue.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "FreeUseValue", True))
        Me.numFreeUseValue.DecimalPlaces = 0
        Me.numFreeUseValue.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFreeUseValue, Nothing)
        Me.numFreeUseValue.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFreeUseValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFreeUseValue.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numFreeUseValue.Name = "numFreeUseValue"
        Me.numFreeUseValue.ShowSpinButtons = False
        Me.numFreeUseValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConversionFactors
        '
        Me.lblConversionFactors.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblConversionFactors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblConversionFactors, Nothing)
        Me.lblConversionFactors.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblConversionFactors.Name = "lblConversionFactors"
        Me.lblConversionFactors.Text = "Conversion Factors"
        Me.lblConversionFactors.Width = 370
        '
        'lblCordToBoardFeet
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCordToBoardFeet, Nothing)
        Me.lblCordToBoardFeet.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblCordToBoardFeet.Name = "lblCordToBoardFeet"
        Me.lblCordToBoardFeet.Text = "Cord To &Board Feet   1 cord ="
        Me.lblCordToBoardFeet.Width = 260
        '
        'numCordToBoardFeet
        '
        Me.numCordToBoardFeet.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "CordToBoardFeet", True))
        Me.numCordToBoardFeet.DecimalPlaces = 0
        Me.numCordToBoardFeet.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCordToBoardFeet, Nothing)
        Me.numCordToBoardFeet.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCordToBoardFeet.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCordToBoardFeet.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCordToBoardFeet.Name = "numCordToBoardFeet"
        Me.numCordToBoardFeet.ShowSpinButtons = False
        Me.numCordToBoardFeet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblThousandBoardFeetToTon
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblThousandBoardFeetToTon, Nothing)
        Me.lblThousandBoardFeetToTon.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblThousandBoardFeetToTon.Name = "lblThousandBoardFeetToTon"
        Me.lblThousandBoardFeetToTon.Text = "Thousa&nd Board Feet To Ton   1 MBF = "
        Me.lblThousandBoardFeetToTon.Width = 260
        '
        'numThousandBoardFeetToTon
        '
        Me.numThousandBoardFeetToTon.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ThousandBoardFeetToTon", True))
        Me.numThousandBoardFeetToTon.DecimalPlaces = 0
        Me.numThousandBoardFeetToTon.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numThousandBoardFeetToTon, Nothing)
        Me.numThousandBoardFeetToTon.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numThousandBoardFeetToTon.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numThousandBoardFeetToTon.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numThousandBoardFeetToTon.Name = "numThousandBoardFeetToTon"
        Me.numThousandBoardFeetToTon.ShowSpinButtons = False
        Me.numThousandBoardFeetToTon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hdrStatisticsOtherCost
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrStatisticsOtherCost, Nothing)
        Me.hdrStatisticsOtherCost.Name = "hdrStatisticsOtherCost"
        Me.hdrStatisticsOtherCost.Text = "Other (actual whole dollars, whole miles)"
        '
        'lblForestRoads
        '
        Me.lblForestRoads.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblForestRoads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblForestRoads, Nothing)
        Me.lblForestRoads.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblForestRoads.Name = "lblForestRoads"
        Me.lblForestRoads.Text = "Forest Roads"
        Me.lblForestRoads.Width = 350
        '
        'lblRoadConstructionMiles
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadConstructionMiles, Nothing)
        Me.lblRoadConstructionMiles.Name = "lblRoadConstructionMiles"
        Me.lblRoadConstructionMiles.Text = "Construction Miles"
        Me.lblRoadConstructionMiles.Width = 120
        '
        'numRoadConstructionMiles
        '
        Me.numRoadConstructionMiles.Break = C1.Win.C1InputPanel.BreakType.None
        Me.numRoadConstructionMiles.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadConstructionMiles", True))
        Me.numRoadConstructionMiles.DecimalPlaces = 0
        Me.numRoadConstructionMiles.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadConstructionMiles, Nothing)
        Me.numRoadConstructionMiles.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadConstructionMiles.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadConstructionMiles.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadConstructionMiles.Name = "numRoadConstructionMiles"
        Me.numRoadConstructionMiles.ShowSpinButtons = False
        Me.numRoadConstructionMiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRoadConstructionCost
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadConstructionCost, Nothing)
        Me.lblRoadConstructionCost.Name = "lblRoadConstructionCost"
        Me.lblRoadConstructionCost.Text = "Cost"
        Me.lblRoadConstructionCost.Width = 30
        '
        'numRoadConstructionCost
        '
        Me.numRoadConstructionCost.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadConstructionCost", True))
        Me.numRoadConstructionCost.DecimalPlaces = 0
        Me.numRoadConstructionCost.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadConstructionCost, Nothing)
        Me.numRoadConstructionCost.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadConstructionCost.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadConstructionCost.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadConstructionCost.Name = "numRoadConstructionCost"
        Me.numRoadConstructionCost.ShowSpinButtons = False
        Me.numRoadConstructionCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRoadReconstructionMiles
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadReconstructionMiles, Nothing)
        Me.lblRoadReconstructionMiles.Name = "lblRoadReconstructionMiles"
        Me.lblRoadReconstructionMiles.Text = "Reconstruction Miles"
        Me.lblRoadReconstructionMiles.Width = 120
        '
        'numRoadReconstructionMiles
        '
        Me.numRoadReconstructionMiles.Break = C1.Win.C1InputPanel.BreakType.None
        Me.numRoadReconstructionMiles.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadReconstructionMiles", True))
        Me.numRoadReconstructionMiles.DecimalPlaces = 0
        Me.numRoadReconstructionMiles.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadReconstructionMiles, Nothing)
        Me.numRoadReconstructionMiles.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadReconstructionMiles.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadReconstructionMiles.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadReconstructionMiles.Name = "numRoadReconstructionMiles"
        Me.numRoadReconstructionMiles.ShowSpinButtons = False
        Me.numRoadReconstructionMiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRoadReconstructionCost
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadReconstructionCost, Nothing)
        Me.lblRoadReconstructionCost.Name = "lblRoadReconstructionCost"
        Me.lblRoadReconstructionCost.Text = "Cost"
        Me.lblRoadReconstructionCost.Width = 30
        '
        'numRoadReconstructionCost
        '
        Me.numRoadReconstructionCost.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadReconstructionCost", True))
        Me.numRoadReconstructionCost.DecimalPlaces = 0
        Me.numRoadReconstructionCost.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadReconstructionCost, Nothing)
        Me.numRoadReconstructionCost.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadReconstructionCost.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadReconstructionCost.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadReconstructionCost.Name = "numRoadReconstructionCost"
        Me.numRoadReconstructionCost.ShowSpinButtons = False
        Me.numRoadReconstructionCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRoadMaintenanceMiles
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadMaintenanceMiles, Nothing)
        Me.lblRoadMaintenanceMiles.Name = "lblRoadMaintenanceMiles"
        Me.lblRoadMaintenanceMiles.Text = "Maintenance Miles"
        Me.lblRoadMaintenanceMiles.Width = 120
        '
        'numRoadMaintenanceMiles
        '
        Me.numRoadMaintenanceMiles.Break = C1.Win.C1InputPanel.BreakType.None
        Me.numRoadMaintenanceMiles.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadMaintenanceMiles", True))
        Me.numRoadMaintenanceMiles.DecimalPlaces = 0
        Me.numRoadMaintenanceMiles.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadMaintenanceMiles, Nothing)
        Me.numRoadMaintenanceMiles.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadMaintenanceMiles.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadMaintenanceMiles.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadMaintenanceMiles.Name = "numRoadMaintenanceMiles"
        Me.numRoadMaintenanceMiles.ShowSpinButtons = False
        Me.numRoadMaintenanceMiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRoadMaintenanceCost
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRoadMaintenanceCost, Nothing)
        Me.lblRoadMaintenanceCost.Name = "lblRoadMaintenanceCost"
        Me.lblRoadMaintenanceCost.Text = "Cost"
        Me.lblRoadMaintenanceCost.Width = 30
        '
        'numRoadMaintenanceCost
        '
        Me.numRoadMaintenanceCost.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numRoadMaintenanceCost.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "RoadMaintenanceCost", True))
        Me.numRoadMaintenanceCost.DecimalPlaces = 0
        Me.numRoadMaintenanceCost.Format = "c"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRoadMaintenanceCost, Nothing)
        Me.numRoadMaintenanceCost.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRoadMaintenanceCost.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRoadMaintenanceCost.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numRoadMaintenanceCost.Name = "numRoadMaintenanceCost"
        Me.numRoadMaintenanceCost.ShowSpinButtons = False
        Me.numRoadMaintenanceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblActivities
        '
        Me.lblActivities.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblActivities.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblActivities, Nothing)
        Me.lblActivities.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblActivities.Name = "lblActivities"
        Me.lblActivities.Text = "Activities"
        Me.lblActivities.Width = 240
        '
        'lblPlantedAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblPlantedAcres, Nothing)
        Me.lblPlantedAcres.Name = "lblPlantedAcres"
        Me.lblPlantedAcres.Text = "Planted Acres"
        Me.lblPlantedAcres.Width = 140
        '
        'numPlantedAcres
        '
        Me.numPlantedAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "PlantedAcres", True))
        Me.numPlantedAcres.DecimalPlaces = 0
        Me.numPlantedAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numPlantedAcres, Nothing)
        Me.numPlantedAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numPlantedAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPlantedAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPlantedAcres.Name = "numPlantedAcres"
        Me.numPlantedAcres.ShowSpinButtons = False
        Me.numPlantedAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblThinnedAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblThinnedAcres, Nothing)
        Me.lblThinnedAcres.Name = "lblThinnedAcres"
        Me.lblThinnedAcres.Text = "Thinned Acres"
        Me.lblThinnedAcres.Width = 140
        '
        'numThinnedAcres
        '
        Me.numThinnedAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ThinnedAcres", True))
        Me.numThinnedAcres.DecimalPlaces = 0
        Me.numThinnedAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numThinnedAcres, Nothing)
        Me.numThinnedAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numThinnedAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numThinnedAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numThinnedAcres.Name = "numThinnedAcres"
        Me.numThinnedAcres.ShowSpinButtons = False
        Me.numThinnedAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHazardReductionAcres
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblHazardReductionAcres, Nothing)
        Me.lblHazardReductionAcres.Name = "lblHazardReductionAcres"
        Me.lblHazardReductionAcres.Text = "Ha&zard Reduction Acres"
        Me.lblHazardReductionAcres.Width = 140
        '
        'numHazardReductionAcres
        '
        Me.numHazardReductionAcres.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "HazardReductionAcres", True))
        Me.numHazardReductionAcres.DecimalPlaces = 0
        Me.numHazardReductionAcres.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numHazardReductionAcres, Nothing)
        Me.numHazardReductionAcres.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHazardReductionAcres.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHazardReductionAcres.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHazardReductionAcres.Name = "numHazardReductionAcres"
        Me.numHazardReductionAcres.ShowSpinButtons = False
        Me.numHazardReductionAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSalesSupervised
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblSalesSupervised, Nothing)
        Me.lblSalesSupervised.Name = "lblSalesSupervised"
        Me.lblSalesSupervised.Text = "Sales Supervised"
        Me.lblSalesSupervised.Width = 140
        '
        'numSalesSupervised
        '
        Me.numSalesSupervised.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "SalesSupervised", True))
        Me.numSalesSupervised.DecimalPlaces = 0
        Me.numSalesSupervised.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numSalesSupervised, Nothing)
        Me.numSalesSupervised.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSalesSupervised.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numSalesSupervised.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numSalesSupervised.Name = "numSalesSupervised"
        Me.numSalesSupervised.ShowSpinButtons = False
        Me.numSalesSupervised.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPaidPermits
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblPaidPermits, Nothing)
        Me.lblPaidPermits.Name = "lblPaidPermits"
        Me.lblPaidPermits.Text = "Paid Permits"
        Me.lblPaidPermits.Width = 140
        '
        'numPaidPermits
        '
        Me.numPaidPermits.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "PaidPermits", True))
        Me.numPaidPermits.DecimalPlaces = 0
        Me.numPaidPermits.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numPaidPermits, Nothing)
        Me.numPaidPermits.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numPaidPermits.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numPaidPermits.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numPaidPermits.Name = "numPaidPermits"
        Me.numPaidPermits.ShowSpinButtons = False
        Me.numPaidPermits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFreeUseIssued
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFreeUseIssued, Nothing)
        Me.lblFreeUseIssued.Name = "lblFreeUseIssued"
        Me.lblFreeUseIssued.Text = "Free Use Issued"
        Me.lblFreeUseIssued.Width = 140
        '
        'numFreeUseIssued
        '
        Me.numFreeUseIssued.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "FreeUseIssued", True))
        Me.numFreeUseIssued.DecimalPlaces = 0
        Me.numFreeUseIssued.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFreeUseIssued, Nothing)
        Me.numFreeUseIssued.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFreeUseIssued.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numFreeUseIssued.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numFreeUseIssued.Name = "numFreeUseIssued"
        Me.numFreeUseIssued.ShowSpinButtons = False
        Me.numFreeUseIssued.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStandExams
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblStandExams, Nothing)
        Me.lblStandExams.Name = "lblStandExams"
        Me.lblStandExams.Text = "Stand E&xams"
        Me.lblStandExams.Width = 140
        '
        'numStandExams
        '
        Me.numStandExams.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "StandExams", True))
        Me.numStandExams.DecimalPlaces = 0
        Me.numStandExams.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numStandExams, Nothing)
        Me.numStandExams.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numStandExams.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numStandExams.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numStandExams.Name = "numStandExams"
        Me.numStandExams.ShowSpinButtons = False
        Me.numStandExams.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hdrStatisticsFacilities
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrStatisticsFacilities, Nothing)
        Me.hdrStatisticsFacilities.Name = "hdrStatisticsFacilities"
        Me.hdrStatisticsFacilities.Text = "Facilities"
        '
        'lblProcessingFacilityDistance
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblProcessingFacilityDistance, Nothing)
        Me.lblProcessingFacilityDistance.Name = "lblProcessingFacilityDistance"
        Me.lblProcessingFacilityDistance.Text = "Distance To Nearest Processing Facilit&y "
        Me.lblProcessingFacilityDistance.Width = 210
        '
        'numProcessingFacilityDistance
        '
        Me.numProcessingFacilityDistance.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ProcessingFacilityDistance", True))
        Me.numProcessingFacilityDistance.DecimalPlaces = 0
        Me.numProcessingFacilityDistance.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numProcessingFacilityDistance, Nothing)
        Me.numProcessingFacilityDistance.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numProcessingFacilityDistance.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numProcessingFacilityDistance.Name = "numProcessingFacilityDistance"
        Me.numProcessingFacilityDistance.ShowSpinButtons = False
        Me.numProcessingFacilityDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHauledToFacilities
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblHauledToFacilities, Nothing)
        Me.lblHauledToFacilities.Name = "lblHauledToFacilities"
        Me.lblHauledToFacilities.Text = "Number Of Facilities Hauled To"
        Me.lblHauledToFacilities.Width = 210
        '
        'numHauledToFacilities
        '
        Me.numHauledToFacilities.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "HauledToFacilities", True))
        Me.numHauledToFacilities.DecimalPlaces = 0
        Me.numHauledToFacilities.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numHauledToFacilities, Nothing)
        Me.numHauledToFacilities.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHauledToFacilities.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numHauledToFacilities.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numHauledToFacilities.Name = "numHauledToFacilities"
        Me.numHauledToFacilities.ShowSpinButtons = False
        Me.numHauledToFacilities.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblServiceAreaFacilities
        '
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblServiceAreaFacilities, Nothing)
        Me.lblServiceAreaFacilities.Name = "lblServiceAreaFacilities"
        Me.lblServiceAreaFacilities.Text = "Number Of Facilities In Service Area"
        Me.lblServiceAreaFacilities.Width = 210
        '
        'numServiceAreaFacilities
        '
        Me.numServiceAreaFacilities.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceStatisticsSectionDetail, "ServiceAreaFacilities", True))
        Me.numServiceAreaFacilities.DecimalPlaces = 0
        Me.numServiceAreaFacilities.Format = "n"
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.numServiceAreaFacilities, Nothing)
        Me.numServiceAreaFacilities.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numServiceAreaFacilities.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numServiceAreaFacilities.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.numServiceAreaFacilities.Name = "numServiceAreaFacilities"
        Me.numServiceAreaFacilities.ShowSpinButtons = False
        Me.numServiceAreaFacilities.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        ' Allocations Input Panel
        Me.C1InputPanelAllocationsContents.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1InputPanelAllocationsContents.DataSource = Me.BindingSourceAllocationsSectionDetail
        Me.C1InputPanelAllocationsContents.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1InputPanelAllocationsContents, Nothing)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.hdrAllocationsSectionFederal)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTribalPriorityAllocation)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTribalPriorityAllocation)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblCentralOperations)
    End Sub

End Class
