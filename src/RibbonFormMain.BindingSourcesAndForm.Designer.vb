Imports C1.Win.C1Ribbon
Imports C1.Win.C1Sizer
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1SplitContainer

Partial Public Class RibbonFormMain

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeBindingSourcesAndForm()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RibbonFormMain))
        Me.C1SplitContainerStatisticsJustifications.Panels.Add(Me.C1SplitterPanelStatisticsJustifications)
        Me.C1SplitContainerStatisticsJustifications.Size = New System.Drawing.Size(751, 100)
        Me.C1SplitContainerStatisticsJustifications.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerStatisticsJustifications.TabIndex = 3
        Me.C1SplitContainerStatisticsJustifications.ToolTipGradient = C1.Win.C1SplitContainer.ToolTipGradient.Control
        '
        'C1SplitterPanelStatisticsJustifications
        '
        Me.C1SplitterPanelStatisticsJustifications.Controls.Add(Me.C1FlexGridStatisticsJustifications)
        Me.C1SplitterPanelStatisticsJustifications.Height = 100
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelStatisticsJustifications, Nothing)
        Me.C1SplitterPanelStatisticsJustifications.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelStatisticsJustifications.Name = "C1SplitterPanelStatisticsJustifications"
        Me.C1SplitterPanelStatisticsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1SplitterPanelStatisticsJustifications.TabIndex = 0
        Me.C1SplitterPanelStatisticsJustifications.Text = "Remarks and Justifications"
        '
        'C1FlexGridStatisticsJustifications
        '
        Me.C1FlexGridStatisticsJustifications.AllowAddNew = True
        Me.C1FlexGridStatisticsJustifications.AllowDelete = True
        Me.C1FlexGridStatisticsJustifications.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridStatisticsJustifications.AllowFiltering = True
        Me.C1FlexGridStatisticsJustifications.AutoGenerateColumns = False
        Me.C1FlexGridStatisticsJustifications.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridStatisticsJustifications.ColumnInfo = resources.GetString("C1FlexGridStatisticsJustifications.ColumnInfo")
        Me.C1FlexGridStatisticsJustifications.DataSource = Me.BindingSourceStatisticsJustifications
        Me.C1FlexGridStatisticsJustifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1FlexGridStatisticsJustifications, Nothing)
        Me.C1FlexGridStatisticsJustifications.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridStatisticsJustifications.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGridStatisticsJustifications.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridStatisticsJustifications.Name = "C1FlexGridStatisticsJustifications"
        Me.C1FlexGridStatisticsJustifications.Rows.Count = 1
        Me.C1FlexGridStatisticsJustifications.Rows.DefaultSize = 19
        Me.C1FlexGridStatisticsJustifications.Size = New System.Drawing.Size(751, 79)
        Me.C1FlexGridStatisticsJustifications.StyleInfo = resources.GetString("C1FlexGridStatisticsJustifications.StyleInfo")
        Me.C1FlexGridStatisticsJustifications.TabIndex = 3
        Me.C1FlexGridStatisticsJustifications.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Custom
        '
        'BindingSourceStatisticsJustifications
        '
        Me.BindingSourceStatisticsJustifications.AllowNew = True
        Me.BindingSourceStatisticsJustifications.DataMember = "SectionJustifications"
        Me.BindingSourceStatisticsJustifications.DataSource = Me.BindingSourceStatisticsSectionDetail
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceStatisticsJustifications, Nothing)
        '
        'BindingSourceRetirementSection
        '
        Me.BindingSourceRetirementSection.DataSource = GetType(Domain.RetirementSheetSection)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceRetirementSection, Nothing)
        '
        'BindingSourceTrainingSection
        '
        Me.BindingSourceTrainingSection.DataSource = GetType(Domain.TrainingSheetSection)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceTrainingSection, Nothing)
        '
        'BindingSourceNeedsSection
        '
        Me.BindingSourceNeedsSection.DataSource = GetType(Domain.NeedsSheetSection)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceNeedsSection, Nothing)
        '
        'BindingSourceStaffingSection
        '
        Me.BindingSourceStaffingSection.DataSource = GetType(Domain.StaffingSheetSection)
        Me.BindingSourceStaffingSection.Filter = ""
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceStaffingSection, Nothing)
        '
        'BindingSourceAllocationsSectionDetail
        '
        Me.BindingSourceAllocationsSectionDetail.DataSource = GetType(Domain.AllocationsSectionDetail)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceAllocationsSectionDetail, Nothing)
        '
        'BindingSourceStatisticsSectionDetail
        '
        Me.BindingSourceStatisticsSectionDetail.DataSource = GetType(Domain.StatisticSectionDetail)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceStatisticsSectionDetail, Nothing)
        '
        'RibbonLabelSelectedOrganization
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelSelectedOrganization, Nothing)
        Me.RibbonLabelSelectedOrganization.Name = "RibbonLabelSelectedOrganization"
        Me.RibbonLabelSelectedOrganization.Text = "Label"
        '
        'RibbonLabelSelectedPeriod
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.RibbonLabelSelectedPeriod, Nothing)
        Me.RibbonLabelSelectedPeriod.Name = "RibbonLabelSelectedPeriod"
        Me.RibbonLabelSelectedPeriod.Text = "Label"
        '
        'RibbonFormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 762)
        Me.Controls.Add(Me.C1SizerMain)
        Me.Controls.Add(Me.C1StatusBarMain)
        Me.Controls.Add(Me.C1RibbonMain)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me, Nothing)
        Me.Name = "RibbonFormMain"
        Me.Text = "RibbonFormMain"
        CType(Me.C1RibbonMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1StatusBarMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SplitContainerTaskGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerTaskGuide.ResumeLayout(False)
        Me.C1SplitterPanelTaskGuide.ResumeLayout(False)
        CType(Me.C1InputPanelStatisticsContents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1InputPanelAllocationsContents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerMain.ResumeLayout(False)
        Me.PanelRetirementsContents.ResumeLayout(False)
        CType(Me.C1SizerPanelRetirements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelRetirements.ResumeLayout(False)
        CType(Me.C1SplitContainerRetirementJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerRetirementJustifications.ResumeLayout(False)
        Me.C1SplitterPanelRetirementJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridRetirementJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceRetirementJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridRetirementSectionDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceRetirementSheetDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTrainingContents.ResumeLayout(False)
        CType(Me.C1SizerPanelTraining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelTraining.ResumeLayout(False)
        CType(Me.C1SplitContainerTrainingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerTrainingJustifications.ResumeLayout(False)
        Me.C1SplitterPanelTrainingJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridTrainingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTrainingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridTrainingSectionDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTrainingSheetDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNeedsContents.ResumeLayout(False)
        CType(Me.C1SizerPanelNeeds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelNeeds.ResumeLayout(False)
        CType(Me.C1SplitContainerNeedsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerNeedsJustifications.ResumeLayout(False)
        Me.C1SplitterPanelNeedsJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridNeedsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceNeedsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridNeedsSectionDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceNeedsSheetDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStaffingContents.ResumeLayout(False)
        CType(Me.C1SizerPanelStaffing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelStaffing.ResumeLayout(False)
        CType(Me.C1SplitContainerStaffingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerStaffingJustifications.ResumeLayout(False)
        Me.C1SplitterPanelStaffingJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridStaffingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceStaffingJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTabStaffing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabStaffing.ResumeLayout(False)
        Me.C1DockingTabPageStaffingFederal.ResumeLayout(False)
        CType(Me.C1FlexGridStaffingSectionDetailFederal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceStaffingSheetDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPageStaffingTribal.ResumeLayout(False)
        CType(Me.C1FlexGridStaffingSectionDetailTribal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAllocationsContents.ResumeLayout(False)
        CType(Me.C1SizerPanelAllocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelAllocations.ResumeLayout(False)
        CType(Me.C1SplitContainerAllocationsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerAllocationsJustifications.ResumeLayout(False)
        Me.C1SplitterPanelAllocationsJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridAllocationsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceAllocationsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStatisticsContents.ResumeLayout(False)
        CType(Me.C1SizerPanelStatistics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerPanelStatistics.ResumeLayout(False)
        CType(Me.C1SplitContainerStatisticsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerStatisticsJustifications.ResumeLayout(False)
        Me.C1SplitterPanelStatisticsJustifications.ResumeLayout(False)
        CType(Me.C1FlexGridStatisticsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceStatisticsJustifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceRetirementSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTrainingSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceNeedsSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceStaffingSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceAllocationsSectionDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceStatisticsSectionDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
