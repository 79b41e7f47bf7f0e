Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable root holding a report's contact information. Its interface has no SetDalFactory, so
  ''' the factory comes from the fetch criteria.
  ''' </summary>
  <Serializable()>
  Public Class FPAReportInformation
    Inherits BusinessBase(Of FPAReportInformation)
    Implements IFPAReportInformation

    ''' <summary>
    ''' A plain field, not a registered property, so it is outside the field manager and outside the
    ''' dictionary DataPortal_Update builds. Only the fetch sets it, so Save needs an object
    ''' obtained from GetFPAReportInformationForReservationCode.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

#Region " Business Methods "

    ''' <summary>
    ''' Id, OrganizationID and PeriodID have private setters and are loaded only by the fetch. The
    ''' contact fields below are the ones callers edit.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IFPAReportInformation.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OrganizationIDProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.OrganizationID)
    Public Property OrganizationID As String Implements IFPAReportInformation.OrganizationID
      Get
        Return GetProperty(OrganizationIDProperty)
      End Get
      Private Set(value As String)
        LoadProperty(OrganizationIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PeriodIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.PeriodID)
    Public Property PeriodID As Integer Implements IFPAReportInformation.PeriodID
      Get
        Return GetProperty(PeriodIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(PeriodIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ContactNameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.ContactName)
    ''' <summary>
    ''' SetProperty runs CSLA's authorization and rules and marks the object dirty. Being dirty is
    ''' what lets Save reach DataPortal_Update.
    ''' </summary>
    Public Property ContactName As String Implements IFPAReportInformation.ContactName
      Get
        Return GetProperty(ContactNameProperty)
      End Get
      Set(value As String)
        SetProperty(ContactNameProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PhoneProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Phone)
    Public Property Phone As String Implements IFPAReportInformation.Phone
      Get
        Return GetProperty(PhoneProperty)
      End Get
      Set(value As String)
        SetProperty(PhoneProperty, value)
      End Set
    End Property

    Public Shared ReadOnly EmailProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Email)
    Public Property Email As String Implements IFPAReportInformation.Email
      Get
        Return GetProperty(EmailProperty)
      End Get
      Set(value As String)
        SetProperty(EmailProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CompletedAsTeamProperty As PropertyInfo(Of Boolean) = RegisterProperty(Of Boolean)(Function(c) c.CompletedAsTeam)
    Public Property CompletedAsTeam As Boolean Implements IFPAReportInformation.CompletedAsTeam
      Get
        Return GetProperty(CompletedAsTeamProperty)
      End Get
      Set(value As Boolean)
        SetProperty(CompletedAsTeamProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CompletionDateProperty As PropertyInfo(Of DateTime) = RegisterProperty(Of DateTime)(Function(c) c.CompletionDate)
    Public Property CompletionDate As DateTime Implements IFPAReportInformation.CompletionDate
      Get
        Return GetProperty(CompletionDateProperty)
      End Get
      Set(value As DateTime)
        SetProperty(CompletionDateProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Single matches reader.GetFloat, which the fetch uses to load this value.
    ''' </summary>
    Public Shared ReadOnly TimeToCompleteProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.TimeToComplete)
    Public Property TimeToComplete As Single Implements IFPAReportInformation.TimeToComplete
      Get
        Return GetProperty(TimeToCompleteProperty)
      End Get
      Set(value As Single)
        SetProperty(TimeToCompleteProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CommentsProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Comments)
    Public Property Comments As String Implements IFPAReportInformation.Comments
      Get
        Return GetProperty(CommentsProperty)
      End Get
      Set(value As String)
        SetProperty(CommentsProperty, value)
      End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns a root object. A later Save on it writes back through DataPortal_Update with the
    ''' factory kept from this fetch.
    ''' </summary>
    Public Shared Function GetFPAReportInformationForReservationCode(dalFactory As IDalFactory, reservationCode As String) As FPAReportInformation
      Return DataPortal.Fetch(Of FPAReportInformation)(New FPAReportInformationCriteria(dalFactory, reservationCode))
    End Function

    Private Sub New()
    End Sub

