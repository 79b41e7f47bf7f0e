' Keeps, for the main ribbon form, the business object of each sheet section next to a CSLA
' binding source tree for it, so the rest of this partial class can reach a section's data and its
' bindings together.
Imports Csla
Imports C1.Win
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.Utility
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.FPAnalysisReports
Imports Quarara.Core.Utility

Partial Public Class RibbonFormMain
  Implements IFPAnalysisMainForm

#Region " Fields "
  ''' <summary>
  ''' Holds the current statistics section object
  ''' for manipulation as the form statistics area objects need to reload.
  ''' </summary>
  ''' <remarks></remarks>
  Private FormStatisticsSectionDetail As IStatisticSectionDetail
  ''' <summary>
  ''' CSLA binding source tree that goes with the statistics section object above.
  ''' </summary>
  Private FormStatisticsSectionDetailBindingTree As Csla.Windows.BindingSourceNode
  ''' <summary>
  ''' Each section below uses the same pair: the section's object, then its binding source tree.
  ''' </summary>
  Private FormAllocationsSectionDetail As IAllocationsSectionDetail
  Private FormAllocationsSectionDetailBindingTree As Csla.Windows.BindingSourceNode
  Private FormStaffingSection As IStaffingSheetSection
  Private FormStaffingSectionBindingTree As Csla.Windows.BindingSourceNode
  Private FormNeedsSection As INeedsSheetSection
  Private FormNeedsSectionBindingTree As Csla.Windows.BindingSourceNode
  Private FormTrainingSection As ITrainingSheetSection
  Private FormTrainingSectionBindingTree As Csla.Windows.BindingSourceNode
  Private FormRetirementSection As IRetirementSheetSection
  Private FormRetirementSectionBindingTree As Csla.Windows.BindingSourceNode

#End Region
End Class
