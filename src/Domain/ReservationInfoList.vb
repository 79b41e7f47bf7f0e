Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Read-only list of the reservations of one agency, in the order the query returns them.
  ''' </summary>
  <Serializable()>
  Public Class ReservationInfoList
    Inherits ReadOnlyListBase(Of ReservationInfoList, ReservationInfoItem)

    ''' <summary>
    ''' Sends the factory and agency code through the data portal to DataPortal_Fetch. The data
    ''' layer filters the rows by the code; no filtering happens here.
    ''' </summary>
    Public Shared Function GetReservationInfoListForAgencyCode(dalFactory As IDalFactory, agencyCode As String) As ReservationInfoList
      Return DataPortal.Fetch(Of ReservationInfoList)(New ReservationInfoListCriteria(dalFactory, agencyCode))
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Carries both the factory and the agency code as registered properties, so they reach
    ''' DataPortal_Fetch together.
    ''' </summary>
    <Serializable()>
    Private Class ReservationInfoListCriteria
      Inherits CriteriaBase(Of ReservationInfoListCriteria)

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

      ''' <summary>
      ''' The agency code is passed unchanged to FetchInfoListForAgencyCode. What a null or empty
      ''' code returns depends on that call.
      ''' </summary>
      Public Shared ReadOnly AgencyCodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.AgencyCode)
      Public Property AgencyCode As String
        Get
          Return ReadProperty(AgencyCodeProperty)
        End Get
        Private Set(value As String)
          LoadProperty(AgencyCodeProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory, agencyCode As String)
        Me.DalFactory = dalFactory
        Me.AgencyCode = agencyCode
      End Sub
    End Class

    ''' <summary>
    ''' Opens the reservation data provider and loads every row the agency query returns. The reader
    ''' closes before the provider.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As ReservationInfoListCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IReservationData = factory.CreateDataProvider(Of Data.IReservationData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchInfoListForAgencyCode(criteria.AgencyCode))
          ' Add throws on a read-only list, so the flag is lowered only while the rows are added
          ' and then restored.
          IsReadOnly = False
          While reader.Read()
            ' For each row, FetchChild builds a ReservationInfoItem and lets its Child_Fetch read
            ' the row.
            Add(DataPortal.FetchChild(Of ReservationInfoItem)(reader))
          End While
          IsReadOnly = True
        End Using
      End Using
    End Sub

  End Class

  ''' <summary>
  ''' One reservation row. It keeps its own AgencyCode as the query returned it, and every setter is
  ''' private.
  ''' </summary>
  <Serializable()>
  Public Class ReservationInfoItem
    Inherits ReadOnlyBase(Of ReservationInfoItem)
    Implements IReservationInfoItem

    Public Shared ReadOnly IdProperty As PropertyInfo(Of Guid) = RegisterProperty(Of Guid)(Function(c) c.Id)
    Public Property Id As Guid Implements IReservationInfoItem.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Guid)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly AgencyCodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.AgencyCode)
    Public Property AgencyCode As String Implements IReservationInfoItem.AgencyCode
      Get
        Return GetProperty(AgencyCodeProperty)
      End Get
      Private Set(value As String)
        LoadProperty(AgencyCodeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Code)
    Public Property Code As String Implements IReservationInfoItem.Code
      Get
        Return GetProperty(CodeProperty)
      End Get
      Private Set(value As String)
        LoadProperty(CodeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly NameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Name)
    Public Property Name As String Implements IReservationInfoItem.Name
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
    ''' Copies the current row. SafeDataReader gives Guid.Empty or an empty string for null columns.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      LoadProperty(IdProperty, reader.GetGuid("Id"))
      LoadProperty(AgencyCodeProperty, reader.GetString("AgencyCode"))
      LoadProperty(CodeProperty, reader.GetString("Code"))
      LoadProperty(NameProperty, reader.GetString("Name"))
    End Sub

  End Class

End Namespace
