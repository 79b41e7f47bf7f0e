' Extends the application context with a data source path and name, a connection check, and the
' application and data-access factories, each set through its own Assign method.
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.Core.Data

Public Interface IWPAnalysisApplicationContext

    Inherits IApplicationContext

    Overloads ReadOnly Property DataSource As String
    Overloads ReadOnly Property DataSourceName As String
    ''' <summary>
    ''' Redeclares MainForm with the program's form type; code holding the base interface still sees
    ''' IMainForm.
    ''' </summary>
    Overloads Property MainForm As IFPAnalysisMainForm

    ReadOnly Property ApplicationFactory As IApplicationFactory
    ReadOnly Property DalFactory As IDalFactory


    Function CanConnectToDataSource() As Boolean


    Sub AssignDataSourcePath(ByVal dataSourceFilePath As String)

    Sub AssignApplicationFactory(ByVal factory As IApplicationFactory)
    Function CreateDomainFactoryAdapter(Of T)() As IDomainFactoryAdapter

    Sub AssignDalFactory(ByVal factory As IDalFactory)

End Interface
