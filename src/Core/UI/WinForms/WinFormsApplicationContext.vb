' Windows Forms application context that starts the application, optionally with a splash screen,
' holds the main form and the current application state, and runs the message loop. Construction
' raises Starting. Initialize then raises Initializing, stores the state, lets a subclass build
' the main form, initializes that form, registers the about and options screens, raises
' Initialized and closes the splash screen; Run starts the loop. The main form must be a Form, and
' it receives a back-reference to this context when assigned.
Imports System.Windows.Forms
Imports Quarara.FPAnalysis.Core.UI

Namespace Core.UI.WinForms

  Public Class WinFormsApplicationContext
    Inherits ApplicationContext
    Implements Quarara.FPAnalysis.Core.UI.IApplicationContext

#Region " Event Declarations "

    Public Event Starting As EventHandler Implements IApplicationContext.Starting

    Public Event Initialized As EventHandler Implements IApplicationContext.Initialized

    Public Event Initializing As EventHandler Implements IApplicationContext.Initializing

#End Region

#Region " Private Backing Store Variables "

    Private ContextApplicationIsInitialized As Boolean = False

    Private ContextSplashScreenManager As ISplashScreenManager = Nothing

    Private ContextCurrentApplicationState As IApplicationState = Nothing

#End Region

#Region " Constructors "

    Public Sub New(ByVal splashScreenManager As ISplashScreenManager)
      ' MyClass.New raises Starting during construction, before any caller can attach a handler,
      ' so only an OnStarting override can react to it.
      MyClass.New()
      ' Must not be Nothing: ShowSplashScreen uses this field directly, not the
      ' SplashScreenManager property that supplies a default.
      Me.ContextSplashScreenManager = splashScreenManager
      Me.ShowSplashScreen()
    End Sub

    Public Sub New(ByVal mainForm As IMainForm)
      MyClass.New()
      ' Rejected before assignment, because the base ApplicationContext accepts only a Form.
      If TryCast(mainForm, Form) Is Nothing Then
        ThrowMainFormConstructorParamaterIsNotCastableToForm(mainForm)
      End If
      MyBase.MainForm = DirectCast(mainForm, Form)
      mainForm.ApplicationContext = Me
    End Sub

    Private Sub ThrowMainFormConstructorParamaterIsNotCastableToForm(ByVal mainForm As IMainForm)
      Throw New ArgumentException(String.Format("{0} can not be cast as a System.Windows.Forms.Form.", mainForm.GetType.Name), "mainForm")
    End Sub

    Public Sub New()
      MyBase.New()
      Me.OnStarting()
    End Sub

#End Region

