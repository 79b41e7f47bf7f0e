Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Read-only list of all report periods, in the order the query returns them.
  ''' </summary>
  <Serializable()>
  Public Class ReportPeriodList
    Inherits ReadOnlyListBase(Of ReportPeriodList, ReportPeriodInfoItem)

    ''' <summary>
    ''' Goes through the data portal with the factory in criteria, which ends in DataPortal_Fetch
    ''' below. Every call builds a new list from the data layer.
    ''' </summary>
    Public Shared Function GetAllReportPeriodList(dalFactory As IDalFactory) As ReportPeriodList
      Return DataPortal.Fetch(Of ReportPeriodList)(New ReportPeriodListCriteria(dalFactory))
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Criteria that only holds the factory. Registering it as a property lets it move with the
    ''' criteria through the data portal.
    ''' </summary>
    <Serializable()>
    Private Class ReportPeriodListCriteria
      Inherits CriteriaBase(Of ReportPeriodListCriteria)

      Public Shared ReadOnly DalFactoryProperty As PropertyInfo(Of IDalFactory) =
                             RegisterProperty(Of IDalFactory)(Function(c) c.DalFactory)
      Public Property DalFactory As IDalFactory
        Get
          Return ReadProperty(DalFactoryProperty)
        End Get
        Private Set(value As IDalFactory)
          LoadProperty(DalFactoryProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory)
        Me.DalFactory = dalFactory
      End Sub
    End Class

    ''' <summary>
    ''' Opens a data provider from the factory's connection string and reads the period rows. The
    ''' reader is disposed before the provider.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As ReportPeriodListCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IReportPeriodData = factory.CreateDataProvider(Of Data.IReportPeriodData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchInfoList())
          ' Add is refused while the list is read-only, so the flag is cleared for the loading
          ' loop and set again at the end.
          IsReadOnly = False
          While reader.Read()
            ' Each Read moves to the next row, and FetchChild has ReportPeriodInfoItem.Child_Fetch
            ' copy it into a new item.
            Add(DataPortal.FetchChild(Of ReportPeriodInfoItem)(reader))
          End While
          IsReadOnly = True
        End Using
      End Using
    End Sub

  End Class

  ''' <summary>
  ''' One report period row with read-only values, loaded only by Child_Fetch.
  ''' </summary>
  <Serializable()>
  Public Class ReportPeriodInfoItem
    Inherits ReadOnlyBase(Of ReportPeriodInfoItem)
    Implements IReportPeriodInfoItem

    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IReportPeriodInfoItem.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ReportYearProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.ReportYear)
    Public Property ReportYear As Int16 Implements IReportPeriodInfoItem.ReportYear
      Get
        Return GetProperty(ReportYearProperty)
      End Get
      Private Set(value As Int16)
        LoadProperty(ReportYearProperty, value)
      End Set
    End Property

    Public Shared ReadOnly DueDateProperty As PropertyInfo(Of DateTime) = RegisterProperty(Of DateTime)(Function(c) c.DueDate)
    Public Property DueDate As DateTime Implements IReportPeriodInfoItem.DueDate
      Get
        Return GetProperty(DueDateProperty)
      End Get
      Private Set(value As DateTime)
        LoadProperty(DueDateProperty, value)
      End Set
    End Property

    Private Sub New()
    End Sub

    ''' <summary>
    ''' SafeDataReader returns 0 for a null Id or ReportYear, and DateTime.MinValue for a null
    ''' DueDate. ReportYear must fit in Int16.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      LoadProperty(IdProperty, reader.GetInt32("Id"))
      LoadProperty(ReportYearProperty, reader.GetInt16("ReportYear"))
      LoadProperty(DueDateProperty, reader.GetDateTime("DueDate"))
    End Sub

  End Class

End Namespace
