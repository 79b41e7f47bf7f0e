Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Read-only list of the agencies of one region, in the order the query returns them.
  ''' </summary>
  <Serializable()>
  Public Class AgencyInfoList
    Inherits ReadOnlyListBase(Of AgencyInfoList, AgencyInfoItem)

    ''' <summary>
    ''' Goes through the CSLA data portal, which picks the DataPortal_Fetch overload whose parameter
    ''' type matches AgencyInfoListCriteria. The factory travels inside the criteria so the fetch
    ''' can open its own provider.
    ''' </summary>
    Public Shared Function GetAgencyInfoListForRegionCode(dalFactory As IDalFactory, regionCode As String) As AgencyInfoList
      Return DataPortal.Fetch(Of AgencyInfoList)(New AgencyInfoListCriteria(dalFactory, regionCode))
    End Function

    ''' <summary>
    ''' Private, so callers must use the shared getter; the data portal creates the instance itself.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Marked Serializable so the data portal can pass it with the fetch request. It holds the two
    ''' values the fetch needs.
    ''' </summary>
    <Serializable()>
    Private Class AgencyInfoListCriteria
      Inherits CriteriaBase(Of AgencyInfoListCriteria)

      ''' <summary>
      ''' A managed property, so the value is kept by CSLA's field manager. ReadProperty and
      ''' LoadProperty read and write it without authorization checks.
      ''' </summary>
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

      Public Shared ReadOnly RegionCodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.RegionCode)
      Public Property RegionCode As String
        Get
          Return ReadProperty(RegionCodeProperty)
        End Get
        Private Set(value As String)
          LoadProperty(RegionCodeProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory, regionCode As String)
        Me.DalFactory = dalFactory
        Me.RegionCode = regionCode
      End Sub
    End Class

    ''' <summary>
    ''' The connection string is built from the factory when the fetch runs, so the factory's
    ''' DataSourcePath at that moment decides which database is read. The provider and the reader
    ''' are both disposed when the loop ends or throws.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As AgencyInfoListCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IAgencyData = factory.CreateDataProvider(Of Data.IAgencyData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchInfoListForRegionCode(criteria.RegionCode))
          ' Add is refused while the list is read-only, so the flag is lifted only for the loading
          ' loop.
          IsReadOnly = False
          While reader.Read()
            ' Each row becomes one child through AgencyInfoItem.Child_Fetch. A region with no
            ' agencies gives an empty list rather than an exception.
            Add(DataPortal.FetchChild(Of AgencyInfoItem)(reader))
          End While
          IsReadOnly = True
        End Using
      End Using
    End Sub

  End Class

  ''' <summary>
  ''' One agency row. It is filled only from a data reader, and none of its setters are open to
  ''' callers.
  ''' </summary>
  <Serializable()>
  Public Class AgencyInfoItem
    Inherits ReadOnlyBase(Of AgencyInfoItem)
    Implements IAgencyInfoItem

    Public Shared ReadOnly IdProperty As PropertyInfo(Of Guid) = RegisterProperty(Of Guid)(Function(c) c.Id)
    Public Property Id As Guid Implements IAgencyInfoItem.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Guid)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RegionCodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.RegionCode)
    Public Property RegionCode As String Implements IAgencyInfoItem.RegionCode
      Get
        Return GetProperty(RegionCodeProperty)
      End Get
      Private Set(value As String)
        LoadProperty(RegionCodeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Code)
    Public Property Code As String Implements IAgencyInfoItem.Code
      Get
        Return GetProperty(CodeProperty)
      End Get
      Private Set(value As String)
        LoadProperty(CodeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly NameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Name)
    Public Property Name As String Implements IAgencyInfoItem.Name
      Get
        Return GetProperty(NameProperty)
      End Get
      Private Set(value As String)
        LoadProperty(NameProperty, value)
      End Set
    End Property

    Private Sub New()
    End Sub

    ''' <summary>
    ''' SafeDataReader returns Guid.Empty or an empty string for a null column instead of throwing,
    ''' so a row with a null Name still loads.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      LoadProperty(IdProperty, reader.GetGuid("Id"))
      LoadProperty(RegionCodeProperty, reader.GetString("RegionCode"))
      LoadProperty(CodeProperty, reader.GetString("Code"))
      LoadProperty(NameProperty, reader.GetString("Name"))
    End Sub

  End Class

End Namespace
