Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable child list of the justifications of one report section. New rows need the report id
  ''' and section type, which the sections hand over with SetParentKeys after GetJustifications.
  ''' </summary>
  <Serializable()>
  Public Class Justifications
    Inherits BusinessListBase(Of Justifications, Justification)
    Implements IJustifications

    ''' <summary>
    ''' Handed to each new child in AddNewCore. SetDalFactory sets it.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory
    ''' <summary>
    ''' SetParentKeys must run before AddNew, or new rows get 0 and the enum's default value as
    ''' their keys.
    ''' </summary>
    Dim ListReportID As Integer
    Dim ListSectionType As ReportSectionType

    ''' <summary>
    ''' Private; GetJustifications creates the list itself.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Reads every row of the reader as a fetched (old) justification.
    ''' </summary>
    Public Shared Function GetJustifications(reader As Csla.Data.SafeDataReader) As Justifications
      ' Built with New rather than through the data portal. The caller owns the reader and
      ' disposes it after this returns.
      Dim list As New Justifications
      ' Reads until the reader is exhausted, so an empty result gives an empty list. The reader
      ' must be positioned before its first row.
      While reader.Read()
        ' FetchChild runs Justification.Child_Fetch on the current row and leaves the child marked
        ' old and clean. A later save then updates the row rather than inserting it.
        list.Add(DataPortal.FetchChild(Of Justification)(reader))
      End While
      Return list
    End Function

    ''' <summary>
    ''' Tells the list the report and section its new rows belong to.
    ''' </summary>
    Friend Sub SetParentKeys(reportId As Integer, sectionType As ReportSectionType)
      ' Only stored for rows added later; rows already loaded keep the keys read from the
      ' database.
      ListReportID = reportId
      ListSectionType = sectionType
    End Sub

    ''' <summary>
    ''' Stores the factory for future rows and passes it to every row already in the list.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IJustifications.SetDalFactory
      DetailDalFactory = dalFactory
      For Each item As Justification In Me
        item.SetDalFactory(dalFactory)
      Next
    End Sub

    ''' <summary>
    ''' The base creates and adds the child; it then gets a new Guid, this list's keys and factory.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
      Dim item As Justification = DirectCast(MyBase.AddNewCore(), Justification)
      ' Runs after the base has added the row. It gives the row its Guid key before Child_Insert
      ' sends that Id to CreateJustification.
      item.InitializeNew(ListReportID, ListSectionType, DetailDalFactory)
      Return item
    End Function

  End Class

  <Serializable()>
  Public Class Justification
    Inherits BusinessBase(Of Justification)
    Implements IJustification

    ''' <summary>
    ''' Used by Child_Insert, Child_Update and Child_DeleteSelf. It is Nothing until SetDalFactory
    ''' or InitializeNew sets it.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

    ''' <summary>
    ''' InitializeNew creates the Guid key on the client, so inserting does not wait for the
    ''' database to supply a key.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Guid) = RegisterProperty(Of Guid)(Function(c) c.Id)
    Public Property Id As Guid Implements IJustification.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Guid)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ReportIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReportID)
    Public Property ReportID As Integer Implements IJustification.ReportID
      Get
        Return GetProperty(ReportIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(ReportIDProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Held as the enum in memory and converted to and from Integer at the data boundary.
    ''' </summary>
    Public Shared ReadOnly ReportSectionIDProperty As PropertyInfo(Of ReportSectionType) =
                           RegisterProperty(Of ReportSectionType)(Function(c) c.ReportSectionID)
    Public Property ReportSectionID As ReportSectionType Implements IJustification.ReportSectionID
      Get
        Return GetProperty(ReportSectionIDProperty)
      End Get
      Private Set(value As ReportSectionType)
        LoadProperty(ReportSectionIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ItemProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Item)
    Public Property Item As String Implements IJustification.Item
      Get
        Return GetProperty(ItemProperty)
      End Get
      Set(value As String)
        SetProperty(ItemProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CommentProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Comment)
    Public Property Comment As String Implements IJustification.Comment
      Get
        Return GetProperty(CommentProperty)
      End Get
      Set(value As String)
        SetProperty(CommentProperty, value)
      End Set
    End Property

    Private Sub New()
    End Sub

    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IJustification.SetDalFactory
      DetailDalFactory = dalFactory
    End Sub

    Friend Sub InitializeNew(reportId As Integer, sectionType As ReportSectionType, dalFactory As IDalFactory)
      ' LoadProperty runs no rules and leaves the row as the base created it: new. It is therefore
      ' still inserted on save.
      LoadProperty(IdProperty, Guid.NewGuid())
      LoadProperty(ReportIDProperty, reportId)
      LoadProperty(ReportSectionIDProperty, sectionType)
      ' Item and Comment start as empty strings rather than Nothing, so DataArgs always sends a
      ' value for them.
      LoadProperty(ItemProperty, String.Empty)
      LoadProperty(CommentProperty, String.Empty)
      DetailDalFactory = dalFactory
    End Sub

#Region " Data Access "

    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      Using BypassPropertyChecks
        LoadProperty(IdProperty, reader.GetGuid("Id"))
        LoadProperty(ReportIDProperty, reader.GetInt32("ReportID"))
        ' The column is read as an Integer and cast to the enum. CType accepts any integer, even
        ' one with no named member.
        LoadProperty(ReportSectionIDProperty, CType(reader.GetInt32("ReportSectionID"), ReportSectionType))
        LoadProperty(ItemProperty, reader.GetString("Item"))
        LoadProperty(CommentProperty, reader.GetString("Comment"))
      End Using
    End Sub

    ''' <summary>
    ''' The keys CreateJustification and UpdateJustification read; the section goes as Integer.
    ''' </summary>
    Private Function DataArgs() As Dictionary(Of String, Object)
      ' Insert and update receive the same five keys. The Integer conversion lets the provider
      ' store the section without knowing the enum.
      Return New Dictionary(Of String, Object) From {
        {"Id", Id}, {"ReportID", ReportID}, {"ReportSectionID", CInt(ReportSectionID)},
        {"Item", Item}, {"Comment", Comment}}
    End Function

    ''' <summary>
    ''' Reached through the parent's FieldManager.UpdateChildren for rows that are new and not
    ''' deleted.
    ''' </summary>
    Private Sub Child_Insert()
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        dal.CreateJustification(DataArgs())
      End Using
    End Sub

    Private Sub Child_Update()
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        dal.UpdateJustification(DataArgs())
      End Using
    End Sub

    ''' <summary>
    ''' Deletes by the Guid alone. Each call opens and disposes its own provider.
    ''' </summary>
    Private Sub Child_DeleteSelf()
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        dal.DeleteJustification(Id)
      End Using
    End Sub

#End Region

  End Class

End Namespace
