Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable child list of the detail rows of one staffing sheet. Rows are only updated, never
  ''' added or removed, as the data layer has no such calls.
  ''' </summary>
  <Serializable()>
  Public Class StaffingSheetSectionDetails
    Inherits BusinessListBase(Of StaffingSheetSectionDetails, StaffingSheetSectionDetail)
    Implements IStaffingSheetSectionDetails

    ''' <summary>
    ''' Private, so the list is built only by GetStaffingSheetSectionDetails or by the data portal.
    ''' </summary>
    Private Sub New()
      ' AllowNew governs AddNew, so the Add calls in GetStaffingSheetSectionDetails still work.
      ' Only adding through AddNew, as data-bound grids do, is turned off.
      AllowNew = False
      AllowRemove = False
    End Sub

    ''' <summary>
    ''' Reads from a reader that the caller owns and disposes. Each remaining row becomes one item,
    ''' in reader order, and a result with no rows gives an empty list rather than Nothing.
    ''' </summary>
    Friend Shared Function GetStaffingSheetSectionDetails(reader As Csla.Data.SafeDataReader) As StaffingSheetSectionDetails
      Dim list As New StaffingSheetSectionDetails
      While reader.Read()
        ' FetchChild creates the row through its private constructor, runs Child_Fetch on the
        ' current record and marks the row as an existing child. Because of that, a later save
        ' reaches Child_Update rather than an insert.
        list.Add(DataPortal.FetchChild(Of StaffingSheetSectionDetail)(reader))
      End While
      Return list
    End Function

    ''' <summary>
    ''' Passes the same factory to every row, since each row opens its own data provider when it is
    ''' saved.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IStaffingSheetSectionDetails.SetDalFactory
      For Each detail As StaffingSheetSectionDetail In Me
        detail.SetDalFactory(dalFactory)
      Next
    End Sub

  End Class

  ''' <summary>
  ''' One editable detail row. The identity and label columns are read-only after fetch, and the
  ''' five Single amounts are editable.
  ''' </summary>
  <Serializable()>
  Public Class StaffingSheetSectionDetail
    Inherits BusinessBase(Of StaffingSheetSectionDetail)
    Implements IStaffingSheetSectionDetail

    ''' <summary>
    ''' Set only through SetDalFactory. Child_Update reads it and has no other source of a factory.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

    ''' <summary>
    ''' Like StaffingSheetID, TypeID and SubFunctionID, this is loaded only by Child_Fetch. The
    ''' private setters use LoadProperty, so these values never make the row dirty.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IStaffingSheetSectionDetail.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly StaffingSheetIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.StaffingSheetID)
    Public Property StaffingSheetID As Integer Implements IStaffingSheetSectionDetail.StaffingSheetID
      Get
        Return GetProperty(StaffingSheetIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(StaffingSheetIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TypeIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.TypeID)
    Public Property TypeID As Integer Implements IStaffingSheetSectionDetail.TypeID
      Get
        Return GetProperty(TypeIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(TypeIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SubFunctionIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.SubFunctionID)
    Public Property SubFunctionID As Integer Implements IStaffingSheetSectionDetail.SubFunctionID
      Get
        Return GetProperty(SubFunctionIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(SubFunctionIDProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Text columns are loaded from the reader as they are and have no public setter; they still go
    ''' out with the update arguments.
    ''' </summary>
    Public Shared ReadOnly TypeNameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.TypeName)
    Public Property TypeName As String Implements IStaffingSheetSectionDetail.TypeName
      Get
        Return GetProperty(TypeNameProperty)
      End Get
      Private Set(value As String)
        LoadProperty(TypeNameProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ProgramFunctionProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.ProgramFunction)
    Public Property ProgramFunction As String Implements IStaffingSheetSectionDetail.ProgramFunction
      Get
        Return GetProperty(ProgramFunctionProperty)
      End Get
      Private Set(value As String)
        LoadProperty(ProgramFunctionProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SubFunctionProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.SubFunction)
    Public Property SubFunction As String Implements IStaffingSheetSectionDetail.SubFunction
      Get
        Return GetProperty(SubFunctionProperty)
      End Get
      Private Set(value As String)
        LoadProperty(SubFunctionProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' The five amounts from here on are the row's only public setters. SetProperty checks
    ''' authorization, runs rules, marks the row dirty and raises change notice, which LoadProperty
    ''' in Child_Fetch does not.
    ''' </summary>
    Public Shared ReadOnly ProfessionalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Professional)
    ''' <summary>
    ''' Single holds about seven significant digits, so a value such as 0.1 is stored as the nearest
    ''' binary value rather than exactly.
    ''' </summary>
    Public Property Professional As Single Implements IStaffingSheetSectionDetail.Professional
      Get
        Return GetProperty(ProfessionalProperty)
      End Get
      Set(value As Single)
        SetProperty(ProfessionalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TechnicalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Technical)
    Public Property Technical As Single Implements IStaffingSheetSectionDetail.Technical
      Get
        Return GetProperty(TechnicalProperty)
      End Get
      Set(value As Single)
        SetProperty(TechnicalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SupportProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Support)
    Public Property Support As Single Implements IStaffingSheetSectionDetail.Support
      Get
        Return GetProperty(SupportProperty)
      End Get
      Set(value As Single)
        SetProperty(SupportProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TempSeasonalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.TempSeasonal)
    Public Property TempSeasonal As Single Implements IStaffingSheetSectionDetail.TempSeasonal
      Get
        Return GetProperty(TempSeasonalProperty)
      End Get
      Set(value As Single)
        SetProperty(TempSeasonalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ContractorProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Contractor)
    Public Property Contractor As Single Implements IStaffingSheetSectionDetail.Contractor
      Get
        Return GetProperty(ContractorProperty)
      End Get
      Set(value As Single)
        SetProperty(ContractorProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Private; rows come from DataPortal.FetchChild.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IStaffingSheetSectionDetail.SetDalFactory
      DetailDalFactory = dalFactory
    End Sub

#Region " Data Access "

    ''' <summary>
    ''' Column names must match the detail query's result set, because a name the reader can't find
    ''' makes the read throw and stops the whole list from loading.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      Using BypassPropertyChecks
        LoadProperty(IdProperty, reader.GetInt32("Id"))
        LoadProperty(StaffingSheetIDProperty, reader.GetInt32("StaffingSheetID"))
        LoadProperty(TypeIDProperty, reader.GetInt32("TypeID"))
        LoadProperty(SubFunctionIDProperty, reader.GetInt32("SubFunctionID"))
        LoadProperty(TypeNameProperty, reader.GetString("TypeName"))
        LoadProperty(ProgramFunctionProperty, reader.GetString("ProgramFunction"))
        LoadProperty(SubFunctionProperty, reader.GetString("SubFunction"))
        ' GetFloat returns Single, matching the type of the five amount properties.
        LoadProperty(ProfessionalProperty, reader.GetFloat("Professional"))
        LoadProperty(TechnicalProperty, reader.GetFloat("Technical"))
        LoadProperty(SupportProperty, reader.GetFloat("Support"))
        LoadProperty(TempSeasonalProperty, reader.GetFloat("TempSeasonal"))
        LoadProperty(ContractorProperty, reader.GetFloat("Contractor"))
      End Using
    End Sub

    ''' <summary>
    ''' Sends every registered property keyed by its name; the data layer reads the keys it needs.
    ''' </summary>
    Private Sub Child_Update()
      ' Needs DetailDalFactory to be set first, which SetDalFactory does at the end of the
      ' section's fetch.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Dim args As New Dictionary(Of String, Object)
        ' No child properties are registered on this class, so each entry is a plain value: 12
        ' keys, Id through Contractor. For example, a row with Id 7 and Professional 2.5 sends
        ' args("Id") = 7 and args("Professional") = 2.5 as a boxed Single. The read-only keys are
        ' sent too.
        For Each prop In FieldManager.GetRegisteredProperties
          args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
        Next
        ' One data call per row saved, each on its own provider.
        dal.UpdateStaffingSectionSheetDetail(args)
      End Using
    End Sub

#End Region

  End Class

End Namespace
