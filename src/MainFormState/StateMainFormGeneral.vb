' Shows the general panel. After the base rule sets whether it is enabled, UpdateUI makes it
' visible inside a suspended layout; no section, help topic or savable flag is tracked.
Imports Quarara.FPAnalysis.Core
Imports C1.Win.C1Sizer

Namespace MainFormState
    Public Class StateMainFormGeneral
        Inherits FPAnalysisStateMainForm

        Public Sub New(stateForm As Core.UI.IMainForm, contentControl As Control)
            Me.StateForm = stateForm
            Me.ContentControl = contentControl
        End Sub

        Public Overrides Sub UpdateUI()
            MyBase.UpdateUI()
            With CType(StateForm, Form)
                .SuspendLayout()
                ContentControl.Visible = True
                .ResumeLayout()
            End With

        End Sub

    End Class

End Namespace
