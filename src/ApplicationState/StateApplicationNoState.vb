' Minimal state with no transitions; CheckForStateChange falls through to the base version, which
' throws NotImplementedException.
Imports Quarara.FPAnalysis.Core.UI


Namespace ApplicationState

  Public Class StateApplicationNoState
    Inherits FPAnalysisStateApplication

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New(context)
    End Sub

  End Class

End Namespace
