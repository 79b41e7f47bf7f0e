<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RibbonFormMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents C1SplitterPanelTaskGuide As C1.Win.C1SplitContainer.C1SplitterPanel
    Friend WithEvents C1SplitContainerAllocationsJustifications As C1.Win.C1SplitContainer.C1SplitContainer
End Class
