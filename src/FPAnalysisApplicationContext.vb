Imports System.Data.OleDb
Imports System.IO
Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Core.UI

''' <summary>
''' The program's context: joins the main form, the chosen data source and the factories.
''' </summary>
Public Class FPAnalysisApplicationContext
  Inherits Core.UI.WinForms.WinFormsApplicationContext
  Implements IWPAnalysisApplicationContext

  ''' <summary>
  ''' Kept as an empty string rather than Nothing, and AssignDataSourcePath maps Nothing to empty.
  ''' IsNullOrEmpty and Path.GetFileName therefore always see a string.
  ''' </summary>
  Private ContextDataSourcePath As String = String.Empty
  Private ContextApplicationFactory As IApplicationFactory
  ''' <summary>
  ''' Held as the concrete DalFactory so DataSourcePath can be set on it. AssignDalFactory's
  ''' DirectCast throws InvalidCastException for any other IDalFactory implementation.
  ''' </summary>
  Private ContextDalFactory As DalFactory

  Public Sub New(ByVal splashScreenManager As ISplashScreenManager)
    MyBase.New(splashScreenManager)
  End Sub

  Public Overrides ReadOnly Property ApplicationTitle As String
    Get
      Return My.Application.Info.Title
    End Get
  End Property

  Public ReadOnly Property DataSource As String Implements IWPAnalysisApplicationContext.DataSource
    Get
      Return ContextDataSourcePath
    End Get
  End Property

  Public ReadOnly Property DataSourceName As String Implements IWPAnalysisApplicationContext.DataSourceName
    Get
      ' An empty path gives an empty name.
      Return Path.GetFileName(ContextDataSourcePath)
    End Get
  End Property

  Public Shadows Property MainForm As IFPAnalysisMainForm Implements IWPAnalysisApplicationContext.MainForm
    Get
      ' Throws if the base MainForm is not an IFPAnalysisMainForm. SetUpMainForm assigns a
      ' RibbonFormMain.
      Return DirectCast(MyBase.MainForm, IFPAnalysisMainForm)
    End Get
    Set(value As IFPAnalysisMainForm)
      MyBase.MainForm = value
    End Set
  End Property

  Public ReadOnly Property ApplicationFactory As IApplicationFactory Implements IWPAnalysisApplicationContext.ApplicationFactory
    Get
      Return ContextApplicationFactory
    End Get
  End Property

  Public ReadOnly Property DalFactory As IDalFactory Implements IWPAnalysisApplicationContext.DalFactory
    Get
      Return ContextDalFactory
    End Get
  End Property

  ''' <summary>
  ''' True when a data source is chosen and a connection to it opens.
  ''' </summary>
  Public Function CanConnectToDataSource() As Boolean Implements IWPAnalysisApplicationContext.CanConnectToDataSource
    ' Both a path and a factory are required, and a missing one returns False before any
    ' connection is tried.
    If String.IsNullOrEmpty(ContextDataSourcePath) OrElse ContextDalFactory Is Nothing Then Return False
    Try
      ' Opens an OLE DB connection and closes it at once, using the factory's connection string.
      ' Any exception, such as a missing file or provider, becomes False instead of propagating.
      Using connection As New OleDbConnection(ContextDalFactory.CreateConnectionStringBuilder.ConnectionString)
        connection.Open()
      End Using
      Return True
    Catch
      Return False
    End Try
  End Function

  Public Sub AssignDataSourcePath(ByVal dataSourceFilePath As String) Implements IWPAnalysisApplicationContext.AssignDataSourcePath
    ContextDataSourcePath = If(dataSourceFilePath, String.Empty)
    ' Together with the call in AssignDalFactory, the factory gets the path whichever of the two
    ' is assigned second.
    If ContextDalFactory IsNot Nothing Then ContextDalFactory.DataSourcePath = ContextDataSourcePath
  End Sub

  Public Sub AssignApplicationFactory(ByVal factory As IApplicationFactory) Implements IWPAnalysisApplicationContext.AssignApplicationFactory
    ContextApplicationFactory = factory
  End Sub

  Public Sub AssignDalFactory(ByVal factory As IDalFactory) Implements IWPAnalysisApplicationContext.AssignDalFactory
    ContextDalFactory = DirectCast(factory, DalFactory)
    ' Re-applies the stored path, so a factory assigned after the path still receives it.
    AssignDataSourcePath(ContextDataSourcePath)
  End Sub

  Public Function CreateDomainFactoryAdapter(Of T)() As IDomainFactoryAdapter Implements IWPAnalysisApplicationContext.CreateDomainFactoryAdapter
    ' Needs AssignApplicationFactory to have run first, or ContextApplicationFactory is Nothing.
    Return ContextApplicationFactory.CreateDomainFactoryAdapter(Of T)()
  End Function

  Public Overrides Sub SetUpMainForm()
    ' Builds a new RibbonFormMain on each call.
    Me.MainForm = New RibbonFormMain()
  End Sub

End Class
