' Declares the minimal state contract: a title, its context, and a UI refresh.
Namespace Core.UI

    Public Interface IApplicationState

        Property ApplicationTitle As String

        ReadOnly Property StateContext As IApplicationContext


        Sub UpdateUI()

    End Interface

End Namespace
