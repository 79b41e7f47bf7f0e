' Base class for application states: holds the context and a title, and supplies the default
' UpdateUI that writes the title to the main form.
Namespace Core.UI

  Public Class StateApplicationBase
    Implements IApplicationState

    Private ReadOnly StateApplicationContext As IApplicationContext
    Private StateApplicationTitle As String = String.Empty

    Public Sub New(ByVal context As IApplicationContext)
      MyBase.New()
      ' A missing context is rejected up front, since every property and UpdateUI go through it.
      If context Is Nothing Then
        ThrowContextParameterIsEmptyException()
      End If
      StateApplicationContext = context
      ' The title is copied once; later changes go only through ApplicationTitle and are not
      ' written back to the context.
      StateApplicationTitle = context.ApplicationTitle
    End Sub

    Private Sub ThrowContextParameterIsEmptyException()
      Throw New ArgumentNullException("context", "context parameter can not be empty.")
    End Sub

    Public Overridable ReadOnly Property StateContext As IApplicationContext Implements IApplicationState.StateContext
      Get
        Return StateApplicationContext
      End Get
    End Property

    Public Overridable ReadOnly Property StateForm As IMainForm

      Get
        Return StateContext.MainForm
      End Get

    End Property


    Public Overridable Property ApplicationTitle As String Implements IApplicationState.ApplicationTitle
      Get
        Return StateApplicationTitle
      End Get
      Set(value As String)
        StateApplicationTitle = value
      End Set
    End Property

    ''' <summary>
    ''' Derived states must override this, because OpenDataSource and CloseDataSource call it and
    ''' would otherwise throw.
    ''' </summary>
    Public Overridable Sub CheckForStateChange()
      Throw New NotImplementedException("Should override with implementation for method in derived class.")
    End Sub

    Public Overridable Sub UpdateUI() Implements IApplicationState.UpdateUI
      With StateForm
        .Text = ApplicationTitle
      End With
    End Sub

  End Class

End Namespace
