' Declares a disposable splash controller: a write-only minimum display time, readiness and
' visibility flags, the splash form, and show and close calls.
Namespace Core.UI

    Public Interface ISplashScreenManager

        Inherits IDisposable

        WriteOnly Property MinimumSecondsSplashShown As Integer

        ReadOnly Property SplashReadyToClose As Boolean
        ReadOnly Property SplashVisible As Boolean

        Property SplashForm As ISplashScreen


        Sub CloseSplashScreen()


        Sub ShowSplashScreen()

    End Interface

End Namespace
