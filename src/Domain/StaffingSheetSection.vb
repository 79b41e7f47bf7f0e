Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable root of a report's staffing sheet: the sheet row, its detail rows and the section's
  ''' justifications. The sheet row itself is never written, so saving saves only the children.
  ''' </summary>
  <Serializable()>
  Public Class StaffingSheetSection
    Inherits BusinessBase(Of StaffingSheetSection)
    Implements IStaffingSheetSection

    ''' <summary>
    ''' Factory for opening data providers. It is set during fetch and by SetDalFactory, which also
    ''' passes it to both lists so their own save code has one.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

#Region " Business Methods "

    ''' <summary>
    ''' Key of the sheet row. Fetch loads it and then uses it as the key for the detail query, so it
    ''' must be loaded before that query runs.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IStaffingSheetSection.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Loaded from the sheet row, with no public setter. The justifications are fetched by
    ''' criteria.ReportId, not by this value.
    ''' </summary>
    Public Shared ReadOnly ReportIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReportID)
    Public Property ReportID As Integer Implements IStaffingSheetSection.ReportID
      Get
        Return GetProperty(ReportIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(ReportIDProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Registered as a child, so FieldManager.UpdateChildren includes this list when the section is
    ''' saved.
    ''' </summary>
    Public Shared ReadOnly StaffingSheetDetailsProperty As PropertyInfo(Of StaffingSheetSectionDetails) =
                           RegisterProperty(Of StaffingSheetSectionDetails)(Function(p) p.StaffingSheetDetails, "Staffing Sheet Details", RelationshipTypes.Child)
    Public ReadOnly Property StaffingSheetDetails As StaffingSheetSectionDetails Implements IStaffingSheetSection.StaffingSheetDetails
      Get
        Return GetProperty(StaffingSheetDetailsProperty)
      End Get
    End Property

    ''' <summary>
    ''' Also a child. Its rows come from a query by report id and section type, not by the sheet id.
    ''' </summary>
    Public Shared ReadOnly SectionJustificationsProperty As PropertyInfo(Of Justifications) =
                           RegisterProperty(Of Justifications)(Function(p) p.SectionJustifications, "Section Justifications", RelationshipTypes.Child)
    Public ReadOnly Property SectionJustifications As Justifications Implements IStaffingSheetSection.SectionJustifications
      Get
        Return GetProperty(SectionJustificationsProperty)
      End Get
    End Property

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' The data portal creates the object through the private constructor and runs DataPortal_Fetch
    ''' with these criteria. The caller gets either a loaded section or the exception thrown when no
    ''' sheet row exists.
    ''' </summary>
    Public Shared Function GetStaffingSheetSectionForReportId(dalFactory As IDalFactory, reportId As Integer) As StaffingSheetSection
      Return DataPortal.Fetch(Of StaffingSheetSection)(New StaffingSheetSectionForReportCriteria(dalFactory, reportId))
    End Function

    ''' <summary>
    ''' Private so code outside the class can't make an unloaded section; the data portal can still
    ''' call it.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Sets this object's factory and that of its two lists.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IStaffingSheetSection.SetDalFactory
      DetailDalFactory = dalFactory
      ' The Nothing checks skip a list that was never loaded.
      If StaffingSheetDetails IsNot Nothing Then StaffingSheetDetails.SetDalFactory(dalFactory)
      If SectionJustifications IsNot Nothing Then SectionJustifications.SetDalFactory(dalFactory)
    End Sub

#End Region

#Region " Data Access "

    ''' <summary>
    ''' Serializable because criteria travel through the data portal. The factory rides along
    ''' because DataPortal_Fetch receives nothing else from the caller.
    ''' </summary>
    <Serializable()>
    Private Class StaffingSheetSectionForReportCriteria
      Inherits CriteriaBase(Of StaffingSheetSectionForReportCriteria)

      Public Shared ReadOnly DalFactoryProperty As PropertyInfo(Of IDalFactory) =
                             RegisterProperty(Of IDalFactory)(Function(c) c.DalFactory)
      Public Property DalFactory As IDalFactory
        Get
          ' ReadProperty reads the value without the authorization check that GetProperty would
          ' make.
          Return ReadProperty(DalFactoryProperty)
        End Get
        Private Set(value As IDalFactory)
          LoadProperty(DalFactoryProperty, value)
        End Set
      End Property

      Public Shared ReadOnly ReportIdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReportId)
      Public Property ReportId As Integer
        Get
          Return ReadProperty(ReportIdProperty)
        End Get
        Private Set(value As Integer)
          LoadProperty(ReportIdProperty, value)
        End Set
      End Property

      Public Sub New(dalFactory As IDalFactory, reportId As Integer)
        Me.DalFactory = dalFactory
        Me.ReportId = reportId
      End Sub
    End Class

    ''' <summary>
    ''' Reads the sheet row, then its details by sheet id, then the justifications; each reader is
    ''' disposed before the next one opens.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As StaffingSheetSectionForReportCriteria)
      ' Stored first because it opens the provider below and is handed to the lists at the end.
      DetailDalFactory = criteria.DalFactory
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        ' This query must run before the detail query, which needs the Id loaded here. Only the
        ' first row is read.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchStaffingSectionForReportId(criteria.ReportId))
          If Not reader.Read() Then Throw New InvalidOperationException($"No staffing sheet exists for report {criteria.ReportId}.")
          Using BypassPropertyChecks
            ' LoadProperty sets values without running rules or marking the object dirty, so a
            ' freshly fetched section starts unchanged.
            LoadProperty(IdProperty, reader.GetInt32("Id"))
            LoadProperty(ReportIDProperty, reader.GetInt32("ReportID"))
          End Using
        End Using
        ' Id is the value just loaded from the sheet row. All three readers here are opened on the
        ' same provider.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchStaffingSectionSheetDetailForSheetId(Id))
          LoadProperty(StaffingSheetDetailsProperty, StaffingSheetSectionDetails.GetStaffingSheetSectionDetails(reader))
        End Using
        Using reader As New Csla.Data.SafeDataReader(dal.FetchJustificationsForReportIdAndSectionTypeId(criteria.ReportId, ReportSectionType.Staffing))
          LoadProperty(SectionJustificationsProperty, Justifications.GetJustifications(reader))
          ' Called after LoadProperty, so it acts on the list just loaded rather than on an empty
          ' property.
          SectionJustifications.SetParentKeys(criteria.ReportId, ReportSectionType.Staffing)
        End Using
      End Using
      ' Without this step the detail rows hold no factory, and their Child_Update would have none
      ' to open a provider with.
      SetDalFactory(DetailDalFactory)
    End Sub

    ''' <summary>
    ''' No data call writes the sheet row, so an update saves only the details and justifications.
    ''' </summary>
    Protected Overrides Sub DataPortal_Update()
      ' Calls each child field's save code; the details list hands the call on to its rows'
      ' Child_Update.
      FieldManager.UpdateChildren(Me)
    End Sub

#End Region

  End Class

End Namespace
