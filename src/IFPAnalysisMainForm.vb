' Declares the program's main window on top of IMainForm. It narrows the context and state to the
' program's own types. It also exposes the ribbon, task guide, staffing grid and status bar text
' so that state and context code can drive them without knowing the concrete form.
Imports Quarara.FPAnalysis.ApplicationState
Imports Quarara.FPAnalysis.Core.UI

Imports C1.Win.C1Ribbon
Imports C1.Win.C1DynamicHelp
Imports C1.Win.C1FlexGrid

Public Interface IFPAnalysisMainForm

    Inherits IMainForm

    ''' <summary>
    ''' These two reuse the IMainForm member names with narrower types; code holding only an
    ''' IMainForm reference sees the base versions.
    ''' </summary>
    Property ApplicationContext As IWPAnalysisApplicationContext
    ReadOnly Property ApplicationState As IFPAnalysisApplicationState

    Sub CalculateAllocationSums()

#Region "        Ribbon and ribbonbar."

    ReadOnly Property ApplicationRibbon As C1Ribbon

    ReadOnly Property ApplicationTabs As RibbonTabCollection
    ReadOnly Property ApplicationMenu As RibbonApplicationMenu
    ReadOnly Property ApplicationMenuSelectOrganization As RibbonButton
    ReadOnly Property ApplicationMenuSpecifyContact As RibbonButton

    ReadOnly Property ApplicationTaskGuide As C1DynamicHelp


#End Region

    ReadOnly Property ApplicationStaffingGrid As C1FlexGrid

#Region "        Status bar"

    Property MainStatusDataSourceName As String
    Property MainStatusDataSourceToolTip As String
    Property MainStatusSelectedOrganization As String
    Property MainStatusSelectedPeriod As String

#End Region

    ''' <summary>
    ''' A default indexed property, so form(someControl) reads or sets whether the save warning
    ''' shows for that content control.
    ''' </summary>
    Default Property SaveWarningVisibleFor(ByVal contentControl As Control) As Boolean

End Interface
