Imports Quarara.Core.Data

''' <summary>
''' The program's start: splash, context, factories, the loading state and the main window.
''' </summary>
Public Module Program

  <STAThread()>
  Public Sub Main()
    Application.EnableVisualStyles()
    Application.SetCompatibleTextRenderingDefault(False)
    Using context = Start()
      context.Run()
    End Using
  End Sub

  ''' <summary>
  ''' Builds the context with its factories and main form, and leaves the loading state behind.
  ''' </summary>
  Public Function Start() As FPAnalysisApplicationContext
    log4net.Config.XmlConfigurator.Configure()
    Dim splash As New SplashScreen()
    With My.Application.Info
      splash.ApplicationTitle = .Title
      splash.ApplicationSubtitle = .ProductName
      splash.ApplicationVersion = .Version
      splash.ApplicationCopyRight = .Copyright
    End With
    Dim context As New FPAnalysisApplicationContext(New SplashScreenManager(splash))
    context.AssignDalFactory(New DalFactory(New DalInformation()))
    context.AssignApplicationFactory(New FPAnalysisApplicationFactory())
    Dim loading As New ApplicationState.StateApplicationLoading(context)
    context.Initialize(loading)
    loading.FinishedLoading()
    Return context
  End Function

End Module
