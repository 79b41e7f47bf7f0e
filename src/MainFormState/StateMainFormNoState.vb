' Stands for the form having no content state. It has no ContentControl, so StateChangeCheck only
' records the selected state on the form. It skips the inherited check, which would hide the
' missing panel.
Imports Quarara.FPAnalysis.Core
Imports Quarara.FPAnalysis.Core.UI
Imports C1.Win.C1Sizer

Namespace MainFormState
    Public Class StateMainFormNoState
        Inherits FPAnalysisStateMainForm

        Public Sub New(stateForm As IMainForm)
            Me.StateForm = stateForm

        End Sub

        Public Overrides Sub StateChangeCheck(selectedState As IMainFormState)
            If Not StateForm.FormState.Equals(selectedState) Then
                StateForm.FormState = selectedState
            End If

        End Sub

        ''' <summary>
        ''' With no ContentControl, there is no panel to enable.
        ''' </summary>
        Public Overrides Sub UpdateUI()
        End Sub

    End Class
End Namespace
