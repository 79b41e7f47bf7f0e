Imports Csla
Imports Quarara.Core.Data

Namespace Domain

  ''' <summary>
  ''' The editable root object of a report's statistics section, built like AllocationsSectionDetail.
  ''' </summary>
  <Serializable()>
  Public Class StatisticSectionDetail
    Inherits BusinessBase(Of StatisticSectionDetail)
    Implements IStatisticSectionDetail

    ''' <summary>
    ''' Factory for opening a data provider on save. It is set from the criteria during fetch and
    ''' again by SetDalFactory, and read by DataPortal_Update, which has no other way to reach the
    ''' data layer.
    ''' </summary>
    Dim DetailDalFactory As IDalFactory

#Region " Business Methods "

    ''' <summary>
    ''' Key of the section row. The private setter uses LoadProperty, so only fetch sets it. It is
    ''' still sent on update under the key "Id", because the update loop takes every non-child
    ''' property.
    ''' </summary>
    Public Shared ReadOnly IdProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.Id)
    Public Property Id As Integer Implements IStatisticSectionDetail.Id
      Get
        Return GetProperty(IdProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(IdProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Loaded from the row and sent back on update as "ReportID". It has no public setter, so a
    ''' caller can't point the section at another report.
    ''' </summary>
    Public Shared ReadOnly ReportIDProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReportID)
    Public Property ReportID As Integer Implements IStatisticSectionDetail.ReportID
      Get
        Return GetProperty(ReportIDProperty)
      End Get
      Private Set(value As Integer)
        LoadProperty(ReportIDProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' The editable values start here. Each public setter calls SetProperty, which checks
    ''' authorization, runs the property's rules, marks the object dirty and raises change notice.
    ''' Fetch uses LoadProperty instead, so none of that happens while loading.
    ''' </summary>
    Public Shared ReadOnly TribalTrustAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.TribalTrustAcres)
    Public Property TribalTrustAcres As Integer Implements IStatisticSectionDetail.TribalTrustAcres
      Get
        Return GetProperty(TribalTrustAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(TribalTrustAcresProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Acreages are Integer, so only whole numbers are held. A fractional value converted with CInt
    ''' rounds to the nearest whole number, with halves going to the even one: 12.6 becomes 13 and
    ''' 12.5 becomes 12.
    ''' </summary>
    Public Shared ReadOnly AllocatedTrustAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.AllocatedTrustAcres)
    Public Property AllocatedTrustAcres As Integer Implements IStatisticSectionDetail.AllocatedTrustAcres
      Get
        Return GetProperty(AllocatedTrustAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(AllocatedTrustAcresProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Integer tops out at 2,147,483,647. Converting a larger value throws an OverflowException
    ''' before the setter runs.
    ''' </summary>
    Public Shared ReadOnly GovernmentAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.GovernmentAcres)
    Public Property GovernmentAcres As Integer Implements IStatisticSectionDetail.GovernmentAcres
      Get
        Return GetProperty(GovernmentAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(GovernmentAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CommercialTimberlandAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.CommercialTimberlandAcres)
    Public Property CommercialTimberlandAcres As Integer Implements IStatisticSectionDetail.CommercialTimberlandAcres
      Get
        Return GetProperty(CommercialTimberlandAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(CommercialTimberlandAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CommercialWoodlandAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.CommercialWoodlandAcres)
    Public Property CommercialWoodlandAcres As Integer Implements IStatisticSectionDetail.CommercialWoodlandAcres
      Get
        Return GetProperty(CommercialWoodlandAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(CommercialWoodlandAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly HarvestAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.HarvestAcres)
    Public Property HarvestAcres As Integer Implements IStatisticSectionDetail.HarvestAcres
      Get
        Return GetProperty(HarvestAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(HarvestAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ProtectionAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ProtectionAcres)
    Public Property ProtectionAcres As Integer Implements IStatisticSectionDetail.ProtectionAcres
      Get
        Return GetProperty(ProtectionAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(ProtectionAcresProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' This is the last of the eight acreages read together in fetch; the next group switches to
    ''' Single.
    ''' </summary>
    Public Shared ReadOnly ReserveForestAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ReserveForestAcres)
    Public Property ReserveForestAcres As Integer Implements IStatisticSectionDetail.ReserveForestAcres
      Get
        Return GetProperty(ReserveForestAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(ReserveForestAcresProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Volumes are Single, with about seven significant digits. A value of 1234567.8 is held as
    ''' 1234567.75, the nearest value Single can represent at that size.
    ''' </summary>
    Public Shared ReadOnly CommercialTimberlandVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.CommercialTimberlandVolume)
    Public Property CommercialTimberlandVolume As Single Implements IStatisticSectionDetail.CommercialTimberlandVolume
      Get
        Return GetProperty(CommercialTimberlandVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(CommercialTimberlandVolumeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly CommercialWoodlandVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.CommercialWoodlandVolume)
    Public Property CommercialWoodlandVolume As Single Implements IStatisticSectionDetail.CommercialWoodlandVolume
      Get
        Return GetProperty(CommercialWoodlandVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(CommercialWoodlandVolumeProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Same Single type as the volumes. Fetch reads it with GetFloat, which returns Single, so no
    ''' conversion happens on load.
    ''' </summary>
    Public Shared ReadOnly TimberlandAACProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.TimberlandAAC)
    Public Property TimberlandAAC As Single Implements IStatisticSectionDetail.TimberlandAAC
      Get
        Return GetProperty(TimberlandAACProperty)
      End Get
      Set(value As Single)
        SetProperty(TimberlandAACProperty, value)
      End Set
    End Property

    Public Shared ReadOnly WoodlandAACProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.WoodlandAAC)
    Public Property WoodlandAAC As Single Implements IStatisticSectionDetail.WoodlandAAC
      Get
        Return GetProperty(WoodlandAACProperty)
      End Get
      Set(value As Single)
        SetProperty(WoodlandAACProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' The offered, sold, harvested and free-use volumes follow; all are Single and all are
    ''' editable through SetProperty.
    ''' </summary>
    Public Shared ReadOnly OfferedVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.OfferedVolume)
    Public Property OfferedVolume As Single Implements IStatisticSectionDetail.OfferedVolume
      Get
        Return GetProperty(OfferedVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(OfferedVolumeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly SoldVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.SoldVolume)
    Public Property SoldVolume As Single Implements IStatisticSectionDetail.SoldVolume
      Get
        Return GetProperty(SoldVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(SoldVolumeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly HarvestedVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.HarvestedVolume)
    Public Property HarvestedVolume As Single Implements IStatisticSectionDetail.HarvestedVolume
      Get
        Return GetProperty(HarvestedVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(HarvestedVolumeProperty, value)
      End Set
    End Property

    Public Shared ReadOnly FreeUseVolumeProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.FreeUseVolume)
    Public Property FreeUseVolume As Single Implements IStatisticSectionDetail.FreeUseVolume
      Get
        Return GetProperty(FreeUseVolumeProperty)
      End Get
      Set(value As Single)
        SetProperty(FreeUseVolumeProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' These values switch back to Integer, unlike the volumes, so any fraction is lost when a
    ''' caller converts a decimal amount to assign it.
    ''' </summary>
    Public Shared ReadOnly SoldValueProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.SoldValue)
    Public Property SoldValue As Integer Implements IStatisticSectionDetail.SoldValue
      Get
        Return GetProperty(SoldValueProperty)
      End Get
      Set(value As Integer)
        SetProperty(SoldValueProperty, value)
      End Set
    End Property

    Public Shared ReadOnly HarvestValueProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.HarvestValue)
    Public Property HarvestValue As Integer Implements IStatisticSectionDetail.HarvestValue
      Get
        Return GetProperty(HarvestValueProperty)
      End Get
      Set(value As Integer)
        SetProperty(HarvestValueProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Last of the three Integer values. Like the others, it is written back under its property
    ''' name on update.
    ''' </summary>
    Public Shared ReadOnly FreeUseValueProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.FreeUseValue)
    Public Property FreeUseValue As Integer Implements IStatisticSectionDetail.FreeUseValue
      Get
        Return GetProperty(FreeUseValueProperty)
      End Get
      Set(value As Integer)
        SetProperty(FreeUseValueProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Stored as Integer and loaded with GetInt32, like the other whole-number fields.
    ''' </summary>
    Public Shared ReadOnly CordToBoardFeetProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.CordToBoardFeet)
    Public Property CordToBoardFeet As Integer Implements IStatisticSectionDetail.CordToBoardFeet
      Get
        Return GetProperty(CordToBoardFeetProperty)
      End Get
      Set(value As Integer)
        SetProperty(CordToBoardFeetProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Also Integer. Its property name is used unchanged as its update key.
    ''' </summary>
    Public Shared ReadOnly ThousandBoardFeetToTonProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ThousandBoardFeetToTon)
    Public Property ThousandBoardFeetToTon As Integer Implements IStatisticSectionDetail.ThousandBoardFeetToTon
      Get
        Return GetProperty(ThousandBoardFeetToTonProperty)
      End Get
      Set(value As Integer)
        SetProperty(ThousandBoardFeetToTonProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Road miles and costs come in three pairs, all Integer, so a length such as 2.5 can't be held
    ''' as entered; CInt turns 2.5 into 2.
    ''' </summary>
    Public Shared ReadOnly RoadConstructionMilesProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadConstructionMiles)
    Public Property RoadConstructionMiles As Integer Implements IStatisticSectionDetail.RoadConstructionMiles
      Get
        Return GetProperty(RoadConstructionMilesProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadConstructionMilesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RoadConstructionCostProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadConstructionCost)
    Public Property RoadConstructionCost As Integer Implements IStatisticSectionDetail.RoadConstructionCost
      Get
        Return GetProperty(RoadConstructionCostProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadConstructionCostProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RoadReconstructionMilesProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadReconstructionMiles)
    Public Property RoadReconstructionMiles As Integer Implements IStatisticSectionDetail.RoadReconstructionMiles
      Get
        Return GetProperty(RoadReconstructionMilesProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadReconstructionMilesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RoadReconstructionCostProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadReconstructionCost)
    Public Property RoadReconstructionCost As Integer Implements IStatisticSectionDetail.RoadReconstructionCost
      Get
        Return GetProperty(RoadReconstructionCostProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadReconstructionCostProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RoadMaintenanceMilesProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadMaintenanceMiles)
    Public Property RoadMaintenanceMiles As Integer Implements IStatisticSectionDetail.RoadMaintenanceMiles
      Get
        Return GetProperty(RoadMaintenanceMilesProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadMaintenanceMilesProperty, value)
      End Set
    End Property

    Public Shared ReadOnly RoadMaintenanceCostProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.RoadMaintenanceCost)
    Public Property RoadMaintenanceCost As Integer Implements IStatisticSectionDetail.RoadMaintenanceCost
      Get
        Return GetProperty(RoadMaintenanceCostProperty)
      End Get
      Set(value As Integer)
        SetProperty(RoadMaintenanceCostProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Three more Integer acreages, loaded and saved like the earlier ones.
    ''' </summary>
    Public Shared ReadOnly PlantedAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.PlantedAcres)
    Public Property PlantedAcres As Integer Implements IStatisticSectionDetail.PlantedAcres
      Get
        Return GetProperty(PlantedAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(PlantedAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly ThinnedAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.ThinnedAcres)
    Public Property ThinnedAcres As Integer Implements IStatisticSectionDetail.ThinnedAcres
      Get
        Return GetProperty(ThinnedAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(ThinnedAcresProperty, value)
      End Set
    End Property

    Public Shared ReadOnly HazardReductionAcresProperty As PropertyInfo(Of Integer) = RegisterProperty(Of Integer)(Function(c) c.HazardReductionAcres)
    Public Property HazardReductionAcres As Integer Implements IStatisticSectionDetail.HazardReductionAcres
      Get
        Return GetProperty(HazardReductionAcresProperty)
      End Get
      Set(value As Integer)
        SetProperty(HazardReductionAcresProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Int16 fields range from -32,768 to 32,767, so converting 40,000 with CShort throws an
    ''' OverflowException before the setter runs. Fetch reads each of them with GetInt16 to match
    ''' the type.
    ''' </summary>
    Public Shared ReadOnly SalesSupervisedProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.SalesSupervised)
    Public Property SalesSupervised As Int16 Implements IStatisticSectionDetail.SalesSupervised
      Get
        Return GetProperty(SalesSupervisedProperty)
      End Get
      Set(value As Int16)
        SetProperty(SalesSupervisedProperty, value)
      End Set
    End Property

    Public Shared ReadOnly PaidPermitsProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.PaidPermits)
    Public Property PaidPermits As Int16 Implements IStatisticSectionDetail.PaidPermits
      Get
        Return GetProperty(PaidPermitsProperty)
      End Get
      Set(value As Int16)
        SetProperty(PaidPermitsProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Int16, like the other counts in this group.
    ''' </summary>
    Public Shared ReadOnly FreeUseIssuedProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.FreeUseIssued)
    Public Property FreeUseIssued As Int16 Implements IStatisticSectionDetail.FreeUseIssued
      Get
        Return GetProperty(FreeUseIssuedProperty)
      End Get
      Set(value As Int16)
        SetProperty(FreeUseIssuedProperty, value)
      End Set
    End Property

    Public Shared ReadOnly StandExamsProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.StandExams)
    Public Property StandExams As Int16 Implements IStatisticSectionDetail.StandExams
      Get
        Return GetProperty(StandExamsProperty)
      End Get
      Set(value As Int16)
        SetProperty(StandExamsProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' The only Single among the Int16 counts; fetch reads it with GetFloat.
    ''' </summary>
    Public Shared ReadOnly ProcessingFacilityDistanceProperty As PropertyInfo(Of Single) = RegisterProperty(Of Single)(Function(c) c.ProcessingFacilityDistance)
    Public Property ProcessingFacilityDistance As Single Implements IStatisticSectionDetail.ProcessingFacilityDistance
      Get
        Return GetProperty(ProcessingFacilityDistanceProperty)
      End Get
      Set(value As Single)
        SetProperty(ProcessingFacilityDistanceProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Back to Int16, with the same 32,767 upper limit.
    ''' </summary>
    Public Shared ReadOnly HauledToFacilitiesProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.HauledToFacilities)
    Public Property HauledToFacilities As Int16 Implements IStatisticSectionDetail.HauledToFacilities
      Get
        Return GetProperty(HauledToFacilitiesProperty)
      End Get
      Set(value As Int16)
        SetProperty(HauledToFacilitiesProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Last value property; what follows is the child list.
    ''' </summary>
    Public Shared ReadOnly ServiceAreaFacilitiesProperty As PropertyInfo(Of Int16) = RegisterProperty(Of Int16)(Function(c) c.ServiceAreaFacilities)
    Public Property ServiceAreaFacilities As Int16 Implements IStatisticSectionDetail.ServiceAreaFacilities
      Get
        Return GetProperty(ServiceAreaFacilitiesProperty)
      End Get
      Set(value As Int16)
        SetProperty(ServiceAreaFacilitiesProperty, value)
      End Set
    End Property

    ''' <summary>
    ''' Registered with RelationshipTypes.Child. DataPortal_Update filters on this to keep the list
    ''' out of the update arguments, and FieldManager.UpdateChildren saves it instead.
    ''' </summary>
    Public Shared ReadOnly SectionJustificationsProperty As PropertyInfo(Of Justifications) =
                           RegisterProperty(Of Justifications)(Function(p) p.SectionJustifications, "Section Justifications", RelationshipTypes.Child)
    ''' <summary>
    ''' Read-only, so the list is replaced only when fetch loads it through LoadProperty.
    ''' </summary>
    Public ReadOnly Property SectionJustifications As Justifications Implements IStatisticSectionDetail.SectionJustifications
      Get
        Return GetProperty(SectionJustificationsProperty)
      End Get
    End Property

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Goes through the data portal, which creates the object with the private constructor and runs
    ''' DataPortal_Fetch. The caller gets either a loaded section or the exception raised when no
    ''' row exists.
    ''' </summary>
    Public Shared Function GetStatisticSectionDetailForReportId(dalFactory As IDalFactory, reportId As Integer) As StatisticSectionDetail
      Return DataPortal.Fetch(Of StatisticSectionDetail)(New StatisticSectionDetailForReportCriteria(dalFactory, reportId))
    End Function

    ''' <summary>
    ''' Private, so code outside the class can't make an unloaded section; the data portal can still
    ''' call it.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Sets this object's factory and that of its justifications.
    ''' </summary>
    Public Sub SetDalFactory(dalFactory As IDalFactory) Implements IStatisticSectionDetail.SetDalFactory
      ' Kept for DataPortal_Update, which opens its own provider from it.
      DetailDalFactory = dalFactory
      ' Skips the list when it was never loaded. Otherwise the list gets the same factory, so its
      ' own save code can use it.
      If SectionJustifications IsNot Nothing Then SectionJustifications.SetDalFactory(dalFactory)
    End Sub

#End Region

#Region " Data Access "

    ''' <summary>
    ''' Serializable because criteria travel through the data portal. The factory rides along
    ''' because DataPortal_Fetch receives nothing else from the caller.
    ''' </summary>
    <Serializable()>
    Private Class StatisticSectionDetailForReportCriteria
      Inherits CriteriaBase(Of StatisticSectionDetailForReportCriteria)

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

      ''' <summary>
      ''' The report whose section is fetched. It keys both the section query and the justifications
      ''' query.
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
      ''' Both values go through the private setters, so they are fixed once the criteria exist.
      ''' </summary>
      Public Sub New(dalFactory As IDalFactory, reportId As Integer)
        Me.DalFactory = dalFactory
        Me.ReportId = reportId
      End Sub
    End Class

    ''' <summary>
    ''' Reads the section row, then the justifications for the same report, both on one provider.
    ''' That provider is disposed before SetDalFactory passes the factory to the list.
    ''' </summary>
    Private Sub DataPortal_Fetch(criteria As StatisticSectionDetailForReportCriteria)
      ' Stored before use, so it both opens the provider here and remains available for
      ' DataPortal_Update.
      DetailDalFactory = criteria.DalFactory
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        ' This reader is disposed at the end of its block, before the justifications query opens a
        ' second one on the same provider.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchStatisticsSectionForReportId(criteria.ReportId))
          ' Only the first row is loaded; a null column loads as 0.
          If Not reader.Read() Then Throw New InvalidOperationException($"No statistics section exists for report {criteria.ReportId}.")
          ' BypassPropertyChecks and LoadProperty set each value without authorization checks,
          ' rules or dirty marking, so the freshly fetched section starts unchanged.
          Using BypassPropertyChecks
            LoadProperty(IdProperty, reader.GetInt32("Id"))
            LoadProperty(ReportIDProperty, reader.GetInt32("ReportID"))
            ' Column names here match the property names, and the update loop sends values keyed
            ' by those same names. Renaming a property therefore changes its update key as well.
            LoadProperty(TribalTrustAcresProperty, reader.GetInt32("TribalTrustAcres"))
            LoadProperty(AllocatedTrustAcresProperty, reader.GetInt32("AllocatedTrustAcres"))
            LoadProperty(GovernmentAcresProperty, reader.GetInt32("GovernmentAcres"))
            LoadProperty(CommercialTimberlandAcresProperty, reader.GetInt32("CommercialTimberlandAcres"))
            LoadProperty(CommercialWoodlandAcresProperty, reader.GetInt32("CommercialWoodlandAcres"))
            LoadProperty(HarvestAcresProperty, reader.GetInt32("HarvestAcres"))
            LoadProperty(ProtectionAcresProperty, reader.GetInt32("ProtectionAcres"))
            LoadProperty(ReserveForestAcresProperty, reader.GetInt32("ReserveForestAcres"))
            ' GetFloat returns Single, matching the type of the volume properties.
            LoadProperty(CommercialTimberlandVolumeProperty, reader.GetFloat("CommercialTimberlandVolume"))
            LoadProperty(CommercialWoodlandVolumeProperty, reader.GetFloat("CommercialWoodlandVolume"))
            LoadProperty(TimberlandAACProperty, reader.GetFloat("TimberlandAAC"))
            LoadProperty(WoodlandAACProperty, reader.GetFloat("WoodlandAAC"))
            LoadProperty(OfferedVolumeProperty, reader.GetFloat("OfferedVolume"))
            LoadProperty(SoldVolumeProperty, reader.GetFloat("SoldVolume"))
            LoadProperty(HarvestedVolumeProperty, reader.GetFloat("HarvestedVolume"))
            LoadProperty(FreeUseVolumeProperty, reader.GetFloat("FreeUseVolume"))
            ' Back to GetInt32 for the Integer values.
            LoadProperty(SoldValueProperty, reader.GetInt32("SoldValue"))
            LoadProperty(HarvestValueProperty, reader.GetInt32("HarvestValue"))
            LoadProperty(FreeUseValueProperty, reader.GetInt32("FreeUseValue"))
            LoadProperty(CordToBoardFeetProperty, reader.GetInt32("CordToBoardFeet"))
            LoadProperty(ThousandBoardFeetToTonProperty, reader.GetInt32("ThousandBoardFeetToTon"))
            LoadProperty(RoadConstructionMilesProperty, reader.GetInt32("RoadConstructionMiles"))
            LoadProperty(RoadConstructionCostProperty, reader.GetInt32("RoadConstructionCost"))
            LoadProperty(RoadReconstructionMilesProperty, reader.GetInt32("RoadReconstructionMiles"))
            LoadProperty(RoadReconstructionCostProperty, reader.GetInt32("RoadReconstructionCost"))
            LoadProperty(RoadMaintenanceMilesProperty, reader.GetInt32("RoadMaintenanceMiles"))
            LoadProperty(RoadMaintenanceCostProperty, reader.GetInt32("RoadMaintenanceCost"))
            LoadProperty(PlantedAcresProperty, reader.GetInt32("PlantedAcres"))
            LoadProperty(ThinnedAcresProperty, reader.GetInt32("ThinnedAcres"))
            LoadProperty(HazardReductionAcresProperty, reader.GetInt32("HazardReductionAcres"))
            ' GetInt16 matches the Int16 properties.
            LoadProperty(SalesSupervisedProperty, reader.GetInt16("SalesSupervised"))
            LoadProperty(PaidPermitsProperty, reader.GetInt16("PaidPermits"))
            LoadProperty(FreeUseIssuedProperty, reader.GetInt16("FreeUseIssued"))
            LoadProperty(StandExamsProperty, reader.GetInt16("StandExams"))
            ' GetFloat for the one Single in this group.
            LoadProperty(ProcessingFacilityDistanceProperty, reader.GetFloat("ProcessingFacilityDistance"))
            LoadProperty(HauledToFacilitiesProperty, reader.GetInt16("HauledToFacilities"))
            LoadProperty(ServiceAreaFacilitiesProperty, reader.GetInt16("ServiceAreaFacilities"))
          End Using
        End Using
        ' A second query, keyed by report id and section type rather than by this row's Id.
        Using reader As New Csla.Data.SafeDataReader(dal.FetchJustificationsForReportIdAndSectionTypeId(criteria.ReportId, ReportSectionType.Statistics))
          LoadProperty(SectionJustificationsProperty, Justifications.GetJustifications(reader))
          ' Called on the property after LoadProperty, so it acts on the list just loaded.
          SectionJustifications.SetParentKeys(criteria.ReportId, ReportSectionType.Statistics)
        End Using
      End Using
      ' Runs after both loads so the justifications receive the factory. Its first assignment only
      ' stores the value already held.
      SetDalFactory(DetailDalFactory)
    End Sub

    ''' <summary>
    ''' Sends Id, ReportID and the 37 values keyed by property name, then saves the justifications.
    ''' </summary>
    Protected Overrides Sub DataPortal_Update()
      ' Needs DetailDalFactory, which fetch or SetDalFactory sets. The provider is disposed before
      ' the children are saved.
      Using dal As Data.IFPAReportData = DetailDalFactory.CreateDataProvider(Of Data.IFPAReportData)(DetailDalFactory.CreateConnectionStringBuilder.ConnectionString)
        Dim args As New Dictionary(Of String, Object)
        For Each prop In FieldManager.GetRegisteredProperties
          ' Skips SectionJustifications, the only child registered here, so each entry is a plain
          ' value. For example, TribalTrustAcres of 1200 is sent as the key "TribalTrustAcres"
          ' with the Integer 1200.
          If prop.RelationshipType <> RelationshipTypes.Child Then
            args.Add(prop.Name, FieldManager.GetFieldData(prop).Value)
          End If
        Next
        ' The section row is written first. If this call throws, UpdateChildren below never runs
        ' and the justifications are not saved.
        dal.UpdateStatisticsSection(args)
      End Using
      ' Hands each child field to its own child save code; here that is the justifications list.
      FieldManager.UpdateChildren(Me)
    End Sub

#End Region

  End Class

End Namespace
