' Declares the controller that drives startup: Starting, Initializing and Initialized events,
' access to the current state, main form and splash manager, typed setting lookup, and Initialize,
' which takes a state, then Run.
Namespace Core.UI

    Public Interface IApplicationContext


        Event Starting As EventHandler


        Event Initializing As EventHandler


        Event Initialized As EventHandler

        ReadOnly Property IsInitialized As Boolean

        ReadOnly Property ApplicationTitle As String


        Property CurrentApplicationState As IApplicationState


        Property MainForm As IMainForm


        Property SplashScreenManager As ISplashScreenManager


        Function GetApplicationSetting(Of T)(settingKey As String) As T

        Sub Initialize(applicationState As IApplicationState)

        Sub Run()


    End Interface

End Namespace
