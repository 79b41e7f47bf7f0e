' Keeps a splash form on screen for at least a minimum number of seconds, using a one-second timer
' as its clock. ShowSplashScreen resets the count and any close request, starts the timer and
' shows the form. CloseSplashScreen only records a request. Each tick adds a second, and the form
' closes on the first tick where a request is pending and the count has reached the minimum.
Imports Quarara.FPAnalysis.Core.UI

Public Class SplashScreenManager
    Implements IDisposable
    Implements ISplashScreenManager

#Region " Private Constants "

    ''' <summary>
    ''' Minimum seconds used until MinimumSecondsSplashShown is set.
    ''' </summary>
    Private Const DefaultDisplayTime As Integer = 1

#End Region

#Region " Private Data Elements "

    Private ManagedSplashScreen As Form

    Private WithEvents SplashShowTimer As Timer

    Private MinimumSplashDisplaySeconds As Integer

    ''' <summary>
    ''' Seconds counted by timer ticks since the last ShowSplashScreen; closing the form does not
    ''' reset it.
    ''' </summary>
    Private SplashDisplaySecondsCount As Integer

    Private CloseSplashRequested As Boolean

#End Region

#Region " IDisposable Support "

    ' To detect redundant calls
    Private disposedValue As Boolean

    ''' <summary>
    ''' Frees the form and timer once; disposedValue is set even when called with disposing False,
    ''' where nothing is released.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' dispose managed state (managed objects).
                If Me.ManagedSplashScreen IsNot Nothing Then
                    Me.ManagedSplashScreen.Dispose()
                    Me.ManagedSplashScreen = Nothing
                End If
                If Me.SplashShowTimer IsNot Nothing Then
                    Me.SplashShowTimer.Dispose()
                    Me.SplashShowTimer = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

#End Region

#Region " Construction "
    ''' <summary>
    ''' Chains to the parameterless constructor so the timer and default minimum exist, then throws
    ''' ArgumentException unless the argument is also a Form.
    ''' </summary>
    Public Sub New(splashScreen As ISplashScreen)
        Me.New()
        If TryCast(splashScreen, Form) Is Nothing Then
            ThrowSplashScreenConstructorParamaterIsNotCastableToForm(splashScreen)
        End If
        Me.ManagedSplashScreen = DirectCast(splashScreen, Form)
    End Sub

    ''' <summary>
    ''' The timer gets a 1000 ms interval but stays disabled until ShowSplashScreen runs.
    ''' </summary>
    Public Sub New()
        Me.ManagedSplashScreen = Nothing
        SplashShowTimer = New Timer
        SplashShowTimer.Interval = 1000
        Me.MinimumSplashDisplaySeconds = DefaultDisplayTime
    End Sub

    Private Sub ThrowSplashScreenConstructorParamaterIsNotCastableToForm(splashScreen As ISplashScreen)
        Throw New ArgumentException(String.Format("{0} can not be cast as a System.Windows.Forms.Form implementing ISplashScreen.",
                                                  splashScreen.GetType.Name), "splashScreen")
    End Sub


#End Region

#Region " Properties "

    Public WriteOnly Property MinimumSecondsSplashShown As Integer Implements ISplashScreenManager.MinimumSecondsSplashShown
        Set(value As Integer)
            Me.MinimumSplashDisplaySeconds = value
        End Set
    End Property

    Public Property SplashForm As ISplashScreen Implements ISplashScreenManager.SplashForm
        Get
            Return DirectCast(Me.ManagedSplashScreen, ISplashScreen)
        End Get
        Set(value As ISplashScreen)
            If TryCast(value, Form) Is Nothing Then
                ThrowSplashScreenPropertyAssignmentIsNotCastableToForm(value)
            End If
            Me.ManagedSplashScreen = DirectCast(value, Form)
        End Set
    End Property

    Private Sub ThrowSplashScreenPropertyAssignmentIsNotCastableToForm(splashScreen As ISplashScreen)
        Throw New InvalidCastException(String.Format("{0} can not be cast as a System.Windows.Forms.Form implementing ISplashScreen.",
                                                     splashScreen.GetType.Name))
    End Sub

    Public ReadOnly Property SplashReadyToClose As Boolean Implements ISplashScreenManager.SplashReadyToClose
        Get
            ' Example: with a minimum of 3, the count reaches 3 on the third tick after showing;
            ' with the default of 1, on the first tick.
            Return Me.SplashDisplaySecondsCount >= Me.MinimumSplashDisplaySeconds
        End Get
    End Property

    Public ReadOnly Property SplashVisible As Boolean Implements ISplashScreenManager.SplashVisible
        Get
            If Me.SplashForm Is Nothing Then Return False
            Return Me.ManagedSplashScreen.Visible
        End Get
    End Property


#End Region

#Region " Methods "

    ''' <summary>
    ''' Throws if no form is set; a call while the form is visible returns early and leaves the
    ''' count and request as they were.
    ''' </summary>
    Public Sub ShowSplashScreen() Implements ISplashScreenManager.ShowSplashScreen
        If Me.SplashForm Is Nothing Then
            ThrowSplashScreenIsEmptyException()
        End If
        If Me.SplashVisible Then Exit Sub
        Me.SplashDisplaySecondsCount = 0
        Me.CloseSplashRequested = False
        Me.SplashShowTimer.Enabled = True
        Me.ManagedSplashScreen.Show()
        ' Pumps pending messages so the form can paint before the caller's work continues on this
        ' thread.
        Application.DoEvents()
    End Sub

    Private Sub ThrowSplashScreenIsEmptyException()
        Throw New NullReferenceException("SplashScreen has not been assigned an ISplashScreen instance.")
    End Sub

    ''' <summary>
    ''' Only flags the request; the form closes on a later tick once the minimum has passed, so this
    ''' returns before the form is gone.
    ''' </summary>
    Public Sub CloseSplashScreen() Implements ISplashScreenManager.CloseSplashScreen
        Me.CloseSplashRequested = True
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub SplashShowTimer_Tick(sender As Object, e As EventArgs) Handles SplashShowTimer.Tick
        Me.SplashDisplaySecondsCount += 1
        If Me.SplashForm Is Nothing Then Exit Sub
        ' Example: with a minimum of 2 and a close request right after showing, tick 1 leaves the
        ' count at 1 and does nothing, and tick 2 reaches 2 and closes the form.
        If Me.CloseSplashRequested AndAlso Me.SplashReadyToClose Then
            Me.ManagedSplashScreen.Close()
        End If
    End Sub

#End Region

End Class
