' Startup state that shows loading placeholders until FinishedLoading is called, then gives the
' context a data-ready or a no-data state depending on whether the data source can be reached.
Imports Quarara.FPAnalysis.Core.UI


Namespace ApplicationState

  Public Class StateApplicationLoading
    Inherits FPAnalysisStateApplication

    Private StateIsFinishedLoading As Boolean = False

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New(context)
    End Sub

    Public Overridable ReadOnly Property IsFinishedLoading As Boolean
      Get
        Return StateIsFinishedLoading
      End Get
    End Property

    Public Overridable Sub FinishedLoading()
      StateIsFinishedLoading = True
      CheckForStateChange()
    End Sub

    ''' <summary>
    ''' Before FinishedLoading is called, OpenDataSource and CloseDataSource still update the path
    ''' but never change the state.
    ''' </summary>
    Public Overrides Sub CheckForStateChange()
      If StateIsFinishedLoading Then
        ChangeCurrentApplicationState()
      End If
    End Sub

    ''' <summary>
    ''' The new state is built from this state's context, and once it is assigned, the loading state
    ''' is no longer the context's current state.
    ''' </summary>
    Private Sub ChangeCurrentApplicationState()
      With StateContext
        If .CanConnectToDataSource Then
          .CurrentApplicationState = New StateApplicationDataReady(Me)
        Else
          .CurrentApplicationState = New StateApplicationNoData(Me)
        End If
      End With
    End Sub

    Public Overrides Sub UpdateUI()
      MyBase.UpdateUI()
      With StateForm
        .MainStatusSelectedOrganization = String.Empty
        .MainStatusSelectedPeriod = String.Empty
        .MainStatusDataSourceName = "Loading..."
        .MainStatusDataSourceToolTip = "Loading application and accessing initial data."
      End With
    End Sub

  End Class

End Namespace
