' State for a reachable data source: it shows the chosen organization, period and data source in
' the status bar, and falls back to the no-data state as soon as the context can no longer
' connect.
Imports Quarara.FPAnalysis.Core.UI

Namespace ApplicationState

  Public Class StateApplicationDataReady
    Inherits FPAnalysisStateApplication

    ''' <summary>
    ''' Only the context carries over; the previous state's selections and any loaded report are not
    ''' copied into the new instance.
    ''' </summary>
    Public Sub New(applicationState As IApplicationState)
      Me.New(applicationState.StateContext)
    End Sub

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New(context)
    End Sub

    Public Overrides Sub CheckForStateChange()
      With StateContext
        If Not .CanConnectToDataSource Then
          .CurrentApplicationState = New StateApplicationNoData(Me)
        End If
      End With
    End Sub

    Public Overrides Sub UpdateUI()
      MyBase.UpdateUI()
      With StateForm
        ' Reads SelectedPeriod whenever an organization is selected, so a period must be set along
        ' with it.
        If OrganizationIsSelected Then
          .MainStatusSelectedOrganization = SelectedOrganization.Name
          .MainStatusSelectedPeriod = SelectedPeriod.ReportYear.ToString
        Else
          .MainStatusSelectedOrganization = "Select reporting organization"
          .MainStatusSelectedPeriod = String.Empty
        End If
        .MainStatusDataSourceName = StateContext.DataSourceName
        .MainStatusDataSourceToolTip = StateContext.DataSource
      End With
    End Sub

  End Class

End Namespace
