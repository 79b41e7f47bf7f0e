Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable child list of the detail rows of one needs sheet. Rows are only updated, never
  ''' added or removed, as the data layer has no such calls.
  ''' </summary>
  <Serializable()>
  Public Class NeedsSheetSectionDetails
    Inherits BusinessListBase(Of NeedsSheetSectionDetails, NeedsSheetSectionDetail)
    Implements INeedsSheetSectionDetails

    ''' <summary>
    ''' Turning off AllowNew and AllowRemove stops data binding from adding or deleting rows through
    ''' the list, so rows come only from GetNeedsSheetSectionDetails.
    ''' </summary>
    Private Sub New()
      AllowNew = False
      AllowRemove = False
    End Sub

    ''' <summary>
    ''' Builds the list from a reader positioned before its first row, making one
    ''' NeedsSheetSectionDetail per row through its Child_Fetch. An empty result gives an empty
    ''' list. The reader is not closed here; the caller's Using disposes it.
    ''' </summary>
    Friend Shared Function GetNeedsSheetSectionDetails(reader As Csla.Data.SafeDataReader) As NeedsSheetSectionDetails
      Dim list As New NeedsSheetSectionDetails
      While reader.Read()
        list.Add(DataPortal.FetchChild(Of NeedsSheetSectionDetail)(reader))
      End While
      Return list
    End Function

    ''' <summary>
    ''' Hands the factory to each row already in the list, so it has to run after the list is
    ''' filled. A row without a factory fails in Child_Update when it tries to open its data
    ''' provider.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements INeedsSheetSectionDetails.SetDalFactory
      For Each detail As NeedsSheetSectionDetail In Me
        detail.SetDalFactory(dalFactory)
      Next
    End Sub

  End Class

  ''' <summary>
  ''' One detail row. The key and label properties load only from the reader and are read-only to
  ''' callers. The amount columns and Priority go through SetProperty, so changing them runs rules
  ''' and marks the row dirty for saving.
  ''' </summary>
  <Serializable()>
  Public Class NeedsSheetSectionDetail
    Inherits BusinessBase(Of NeedsSheetSectionDetail)
    Implements INeedsSheetSectionDetail

    ''' <summary>
    ''' Factory that Child_Update uses to open its data provider. Child_Fetch does not set it, so it
    ''' stays Nothing until SetDalFactory is called.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

    ''' <summary>
    ''' The private setter uses LoadProperty, so loading the key never marks the row dirty or runs
    ''' rules.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements INeedsSheetSectionDetail.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly NeedsSheetIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.NeedsSheetID)
    Public Property NeedsSheetID As Integer Implements INeedsSheetSectionDetail.NeedsSheetID
      Get
        Return GetProperty(NeedsSheetIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(NeedsSheetIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SubFunctionIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.SubFunctionID)
    Public Property SubFunctionID As Integer Implements INeedsSheetSectionDetail.SubFunctionID
      Get
        Return GetProperty(SubFunctionIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(SubFunctionIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ProgramFunctionProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.ProgramFunction)
    Public Property ProgramFunction As String Implements INeedsSheetSectionDetail.ProgramFunction
      Get
        Return GetProperty(ProgramFunctionProperty)
      End Get
      Private Set(value As String)
        LoadProperty(ProgramFunctionProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SubFunctionProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.SubFunction)
    Public Property SubFunction As String Implements INeedsSheetSectionDetail.SubFunction
      Get
        Return GetProperty(SubFunctionProperty)
      End Get
      Private Set(value As String)
        LoadProperty(SubFunctionProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' These four amounts are Single, read with GetFloat. PersonalServices, ServiceContracts and
    ''' Other are Integer instead.
    ''' </summary>
    Public Shared ReadOnly ProfessionalServicesProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.ProfessionalServices)
    Public Property ProfessionalServices As Single Implements INeedsSheetSectionDetail.ProfessionalServices
      Get
        Return GetProperty(ProfessionalServicesProperty)
      End Get
      Set(value As Single)
        ' Unlike LoadProperty in the key setters, SetProperty checks authorization, runs
        ' validation rules, raises PropertyChanged and marks the row dirty.
        SetProperty(ProfessionalServicesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TechnicalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Technical)
    Public Property Technical As Single Implements INeedsSheetSectionDetail.Technical
      Get
        Return GetProperty(TechnicalProperty)
      End Get
      Set(value As Single)
        SetProperty(TechnicalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SupportProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Support)
    Public Property Support As Single Implements INeedsSheetSectionDetail.Support
      Get
        Return GetProperty(SupportProperty)
      End Get
      Set(value As Single)
        SetProperty(SupportProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TempSeasonalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.TempSeasonal)
    Public Property TempSeasonal As Single Implements INeedsSheetSectionDetail.TempSeasonal
      Get
        Return GetProperty(TempSeasonalProperty)
      End Get
      Set(value As Single)
        SetProperty(TempSeasonalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PersonalServicesProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.PersonalServices)
    Public Property PersonalServices As Integer Implements INeedsSheetSectionDetail.PersonalServices
      Get
        Return GetProperty(PersonalServicesProperty)
      End Get
      Set(value As Integer)
        SetProperty(PersonalServicesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ServiceContractsProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ServiceContracts)
    Public Property ServiceContracts As Integer Implements INeedsSheetSectionDetail.ServiceContracts
      Get
        Return GetProperty(ServiceContractsProperty)
      End Get
      Set(value As Integer)
        SetProperty(ServiceContractsProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OtherProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Other)
    Public Property Other As Integer Implements INeedsSheetSectionDetail.Other
      Get
        Return GetProperty(OtherProperty)
      End Get
      Set(value As Integer)
        SetProperty(OtherProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Held as Int16 and read with GetInt16, so only values from -32768 to 32767 fit.
    ''' </summary>
    Public Shared ReadOnly PriorityProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.Priority)
    Public Property Priority As Int16 Implements INeedsSheetSectionDetail.Priority
      Get
        Return GetProperty(PriorityProperty)
      End Get
      Set(value As Int16)
        SetProperty(PriorityProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Private, so rows are created only by the data portal, which then calls Child_Fetch on them.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements INeedsSheetSectionDetail.SetDalFactory
      DetailDalFactory = dalFactory
    End Sub

#Region " Data Access "

    ''' <summary>
    ''' Copies the reader's current row into the properties. SafeDataReader returns 0 or an empty
    ''' string for null columns instead of throwing. Each column name here must match the query's
    ''' result exactly.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      Using BypassPropertyChecks
        LoadProperty(IdProperty, reader.GetInt32("Id"))
        LoadProperty(NeedsSheetIDProperty, reader.GetInt32("NeedsSheetID"))
        LoadProperty(SubFunctionIDProperty, reader.GetInt32("SubFunctionID"))
        LoadProperty(ProgramFunctionProperty, reader.GetString("ProgramFunction"))
        LoadProperty(SubFunctionProperty, reader.GetString("SubFunction"))
        LoadProperty(ProfessionalServicesProperty, reader.GetFloat("ProfessionalServices"))
        LoadProperty(TechnicalProperty, reader.GetFloat("Technical"))
        LoadProperty(SupportProperty, reader.GetFloat("Support"))
        LoadProperty(TempSeasonalProperty, reader.GetFloat("TempSeasonal"))
        LoadProperty(PersonalServicesProperty, reader.GetInt32("PersonalServices"))
        LoadProperty(ServiceContractsProperty, reader.GetInt32("ServiceContracts"))
        LoadProperty(OtherProperty, reader.GetInt32("Other"))
        LoadProperty(PriorityProperty, reader.GetInt16("Priority"))
      End Using
    End Sub

    ''' <summary>
    ''' Sends every registered property keyed by its name; the data layer reads the keys it needs.
    ''' </summary>
    Private Sub Child_Update()
      ' Depends on DetailDalFactory having been set by SetDalFactory. The data provider is
      ' disposed when the Using block ends, after the update call returns.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Dim args As New Dictionary(Of String, Object)
        ' The read-only keys are included along with the edited amounts, so the data layer can
        ' find the row. For example, a row with Id 7 sends "Id" with 7, "NeedsSheetID" and
        ' "Priority" in the same dictionary.
        For Each prop In FieldManager.GetRegisteredProperties
          args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
        Next
        dal.UpdateNeedsSectionSheetDetail(args)
      End Using
    End Sub

#End Region

  End Class

End Namespace
