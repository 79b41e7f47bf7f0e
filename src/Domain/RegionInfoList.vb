Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Read-only list of all regions, in the order the query returns them.
  ''' </summary>
  <Serializable()>
  Public Class RegionInfoList
    Inherits ReadOnlyListBase(Of RegionInfoList, RegionInfoItem)

    ''' <summary>
    ''' Runs DataPortal_Fetch through the data portal, with the factory wrapped in criteria. Each
    ''' call queries the data layer again and returns a new list.
    ''' </summary>
    Public Shared Function GetAllRegionsInfoList(dalFactory As IDalFactory) As RegionInfoList
      Return DataPortal.Fetch(Of RegionInfoList)(New RegionInfoListCriteria(dalFactory))
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Carries the factory as a registered property, so it travels with the criteria to wherever
    ''' the data portal runs DataPortal_Fetch.
    ''' </summary>
    <Serializable()>
    Private Class RegionInfoListCriteria
      Inherits CriteriaBase(Of RegionInfoListCriteria)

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
    ''' The nested Using blocks close the reader before the data provider that produced it.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As RegionInfoListCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IRegionData = factory.CreateDataProvider(Of Data.IRegionData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchInfoList())
          ' A read-only list rejects Add, so the flag is lowered only while rows are loaded. It is
          ' raised again afterward so callers cannot change the list.
          IsReadOnly = False
          While reader.Read()
            ' FetchChild creates a RegionInfoItem and runs its Child_Fetch on the row the loop has
            ' just read.
            Add(DataPortal.FetchChild(Of RegionInfoItem)(reader))
          End While
          IsReadOnly = True
        End Using
      End Using
    End Sub

  End Class

  ''' <summary>
  ''' One region row. Every setter is private, and values come only from Child_Fetch.
  ''' </summary>
  <Serializable()>
  Public Class RegionInfoItem
    Inherits ReadOnlyBase(Of RegionInfoItem)
    Implements IRegionInfoItem

    Public Shared ReadOnly IdProperty As PropertyInfo(Of Guid) = RegisterProperty(Of Guid)(Function(c) c.Id)
    Public Property Id As Guid Implements IRegionInfoItem.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Guid)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Code)
    Public Property Code As String Implements IRegionInfoItem.Code
      Get
        Return GetProperty(CodeProperty)
      End Get
      Private Set(value As String)
        LoadProperty(CodeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly NameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Name)
    Public Property Name As String Implements IRegionInfoItem.Name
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
    ''' Reads the current row. SafeDataReader turns null columns into Guid.Empty or an empty string.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      LoadProperty(IdProperty, reader.GetGuid("Id"))
      LoadProperty(CodeProperty, reader.GetString("Code"))
      LoadProperty(NameProperty, reader.GetString("Name"))
    End Sub

  End Class

End Namespace
