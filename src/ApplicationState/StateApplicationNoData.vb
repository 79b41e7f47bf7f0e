' State for an unreachable or unset data source: the status bar shows the database as unavailable
' with the selections blanked, and each CheckForStateChange moves to the data-ready state once the
' context can connect.
Imports Quarara.FPAnalysis.Core.UI

Namespace ApplicationState

  Public Class StateApplicationNoData
    Inherits FPAnalysisStateApplication

    ''' <summary>
    ''' Copies only the context from the previous state, so selections start empty here.
    ''' </summary>
    Public Sub New(applicationState As IApplicationState)
      Me.New(applicationState.StateContext)
    End Sub

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New(context)
    End Sub

    Public Overrides Sub CheckForStateChange()
      With StateContext
        If .CanConnectToDataSource Then
          .CurrentApplicationState = New StateApplicationDataReady(Me)
        End If
      End With
    End Sub

    Public Overrides Sub UpdateUI()
      MyBase.UpdateUI()
      With StateForm
        .MainStatusSelectedOrganization = String.Empty
        .MainStatusSelectedPeriod = String.Empty
        .MainStatusDataSourceName = "Database Unavailable"
        .MainStatusDataSourceToolTip = "Database cannot be reached or is unspecified."
      End With
    End Sub

  End Class

End Namespace
