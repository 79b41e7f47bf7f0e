' Dialog form for a report information object: the constructor stores the object and wires context
' help, the Load handler resets the CSLA action extender against it, and each button closes the
' form with OK or Cancel as its DialogResult.
Imports FPA_Domain = Quarara.FPAnalysis.Domain
Imports Csla

Public Class RibbonFormSpecifyContact

    ''' <summary>
    ''' Set in the constructor and read in Load, where a non-null value whose runtime type is not
    ''' FPAReportInformation makes the cast throw.
    ''' </summary>
    Private FormFPAReportInformation As FPA_Domain.IFPAReportInformation

    Public Sub New(ByVal reportInformation As FPA_Domain.IFPAReportInformation)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormFPAReportInformation = reportInformation
        InitializeTaskGuide()
    End Sub

    Private Sub InitializeTaskGuide()
        Dim map As New C1.Win.C1DynamicHelp.MapItem


        ' The help file is resolved from the executable's folder, not the working directory.
        Me.C1DynamicHelpTaskGuide.HelpSource = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "FPAnalysisT1.chm"
        Me.C1DynamicHelpTaskGuide.Resolver = New DynamicHelpCustomUIElementResolver()

        map.HelpTopicTrigger = C1.Win.C1DynamicHelp.HelpTopicTrigger.FormShown
        map.ItemType = C1.Win.C1DynamicHelp.MapItemType.UIElement
        map.ShowDefaultTopicFirst = True
        ' The topic is tied to the form itself and opens when the form is shown.
        map.UIElement = Me
        map.Url = "Documents/generalcontact.htm"
        map.UseDefaultTrigger = True

        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me, map)
    End Sub

    Private Sub C1ButtonOk_Click(sender As System.Object, e As System.EventArgs) Handles C1ButtonOk.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub C1ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles C1ButtonCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RibbonFormSpecifyContact_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CslaActionExtenderFPAReportInformation.ResetActionBehaviors(CType(Me.FormFPAReportInformation, FPA_Domain.FPAReportInformation))

    End Sub
End Class
