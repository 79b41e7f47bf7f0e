Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Read-only root naming the report of a reservation (and period); the sections are fetched by
  ''' its Id. A fetch that finds no report row throws.
  ''' </summary>
  <Serializable()>
  Public Class FPAReport
    Inherits ReadOnlyBase(Of FPAReport)
    Implements IFPAReport

    ''' <summary>
    ''' GetProperty applies CSLA's read-authorization check. Values arrive only through LoadProperty
    ''' in Load.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IFPAReport.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OrganizationIDProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.OrganizationID)
    Public Property OrganizationID As String Implements IFPAReport.OrganizationID
      Get
        Return GetProperty(OrganizationIDProperty)
      End Get
      Private Set(value As String)
        LoadProperty(OrganizationIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PeriodIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.PeriodID)
    Public Property PeriodID As Integer Implements IFPAReport.PeriodID
      Get
        Return GetProperty(PeriodIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(PeriodIDProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Sends FPAReportCriteria, so the data portal runs the first DataPortal_Fetch overload. If the
    ''' reservation has no report, the call throws InvalidOperationException.
    ''' </summary>
    Public Shared Function GetFPAReportForReservationCode(dalFactory As IDalFactory, reservationCode As String) As FPAReport
      Return DataPortal.Fetch(Of FPAReport)(New FPAReportCriteria(dalFactory, reservationCode))
    End Function

    ''' <summary>
    ''' Follows the same path with FPAReportForPeriodCriteria. The criteria type alone decides which
    ''' DataPortal_Fetch overload runs.
    ''' </summary>
    Public Shared Function GetFPAReportForReservationCodeAndPeriodId(dalFactory As IDalFactory, reservationCode As String, periodId As Integer) As FPAReport
      Return DataPortal.Fetch(Of FPAReport)(New FPAReportForPeriodCriteria(dalFactory, reservationCode, periodId))
    End Function

    Private Sub New()
    End Sub

#Region " Data Access "

    ''' <summary>
    ''' Two criteria classes are needed because the data portal matches DataPortal_Fetch by the
    ''' criteria's type. The factory is a managed property so it travels with the reservation code.
    ''' </summary>
    <Serializable()>
    Private Class FPAReportCriteria
      Inherits CriteriaBase(Of FPAReportCriteria)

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

    ''' <summary>
    ''' Adds PeriodId to the reservation code. For example, reservation "R1" with period 3 reaches
    ''' FetchForReservationCodeAndPeriod("R1", 3).
    ''' </summary>
    <Serializable()>
    Private Class FPAReportForPeriodCriteria
      Inherits CriteriaBase(Of FPAReportForPeriodCriteria)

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

      Public Shared ReadOnly PeriodIdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.PeriodId)
      Public Property PeriodId As Integer
        Get
          Return ReadProperty(PeriodIdProperty)
        End Get
        Private Set(value As Integer)
          LoadProperty(PeriodIdProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory, reservationCode As String, periodId As Integer)
        Me.DalFactory = dalFactory
        Me.ReservationCode = reservationCode
        Me.PeriodId = periodId
      End Sub
    End Class

    ''' <summary>
    ''' The connection string is taken from the factory when the fetch runs, so DataSourcePath must
    ''' be set before the shared getter is called.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As FPAReportCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IFPAReportData = factory.CreateDataProvider(Of Data.IFPAReportData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchForReservationCode(criteria.ReservationCode))
          ' The missing-row message names the reservation, so the failure can be traced back to
          ' the request.
          Load(reader, $"No FPA report exists for reservation '{criteria.ReservationCode}'.")
        End Using
      End Using
    End Sub

    ''' <summary>
    ''' Mirrors the other overload; only the data call and the message differ.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As FPAReportForPeriodCriteria)
      Dim factory As IDalFactory = criteria.DalFactory
      Using dal As Data.IFPAReportData = factory.CreateDataProvider(Of Data.IFPAReportData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Using reader As New Csla.Data.SafeDataReader(dal.FetchForReservationCodeAndPeriod(criteria.ReservationCode, criteria.PeriodId))
          Load(reader, $"No FPA report exists for reservation '{criteria.ReservationCode}' and period {criteria.PeriodId}.")
        End Using
      End Using
    End Sub

    ''' <summary>
    ''' Both fetches share this method. It reads only the first row, so any further rows the query
    ''' returns are ignored.
    ''' </summary>
    Private Sub Load(reader As Csla.Data.SafeDataReader, missingMessage As String)
      ' An empty result throws before any property is loaded, so no half-filled report is
      ' returned. Example: period 3 for "R1" with no row throws "No FPA report exists for
      ' reservation 'R1' and period 3."
      If Not reader.Read() Then Throw New InvalidOperationException(missingMessage)
      ' If a column is null, SafeDataReader supplies 0 or an empty string instead of raising an
      ' error.
      LoadProperty(IdProperty, reader.GetInt32("Id"))
      LoadProperty(OrganizationIDProperty, reader.GetString("OrganizationID"))
      LoadProperty(PeriodIDProperty, reader.GetInt32("PeriodID"))
    End Sub

#End Region

  End Class

End Namespace