#Region " Public Readonly Properties "

    Public Overridable ReadOnly Property IsInitialized() As Boolean Implements IApplicationContext.IsInitialized
      Get
        Return ContextApplicationIsInitialized
      End Get
    End Property

    ''' <summary>
    ''' Gets or sets the <see cref="IApplicationState"/> object to be used by the concrete application.
    ''' </summary>
    Public Overridable Property CurrentApplicationState As IApplicationState Implements IApplicationContext.CurrentApplicationState
      Get
        Return ContextCurrentApplicationState
      End Get
      Set(value As IApplicationState)
        ' Nothing is ignored, so the current state can be replaced but never cleared.
        If value IsNot Nothing Then
          ContextCurrentApplicationState = value
        End If
      End Set
    End Property

    Public Overridable Shadows Property MainForm As IMainForm Implements IApplicationContext.MainForm
      Get
        ' Returns Nothing when no form is set; a Form that does not implement IMainForm makes the
        ' DirectCast throw InvalidCastException.
        Return DirectCast(MyBase.MainForm, IMainForm)
      End Get
      Set(value As IMainForm)
        If TryCast(value, Form) Is Nothing Then
          ThrowMainFormPropertySetValueIsNotCastableToForm(value)
        End If
        MyBase.MainForm = DirectCast(value, Form)
        ' Reads back through this property, so the back-reference is set on the form just stored.
        Me.MainForm.ApplicationContext = Me
      End Set
    End Property

    Private Sub ThrowMainFormPropertySetValueIsNotCastableToForm(ByVal mainForm As IMainForm)
      Throw New InvalidCastException(String.Format("{0} can not be cast as a System.Windows.Forms.Form.", mainForm.GetType.Name))
    End Sub

#End Region

#Region " Public Properties "

    Public Overridable Property SplashScreenManager As ISplashScreenManager Implements IApplicationContext.SplashScreenManager
      Get
        ' in case one was not assigned by constructor
        If Me.ContextSplashScreenManager Is Nothing Then
          ' Created lazily, so CloseSplashScreen has a manager even when none was given; in that
          ' case it closes a newly created one.
          Me.ContextSplashScreenManager = New SplashScreenManager()
        End If
        Return ContextSplashScreenManager
      End Get
      Set(value As ISplashScreenManager)
        ContextSplashScreenManager = value
      End Set
    End Property

#End Region

#Region " IApplicationContext Methods "

    Public Overridable ReadOnly Property ApplicationTitle As String Implements IApplicationContext.ApplicationTitle
      Get
        Return String.Empty
      End Get
    End Property

    Public Overridable Function GetApplicationSetting(Of T)(settingKey As String) As T Implements IApplicationContext.GetApplicationSetting
      ' Subclasses that read settings must override this, since the base throws for every key.
      Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' Order matters here. The state is set before SetUpMainForm so an override can use it, and the
    ''' main form must exist after SetUpMainForm or initialization stops with an exception before
    ''' Initialized is raised. A Nothing state throws before Initializing is raised.
    ''' </summary>
    Public Overridable Sub Initialize(ByVal applicationState As IApplicationState) Implements IApplicationContext.Initialize
      If applicationState Is Nothing Then
        ThrowNoApplicationStateException()
      End If
      Me.OnInitializing()
      Me.CurrentApplicationState = applicationState
      Me.SetUpMainForm()
      If Me.MainForm Is Nothing Then
        ThrowMainFormIsEmptyException()
      End If
      Me.MainForm.Initialize()
      Me.RegisterAboutScreen()
      Me.RegisterOptionsScreen()
      Me.OnInitialized()
      Me.CloseSplashScreen()
    End Sub

    Private Sub ThrowNoApplicationStateException()
      Throw New ArgumentNullException("applicationState", "A starting application state must be provided.")
    End Sub

    Private Sub ThrowMainFormIsEmptyException()
      Throw New NullReferenceException("MainForm property has not been assigned an instance of an IMainForm.")
    End Sub

    Public Overridable Sub ShowSplashScreen()
      ContextSplashScreenManager.ShowSplashScreen()
    End Sub

    Public Overridable Sub SetUpMainForm()
      ' nothing done in base class 
    End Sub

    Public Overridable Sub RegisterAboutScreen()
      ' empty in base for optional override
    End Sub

    Public Overridable Sub RegisterOptionsScreen()
      ' empty in base for optional override
    End Sub

    Public Overridable Sub ShowAbout(sender As Object, e As EventArgs)
      ' empty in base for optional override 
    End Sub

    Public Overridable Sub OnShowOptions(sender As Object, e As EventArgs)
      ' empty in base for optional override 
    End Sub

    Public Overridable Sub CloseSplashScreen()
      With Me.SplashScreenManager
        .CloseSplashScreen()
        ' Pumps messages until the manager reports the splash screen hidden, so Initialize returns
        ' only after it is gone.
        While .SplashVisible
          Application.DoEvents()
        End While
      End With
    End Sub

    Public Overridable Sub Run() Implements IApplicationContext.Run
      If Me.MainForm Is Nothing Then
        ThrowMainFormIsEmptyException()
      End If
      ' Blocks while running the message loop for this context, which ends when the main form
      ' closes.
      Application.Run(Me)
    End Sub

    Public Overridable Sub OnStarting()
      RaiseEvent Starting(Me, New EventArgs())
    End Sub

    Public Overridable Sub OnInitialized()
      ' Pending messages are processed before handlers run. IsInitialized becomes True only after
      ' the event, so Initialized handlers still read False.
      Application.DoEvents()
      RaiseEvent Initialized(Me, New EventArgs)
      ContextApplicationIsInitialized = True
    End Sub

    Public Overridable Sub OnInitializing()
      RaiseEvent Initializing(Me, New EventArgs())
    End Sub

#End Region

#Region " IDisposable Support "
    Private disposedValue As Boolean ' To detect redundant calls

    Protected Overrides Sub Dispose(disposing As Boolean)
      ' The base dispose runs on every call; the splash manager is disposed only on the first call
      ' where disposing is True.
      MyBase.Dispose(disposing)
      If Not Me.disposedValue Then
        If disposing Then
          If Me.ContextSplashScreenManager IsNot Nothing Then
            Me.ContextSplashScreenManager.Dispose()
            Me.ContextSplashScreenManager = Nothing
          End If
        End If
      End If
      Me.disposedValue = True
    End Sub

#End Region

  End Class

End Namespace
