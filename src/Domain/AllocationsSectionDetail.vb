' A CSLA editable business object holds one report's allocations section: an Id, the owning
' ReportID, a SectionType that is always Allocations, thirty integer amount fields in allocation,
' investment, fire and burning, contribution and in-kind groups, and a child list of
' justifications. Factory methods go through the CSLA DataPortal, which calls the matching
' DataPortal_Create, DataPortal_Fetch, DataPortal_Insert, DataPortal_Update or DataPortal_Delete
' overload. Fetch reads one section row by report id and then that report's justifications through
' IFPAReportData. The DetailDalFactory field is shared state: fetch sets it from its criteria,
' SetDalFactory sets it otherwise, and DataPortal_Update needs it to open its connection. Update
' writes the scalar fields as one name/value dictionary before cascading the save to the
' justification children.
Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' The editable root object represents the unique combination of section and report
  ''' in the database.
  ''' </summary>
  <Serializable()> _
  Public Class AllocationsSectionDetail
    Inherits BusinessBase(Of AllocationsSectionDetail)
    Implements IAllocationsSectionDetail
    Implements IReportSection

    ''' <summary>
    ''' Source of data providers and connection strings for this object. The constructor sets it to
    ''' Nothing, DataPortal_Fetch fills it from its criteria, and SetDalFactory can replace it;
    ''' DataPortal_Update dereferences it, so an object that was neither fetched nor given a factory
    ''' cannot take the update path.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

#Region " Business Methods "

    ''' <summary>
    ''' Maintains metadata about <see cref="Id"/> property.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) _
                           = RegisterProperty(Of Integer)(Function(c) c.Id)
    ''' <summary>
    ''' The setter is private and uses LoadProperty, so only this class sets Id, and only
    ''' DataPortal_Fetch does so, from the "ID" column; DataPortal_Create leaves it at 0.
    ''' DataPortal_DeleteSelf passes this value as its delete criteria.
    ''' </summary>
    Public Property Id As Integer Implements IAllocationsSectionDetail.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Maintains metadata about <see cref="ReportId"/> property.
    ''' </summary>
    Public Shared ReadOnly ReportIDProperty As PropertyInfo(Of Integer) _
                           = RegisterProperty(Of Integer)(Function(c) c.ReportID)
    ''' <summary>
    ''' One property serves both interfaces' report id members. Fetch loads it from the "ReportID"
    ''' column and then uses it as the key for the justification query and for the child list's
    ''' parent keys, so it must be loaded before those steps run.
    ''' </summary>
    Public Property ReportID As Integer Implements IAllocationsSectionDetail.ReportID, IReportSection.ReportId
      Get
        Return GetProperty(ReportIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(ReportIDProperty, value)
      End Set
    End Property


    ''' <summary>
    ''' Maintains metadata about <see cref="SectionType"/> property.
    ''' </summary>
    Public Shared ReadOnly SectionTypeProperty As PropertyInfo(Of ReportSectionType) _
                           = RegisterProperty(Of ReportSectionType)(Function(c) c.SectionType)
    ''' <summary>
    ''' There is no setter of any kind, so the value comes only from the LoadProperty calls in
    ''' DataPortal_Create and DataPortal_Fetch, and both load ReportSectionType.Allocations.
    ''' </summary>
    Public ReadOnly Property SectionType As ReportSectionType Implements IReportSection.SectionType
      Get
        Return GetProperty(SectionTypeProperty)
      End Get
    End Property


    'Enterprise Allocation Columns
    Public Shared ReadOnly TribalPriorityAllocationProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.TribalPriorityAllocation)

    ''' <summary>
    ''' Public setters go through SetProperty, which runs the object's rules and marks it dirty,
    ''' unlike LoadProperty. For example, changing TribalPriorityAllocation from 0 to 500 on a
    ''' fetched object makes it dirty, so a later Save reaches DataPortal_Update. AddBusinessRules
    ''' adds no rules, so any Integer is accepted here, negatives included.
    ''' </summary>
    Public Property TribalPriorityAllocation As Integer Implements IAllocationsSectionDetail.TribalPriorityAllocation
      Get
        Return GetProperty(TribalPriorityAllocationProperty)
      End Get
      Set(value As Integer)
        SetProperty(TribalPriorityAllocationProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CentralOperationsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.CentralOperations)

    ''' <summary>
    ''' Like every amount field, this is read in DataPortal_Fetch from a column with the same name
    ''' as the property and sent back under that name by DataPortal_Update.
    ''' </summary>
    Public Property CentralOperations As Integer Implements IAllocationsSectionDetail.CentralOperations
      Get
        Return GetProperty(CentralOperationsProperty)
      End Get
      Set(value As Integer)
        SetProperty(CentralOperationsProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RegionalOperationsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.RegionalOperations)

    Public Property RegionalOperations As Integer Implements IAllocationsSectionDetail.RegionalOperations
      Get
        Return GetProperty(RegionalOperationsProperty)
      End Get
      Set(value As Integer)
        SetProperty(RegionalOperationsProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OtherRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.OtherRecurring)
    Public Property OtherRecurring As Integer Implements IAllocationsSectionDetail.OtherRecurring
      Get
        Return GetProperty(OtherRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(OtherRecurringProperty, value)
      End Set
    End Property


    'Enterprise Investments Columns
    Public Shared ReadOnly FMIPNonRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FMIPNonRecurring)

    ''' <summary>
    ''' The investment group follows the same pattern; each field is stored and edited on its own,
    ''' and nothing in this class totals them.
    ''' </summary>
    Public Property FMIPNonRecurring As Integer Implements IAllocationsSectionDetail.FMIPNonRecurring
      Get
        Return GetProperty(FMIPNonRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(FMIPNonRecurringProperty, value)
      End Set
    End Property

    Public Shared ReadOnly DevelopmentNonRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.DevelopmentNonRecurring)
    Public Property DevelopmentNonRecurring As Integer Implements IAllocationsSectionDetail.DevelopmentNonRecurring
      Get
        Return GetProperty(DevelopmentNonRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(DevelopmentNonRecurringProperty, value)
      End Set
    End Property

    Public Shared ReadOnly WoodlandNonRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.WoodlandNonRecurring)
    Public Property WoodlandNonRecurring As Integer Implements IAllocationsSectionDetail.WoodlandNonRecurring
      Get
        Return GetProperty(WoodlandNonRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(WoodlandNonRecurringProperty, value)
      End Set
    End Property

    Public Shared ReadOnly THINonRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.THINonRecurring)
    Public Property THINonRecurring As Integer Implements IAllocationsSectionDetail.THINonRecurring
      Get
        Return GetProperty(THINonRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(THINonRecurringProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OtherNonRecurringProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.OtherNonRecurring)
    Public Property OtherNonRecurring As Integer Implements IAllocationsSectionDetail.OtherNonRecurring
      Get
        Return GetProperty(OtherNonRecurringProperty)
      End Get
      Set(value As Integer)
        SetProperty(OtherNonRecurringProperty, value)
      End Set
    End Property


    'Enterprise Prescribed Burning and Fire Prep Columns
    Public Shared ReadOnly IRMPProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.IRMP)

    ''' <summary>
    ''' The prescribed burning and fire preparation group runs from IRMP through
    ''' StumpageReinvestment, with the same load and update path as the other amounts.
    ''' </summary>
    Public Property IRMP As Integer Implements IAllocationsSectionDetail.IRMP
      Get
        Return GetProperty(IRMPProperty)
      End Get
      Set(value As Integer)
        SetProperty(IRMPProperty, value)
      End Set
    End Property


    Public Shared ReadOnly ESAProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.ESA)
    Public Property ESA As Integer Implements IAllocationsSectionDetail.ESA
      Get
        Return GetProperty(ESAProperty)
      End Get
      Set(value As Integer)
        SetProperty(ESAProperty, value)
      End Set
    End Property

    Public Shared ReadOnly FPMProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FPM)
    Public Property FPM As Integer Implements IAllocationsSectionDetail.FPM
      Get
        Return GetProperty(FPMProperty)
      End Get
      Set(value As Integer)
        SetProperty(FPMProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PresidentPlanProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.PresidentPlan)
    Public Property PresidentPlan As Integer Implements IAllocationsSectionDetail.PresidentPlan
      Get
        Return GetProperty(PresidentPlanProperty)
      End Get
      Set(value As Integer)
        SetProperty(PresidentPlanProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OtherSpecialProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.OtherSpecial)
    Public Property OtherSpecial As Integer Implements IAllocationsSectionDetail.OtherSpecial
      Get
        Return GetProperty(OtherSpecialProperty)
      End Get
      Set(value As Integer)
        SetProperty(OtherSpecialProperty, value)
      End Set
    End Property


    ''' <summary>
    ''' FirePreparedness and the fields after it carry no cross-field checks, so values in this
    ''' group need not agree with each other.
    ''' </summary>
    Public Shared ReadOnly FirePreparednessProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FirePreparedness)
    Public Property FirePreparedness As Integer Implements IAllocationsSectionDetail.FirePreparedness
      Get
        Return GetProperty(FirePreparednessProperty)
      End Get
      Set(value As Integer)
        SetProperty(FirePreparednessProperty, value)
      End Set
    End Property


    Public Shared ReadOnly FireHazardReductionProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FireHazardReduction)
    Public Property FireHazardReduction As Integer Implements IAllocationsSectionDetail.FireHazardReduction
      Get
        Return GetProperty(FireHazardReductionProperty)
      End Get
      Set(value As Integer)
        SetProperty(FireHazardReductionProperty, value)
      End Set
    End Property


    Public Shared ReadOnly EmergencyStabilizationProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.EmergencyStabilization)
    Public Property EmergencyStabilization As Integer Implements IAllocationsSectionDetail.EmergencyStabilization
      Get
        Return GetProperty(EmergencyStabilizationProperty)
      End Get
      Set(value As Integer)
        SetProperty(EmergencyStabilizationProperty, value)
      End Set
    End Property


    Public Shared ReadOnly StumpageReinvestmentProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.StumpageReinvestment)
    Public Property StumpageReinvestment As Integer Implements IAllocationsSectionDetail.StumpageReinvestment
      Get
        Return GetProperty(StumpageReinvestmentProperty)
      End Get
      Set(value As Integer)
        SetProperty(StumpageReinvestmentProperty, value)
      End Set
    End Property


    'Enterprise Contributions Columns

    Public Shared ReadOnly FMDEarnedProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FMDEarned)
    ''' <summary>
    ''' The contributions group. EnterpriseContributions is a stored column in its own right; this
    ''' class never computes it from the other contribution fields.
    ''' </summary>
    Public Property FMDEarned As Integer Implements IAllocationsSectionDetail.FMDEarned
      Get
        Return GetProperty(FMDEarnedProperty)
      End Get
      Set(value As Integer)
        SetProperty(FMDEarnedProperty, value)
      End Set
    End Property

    Public Shared ReadOnly FMDCarryoverProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.FMDCarryover)
    Public Property FMDCarryover As Integer Implements IAllocationsSectionDetail.FMDCarryover
      Get
        Return GetProperty(FMDCarryoverProperty)
      End Get
      Set(value As Integer)
        SetProperty(FMDCarryoverProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ForestLandAssistanceProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.ForestLandAssistance)
    Public Property ForestLandAssistance As Integer Implements IAllocationsSectionDetail.ForestLandAssistance
      Get
        Return GetProperty(ForestLandAssistanceProperty)
      End Get
      Set(value As Integer)
        SetProperty(ForestLandAssistanceProperty, value)
      End Set
    End Property

    Public Shared ReadOnly InvestmentsSaleAppraisalsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.InvestmentsSaleAppraisals)
    Public Property InvestmentsSaleAppraisals As Integer Implements IAllocationsSectionDetail.InvestmentsSaleAppraisals
      Get
        Return GetProperty(InvestmentsSaleAppraisalsProperty)
      End Get
      Set(value As Integer)
        SetProperty(InvestmentsSaleAppraisalsProperty, value)
      End Set
    End Property

    Public Shared ReadOnly GrantsEndowmentsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.GrantsEndowments)
    Public Property GrantsEndowments As Integer Implements IAllocationsSectionDetail.GrantsEndowments
      Get
        Return GetProperty(GrantsEndowmentsProperty)
      End Get
      Set(value As Integer)
        SetProperty(GrantsEndowmentsProperty, value)
      End Set
    End Property

    Public Shared ReadOnly EnterpriseContributionsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.EnterpriseContributions)
    Public Property EnterpriseContributions As Integer Implements IAllocationsSectionDetail.EnterpriseContributions
      Get
        Return GetProperty(EnterpriseContributionsProperty)
      End Get
      Set(value As Integer)
        SetProperty(EnterpriseContributionsProperty, value)
      End Set
    End Property


    ''' <summary>
    ''' An ordinary amount field: whole numbers only, and a null column arrives as 0 because fetch
    ''' reads through SafeDataReader.
    ''' </summary>
    Public Shared ReadOnly ClaimSettlementsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.ClaimSettlements)
    Public Property ClaimSettlements As Integer Implements IAllocationsSectionDetail.ClaimSettlements
      Get
        Return GetProperty(ClaimSettlementsProperty)
      End Get
      Set(value As Integer)
        SetProperty(ClaimSettlementsProperty, value)
      End Set
    End Property


    Public Shared ReadOnly GamingContributionsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.GamingContributions)
    Public Property GamingContributions As Integer Implements IAllocationsSectionDetail.GamingContributions
      Get
        Return GetProperty(GamingContributionsProperty)
      End Get
      Set(value As Integer)
        SetProperty(GamingContributionsProperty, value)
      End Set
    End Property


    Public Shared ReadOnly ForestUseFeesProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.ForestUseFees)
    Public Property ForestUseFees As Integer Implements IAllocationsSectionDetail.ForestUseFees
      Get
        Return GetProperty(ForestUseFeesProperty)
      End Get
      Set(value As Integer)
        SetProperty(ForestUseFeesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly OtherContributionsProperty As PropertyInfo(Of Integer) =
                           RegisterProperty(Of Integer)(Function(c) c.OtherContributions)
    Public Property OtherContributions As Integer Implements IAllocationsSectionDetail.OtherContributions
      Get
        Return GetProperty(OtherContributionsProperty)
      End Get
      Set(value As Integer)
        SetProperty(OtherContributionsProperty, value)
      End Set
    End Property


    'In kind
    Public Shared ReadOnly InKindLaborValueProperty As PropertyInfo(Of Integer) =
      RegisterProperty(Of Integer)(Function(c) c.InKindLaborValue)
    ''' <summary>
    ''' The in-kind values are Integer like the cash amounts, so fractional values cannot be held
    ''' here.
    ''' </summary>
    Public Property InKindLaborValue As Integer Implements IAllocationsSectionDetail.InKindLaborValue
      Get
        Return GetProperty(InKindLaborValueProperty)
      End Get
      Set(value As Integer)
        SetProperty(InKindLaborValueProperty, value)
      End Set
    End Property

    Public Shared ReadOnly InKindCapitalValueProperty As PropertyInfo(Of Integer) =
      RegisterProperty(Of Integer)(Function(c) c.InKindCapitalValue)
    ''' <summary>
    ''' The last scalar field; DataPortal_Update sends it together with the others in the same
    ''' dictionary.
    ''' </summary>
    Public Property InKindCapitalValue As Integer Implements IAllocationsSectionDetail.InKindCapitalValue
      Get
        Return GetProperty(InKindCapitalValueProperty)
      End Get
      Set(value As Integer)
        SetProperty(InKindCapitalValueProperty, value)
      End Set
    End Property


    'Justifications
    Public Shared ReadOnly SectionJustificationsProperty As PropertyInfo(Of Justifications) =
                           RegisterProperty(Of Justifications) _
                           (Function(p) p.SectionJustifications, "Section Justifications", RelationshipTypes.Child)
    ''' <summary>
    ''' A list of justification items for this sectionDetail
    ''' </summary>
    Public ReadOnly Property SectionJustifications As Justifications Implements IAllocationsSectionDetail.SectionJustifications
      Get
        ' The property is registered as a Child relationship. That keeps it out of
        ' DataPortal_Update's scalar dictionary and lets FieldManager.UpdateChildren save it.
        ' DataPortal_Create loads no list, so only a fetched object gets one from this class.
        Return GetProperty(SectionJustificationsProperty)
      End Get
    End Property

#End Region

    ''' <summary>
    ''' Adds the business rules.
    ''' </summary>
    Protected Overrides Sub AddBusinessRules()
      ' Only the base rules run; the amount fields have no range or required checks.
      MyBase.AddBusinessRules()
    End Sub

#Region " Factory Methods "

    ''' <summary>
    ''' Determines whether the current user can create a new SectionDetail object.
    ''' </summary>
    Public Shared Sub AddObjectAuthorizationRules()
    End Sub

    ''' <summary>
    ''' Factory method. Creates a new  <see cref="AllocationsSectionDetail"/> object.
    ''' </summary>
    ''' <returns>A reference to the created <see cref="AllocationsSectionDetail"/> object.</returns>
    Public Shared Function NewAllocationsSectionDetail() As AllocationsSectionDetail
      ' DataPortal.Create builds the object through the private constructor and then
      ' DataPortal_Create. The object comes back with SectionType set, Id and ReportID at 0, and
      ' DetailDalFactory still Nothing.
      Return DataPortal.Create(Of AllocationsSectionDetail)()
    End Function

    ''' <summary>
    ''' Factory method. Retrieves an existing <see cref="AllocationsSectionDetail"/> object by its Id.
    ''' </summary>
    ''' <param name="id">The Id of the SectionDetail to retrieve.</param>
    Public Shared Function GetAllocationsSectionDetail(dalFactory As IDalFactory, id As Integer) As AllocationsSectionDetail
      ' Packs the factory and row id into AllocationsSectionDetailCriteria, which the data portal
      ' uses to choose the fetch overload whose parameter matches that criteria type.
      Return DataPortal.Fetch(Of AllocationsSectionDetail)(New AllocationsSectionDetailCriteria(dalFactory, id))
    End Function
    ''' <summary>
    ''' Fetches the single allocations section for a report, carrying the factory inside the
    ''' criteria so the fetch can open its own connection.
    ''' </summary>
    Public Shared Function GetAllocationsSectionDetailForReportId(dalFactory As IDalFactory, reportId As Integer) As AllocationsSectionDetail
      ' If the report has no section row, the InvalidOperationException thrown in DataPortal_Fetch
      ' comes out of DataPortal.Fetch, which in CSLA wraps it in a DataPortalException.
      Return DataPortal.Fetch(Of AllocationsSectionDetail)(New AllocationSectionDetailForReportCriteria(dalFactory, reportId))
    End Function

    ''' <summary>
    ''' Factory method. Deletes a <see cref="AllocationsSectionDetail"/> object, based on given parameters.
    ''' </summary>
    ''' <param name="id">The Id of the SectionDetail to delete.</param>
    Public Shared Sub DeleteAllocationsSectionDetail(id As Integer)
      ' A plain Integer is the criteria, so the data portal dispatches to the private
      ' DataPortal_Delete(Integer) overload.
      DataPortal.Delete(Of AllocationsSectionDetail)(id)
    End Sub

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Being private, the constructor forces creation through the factory methods and the data
    ''' portal, which can call non-public constructors.
    ''' </summary>
    Private Sub New()
      ' Every new instance starts without a factory until fetch or SetDalFactory supplies one.
      DetailDalFactory = Nothing

      ' Prevent direct creation

    End Sub
#End Region


    ''' <summary>
    ''' Supplies the factory to an object that did not come from DataPortal_Fetch, such as one from
    ''' NewAllocationsSectionDetail. Any existing factory is replaced. The justification list is not
    ''' passed the new factory here; only fetch hands one to it.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IAllocationsSectionDetail.SetDalFactory
      Me.DetailDalFactory = dalFactory
    End Sub
#Region " Data Access "
    ''' <summary>
    ''' Criteria to fetch a single <see cref="AllocationsSectionDetail"/> object based on the Id of the row.
    ''' </summary>
    <Serializable()>
    Private Class AllocationsSectionDetailCriteria
      Inherits CriteriaBase(Of AllocationsSectionDetailCriteria)

      ''' <summary>
      ''' Holding the factory in a registered criteria property lets it travel with the criteria
      ''' into the data portal call.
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

      ''' <summary>
      ''' The row id to fetch; it reaches the data portal through this criteria object only.
      ''' </summary>
      Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
      Public Property Id As Integer
        Get
          Return ReadProperty(IdProperty)
        End Get
        Private Set(value As Integer)
          LoadProperty(IdProperty, value)
        End Set
      End Property
      ''' <summary>
      ''' Both values go through the private setters, so the criteria cannot change after
      ''' construction.
      ''' </summary>
      Public Sub New(dalFactory As IDalFactory, id As Integer)
        Me.DalFactory = dalFactory
        Me.Id = id
      End Sub
    End Class

    ''' <summary>
    ''' Criteria to fetch a single <see cref="AllocationsSectionDetail"/> object based on the report id.
    ''' </summary>
    <Serializable()>
    Private Class AllocationSectionDetailForReportCriteria
      Inherits CriteriaBase(Of AllocationSectionDetailForReportCriteria)

      ''' <summary>
      ''' Same role as in the id criteria: it carries the factory that DataPortal_Fetch copies into
      ''' DetailDalFactory.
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

      ''' <summary>
      ''' Passed to FetchAllocationsSectionForReportId to select the section row.
      ''' </summary>
      Public Shared ReadOnly ReportIdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReportId)
      Public Property ReportId As Integer
        Get
          Return ReadProperty(ReportIdProperty)
        End Get
        Private Set(value As Integer)
          LoadProperty(ReportIdProperty, value)
        End Set
      End Property
      ''' <summary>
      ''' Built only by GetAllocationsSectionDetailForReportId, and its type is what selects the
      ''' private fetch overload.
      ''' </summary>
      Public Sub New(dalFactory As IDalFactory, reportId As Integer)
        Me.DalFactory = dalFactory
        Me.ReportId = reportId
      End Sub
    End Class

    ''' <summary>
    ''' Initializes a new <see cref="AllocationsSectionDetail"/> object.
    ''' </summary>
    Protected Overrides Sub DataPortal_Create()

      ' Loaded before the base call, which in CSLA runs the rule check, so the new object already
      ' reports the Allocations section type when its rules are checked.
      LoadProperty(SectionTypeProperty, ReportSectionType.Allocations)
      ' The base implementation finishes creation; no amount field is set here, so all start at 0.
      MyBase.DataPortal_Create()

    End Sub


    ''' <summary>
    ''' Loads a <see cref="AllocationsSectionDetail"/> object from the database, based on given criteria.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As AllocationSectionDetailForReportCriteria)

      ' Kept so a later save of this same object can open a connection in DataPortal_Update.
      Me.DetailDalFactory = criteria.DalFactory
      ' Set early because the justification query below reads SectionType. Without this line that
      ' query would use the enum's default value instead of Allocations.
      LoadProperty(SectionTypeProperty, ReportSectionType.Allocations)

      ' Both readers below share this one provider, and the Using disposes it after the
      ' justifications are loaded.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)

        ' SafeDataReader returns default values for database nulls, so GetInt32 on a null column
        ' yields 0 instead of throwing.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchAllocationsSectionForReportId(criteria.ReportId))
          ' Only the first row is read; if the query returns more rows for the report, the extra
          ' rows are ignored.
          If Not reader.Read() Then Throw New InvalidOperationException($"No allocations section exists for report {criteria.ReportId}.")
          ' The loads run with property checks bypassed, and LoadProperty neither marks the object
          ' dirty nor runs rules, so a freshly fetched object does not appear edited.
          Using BypassPropertyChecks
            LoadProperty(IdProperty, reader.GetInt32("ID"))
            LoadProperty(ReportIDProperty, reader.GetInt32("ReportID"))

            ' From here on each column name equals its property name, the same names
            ' DataPortal_Update later uses as dictionary keys.
            LoadProperty(TribalPriorityAllocationProperty, reader.GetInt32("TribalPriorityAllocation"))
            LoadProperty(CentralOperationsProperty, reader.GetInt32("CentralOperations"))
            LoadProperty(RegionalOperationsProperty, reader.GetInt32("RegionalOperations"))
            LoadProperty(OtherRecurringProperty, reader.GetInt32("OtherRecurring"))
            LoadProperty(FMIPNonRecurringProperty, reader.GetInt32("FMIPNonRecurring"))
            LoadProperty(DevelopmentNonRecurringProperty, reader.GetInt32("DevelopmentNonRecurring"))
            LoadProperty(WoodlandNonRecurringProperty, reader.GetInt32("WoodlandNonRecurring"))
            LoadProperty(THINonRecurringProperty, reader.GetInt32("THINonRecurring"))
            LoadProperty(OtherNonRecurringProperty, reader.GetInt32("OtherNonRecurring"))
            LoadProperty(IRMPProperty, reader.GetInt32("IRMP"))
            LoadProperty(ESAProperty, reader.GetInt32("ESA"))
            LoadProperty(FPMProperty, reader.GetInt32("FPM"))
            LoadProperty(PresidentPlanProperty, reader.GetInt32("PresidentPlan"))
            LoadProperty(OtherSpecialProperty, reader.GetInt32("OtherSpecial"))
            LoadProperty(FirePreparednessProperty, reader.GetInt32("FirePreparedness"))
            LoadProperty(FireHazardReductionProperty, reader.GetInt32("FireHazardReduction"))
            LoadProperty(EmergencyStabilizationProperty, reader.GetInt32("EmergencyStabilization"))
            LoadProperty(StumpageReinvestmentProperty, reader.GetInt32("StumpageReinvestment"))
            LoadProperty(FMDEarnedProperty, reader.GetInt32("FMDEarned"))
            LoadProperty(FMDCarryoverProperty, reader.GetInt32("FMDCarryover"))
            LoadProperty(ForestLandAssistanceProperty, reader.GetInt32("ForestLandAssistance"))
            LoadProperty(InvestmentsSaleAppraisalsProperty, reader.GetInt32("InvestmentsSaleAppraisals"))
            LoadProperty(GrantsEndowmentsProperty, reader.GetInt32("GrantsEndowments"))
            LoadProperty(EnterpriseContributionsProperty, reader.GetInt32("EnterpriseContributions"))
            LoadProperty(ClaimSettlementsProperty, reader.GetInt32("ClaimSettlements"))
            LoadProperty(GamingContributionsProperty, reader.GetInt32("GamingContributions"))
            LoadProperty(ForestUseFeesProperty, reader.GetInt32("ForestUseFees"))
            LoadProperty(OtherContributionsProperty, reader.GetInt32("OtherContributions"))
            LoadProperty(InKindLaborValueProperty, reader.GetInt32("InKindLaborValue"))
            LoadProperty(InKindCapitalValueProperty, reader.GetInt32("InKindCapitalValue"))
          End Using
        End Using
        ' Must follow the first reader, because it uses the ReportID and SectionType just loaded.
        ' For example, if the section row had ReportID 42, the justifications are fetched for
        ' report 42 and the Allocations section type.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchJustificationsForReportIdAndSectionTypeId(ReportID, SectionType))
          ' Loading the list with LoadProperty attaches it as this object's child without marking
          ' the parent dirty.
          LoadProperty(SectionJustificationsProperty, Domain.Justifications.GetJustifications(reader))
          ' The child list receives the same factory this fetch used.
          SectionJustifications.SetDalFactory(DetailDalFactory)
          ' The child list receives the report id and section type that identify this section.
          SectionJustifications.SetParentKeys(ReportID, SectionType)
        End Using

      End Using


    End Sub


    ''' <summary>
    ''' Inserts a new <see cref="AllocationsSectionDetail"/> object in the database.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()

      ' Insert only cascades to child objects and writes no section row itself, so it opens no
      ' connection and does not touch DetailDalFactory.
      FieldManager.UpdateChildren(Me)
    End Sub


    ''' <summary>
    ''' Updates in the database all changes made to the <see cref="AllocationsSectionDetail"/> object.
    ''' </summary>
    Protected Overrides Sub DataPortal_Update()

      ' This is the point that needs DetailDalFactory to be set, either by fetch or by
      ' SetDalFactory.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)

        ' Keys are property names and values are the current field values. For example,
        ' "TribalPriorityAllocation" maps to 500 after the edit above, alongside "Id", "ReportID"
        ' and "SectionType".
        Dim args As New Dictionary(Of String, Object)
        For Each prop In FieldManager.GetRegisteredProperties
          ' The justification list is skipped because it is a child. UpdateChildren saves it after
          ' the scalar row.
          If prop.RelationshipType <> RelationshipTypes.Child Then
            ' Reads the stored field value directly through the field manager, without the
            ' property getter's checks.
            args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
          End If
        Next
        ' All scalar fields go to the provider in a single call. Which of them it writes, and how
        ' it finds the row, is decided by the provider.
        dal.UpdateAllocationsSection(args)

      End Using


      ' Runs after the provider is disposed, so the section row is written before any
      ' justification changes are saved.
      FieldManager.UpdateChildren(Me)

    End Sub

    ''' <summary>
    ''' Self deletes the <see cref="AllocationsSectionDetail"/> object from database.
    ''' </summary>
    Protected Overrides Sub DataPortal_DeleteSelf()
      ' Forwards this object's Id as the integer criteria, so self-delete and the shared
      ' DeleteAllocationsSectionDetail path end in the same method.
      DataPortal_Delete(Me.Id)
    End Sub

    ''' <summary>
    ''' Deletes the <see cref="AllocationsSectionDetail"/> object from database based on given criteria.
    ''' </summary>
    ''' <param name="criteria">The delete criteria.</param>
    Private Sub DataPortal_Delete(criteria As Integer)

      ' The body cascades to child objects only and does not read the criteria value.
      FieldManager.UpdateChildren(Me)

    End Sub

#End Region

  End Class

End Namespace
