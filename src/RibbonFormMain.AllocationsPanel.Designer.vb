Partial Public Class RibbonFormMain

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeAllocationsPanel()
        '
        'C1InputPanelAllocationsContents
        '
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numCentralOperations)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblRegionalOperations)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numRegionalOperations)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblOtherRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numOtherRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTotalRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTotalRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFMIPNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFMIPNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblDevelopmentNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numDevelopmentNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblWoodlandNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numWoodlandNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTHINonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTHINonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblOtherNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numOtherNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTotalNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTotalNonRecurring)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblSpecial)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblIRMP)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numIRMP)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblESA)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numESA)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFPM)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFPM)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblPresidentPlan)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numPresidentPlan)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblOtherSpecial)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numOtherSpecial)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTotalSpecial)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTotalSpecial)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFireEmergency)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFirePreparedness)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFirePreparedness)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFireHazardReduction)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFireHazardReduction)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblEmergencyStabilization)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numEmergencyStabilization)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTotalFireEmergency)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTotalFireEmergency)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.hdrAllocationsSectionTribal)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblStumpageReinvestment)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numStumpageReinvestment)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFMDEarned)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFMDEarned)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblFMDCarryover)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numFMDCarryover)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblForestLandAssistance)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numForestLandAssistance)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblInvestmentsSaleAppraisals)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numInvestmentsSaleAppraisals)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblGrantsEndowments)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numGrantsEndowments)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblEnterpriseContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numEnterpriseContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblClaimSettlements)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numClaimSettlements)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblGamingContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numGamingContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblForestUseFees)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numForestUseFees)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblOtherContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numOtherContributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblInKindLaborValue)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numInKindLaborValue)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblInKindCapitalValue)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numInKindCapitalValue)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.lblTotalTribalContributributions)
        Me.C1InputPanelAllocationsContents.Items.Add(Me.numTotalTribalContributions)
        Me.C1InputPanelAllocationsContents.Location = New System.Drawing.Point(4, 4)
        Me.C1InputPanelAllocationsContents.Name = "C1InputPanelAllocationsContents"
        Me.C1InputPanelAllocationsContents.Size = New System.Drawing.Size(751, 463)
        Me.C1InputPanelAllocationsContents.TabIndex = 3
        '
        'hdrAllocationsSectionFederal
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrAllocationsSectionFederal, Nothing)
        Me.hdrAllocationsSectionFederal.Name = "hdrAllocationsSectionFederal"
        Me.hdrAllocationsSectionFederal.Text = "BIA Allocations  - Federal"
        '
        'lblRecurring
        '
        Me.lblRecurring.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblRecurring.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRecurring, Nothing)
        Me.lblRecurring.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblRecurring.Name = "lblRecurring"
        Me.lblRecurring.Text = "Recurring"
        Me.lblRecurring.Width = 230
        '
        'lblTribalPriorityAllocation
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTribalPriorityAllocation, Nothing)
        Me.lblTribalPriorityAllocation.Name = "lblTribalPriorityAllocation"
        Me.lblTribalPriorityAllocation.Text = "Tribal Priority Allocation"
        Me.lblTribalPriorityAllocation.Width = 130
        '
        'numTribalPriorityAllocation
        '
        Me.numTribalPriorityAllocation.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "TribalPriorityAllocation", True))
        Me.numTribalPriorityAllocation.DecimalPlaces = 0
        Me.numTribalPriorityAllocation.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTribalPriorityAllocation, Nothing)
        Me.numTribalPriorityAllocation.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTribalPriorityAllocation.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTribalPriorityAllocation.Name = "numTribalPriorityAllocation"
        Me.numTribalPriorityAllocation.ShowSpinButtons = False
        Me.numTribalPriorityAllocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCentralOperations
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCentralOperations, Nothing)
        Me.lblCentralOperations.Name = "lblCentralOperations"
        Me.lblCentralOperations.Text = "Central Operations"
        Me.lblCentralOperations.Width = 130
        '
        'numCentralOperations
        '
        Me.numCentralOperations.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "CentralOperations", True))
        Me.numCentralOperations.DecimalPlaces = 0
        Me.numCentralOperations.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numCentralOperations, Nothing)
        Me.numCentralOperations.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCentralOperations.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCentralOperations.Name = "numCentralOperations"
        Me.numCentralOperations.ShowSpinButtons = False
        Me.numCentralOperations.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRegionalOperations
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblRegionalOperations, Nothing)
        Me.lblRegionalOperations.Name = "lblRegionalOperations"
        Me.lblRegionalOperations.Text = "Regional Operations"
        Me.lblRegionalOperations.Width = 130
        '
        'numRegionalOperations
        '
        Me.numRegionalOperations.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "RegionalOperations", True))
        Me.numRegionalOperations.DecimalPlaces = 0
        Me.numRegionalOperations.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numRegionalOperations, Nothing)
        Me.numRegionalOperations.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRegionalOperations.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numRegionalOperations.Name = "numRegionalOperations"
        Me.numRegionalOperations.ShowSpinButtons = False
        Me.numRegionalOperations.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOtherRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblOtherRecurring, Nothing)
        Me.lblOtherRecurring.Name = "lblOtherRecurring"
        Me.lblOtherRecurring.Text = "Other"
        Me.lblOtherRecurring.Width = 130
        '
        'numOtherRecurring
        '
        Me.numOtherRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "OtherRecurring", True))
        Me.numOtherRecurring.DecimalPlaces = 0
        Me.numOtherRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numOtherRecurring, Nothing)
        Me.numOtherRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numOtherRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numOtherRecurring.Name = "numOtherRecurring"
        Me.numOtherRecurring.ShowSpinButtons = False
        Me.numOtherRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTotalRecurring, Nothing)
        Me.lblTotalRecurring.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblTotalRecurring.Name = "lblTotalRecurring"
        Me.lblTotalRecurring.Text = "Total"
        Me.lblTotalRecurring.Width = 130
        '
        'numTotalRecurring
        '
        Me.numTotalRecurring.DecimalPlaces = 0
        Me.numTotalRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTotalRecurring, Nothing)
        Me.numTotalRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotalRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTotalRecurring.Name = "numTotalRecurring"
        Me.numTotalRecurring.ReadOnly = True
        Me.numTotalRecurring.ShowSpinButtons = False
        Me.numTotalRecurring.TabStop = False
        Me.numTotalRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalRecurring.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblNonRecurring
        '
        Me.lblNonRecurring.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblNonRecurring.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblNonRecurring, Nothing)
        Me.lblNonRecurring.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblNonRecurring.Name = "lblNonRecurring"
        Me.lblNonRecurring.Text = "Non-Recurring"
        Me.lblNonRecurring.Width = 230
        '
        'lblFMIPNonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFMIPNonRecurring, Nothing)
        Me.lblFMIPNonRecurring.Name = "lblFMIPNonRecurring"
        Me.lblFMIPNonRecurring.Text = "FMIP"
        Me.lblFMIPNonRecurring.Width = 130
        '
        'numFMIPNonRecurring
        '
        Me.numFMIPNonRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FMIPNonRecurring", True))
        Me.numFMIPNonRecurring.DecimalPlaces = 0
        Me.numFMIPNonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFMIPNonRecurring, Nothing)
        Me.numFMIPNonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFMIPNonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFMIPNonRecurring.Name = "numFMIPNonRecurring"
        Me.numFMIPNonRecurring.ShowSpinButtons = False
        Me.numFMIPNonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDevelopmentNonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblDevelopmentNonRecurring, Nothing)
        Me.lblDevelopmentNonRecurring.Name = "lblDevelopmentNonRecurring"
        Me.lblDevelopmentNonRecurring.Text = "Forest Development"
        Me.lblDevelopmentNonRecurring.Width = 130
        '
        'numDevelopmentNonRecurring
        '
        Me.numDevelopmentNonRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "DevelopmentNonRecurring", True))
        Me.numDevelopmentNonRecurring.DecimalPlaces = 0
        Me.numDevelopmentNonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numDevelopmentNonRecurring, Nothing)
        Me.numDevelopmentNonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numDevelopmentNonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numDevelopmentNonRecurring.Name = "numDevelopmentNonRecurring"
        Me.numDevelopmentNonRecurring.ShowSpinButtons = False
        Me.numDevelopmentNonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWoodlandNonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblWoodlandNonRecurring, Nothing)
        Me.lblWoodlandNonRecurring.Name = "lblWoodlandNonRecurring"
        Me.lblWoodlandNonRecurring.Text = "Woodland"
        Me.lblWoodlandNonRecurring.Width = 130
        '
        'numWoodlandNonRecurring
        '
        Me.numWoodlandNonRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "WoodlandNonRecurring", True))
        Me.numWoodlandNonRecurring.DecimalPlaces = 0
        Me.numWoodlandNonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numWoodlandNonRecurring, Nothing)
        Me.numWoodlandNonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numWoodlandNonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numWoodlandNonRecurring.Name = "numWoodlandNonRecurring"
        Me.numWoodlandNonRecurring.ShowSpinButtons = False
        Me.numWoodlandNonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTHINonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTHINonRecurring, Nothing)
        Me.lblTHINonRecurring.Name = "lblTHINonRecurring"
        Me.lblTHINonRecurring.Text = "THI"
        Me.lblTHINonRecurring.Width = 130
        '
        'numTHINonRecurring
        '
        Me.numTHINonRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "THINonRecurring", True))
        Me.numTHINonRecurring.DecimalPlaces = 0
        Me.numTHINonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTHINonRecurring, Nothing)
        Me.numTHINonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTHINonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTHINonRecurring.Name = "numTHINonRecurring"
        Me.numTHINonRecurring.ShowSpinButtons = False
        Me.numTHINonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOtherNonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblOtherNonRecurring, Nothing)
        Me.lblOtherNonRecurring.Name = "lblOtherNonRecurring"
        Me.lblOtherNonRecurring.Text = "Other"
        Me.lblOtherNonRecurring.Width = 130
        '
        'numOtherNonRecurring
        '
        Me.numOtherNonRecurring.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "OtherNonRecurring", True))
        Me.numOtherNonRecurring.DecimalPlaces = 0
        Me.numOtherNonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numOtherNonRecurring, Nothing)
        Me.numOtherNonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numOtherNonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numOtherNonRecurring.Name = "numOtherNonRecurring"
        Me.numOtherNonRecurring.ShowSpinButtons = False
        Me.numOtherNonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalNonRecurring
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTotalNonRecurring, Nothing)
        Me.lblTotalNonRecurring.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblTotalNonRecurring.Name = "lblTotalNonRecurring"
        Me.lblTotalNonRecurring.Text = "Total"
        Me.lblTotalNonRecurring.Width = 130
        '
        'numTotalNonRecurring
        '
        Me.numTotalNonRecurring.Break = C1.Win.C1InputPanel.BreakType.Column
        Me.numTotalNonRecurring.DecimalPlaces = 0
        Me.numTotalNonRecurring.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTotalNonRecurring, Nothing)
        Me.numTotalNonRecurring.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotalNonRecurring.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTotalNonRecurring.Name = "numTotalNonRecurring"
        Me.numTotalNonRecurring.ReadOnly = True
        Me.numTotalNonRecurring.ShowSpinButtons = False
        Me.numTotalNonRecurring.TabStop = False
        Me.numTotalNonRecurring.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalNonRecurring.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSpecial
        '
        Me.lblSpecial.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblSpecial, Nothing)
        Me.lblSpecial.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Width = 230
        '
        'lblIRMP
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblIRMP, Nothing)
        Me.lblIRMP.Name = "lblIRMP"
        Me.lblIRMP.Text = "IRMP"
        Me.lblIRMP.Width = 130
        '
        'numIRMP
        '
        Me.numIRMP.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "IRMP", True))
        Me.numIRMP.DecimalPlaces = 0
        Me.numIRMP.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numIRMP, Nothing)
        Me.numIRMP.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIRMP.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIRMP.Name = "numIRMP"
        Me.numIRMP.ShowSpinButtons = False
        Me.numIRMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblESA
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblESA, Nothing)
        Me.lblESA.Name = "lblESA"
        Me.lblESA.Text = "ESA"
        Me.lblESA.Width = 130
        '
        'numESA
        '
        Me.numESA.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "ESA", True))
        Me.numESA.DecimalPlaces = 0
        Me.numESA.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numESA, Nothing)
        Me.numESA.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numESA.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numESA.Name = "numESA"
        Me.numESA.ShowSpinButtons = False
        Me.numESA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFPM
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFPM, Nothing)
        Me.lblFPM.Name = "lblFPM"
        Me.lblFPM.Text = "FPM"
        Me.lblFPM.Width = 130
        '
        'numFPM
        '
        Me.numFPM.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FPM", True))
        Me.numFPM.DecimalPlaces = 0
        Me.numFPM.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFPM, Nothing)
        Me.numFPM.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFPM.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFPM.Name = "numFPM"
        Me.numFPM.ShowSpinButtons = False
        Me.numFPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPresidentPlan
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblPresidentPlan, Nothing)
        Me.lblPresidentPlan.Name = "lblPresidentPlan"
        Me.lblPresidentPlan.Text = "President Plan"
        Me.lblPresidentPlan.Width = 130
        '
        'numPresidentPlan
        '
        Me.numPresidentPlan.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "PresidentPlan", True))
        Me.numPresidentPlan.DecimalPlaces = 0
        Me.numPresidentPlan.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numPresidentPlan, Nothing)
        Me.numPresidentPlan.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numPresidentPlan.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPresidentPlan.Name = "numPresidentPlan"
        Me.numPresidentPlan.ShowSpinButtons = False
        Me.numPresidentPlan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOtherSpecial
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblOtherSpecial, Nothing)
        Me.lblOtherSpecial.Name = "lblOtherSpecial"
        Me.lblOtherSpecial.Text = "Other"
        Me.lblOtherSpecial.Width = 130
        '
        'numOtherSpecial
        '
        Me.numOtherSpecial.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "OtherSpecial", True))
        Me.numOtherSpecial.DecimalPlaces = 0
        Me.numOtherSpecial.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numOtherSpecial, Nothing)
        Me.numOtherSpecial.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numOtherSpecial.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numOtherSpecial.Name = "numOtherSpecial"
        Me.numOtherSpecial.ShowSpinButtons = False
        Me.numOtherSpecial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalSpecial
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTotalSpecial, Nothing)
        Me.lblTotalSpecial.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblTotalSpecial.Name = "lblTotalSpecial"
        Me.lblTotalSpecial.Text = "Total"
        Me.lblTotalSpecial.Width = 130
        '
        'numTotalSpecial
        '
        Me.numTotalSpecial.DecimalPlaces = 0
        Me.numTotalSpecial.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTotalSpecial, Nothing)
        Me.numTotalSpecial.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotalSpecial.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTotalSpecial.Name = "numTotalSpecial"
        Me.numTotalSpecial.ReadOnly = True
        Me.numTotalSpecial.ShowSpinButtons = False
        Me.numTotalSpecial.TabStop = False
        Me.numTotalSpecial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalSpecial.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblFireEmergency
        '
        Me.lblFireEmergency.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.lblFireEmergency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFireEmergency, Nothing)
        Me.lblFireEmergency.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Center
        Me.lblFireEmergency.Name = "lblFireEmergency"
        Me.lblFireEmergency.Text = "Fire and Emergency"
        Me.lblFireEmergency.Width = 230
        '
        'lblFirePreparedness
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFirePreparedness, Nothing)
        Me.lblFirePreparedness.Name = "lblFirePreparedness"
        Me.lblFirePreparedness.Text = "Fire Preparedness"
        Me.lblFirePreparedness.Width = 130
        '
        'numFirePreparedness
        '
        Me.numFirePreparedness.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FirePreparedness", True))
        Me.numFirePreparedness.DecimalPlaces = 0
        Me.numFirePreparedness.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFirePreparedness, Nothing)
        Me.numFirePreparedness.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFirePreparedness.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFirePreparedness.Name = "numFirePreparedness"
        Me.numFirePreparedness.ShowSpinButtons = False
        Me.numFirePreparedness.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFireHazardReduction
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFireHazardReduction, Nothing)
        Me.lblFireHazardReduction.Name = "lblFireHazardReduction"
        Me.lblFireHazardReduction.Text = "Fire Hazard Reduction"
        Me.lblFireHazardReduction.Width = 130
        '
        'numFireHazardReduction
        '
        Me.numFireHazardReduction.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FireHazardReduction", True))
        Me.numFireHazardReduction.DecimalPlaces = 0
        Me.numFireHazardReduction.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFireHazardReduction, Nothing)
        Me.numFireHazardReduction.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFireHazardReduction.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFireHazardReduction.Name = "numFireHazardReduction"
        Me.numFireHazardReduction.ShowSpinButtons = False
        Me.numFireHazardReduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEmergencyStabilization
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblEmergencyStabilization, Nothing)
        Me.lblEmergencyStabilization.Name = "lblEmergencyStabilization"
        Me.lblEmergencyStabilization.Text = "Emergency Stabilization"
        Me.lblEmergencyStabilization.Width = 130
        '
        'numEmergencyStabilization
        '
        Me.numEmergencyStabilization.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "EmergencyStabilization", True))
        Me.numEmergencyStabilization.DecimalPlaces = 0
        Me.numEmergencyStabilization.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numEmergencyStabilization, Nothing)
        Me.numEmergencyStabilization.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numEmergencyStabilization.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numEmergencyStabilization.Name = "numEmergencyStabilization"
        Me.numEmergencyStabilization.ShowSpinButtons = False
        Me.numEmergencyStabilization.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalFireEmergency
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTotalFireEmergency, Nothing)
        Me.lblTotalFireEmergency.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblTotalFireEmergency.Name = "lblTotalFireEmergency"
        Me.lblTotalFireEmergency.Text = "Total"
        Me.lblTotalFireEmergency.Width = 130
        '
        'numTotalFireEmergency
        '
        Me.numTotalFireEmergency.DecimalPlaces = 0
        Me.numTotalFireEmergency.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTotalFireEmergency, Nothing)
        Me.numTotalFireEmergency.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotalFireEmergency.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTotalFireEmergency.Name = "numTotalFireEmergency"
        Me.numTotalFireEmergency.ReadOnly = True
        Me.numTotalFireEmergency.ShowSpinButtons = False
        Me.numTotalFireEmergency.TabStop = False
        Me.numTotalFireEmergency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalFireEmergency.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'hdrAllocationsSectionTribal
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.hdrAllocationsSectionTribal, Nothing)
        Me.hdrAllocationsSectionTribal.Name = "hdrAllocationsSectionTribal"
        Me.hdrAllocationsSectionTribal.Text = "Tribal Contributions"
        '
        'lblStumpageReinvestment
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblStumpageReinvestment, Nothing)
        Me.lblStumpageReinvestment.Name = "lblStumpageReinvestment"
        Me.lblStumpageReinvestment.Text = "Stumpage Reinvestment"
        Me.lblStumpageReinvestment.Width = 175
        '
        'numStumpageReinvestment
        '
        Me.numStumpageReinvestment.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "StumpageReinvestment", True))
        Me.numStumpageReinvestment.DecimalPlaces = 0
        Me.numStumpageReinvestment.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numStumpageReinvestment, Nothing)
        Me.numStumpageReinvestment.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numStumpageReinvestment.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numStumpageReinvestment.Name = "numStumpageReinvestment"
        Me.numStumpageReinvestment.ShowSpinButtons = False
        Me.numStumpageReinvestment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFMDEarned
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFMDEarned, Nothing)
        Me.lblFMDEarned.Name = "lblFMDEarned"
        Me.lblFMDEarned.Text = "FMD Earned"
        Me.lblFMDEarned.Width = 175
        '
        'numFMDEarned
        '
        Me.numFMDEarned.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FMDEarned", True))
        Me.numFMDEarned.DecimalPlaces = 0
        Me.numFMDEarned.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFMDEarned, Nothing)
        Me.numFMDEarned.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFMDEarned.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFMDEarned.Name = "numFMDEarned"
        Me.numFMDEarned.ShowSpinButtons = False
        Me.numFMDEarned.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFMDCarryover
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblFMDCarryover, Nothing)
        Me.lblFMDCarryover.Name = "lblFMDCarryover"
        Me.lblFMDCarryover.Text = "FMD Carryover"
        Me.lblFMDCarryover.Width = 175
        '
        'numFMDCarryover
        '
        Me.numFMDCarryover.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "FMDCarryover", True))
        Me.numFMDCarryover.DecimalPlaces = 0
        Me.numFMDCarryover.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numFMDCarryover, Nothing)
        Me.numFMDCarryover.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numFMDCarryover.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numFMDCarryover.Name = "numFMDCarryover"
        Me.numFMDCarryover.ShowSpinButtons = False
        Me.numFMDCarryover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblForestLandAssistance
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblForestLandAssistance, Nothing)
        Me.lblForestLandAssistance.Name = "lblForestLandAssistance"
        Me.lblForestLandAssistance.Text = "Forest Land Assistance"
        Me.lblForestLandAssistance.Width = 175
        '
        'numForestLandAssistance
        '
        Me.numForestLandAssistance.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "ForestLandAssistance", True))
        Me.numForestLandAssistance.DecimalPlaces = 0
        Me.numForestLandAssistance.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numForestLandAssistance, Nothing)
        Me.numForestLandAssistance.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numForestLandAssistance.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numForestLandAssistance.Name = "numForestLandAssistance"
        Me.numForestLandAssistance.ShowSpinButtons = False
        Me.numForestLandAssistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInvestmentsSaleAppraisals
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblInvestmentsSaleAppraisals, Nothing)
        Me.lblInvestmentsSaleAppraisals.Name = "lblInvestmentsSaleAppraisals"
        Me.lblInvestmentsSaleAppraisals.Text = "Investments thru Sale Appraisals"
        Me.lblInvestmentsSaleAppraisals.Width = 175
        '
        'numInvestmentsSaleAppraisals
        '
        Me.numInvestmentsSaleAppraisals.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "InvestmentsSaleAppraisals", True))
        Me.numInvestmentsSaleAppraisals.DecimalPlaces = 0
        Me.numInvestmentsSaleAppraisals.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numInvestmentsSaleAppraisals, Nothing)
        Me.numInvestmentsSaleAppraisals.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numInvestmentsSaleAppraisals.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numInvestmentsSaleAppraisals.Name = "numInvestmentsSaleAppraisals"
        Me.numInvestmentsSaleAppraisals.ShowSpinButtons = False
        Me.numInvestmentsSaleAppraisals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGrantsEndowments
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblGrantsEndowments, Nothing)
        Me.lblGrantsEndowments.Name = "lblGrantsEndowments"
        Me.lblGrantsEndowments.Text = "Grants and Endowments"
        Me.lblGrantsEndowments.Width = 175
        '
        'numGrantsEndowments
        '
        Me.numGrantsEndowments.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "GrantsEndowments", True))
        Me.numGrantsEndowments.DecimalPlaces = 0
        Me.numGrantsEndowments.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numGrantsEndowments, Nothing)
        Me.numGrantsEndowments.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numGrantsEndowments.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numGrantsEndowments.Name = "numGrantsEndowments"
        Me.numGrantsEndowments.ShowSpinButtons = False
        Me.numGrantsEndowments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEnterpriseContributions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblEnterpriseContributions, Nothing)
        Me.lblEnterpriseContributions.Name = "lblEnterpriseContributions"
        Me.lblEnterpriseContributions.Text = "Enterprise Contributions"
        Me.lblEnterpriseContributions.Width = 175
        '
        'numEnterpriseContributions
        '
        Me.numEnterpriseContributions.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "EnterpriseContributions", True))
        Me.numEnterpriseContributions.DecimalPlaces = 0
        Me.numEnterpriseContributions.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numEnterpriseContributions, Nothing)
        Me.numEnterpriseContributions.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numEnterpriseContributions.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numEnterpriseContributions.Name = "numEnterpriseContributions"
        Me.numEnterpriseContributions.ShowSpinButtons = False
        Me.numEnterpriseContributions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblClaimSettlements
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblClaimSettlements, Nothing)
        Me.lblClaimSettlements.Name = "lblClaimSettlements"
        Me.lblClaimSettlements.Text = "Claims Settlements"
        Me.lblClaimSettlements.Width = 175
        '
        'numClaimSettlements
        '
        Me.numClaimSettlements.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "ClaimSettlements", True))
        Me.numClaimSettlements.DecimalPlaces = 0
        Me.numClaimSettlements.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numClaimSettlements, Nothing)
        Me.numClaimSettlements.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numClaimSettlements.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numClaimSettlements.Name = "numClaimSettlements"
        Me.numClaimSettlements.ShowSpinButtons = False
        Me.numClaimSettlements.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGamingContributions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblGamingContributions, Nothing)
        Me.lblGamingContributions.Name = "lblGamingContributions"
        Me.lblGamingContributions.Text = "Gaming Contributions"
        Me.lblGamingContributions.Width = 175
        '
        'numGamingContributions
        '
        Me.numGamingContributions.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "GamingContributions", True))
        Me.numGamingContributions.DecimalPlaces = 0
        Me.numGamingContributions.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numGamingContributions, Nothing)
        Me.numGamingContributions.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numGamingContributions.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numGamingContributions.Name = "numGamingContributions"
        Me.numGamingContributions.ShowSpinButtons = False
        Me.numGamingContributions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblForestUseFees
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblForestUseFees, Nothing)
        Me.lblForestUseFees.Name = "lblForestUseFees"
        Me.lblForestUseFees.Text = "Forest Use Fees"
        Me.lblForestUseFees.Width = 175
        '
        'numForestUseFees
        '
        Me.numForestUseFees.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "ForestUseFees", True))
        Me.numForestUseFees.DecimalPlaces = 0
        Me.numForestUseFees.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numForestUseFees, Nothing)
        Me.numForestUseFees.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numForestUseFees.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numForestUseFees.Name = "numForestUseFees"
        Me.numForestUseFees.ShowSpinButtons = False
        Me.numForestUseFees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOtherContributions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblOtherContributions, Nothing)
        Me.lblOtherContributions.Name = "lblOtherContributions"
        Me.lblOtherContributions.Text = "Other Contributions"
        Me.lblOtherContributions.Width = 175
        '
        'numOtherContributions
        '
        Me.numOtherContributions.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "OtherContributions", True))
        Me.numOtherContributions.DecimalPlaces = 0
        Me.numOtherContributions.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numOtherContributions, Nothing)
        Me.numOtherContributions.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numOtherContributions.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numOtherContributions.Name = "numOtherContributions"
        Me.numOtherContributions.ShowSpinButtons = False
        Me.numOtherContributions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInKindLaborValue
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblInKindLaborValue, Nothing)
        Me.lblInKindLaborValue.Name = "lblInKindLaborValue"
        Me.lblInKindLaborValue.Text = "In &Kind Labor Value"
        Me.lblInKindLaborValue.Width = 175
        '
        'numInKindLaborValue
        '
        Me.numInKindLaborValue.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "InKindLaborValue", True))
        Me.numInKindLaborValue.DecimalPlaces = 0
        Me.numInKindLaborValue.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numInKindLaborValue, Nothing)
        Me.numInKindLaborValue.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numInKindLaborValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numInKindLaborValue.Name = "numInKindLaborValue"
        Me.numInKindLaborValue.ShowSpinButtons = False
        Me.numInKindLaborValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInKindCapitalValue
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblInKindCapitalValue, Nothing)
        Me.lblInKindCapitalValue.Name = "lblInKindCapitalValue"
        Me.lblInKindCapitalValue.Text = "In Kind Capital Value"
        Me.lblInKindCapitalValue.Width = 175
        '
        'numInKindCapitalValue
        '
        Me.numInKindCapitalValue.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceAllocationsSectionDetail, "InKindCapitalValue", True))
        Me.numInKindCapitalValue.DecimalPlaces = 0
        Me.numInKindCapitalValue.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numInKindCapitalValue, Nothing)
        Me.numInKindCapitalValue.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numInKindCapitalValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numInKindCapitalValue.Name = "numInKindCapitalValue"
        Me.numInKindCapitalValue.ShowSpinButtons = False
        Me.numInKindCapitalValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalTribalContributributions
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTotalTribalContributributions, Nothing)
        Me.lblTotalTribalContributributions.HorizontalAlign = C1.Win.C1InputPanel.InputContentAlignment.Far
        Me.lblTotalTribalContributributions.Name = "lblTotalTribalContributributions"
        Me.lblTotalTribalContributributions.Text = "Total"
        Me.lblTotalTribalContributributions.Width = 175
        '
        'numTotalTribalContributions
        '
        Me.numTotalTribalContributions.DecimalPlaces = 0
        Me.numTotalTribalContributions.Format = "c"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTotalTribalContributions, Nothing)
        Me.numTotalTribalContributions.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotalTribalContributions.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTotalTribalContributions.Name = "numTotalTribalContributions"
        Me.numTotalTribalContributions.ReadOnly = True
        Me.numTotalTribalContributions.ShowSpinButtons = False
        Me.numTotalTribalContributions.TabStop = False
        Me.numTotalTribalContributions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalTribalContributions.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1SizerMain
        '
        Me.C1SizerMain.Controls.Add(Me.PanelRetirementsContents)
        Me.C1SizerMain.Controls.Add(Me.PanelTrainingContents)
        Me.C1SizerMain.Controls.Add(Me.PanelNeedsContents)
        Me.C1SizerMain.Controls.Add(Me.PanelStaffingContents)
        Me.C1SizerMain.Controls.Add(Me.PanelAllocationsContents)
        Me.C1SizerMain.Controls.Add(Me.PanelStatisticsContents)
        Me.C1SizerMain.Controls.Add(Me.C1SplitContainerTaskGuide)
        Me.C1SizerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerMain.GridDefinition = "98.6277873070326:False:False;" & vbTab & "74.7047244094488:True:False;24.1141732283465:True:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerMain, Nothing)
        Me.C1SizerMain.Location = New System.Drawing.Point(0, 156)
        Me.C1SizerMain.Name = "C1SizerMain"
        Me.C1SizerMain.Size = New System.Drawing.Size(1016, 583)
        Me.C1SizerMain.TabIndex = 2
        Me.C1SizerMain.Text = "C1Sizer1"
        '
        'PanelRetirementsContents
        '
        Me.PanelRetirementsContents.Controls.Add(Me.C1SizerPanelRetirements)

    End Sub

End Class
