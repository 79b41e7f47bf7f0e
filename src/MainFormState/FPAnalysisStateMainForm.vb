' Base for the main form's content states. Each state holds one ContentControl, hides it when the
' form moves to a different state, and enables it only while a data source is reachable and a
' report is loaded.
Imports Quarara.FPAnalysis.Core
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.ApplicationState
Imports C1.Win.C1Sizer

Namespace MainFormState
    Public Class FPAnalysisStateMainForm
        Inherits StateMainFormBase
        Implements IFPAnalysisMainFormState

        Public Overridable Property ContentControl As Control Implements IFPAnalysisMainFormState.ContentControl

        Public Overrides Sub StateChangeCheck(selectedState As IMainFormState)
            If Not StateForm.FormState.Equals(selectedState) Then
                ContentControl.Visible = False
            End If
            MyBase.StateChangeCheck(selectedState)
        End Sub

        Public Overrides Sub UpdateUI()
            ' AndAlso short-circuits, so FPAReportIsLoaded is not read when no connection is
            ' possible.
            ContentControl.Enabled = CType(StateForm, IFPAnalysisMainForm).ApplicationContext.CanConnectToDataSource() _
                AndAlso CType(StateForm.ApplicationState, IFPAnalysisApplicationState).FPAReportIsLoaded
        End Sub

    End Class
End Namespace
