' Adds a settable content control to the main form state.
Imports Quarara.FPAnalysis.Core.UI

Namespace MainFormState

    Public Interface IFPAnalysisMainFormState

        Inherits IMainFormState

        Property ContentControl As Control

    End Interface

End Namespace
