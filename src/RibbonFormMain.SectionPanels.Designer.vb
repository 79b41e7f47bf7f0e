Partial Class RibbonFormMain

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeSectionPanels()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RibbonFormMain))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelRetirementsContents, Nothing)
        Me.PanelRetirementsContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelRetirementsContents.Name = "PanelRetirementsContents"
        Me.PanelRetirementsContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelRetirementsContents.TabIndex = 7
        '
        'C1SizerPanelRetirements
        '
        Me.C1SizerPanelRetirements.Controls.Add(Me.C1SplitContainerRetirementJustifications)
        Me.C1SizerPanelRetirements.Controls.Add(Me.C1FlexGridRetirementSectionDetail)
        Me.C1SizerPanelRetirements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelRetirements.GridDefinition = "80.5217391304348:True:False;17.3913043478261:False:False;" & vbTab & "98.9459815546772:False:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelRetirements, Nothing)
        Me.C1SizerPanelRetirements.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelRetirements.Name = "C1SizerPanelRetirements"
        Me.C1SizerPanelRetirements.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelRetirements.TabIndex = 0
        Me.C1SizerPanelRetirements.Text = "C1Sizer1"
        '
        'C1SplitContainerRetirementJustifications
        '
        Me.C1SplitContainerRetirementJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerRetirementJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerRetirementJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerRetirementJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerRetirementJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerRetirementJustifications, Nothing)
        Me.C1SplitContainerRetirementJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerRetirementJustifications.Name = "C1SplitContainerRetirementJustifications"
        Me.C1SplitContainerRetirementJustifications.Panels.Add(Me.C1SplitterPanelRetirementJustifications)
        Me.C1SplitContainerRetirementJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerRetirementJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerRetirementJustifications.TabIndex = 3
        Me.C1SplitContainerRetirementJustifications.ToolTipGradient = CType(3, C1.Win.C1SplitContainer.ToolTipGradient)
        '
        'C1SplitterPanelRetirementJustifications
        '
        Me.C1SplitterPanelRetirementJustifications.Controls.Add(Me.C1FlexGridRetirementJustifications)
        Me.C1SplitterPanelRetirementJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelRetirementJustifications, Nothing)
        Me.C1SplitterPanelRetirementJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelRetirementJustifications.Name = "C1SplitterPanelRetirementJustifications"
        Me.C1SplitterPanelRetirementJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelRetirementJustifications.TabIndex = 0
        Me.C1SplitterPanelRetirementJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridRetirementJustifications
        '
        Me.C1FlexGridRetirementJustifications.AllowAddNew = True
        Me.C1FlexGridRetirementJustifications.AllowDelete = True
        Me.C1FlexGridRetirementJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridRetirementJustifications.AllowFiltering = True
        Me.C1FlexGridRetirementJustifications.AutoGenerateColumns = False
        Me.C1FlexGridRetirementJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridRetirementJustifications.ColumnInfo = resources.GetString("C1FlexGridRetirementJustifications.ColumnInfo")
        Me.C1FlexGridRetirementJustifications.DataSource = Me.BindingSourceRetirementJustifications
        Me.C1FlexGridRetirementJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridRetirementJustifications, Nothing)
        Me.C1FlexGridRetirementJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridRetirementJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridRetirementJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridRetirementJustifications.Name = "C1FlexGridRetirementJustifications"
        Me.C1FlexGridRetirementJustifications.Rows.Count = 1
        Me.C1FlexGridRetirementJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridRetirementJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridRetirementJustifications.StyleInfo = resources.GetString("C1FlexGridRetirementJustifications.StyleInfo")
        Me.C1FlexGridRetirementJustifications.TabIndex = 2
        Me.C1FlexGridRetirementJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceRetirementJustifications
        '
        Me.BindingSourceRetirementJustifications.AllowNew = True
        Me.BindingSourceRetirementJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceRetirementJustifications.DataSource = Me.BindingSourceRetirementSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceRetirementJustifications, Nothing)
        '
        'C1FlexGridRetirementSectionDetail
        '
        Me.C1FlexGridRetirementSectionDetail.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridRetirementSectionDetail.AllowFiltering = True
        Me.C1FlexGridRetirementSectionDetail.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGridRetirementSectionDetail.AutoGenerateColumns = False
        Me.C1FlexGridRetirementSectionDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridRetirementSectionDetail.ColumnInfo = resources.GetString("C1FlexGridRetirementSectionDetail.ColumnInfo")
        Me.C1FlexGridRetirementSectionDetail.DataSource = Me.BindingSourceRetirementSheetDetails
        Me.C1FlexGridRetirementSectionDetail.GroupHeaderFormat = "{value} ({count} sub-functions)"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridRetirementSectionDetail, Nothing)
        Me.C1FlexGridRetirementSectionDetail.HideGroupedColumns = True
        Me.C1FlexGridRetirementSectionDetail.Location = New System.Drawing.Point(4, 4)
        Me.C1FlexGridRetirementSectionDetail.Name = "C1FlexGridRetirementSectionDetail"
        Me.C1FlexGridRetirementSectionDetail.Rows.Count = 1
        Me.C1FlexGridRetirementSectionDetail.Rows.DefaultSize = 19
        Me.C1FlexGridRetirementSectionDetail.Size = New System.Drawing.Size(751, 463)
        Me.C1FlexGridRetirementSectionDetail.StyleInfo = resources.GetString("C1FlexGridRetirementSectionDetail.StyleInfo")
        Me.C1FlexGridRetirementSectionDetail.TabIndex = 1
        Me.C1FlexGridRetirementSectionDetail.Tree.Column = 6
        Me.C1FlexGridRetirementSectionDetail.Tree.HandleInvisibleChildren = True
        Me.C1FlexGridRetirementSectionDetail.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines
        Me.C1FlexGridRetirementSectionDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceRetirementSheetDetails
        '
        Me.BindingSourceRetirementSheetDetails.DataMember = "RetirementSheetDetails"
        Me.BindingSourceRetirementSheetDetails.DataSource = Me.BindingSourceRetirementSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceRetirementSheetDetails, Nothing)
        '
        'PanelTrainingContents
        '
        Me.PanelTrainingContents.Controls.Add(Me.C1SizerPanelTraining)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelTrainingContents, Nothing)
        Me.PanelTrainingContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelTrainingContents.Name = "PanelTrainingContents"
        Me.PanelTrainingContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelTrainingContents.TabIndex = 6
        '
        'C1SizerPanelTraining
        '
        Me.C1SizerPanelTraining.Controls.Add(Me.C1SplitContainerTrainingJustifications)
        Me.C1SizerPanelTraining.Controls.Add(Me.C1FlexGridTrainingSectionDetail)
        Me.C1SizerPanelTraining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelTraining.GridDefinition = "80.5217391304348:True:False;17.3913043478261:False:False;" & vbTab & "98.9459815546772:False:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelTraining, Nothing)
        Me.C1SizerPanelTraining.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelTraining.Name = "C1SizerPanelTraining"
        Me.C1SizerPanelTraining.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelTraining.TabIndex = 0
        Me.C1SizerPanelTraining.Text = "C1Sizer1"
        '
        'C1SplitContainerTrainingJustifications
        '
        Me.C1SplitContainerTrainingJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerTrainingJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerTrainingJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerTrainingJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerTrainingJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerTrainingJustifications, Nothing)
        Me.C1SplitContainerTrainingJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerTrainingJustifications.Name = "C1SplitContainerTrainingJustifications"
        Me.C1SplitContainerTrainingJustifications.Panels.Add(Me.C1SplitterPanelTrainingJustifications)
        Me.C1SplitContainerTrainingJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerTrainingJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerTrainingJustifications.TabIndex = 3
        Me.C1SplitContainerTrainingJustifications.ToolTipGradient = CType(3, C1.Win.C1SplitContainer.ToolTipGradient)
        '
        'C1SplitterPanelTrainingJustifications
        '
        Me.C1SplitterPanelTrainingJustifications.Controls.Add(Me.C1FlexGridTrainingJustifications)
        Me.C1SplitterPanelTrainingJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelTrainingJustifications, Nothing)
        Me.C1SplitterPanelTrainingJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelTrainingJustifications.Name = "C1SplitterPanelTrainingJustifications"
        Me.C1SplitterPanelTrainingJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelTrainingJustifications.TabIndex = 0
        Me.C1SplitterPanelTrainingJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridTrainingJustifications
        '
        Me.C1FlexGridTrainingJustifications.AllowAddNew = True
        Me.C1FlexGridTrainingJustifications.AllowDelete = True
        Me.C1FlexGridTrainingJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridTrainingJustifications.AllowFiltering = True
        Me.C1FlexGridTrainingJustifications.AutoGenerateColumns = False
        Me.C1FlexGridTrainingJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridTrainingJustifications.ColumnInfo = resources.GetString("C1FlexGridTrainingJustifications.ColumnInfo")
        Me.C1FlexGridTrainingJustifications.DataSource = Me.BindingSourceTrainingJustifications
        Me.C1FlexGridTrainingJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridTrainingJustifications, Nothing)
        Me.C1FlexGridTrainingJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridTrainingJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridTrainingJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridTrainingJustifications.Name = "C1FlexGridTrainingJustifications"
        Me.C1FlexGridTrainingJustifications.Rows.Count = 1
        Me.C1FlexGridTrainingJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridTrainingJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridTrainingJustifications.StyleInfo = resources.GetString("C1FlexGridTrainingJustifications.StyleInfo")
        Me.C1FlexGridTrainingJustifications.TabIndex = 2
        Me.C1FlexGridTrainingJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceTrainingJustifications
        '
        Me.BindingSourceTrainingJustifications.AllowNew = True
        Me.BindingSourceTrainingJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceTrainingJustifications.DataSource = Me.BindingSourceTrainingSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceTrainingJustifications, Nothing)
        '
        'C1FlexGridTrainingSectionDetail
        '
        Me.C1FlexGridTrainingSectionDetail.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridTrainingSectionDetail.AllowFiltering = True
        Me.C1FlexGridTrainingSectionDetail.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGridTrainingSectionDetail.AutoGenerateColumns = False
        Me.C1FlexGridTrainingSectionDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridTrainingSectionDetail.ColumnInfo = resources.GetString("C1FlexGridTrainingSectionDetail.ColumnInfo")
        Me.C1FlexGridTrainingSectionDetail.DataSource = Me.BindingSourceTrainingSheetDetails
        Me.C1FlexGridTrainingSectionDetail.GroupHeaderFormat = "{value} ({count} sub-functions)"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridTrainingSectionDetail, Nothing)
        Me.C1FlexGridTrainingSectionDetail.HideGroupedColumns = True
        Me.C1FlexGridTrainingSectionDetail.Location = New System.Drawing.Point(4, 4)
        Me.C1FlexGridTrainingSectionDetail.Name = "C1FlexGridTrainingSectionDetail"
        Me.C1FlexGridTrainingSectionDetail.Rows.Count = 1
        Me.C1FlexGridTrainingSectionDetail.Rows.DefaultSize = 19
        Me.C1FlexGridTrainingSectionDetail.Size = New System.Drawing.Size(751, 463)
        Me.C1FlexGridTrainingSectionDetail.StyleInfo = resources.GetString("C1FlexGridTrainingSectionDetail.StyleInfo")
        Me.C1FlexGridTrainingSectionDetail.TabIndex = 1
        Me.C1FlexGridTrainingSectionDetail.Tree.Column = 6
        Me.C1FlexGridTrainingSectionDetail.Tree.HandleInvisibleChildren = True
        Me.C1FlexGridTrainingSectionDetail.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines
        Me.C1FlexGridTrainingSectionDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceTrainingSheetDetails
        '
        Me.BindingSourceTrainingSheetDetails.DataMember = "TrainingSheetDetails"
        Me.BindingSourceTrainingSheetDetails.DataSource = Me.BindingSourceTrainingSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceTrainingSheetDetails, Nothing)
        '
        'PanelNeedsContents
        '
        Me.PanelNeedsContents.Controls.Add(Me.C1SizerPanelNeeds)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelNeedsContents, Nothing)
        Me.PanelNeedsContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelNeedsContents.Name = "PanelNeedsContents"
        Me.PanelNeedsContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelNeedsContents.TabIndex = 4
        '
        'C1SizerPanelNeeds
        '
        Me.C1SizerPanelNeeds.Controls.Add(Me.C1SplitContainerNeedsJustifications)
        Me.C1SizerPanelNeeds.Controls.Add(Me.C1FlexGridNeedsSectionDetail)
        Me.C1SizerPanelNeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelNeeds.GridDefinition = "80.5217391304348:True:False;17.3913043478261:True:False;" & vbTab & "98.9459815546772:False:False" &
    ";"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelNeeds, Nothing)
        Me.C1SizerPanelNeeds.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelNeeds.Name = "C1SizerPanelNeeds"
        Me.C1SizerPanelNeeds.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelNeeds.TabIndex = 0
        Me.C1SizerPanelNeeds.Text = "C1Sizer1"
        '
        'C1SplitContainerNeedsJustifications
        '
        Me.C1SplitContainerNeedsJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerNeedsJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerNeedsJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerNeedsJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerNeedsJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerNeedsJustifications, Nothing)
        Me.C1SplitContainerNeedsJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerNeedsJustifications.Name = "C1SplitContainerNeedsJustifications"
        Me.C1SplitContainerNeedsJustifications.Panels.Add(Me.C1SplitterPanelNeedsJustifications)
        Me.C1SplitContainerNeedsJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerNeedsJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerNeedsJustifications.TabIndex = 3
        Me.C1SplitContainerNeedsJustifications.ToolTipGradient = CType(3, C1.Win.C1SplitContainer.ToolTipGradient)
        '
        'C1SplitterPanelNeedsJustifications
        '
        Me.C1SplitterPanelNeedsJustifications.Controls.Add(Me.C1FlexGridNeedsJustifications)
        Me.C1SplitterPanelNeedsJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelNeedsJustifications, Nothing)
        Me.C1SplitterPanelNeedsJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelNeedsJustifications.Name = "C1SplitterPanelNeedsJustifications"
        Me.C1SplitterPanelNeedsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelNeedsJustifications.TabIndex = 0
        Me.C1SplitterPanelNeedsJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridNeedsJustifications
        '
        Me.C1FlexGridNeedsJustifications.AllowAddNew = True
        Me.C1FlexGridNeedsJustifications.AllowDelete = True
        Me.C1FlexGridNeedsJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridNeedsJustifications.AllowFiltering = True
        Me.C1FlexGridNeedsJustifications.AutoGenerateColumns = False
        Me.C1FlexGridNeedsJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridNeedsJustifications.ColumnInfo = resources.GetString("C1FlexGridNeedsJustifications.ColumnInfo")
        Me.C1FlexGridNeedsJustifications.DataSource = Me.BindingSourceNeedsJustifications
        Me.C1FlexGridNeedsJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridNeedsJustifications, Nothing)
        Me.C1FlexGridNeedsJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridNeedsJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridNeedsJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridNeedsJustifications.Name = "C1FlexGridNeedsJustifications"
        Me.C1FlexGridNeedsJustifications.Rows.Count = 1
        Me.C1FlexGridNeedsJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridNeedsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridNeedsJustifications.StyleInfo = resources.GetString("C1FlexGridNeedsJustifications.StyleInfo")
        Me.C1FlexGridNeedsJustifications.TabIndex = 2
        Me.C1FlexGridNeedsJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceNeedsJustifications
        '
        Me.BindingSourceNeedsJustifications.AllowNew = True
        Me.BindingSourceNeedsJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceNeedsJustifications.DataSource = Me.BindingSourceNeedsSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceNeedsJustifications, Nothing)
        '
        'C1FlexGridNeedsSectionDetail
        '
        Me.C1FlexGridNeedsSectionDetail.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridNeedsSectionDetail.AllowFiltering = True
        Me.C1FlexGridNeedsSectionDetail.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGridNeedsSectionDetail.AutoGenerateColumns = False
        Me.C1FlexGridNeedsSectionDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridNeedsSectionDetail.ColumnInfo = resources.GetString("C1FlexGridNeedsSectionDetail.ColumnInfo")
        Me.C1FlexGridNeedsSectionDetail.DataSource = Me.BindingSourceNeedsSheetDetails
        Me.C1FlexGridNeedsSectionDetail.GroupHeaderFormat = "{value} ({count} sub-functions)"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridNeedsSectionDetail, Nothing)
        Me.C1FlexGridNeedsSectionDetail.HideGroupedColumns = True
        Me.C1FlexGridNeedsSectionDetail.Location = New System.Drawing.Point(4, 4)
        Me.C1FlexGridNeedsSectionDetail.Name = "C1FlexGridNeedsSectionDetail"
        Me.C1FlexGridNeedsSectionDetail.Rows.Count = 1
        Me.C1FlexGridNeedsSectionDetail.Rows.DefaultSize = 19
        Me.C1FlexGridNeedsSectionDetail.Size = New System.Drawing.Size(751, 463)
        Me.C1FlexGridNeedsSectionDetail.StyleInfo = resources.GetString("C1FlexGridNeedsSectionDetail.StyleInfo")
        Me.C1FlexGridNeedsSectionDetail.TabIndex = 1
        Me.C1FlexGridNeedsSectionDetail.Tree.Column = 5
        Me.C1FlexGridNeedsSectionDetail.Tree.HandleInvisibleChildren = True
        Me.C1FlexGridNeedsSectionDetail.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines
        Me.C1FlexGridNeedsSectionDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceNeedsSheetDetails
        '
        Me.BindingSourceNeedsSheetDetails.DataMember = "NeedsSheetDetails"
        Me.BindingSourceNeedsSheetDetails.DataSource = Me.BindingSourceNeedsSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceNeedsSheetDetails, Nothing)
        '
        'PanelStaffingContents
        '
        Me.PanelStaffingContents.Controls.Add(Me.C1SizerPanelStaffing)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelStaffingContents, Nothing)
        Me.PanelStaffingContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelStaffingContents.Name = "PanelStaffingContents"
        Me.PanelStaffingContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelStaffingContents.TabIndex = 8
        '
        'C1SizerPanelStaffing
        '
        Me.C1SizerPanelStaffing.Controls.Add(Me.C1SplitContainerStaffingJustifications)
        Me.C1SizerPanelStaffing.Controls.Add(Me.C1DockingTabStaffing)
        Me.C1SizerPanelStaffing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelStaffing.GridDefinition = "80.5217391304348:True:False;17.3913043478261:False:False;" & vbTab & "98.9459815546772:False:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelStaffing, Nothing)
        Me.C1SizerPanelStaffing.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelStaffing.Name = "C1SizerPanelStaffing"
        Me.C1SizerPanelStaffing.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelStaffing.TabIndex = 0
        Me.C1SizerPanelStaffing.Text = "C1Sizer1"
        '
        'C1SplitContainerStaffingJustifications
        '
        Me.C1SplitContainerStaffingJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerStaffingJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerStaffingJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerStaffingJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerStaffingJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerStaffingJustifications, Nothing)
        Me.C1SplitContainerStaffingJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerStaffingJustifications.Name = "C1SplitContainerStaffingJustifications"
        Me.C1SplitContainerStaffingJustifications.Panels.Add(Me.C1SplitterPanelStaffingJustifications)
        Me.C1SplitContainerStaffingJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerStaffingJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerStaffingJustifications.TabIndex = 2
        Me.C1SplitContainerStaffingJustifications.ToolTipGradient = CType(3, C1.Win.C1SplitContainer.ToolTipGradient)
        '
        'C1SplitterPanelStaffingJustifications
        '
        Me.C1SplitterPanelStaffingJustifications.Controls.Add(Me.C1FlexGridStaffingJustifications)
        Me.C1SplitterPanelStaffingJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelStaffingJustifications, Nothing)
        Me.C1SplitterPanelStaffingJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelStaffingJustifications.Name = "C1SplitterPanelStaffingJustifications"
        Me.C1SplitterPanelStaffingJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelStaffingJustifications.TabIndex = 0
        Me.C1SplitterPanelStaffingJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridStaffingJustifications
        '
        Me.C1FlexGridStaffingJustifications.AllowAddNew = True
        Me.C1FlexGridStaffingJustifications.AllowDelete = True
        Me.C1FlexGridStaffingJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridStaffingJustifications.AllowFiltering = True
        Me.C1FlexGridStaffingJustifications.AutoGenerateColumns = False
        Me.C1FlexGridStaffingJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridStaffingJustifications.ColumnInfo = resources.GetString("C1FlexGridStaffingJustifications.ColumnInfo")
        Me.C1FlexGridStaffingJustifications.DataSource = Me.BindingSourceStaffingJustifications
        Me.C1FlexGridStaffingJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridStaffingJustifications, Nothing)
        Me.C1FlexGridStaffingJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridStaffingJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridStaffingJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridStaffingJustifications.Name = "C1FlexGridStaffingJustifications"
        Me.C1FlexGridStaffingJustifications.Rows.Count = 1
        Me.C1FlexGridStaffingJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridStaffingJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridStaffingJustifications.StyleInfo = resources.GetString("C1FlexGridStaffingJustifications.StyleInfo")
        Me.C1FlexGridStaffingJustifications.TabIndex = 1
        Me.C1FlexGridStaffingJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceStaffingJustifications
        '
        Me.BindingSourceStaffingJustifications.AllowNew = True
        Me.BindingSourceStaffingJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceStaffingJustifications.DataSource = Me.BindingSourceStaffingSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceStaffingJustifications, Nothing)
        '
        'C1DockingTabStaffing
        '
        Me.C1DockingTabStaffing.Controls.Add(Me.C1DockingTabPageStaffingFederal)
        Me.C1DockingTabStaffing.Controls.Add(Me.C1DockingTabPageStaffingTribal)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1DockingTabStaffing, Nothing)
        Me.C1DockingTabStaffing.Location = New System.Drawing.Point(12, 12)
        Me.C1DockingTabStaffing.Name = "C1DockingTabStaffing"
        Me.C1DockingTabStaffing.SelectedIndex = 1
        Me.C1DockingTabStaffing.Size = New System.Drawing.Size(364, 341)
        Me.C1DockingTabStaffing.TabIndex = 0
        Me.C1DockingTabStaffing.TabsSpacing = 5
        Me.C1DockingTabStaffing.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1DockingTabStaffing.TabTextAlignment = System.Drawing.StringAlignment.Near
        Me.C1DockingTabStaffing.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.C1DockingTabStaffing.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPageStaffingFederal
        '
        Me.C1DockingTabPageStaffingFederal.Controls.Add(Me.C1FlexGridStaffingSectionDetailFederal)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1DockingTabPageStaffingFederal, Nothing)
        Me.C1DockingTabPageStaffingFederal.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPageStaffingFederal.Name = "C1DockingTabPageStaffingFederal"
        Me.C1DockingTabPageStaffingFederal.Size = New System.Drawing.Size(362, 316)
        Me.C1DockingTabPageStaffingFederal.TabIndex = 0
        Me.C1DockingTabPageStaffingFederal.Text = "Federal"
        '
        'C1FlexGridStaffingSectionDetailFederal
        '
        Me.C1FlexGridStaffingSectionDetailFederal.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridStaffingSectionDetailFederal.AllowFiltering = True
        Me.C1FlexGridStaffingSectionDetailFederal.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGridStaffingSectionDetailFederal.AutoGenerateColumns = False
        Me.C1FlexGridStaffingSectionDetailFederal.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridStaffingSectionDetailFederal.ColumnInfo = resources.GetString("C1FlexGridStaffingSectionDetailFederal.ColumnInfo")
        Me.C1FlexGridStaffingSectionDetailFederal.DataSource = Me.BindingSourceStaffingSheetDetails
        Me.C1FlexGridStaffingSectionDetailFederal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridStaffingSectionDetailFederal.GroupHeaderFormat = "{value} ({count} sub-functions)"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridStaffingSectionDetailFederal, Nothing)
        Me.C1FlexGridStaffingSectionDetailFederal.HideGroupedColumns = True
        Me.C1FlexGridStaffingSectionDetailFederal.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridStaffingSectionDetailFederal.Name = "C1FlexGridStaffingSectionDetailFederal"
        Me.C1FlexGridStaffingSectionDetailFederal.Rows.Count = 1
        Me.C1FlexGridStaffingSectionDetailFederal.Rows.DefaultSize = 19
        Me.C1FlexGridStaffingSectionDetailFederal.Size = New System.Drawing.Size(362, 316)
        Me.C1FlexGridStaffingSectionDetailFederal.StyleInfo = resources.GetString("C1FlexGridStaffingSectionDetailFederal.StyleInfo")
        Me.C1FlexGridStaffingSectionDetailFederal.TabIndex = 0
        Me.C1FlexGridStaffingSectionDetailFederal.Tree.Column = 6
        Me.C1FlexGridStaffingSectionDetailFederal.Tree.HandleInvisibleChildren = True
        Me.C1FlexGridStaffingSectionDetailFederal.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines
        Me.C1FlexGridStaffingSectionDetailFederal.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceStaffingSheetDetails
        '
        Me.BindingSourceStaffingSheetDetails.DataMember = "StaffingSheetDetails"
        Me.BindingSourceStaffingSheetDetails.DataSource = Me.BindingSourceStaffingSection
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceStaffingSheetDetails, Nothing)
        '
        'C1DockingTabPageStaffingTribal
        '
        Me.C1DockingTabPageStaffingTribal.Controls.Add(Me.C1FlexGridStaffingSectionDetailTribal)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1DockingTabPageStaffingTribal, Nothing)
        Me.C1DockingTabPageStaffingTribal.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPageStaffingTribal.Name = "C1DockingTabPageStaffingTribal"
        Me.C1DockingTabPageStaffingTribal.Size = New System.Drawing.Size(362, 316)
        Me.C1DockingTabPageStaffingTribal.TabIndex = 1
        Me.C1DockingTabPageStaffingTribal.Text = "Tribal"
        '
        'C1FlexGridStaffingSectionDetailTribal
        '
        Me.C1FlexGridStaffingSectionDetailTribal.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridStaffingSectionDetailTribal.AllowFiltering = True
        Me.C1FlexGridStaffingSectionDetailTribal.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGridStaffingSectionDetailTribal.AutoGenerateColumns = False
        Me.C1FlexGridStaffingSectionDetailTribal.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridStaffingSectionDetailTribal.ColumnInfo = resources.GetString("C1FlexGridStaffingSectionDetailTribal.ColumnInfo")
        Me.C1FlexGridStaffingSectionDetailTribal.DataSource = Me.BindingSourceStaffingSheetDetails
        Me.C1FlexGridStaffingSectionDetailTribal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridStaffingSectionDetailTribal.GroupHeaderFormat = "{value} ({count} sub-functions)"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridStaffingSectionDetailTribal, Nothing)
        Me.C1FlexGridStaffingSectionDetailTribal.HideGroupedColumns = True
        Me.C1FlexGridStaffingSectionDetailTribal.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridStaffingSectionDetailTribal.Name = "C1FlexGridStaffingSectionDetailTribal"
        Me.C1FlexGridStaffingSectionDetailTribal.Rows.Count = 1
        Me.C1FlexGridStaffingSectionDetailTribal.Rows.DefaultSize = 19
        Me.C1FlexGridStaffingSectionDetailTribal.Size = New System.Drawing.Size(362, 316)
        Me.C1FlexGridStaffingSectionDetailTribal.StyleInfo = resources.GetString("C1FlexGridStaffingSectionDetailTribal.StyleInfo")
        Me.C1FlexGridStaffingSectionDetailTribal.TabIndex = 0
        Me.C1FlexGridStaffingSectionDetailTribal.Tree.Column = 6
        Me.C1FlexGridStaffingSectionDetailTribal.Tree.HandleInvisibleChildren = True
        Me.C1FlexGridStaffingSectionDetailTribal.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines
        Me.C1FlexGridStaffingSectionDetailTribal.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'PanelAllocationsContents
        '
        Me.PanelAllocationsContents.Controls.Add(Me.C1SizerPanelAllocations)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelAllocationsContents, Nothing)
        Me.PanelAllocationsContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelAllocationsContents.Name = "PanelAllocationsContents"
        Me.PanelAllocationsContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelAllocationsContents.TabIndex = 3
        '
        'C1SizerPanelAllocations
        '
        Me.C1SizerPanelAllocations.Controls.Add(Me.C1SplitContainerAllocationsJustifications)
        Me.C1SizerPanelAllocations.Controls.Add(Me.C1InputPanelAllocationsContents)
        Me.C1SizerPanelAllocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelAllocations.GridDefinition = "80.5217391304348:True:False;17.3913043478261:False:False;" & vbTab & "98.9459815546772:False:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelAllocations, Nothing)
        Me.C1SizerPanelAllocations.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelAllocations.Name = "C1SizerPanelAllocations"
        Me.C1SizerPanelAllocations.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelAllocations.TabIndex = 4
        Me.C1SizerPanelAllocations.Text = "C1Sizer1"
        '
        'C1SplitContainerAllocationsJustifications
        '
        Me.C1SplitContainerAllocationsJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerAllocationsJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerAllocationsJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerAllocationsJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerAllocationsJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerAllocationsJustifications, Nothing)
        Me.C1SplitContainerAllocationsJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerAllocationsJustifications.Name = "C1SplitContainerAllocationsJustifications"
        Me.C1SplitContainerAllocationsJustifications.Panels.Add(Me.C1SplitterPanelAllocationsJustifications)
        Me.C1SplitContainerAllocationsJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerAllocationsJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerAllocationsJustifications.TabIndex = 5
        Me.C1SplitContainerAllocationsJustifications.ToolTipGradient = CType(3, C1.Win.C1SplitContainer.ToolTipGradient)
        '
        'C1SplitterPanelAllocationsJustifications
        '
        Me.C1SplitterPanelAllocationsJustifications.Controls.Add(Me.C1FlexGridAllocationsJustifications)
        Me.C1SplitterPanelAllocationsJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelAllocationsJustifications, Nothing)
        Me.C1SplitterPanelAllocationsJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelAllocationsJustifications.Name = "C1SplitterPanelAllocationsJustifications"
        Me.C1SplitterPanelAllocationsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelAllocationsJustifications.TabIndex = 0
        Me.C1SplitterPanelAllocationsJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridAllocationsJustifications
        '
        Me.C1FlexGridAllocationsJustifications.AllowAddNew = True
        Me.C1FlexGridAllocationsJustifications.AllowDelete = True
        Me.C1FlexGridAllocationsJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridAllocationsJustifications.AllowFiltering = True
        Me.C1FlexGridAllocationsJustifications.AutoGenerateColumns = False
        Me.C1FlexGridAllocationsJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridAllocationsJustifications.ColumnInfo = resources.GetString("C1FlexGridAllocationsJustifications.ColumnInfo")
        Me.C1FlexGridAllocationsJustifications.DataSource = Me.BindingSourceAllocationsJustifications
        Me.C1FlexGridAllocationsJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridAllocationsJustifications, Nothing)
        Me.C1FlexGridAllocationsJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridAllocationsJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridAllocationsJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridAllocationsJustifications.Name = "C1FlexGridAllocationsJustifications"
        Me.C1FlexGridAllocationsJustifications.Rows.Count = 1
        Me.C1FlexGridAllocationsJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridAllocationsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridAllocationsJustifications.StyleInfo = resources.GetString("C1FlexGridAllocationsJustifications.StyleInfo")
        Me.C1FlexGridAllocationsJustifications.TabIndex = 4
        Me.C1FlexGridAllocationsJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceAllocationsJustifications
        '
        Me.BindingSourceAllocationsJustifications.AllowNew = True
        Me.BindingSourceAllocationsJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceAllocationsJustifications.DataSource = Me.BindingSourceAllocationsSectionDetail
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceAllocationsJustifications, Nothing)
        '
        'PanelStatisticsContents
        '
        Me.PanelStatisticsContents.Controls.Add(Me.C1SizerPanelStatistics)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.PanelStatisticsContents, Nothing)
        Me.PanelStatisticsContents.Location = New System.Drawing.Point(4, 4)
        Me.PanelStatisticsContents.Name = "PanelStatisticsContents"
        Me.PanelStatisticsContents.Size = New System.Drawing.Size(759, 575)
        Me.PanelStatisticsContents.TabIndex = 0
        '
        'C1SizerPanelStatistics
        '
        Me.C1SizerPanelStatistics.Controls.Add(Me.C1SplitContainerStatisticsJustifications)
        Me.C1SizerPanelStatistics.Controls.Add(Me.C1InputPanelStatisticsContents)
        Me.C1SizerPanelStatistics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerPanelStatistics.GridDefinition = "80.5217391304348:True:False;17.3913043478261:False:False;" & vbTab & "98.9459815546772:False:Fals" &
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerPanelStatistics, Nothing)
        Me.C1SizerPanelStatistics.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerPanelStatistics.Name = "C1SizerPanelStatistics"
        Me.C1SizerPanelStatistics.Size = New System.Drawing.Size(759, 575)
        Me.C1SizerPanelStatistics.TabIndex = 3
        Me.C1SizerPanelStatistics.Text = "C1Sizer1"
        '
        'C1SplitContainerStatisticsJustifications
        '
        Me.C1SplitContainerStatisticsJustifications.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerStatisticsJustifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerStatisticsJustifications.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerStatisticsJustifications.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerStatisticsJustifications.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerStatisticsJustifications, Nothing)
        Me.C1SplitContainerStatisticsJustifications.Location = New System.Drawing.Point(4, 471)
        Me.C1SplitContainerStatisticsJustifications.Name = "C1SplitContainerStatisticsJustifications"
    End Sub

End Class
