Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' Editable child list of the detail rows of one training sheet. Rows are only updated, never
  ''' added or removed, as the data layer has no such calls.
  ''' </summary>
  <Serializable()>
  Public Class TrainingSheetSectionDetails
    Inherits BusinessListBase(Of TrainingSheetSectionDetails, TrainingSheetSectionDetail)
    Implements ITrainingSheetSectionDetails

    ''' <summary>
    ''' Setting these in the constructor makes them hold for every instance, including the one built
    ''' in GetTrainingSheetSectionDetails. Bound controls such as grids then treat the list as
    ''' fixed.
    ''' </summary>
    Private Sub New()
      AllowNew = False
      AllowRemove = False
    End Sub

    ''' <summary>
    ''' Reads until the reader is exhausted and builds one child per row, in reader order. An empty
    ''' result gives an empty list, not Nothing. The caller owns the reader and disposes it.
    ''' </summary>
    Friend Shared Function GetTrainingSheetSectionDetails(reader As Csla.Data.SafeDataReader) As TrainingSheetSectionDetails
      Dim list As New TrainingSheetSectionDetails
      While reader.Read()
        ' FetchChild runs Child_Fetch on the current row and marks the new object as a child
        ' loaded from data.
        list.Add(DataPortal.FetchChild(Of TrainingSheetSectionDetail)(reader))
      End While
      Return list
    End Function

    ''' <summary>
    ''' Must run before any save, because each detail's Child_Update uses the factory it stores.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements ITrainingSheetSectionDetails.SetDalFactory
      For Each detail As TrainingSheetSectionDetail In Me
        detail.SetDalFactory(dalFactory)
      Next
    End Sub

  End Class

  ''' <summary>
  ''' One detail row. Ids, TypeName and Category are load-only through LoadProperty. The four Single
  ''' counts and Priority have public setters through SetProperty, so editing them is what marks a
  ''' row as changed.
  ''' </summary>
  <Serializable()>
  Public Class TrainingSheetSectionDetail
    Inherits BusinessBase(Of TrainingSheetSectionDetail)
    Implements ITrainingSheetSectionDetail

    ''' <summary>
    ''' Stays Nothing until SetDalFactory runs. Child_Update dereferences it, so a row must receive
    ''' a factory before it is saved.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements ITrainingSheetSectionDetail.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TrainingSheetIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.TrainingSheetID)
    Public Property TrainingSheetID As Integer Implements ITrainingSheetSectionDetail.TrainingSheetID
      Get
        Return GetProperty(TrainingSheetIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(TrainingSheetIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TypeIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.TypeID)
    Public Property TypeID As Integer Implements ITrainingSheetSectionDetail.TypeID
      Get
        Return GetProperty(TypeIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(TypeIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ProgramCategoryIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ProgramCategoryID)
    Public Property ProgramCategoryID As Integer Implements ITrainingSheetSectionDetail.ProgramCategoryID
      Get
        Return GetProperty(ProgramCategoryIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(ProgramCategoryIDProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TypeNameProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.TypeName)
    Public Property TypeName As String Implements ITrainingSheetSectionDetail.TypeName
      Get
        Return GetProperty(TypeNameProperty)
      End Get
      Private Set(value As String)
        LoadProperty(TypeNameProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CategoryProperty As PropertyInfo(Of String) = RegisterProperty(Of String)(Function(c) c.Category)
    Public Property Category As String Implements ITrainingSheetSectionDetail.Category
      Get
        Return GetProperty(CategoryProperty)
      End Get
      Private Set(value As String)
        LoadProperty(CategoryProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Stored as Single, matching reader.GetFloat in Child_Fetch, so fractional counts such as 1.5
    ''' are kept as read.
    ''' </summary>
    Public Shared ReadOnly ProfessionalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Professional)
    Public Property Professional As Single Implements ITrainingSheetSectionDetail.Professional
      Get
        Return GetProperty(ProfessionalProperty)
      End Get
      Set(value As Single)
        SetProperty(ProfessionalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TechnicalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Technical)
    Public Property Technical As Single Implements ITrainingSheetSectionDetail.Technical
      Get
        Return GetProperty(TechnicalProperty)
      End Get
      Set(value As Single)
        SetProperty(TechnicalProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SupportProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.Support)
    Public Property Support As Single Implements ITrainingSheetSectionDetail.Support
      Get
        Return GetProperty(SupportProperty)
      End Get
      Set(value As Single)
        SetProperty(SupportProperty, value)
      End Set
    End Property

    Public Shared ReadOnly TempSeasonalProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.TempSeasonal)
    Public Property TempSeasonal As Single Implements ITrainingSheetSectionDetail.TempSeasonal
      Get
        Return GetProperty(TempSeasonalProperty)
      End Get
      Set(value As Single)
        SetProperty(TempSeasonalProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Int16 holds -32768 to 32767, and the column read by GetInt16 must fit that type.
    ''' </summary>
    Public Shared ReadOnly PriorityProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.Priority)
    Public Property Priority As Int16 Implements ITrainingSheetSectionDetail.Priority
      Get
        Return GetProperty(PriorityProperty)
      End Get
      Set(value As Int16)
        SetProperty(PriorityProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' The private constructor leaves DataPortal.FetchChild as the only way to create a row.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements ITrainingSheetSectionDetail.SetDalFactory
      DetailDalFactory = dalFactory
    End Sub

#Region " Data Access "

    ''' <summary>
    ''' Column names must match the reader's exactly. SafeDataReader turns database nulls into 0 or
    ''' an empty string, so a null TypeName loads as "" and a null Professional loads as 0.
    ''' </summary>
    Private Sub Child_Fetch(reader As Csla.Data.SafeDataReader)
      Using BypassPropertyChecks
        LoadProperty(IdProperty, reader.GetInt32("Id"))
        LoadProperty(TrainingSheetIDProperty, reader.GetInt32("TrainingSheetID"))
        LoadProperty(TypeIDProperty, reader.GetInt32("TypeID"))
        LoadProperty(ProgramCategoryIDProperty, reader.GetInt32("ProgramCategoryID"))
        LoadProperty(TypeNameProperty, reader.GetString("TypeName"))
        LoadProperty(CategoryProperty, reader.GetString("Category"))
        LoadProperty(ProfessionalProperty, reader.GetFloat("Professional"))
        LoadProperty(TechnicalProperty, reader.GetFloat("Technical"))
        LoadProperty(SupportProperty, reader.GetFloat("Support"))
        LoadProperty(TempSeasonalProperty, reader.GetFloat("TempSeasonal"))
        LoadProperty(PriorityProperty, reader.GetInt16("Priority"))
      End Using
    End Sub

    ''' <summary>
    ''' Sends every registered property keyed by its name; the data layer reads the keys it needs.
    ''' </summary>
    Private Sub Child_Update()
      ' Each saved row opens its own provider from the factory stored by SetDalFactory.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Dim args As New Dictionary(Of String, Object)
        ' The keys are the names of the eleven properties registered above, from "Id" through
        ' "Priority". Those names are distinct, so Dictionary.Add never meets a duplicate key.
        For Each prop In FieldManager.GetRegisteredProperties
          ' Each value goes in as its stored type: Integer, String, Single or Int16. Child_Fetch
          ' loads every property, so each one has field data here.
          args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
        Next
        dal.UpdateTrainingSectionSheetDetail(args)
      End Using
    End Sub

#End Region

  End Class

End Namespace