#Region " Data Access "

    ''' <summary>
    ''' Carries the factory into the fetch, which copies it into DetailDalFactory for the later
    ''' update.
    ''' </summary>
    <Serializable()>
    Private Class FPAReportInformationCriteria
      Inherits CriteriaBase(Of FPAReportInformationCriteria)

      Public Shared ReadOnly DalFactoryProperty As PropertyInfo(Of IDalFactory) = RegisterProperty(Of IDalFactory)(Function(c) c.DalFactory)
      Public Property DalFactory As IDalFactory
        Get
          Return ReadProperty(DalFactoryProperty)
        End Get
        Private Set(value As IDalFactory)
          LoadProperty(DalFactoryProperty, value)
        End Set
      End Property

      Public Shared ReadOnly ReservationCodeProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.ReservationCode)
      Public Property ReservationCode As String
        Get
          Return ReadProperty(ReservationCodeProperty)
        End Get
        Private Set(value As String)
          LoadProperty(ReservationCodeProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory, reservationCode As String)
        Me.DalFactory = dalFactory
        Me.ReservationCode = reservationCode
      End Sub
    End Class

    Private Sub DataPortal_Fetch(criteria As FPAReportInformationCriteria)
      ' Stored on the object because the criteria are gone by the time DataPortal_Update needs a
      ' provider.
      DetailDalFactory = criteria.DalFactory
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchInformationForReservationCode(criteria.ReservationCode))
          ' Only the first row is used. An empty result throws with the reservation code, so no
          ' half-loaded object is returned.
          If Not reader.Read() Then Throw New InvalidOperationException($"No FPA report information exists for reservation '{criteria.ReservationCode}'.")
          ' BypassPropertyChecks suspends rule and authorization checks during loading.
          ' LoadProperty does not mark fields dirty, so the object starts out clean after the
          ' fetch.
          Using BypassPropertyChecks
            LoadProperty(IdProperty, reader.GetInt32("Id"))
            LoadProperty(OrganizationIDProperty, reader.GetString("OrganizationID"))
            LoadProperty(PeriodIDProperty, reader.GetInt32("PeriodID"))
            LoadProperty(ContactNameProperty, reader.GetString("ContactName"))
            LoadProperty(PhoneProperty, reader.GetString("Phone"))
            LoadProperty(EmailProperty, reader.GetString("Email"))
            LoadProperty(CompletedAsTeamProperty, reader.GetBoolean("CompletedAsTeam"))
            ' For null columns, SafeDataReader gives DateTime.MinValue for the date and 0 for
            ' TimeToComplete, so an unfilled report loads without error.
            LoadProperty(CompletionDateProperty, reader.GetDateTime("CompletionDate"))
            LoadProperty(TimeToCompleteProperty, reader.GetFloat("TimeToComplete"))
            LoadProperty(CommentsProperty, reader.GetString("Comments"))
          End Using
        End Using
      End Using
    End Sub

    ''' <summary>
    ''' Sends every registered property keyed by its name; UpdateInformation reads Id and the seven
    ''' contact fields.
    ''' </summary>
    Protected Overrides Sub DataPortal_Update()
      ' Uses the factory saved at fetch time, but builds the connection string now. DataSourcePath
      ' is therefore read at save time.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Dim args As New Dictionary(Of String, Object)
        ' Every registered managed property is included, including the read-only keys and
        ' unchanged fields; the DetailDalFactory field is not. With all ten properties registered,
        ' editing only Phone still sends ten entries, Id among them.
        For Each prop In FieldManager.GetRegisteredProperties
          args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
        Next
        dal.UpdateInformation(args)
      End Using
    End Sub

#End Region

  End Class

End Namespace
