' Declares one report's statistics record as flat typed fields: acreages, volumes and values, road
' work, planting and thinning acres, and activity counts. Like the allocations record, it exposes
' its section justifications and takes a data-access factory.
Imports Quarara.Core.Data

Namespace Domain
    ''' <summary>
    ''' Exposes the members needed to update the Statistics data fields of a report.
    ''' </summary>
    Public Interface IStatisticSectionDetail

        Property Id As Integer
        Property ReportID As Integer
        ''' <summary>
        ''' Acreage fields are Integer, so they hold whole acres only.
        ''' </summary>
        Property TribalTrustAcres As Integer
        Property AllocatedTrustAcres As Integer
        Property GovernmentAcres As Integer
        Property CommercialTimberlandAcres As Integer
        Property CommercialWoodlandAcres As Integer
        Property HarvestAcres As Integer
        Property ProtectionAcres As Integer
        Property ReserveForestAcres As Integer
        ''' <summary>
        ''' Volume and AAC fields are Single and can hold fractions; the value fields after them are
        ''' Integer.
        ''' </summary>
        Property CommercialTimberlandVolume As Single
        Property CommercialWoodlandVolume As Single
        Property TimberlandAAC As Single
        Property WoodlandAAC As Single
        Property OfferedVolume As Single
        Property SoldVolume As Single
        Property HarvestedVolume As Single
        Property FreeUseVolume As Single
        Property SoldValue As Integer
        Property HarvestValue As Integer
        Property FreeUseValue As Integer
        ''' <summary>
        ''' Both conversion factors are stored as whole numbers.
        ''' </summary>
        Property CordToBoardFeet As Integer
        Property ThousandBoardFeetToTon As Integer
        Property RoadConstructionMiles As Integer
        Property RoadConstructionCost As Integer
        Property RoadReconstructionMiles As Integer
        Property RoadReconstructionCost As Integer
        Property RoadMaintenanceMiles As Integer
        Property RoadMaintenanceCost As Integer
        Property PlantedAcres As Integer
        Property ThinnedAcres As Integer
        Property HazardReductionAcres As Integer
        ''' <summary>
        ''' The counts from here on are Int16, so each holds at most 32767;
        ''' ProcessingFacilityDistance, among them, is a Single.
        ''' </summary>
        Property SalesSupervised As Int16
        Property PaidPermits As Int16
        Property FreeUseIssued As Int16
        Property StandExams As Int16
        Property ProcessingFacilityDistance As Single
        Property HauledToFacilities As Int16
        Property ServiceAreaFacilities As Int16

        ''' <summary>
        ''' Read-only, like the justifications on the other sections.
        ''' </summary>
        ReadOnly Property SectionJustifications As Justifications

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface
End Namespace
