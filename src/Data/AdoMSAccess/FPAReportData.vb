' Reads and writes the sections of a report in a Microsoft Access database through OLE DB by
' running saved queries as stored procedures. Every public method first makes sure the instance
' holds a Csla ConnectionManager. It then builds a command on that manager's connection, binds
' arguments in a fixed order, and either returns an open data reader or executes a non-query.
' Sections that hold sheets are read in two steps: first the sheet for a report id, then the
' sheet's detail rows for a sheet id. Writes take a string-keyed dictionary, and a private
' overload of each update turns its entries into parameters. One connection manager is shared by
' all calls on an instance until Dispose releases it.
Imports Quarara.Core.Data
Imports Csla.Data
Imports System.Data.OleDb

Namespace Data.AdoMSAccess
''' <summary>
''' Implements IFPAReportData for the Access back end. Instances keep state: the lazily obtained
''' connection manager. Each instance therefore owns one connection scope, and callers should
''' dispose it once every reader it returned has been read.
''' </summary>
Public Class FPAReportData
    Inherits DataProvider
    Implements IFPAReportData

    ''' <summary>
    ''' The database connection manager for this session.
    ''' </summary>
    Private DataConnectionManager As ConnectionManager(Of OleDbConnection)

    ''' <summary>
    ''' Chains to the string constructor with String.Empty. Nothing touches the database here; the
    ''' connection string is first used when a data method calls GetManager.
    ''' </summary>
    Public Sub New()
        Me.New(String.Empty)
    End Sub

    ''' <summary>
    ''' Only hands the string to the base constructor. No connection is opened until the first
    ''' fetch, update, create or delete call.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString)
    End Sub

    ''' <summary>
    ''' Destroy the connection on disposal.
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the manager only on an explicit Dispose. On the finalizer path (disposing
        ' False), other managed objects may already be finalized and must not be touched.
        If disposing Then
            ' The field stays Nothing if no data method ran on this instance, so there may be
            ' nothing to release.
            If (DataConnectionManager IsNot Nothing) Then
                DataConnectionManager.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base class always gets to clean up its own
        ' state.
        MyBase.Dispose(disposing)
    End Sub

#Region "Report"

    ''' <summary>
    ''' Fetches the report for a given reservation code
    ''' </summary>
    ''' <param name="reservationCode">The reservation code of the report</param>
    ''' <returns></returns>
    Public Function FetchForReservationCode(ByVal reservationCode As String) As IDataReader Implements IFPAReportData.FetchForReservationCode
        ' Gets the connection manager lazily on the first call and reuses it for every later call
        ' on this instance; every public method repeats this guard. Passing False tells Csla that
        ' ConnectionString is a raw connection string rather than the name of a configured one.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        ' The Using block disposes the command as soon as the Return below runs. The reader it
        ' produced still depends on the manager's connection, not on the command.
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' With OLE DB, a saved Access query is run by its name with
            ' CommandType.StoredProcedure, and its parameters are filled by position.
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetReportForReservation"
            ' OLE DB binds parameters by order, not by name, so the name "OrganizationID" only
            ' labels the value. The reservation code fills the query's first parameter.
            cm.Parameters.AddWithValue("OrganizationID", reservationCode)
            ' Returns an open reader on the shared connection. The caller must read and close it,
            ' and do so before this provider is disposed, because Dispose releases the manager
            ' that owns the connection.
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Fetches the report for a given reservation code and period
    ''' </summary>
    ''' <param name="reservationCode">The reservation code of the report</param>
    ''' <param name="periodId">The id of the period of the report</param>
    ''' <returns></returns>
    Public Function FetchForReservationCodeAndPeriod(ByVal reservationCode As String, ByVal periodId As Integer) As IDataReader Implements IFPAReportData.FetchForReservationCodeAndPeriod
        ' Same lazy manager setup as the other methods, so calling this first also creates the
        ' manager.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetReportForReservationAndPeriod"
            ' Order matters here: the reservation code fills the first parameter and periodId the
            ' second. Swapping these two lines would send the code where the query expects the
            ' period.
            cm.Parameters.AddWithValue("OrganizationID", reservationCode)
            cm.Parameters.AddWithValue("PeriodID", periodId)
            Return cm.ExecuteReader
        End Using
    End Function

#End Region

#Region "Information Section"

    ''' <summary>
    ''' Fetches the report basic info for a given reservation code
    ''' </summary>
    ''' <param name="reservationCode">The reservation code of the report</param>
    ''' <returns></returns>
    Public Function FetchInformationForReservationCode(ByVal reservationCode As String) As IDataReader Implements IFPAReportData.FetchInformationForReservationCode
        ' Same reading pattern as the report fetch. It takes only the reservation code, which
        ' fills the first positional parameter of the information query.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetReportInformationForReservation"
            cm.Parameters.AddWithValue("OrganizationID", reservationCode)
            ' The reader stays bound to the shared connection after the command is disposed; close
            ' it before issuing more work that depends on that connection.
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Updates the basic section (information) for a report.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateInformation(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateInformation
        ' Shares the instance's manager and connection with all other calls, so this update runs
        ' on the same connection as any earlier fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Only the query name is set here. The private overload sets the command type, adds
            ' the values in order and executes, so the two must be used together.
            cm.CommandText = "UpdateReportInformation"
            UpdateInformation(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Adds one parameter per dictionary entry, in the order the update query declares its
    ''' parameters. A missing key makes the dictionary indexer throw KeyNotFoundException before
    ''' anything is executed. AddWithValue infers each parameter's OLE DB type from the .NET type of
    ''' the stored value, so the caller's value types decide how Access receives them.
    ''' </summary>
    Private Sub UpdateInformation(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        ' The dictionary key is "Id" while the parameter label is "ID". With the default string
        ' comparer, keys are case-sensitive, so the caller must use exactly "Id".
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("ContactName", data("ContactName"))
        cm.Parameters.AddWithValue("Phone", data("Phone"))
        cm.Parameters.AddWithValue("Email", data("Email"))
        cm.Parameters.AddWithValue("CompletedAsTeam", data("CompletedAsTeam"))
        cm.Parameters.AddWithValue("CompletionDate", data("CompletionDate"))
        cm.Parameters.AddWithValue("TimeToComplete", data("TimeToComplete"))
        cm.Parameters.AddWithValue("Comments", data("Comments"))
        ' The affected-row count is discarded. If no row matches the id, the call still returns
        ' normally and nothing reports that no row was written.
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Statistics Section"

    ''' <summary>
    ''' Fetches the statistic information for a report id
    ''' </summary>
    ''' <param name="reportId">The id of the report to fetch for</param>
    ''' <returns></returns>
    Public Function FetchStatisticsSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchStatisticsSectionForReportId
        ' The statistics section is looked up by the report's numeric id rather than by
        ' reservation code, so the caller first needs an id, typically from the information fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            ' The fetch query is named differently from the matching update,
            ' "UpdateSectionStatistics"; change the names in step with the database.
            cm.CommandText = "GetStatisticsSectionForReportID"
            cm.Parameters.AddWithValue("ReportID", reportId)
            ' Like every fetch here, this returns a live reader that the caller must close before
            ' disposing this provider.
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Saves the changes to the statistics section of a report.
    ''' </summary>
    ''' <param name="data">A list containing the data for the section object.</param>
    Public Sub UpdateStatisticsSection(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateStatisticsSection
        ' Same lazy manager guard as every other public method, so this update may be the call
        ' that creates the manager.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Only the query name is set here; the private overload below completes and runs the
            ' command.
            cm.CommandText = "UpdateSectionStatistics"
            UpdateStatisticsSection(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Binds 38 values, the id first and then the section's fields, strictly in the positional
    ''' order of the update query. For example, if the HarvestAcres and ProtectionAcres lines were
    ''' swapped, each value would be stored in the other's column without any error.
    ''' </summary>
    Private Sub UpdateStatisticsSection(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        ' The id comes from the "Id" key, like every other update in this class. It fills the
        ' first position, so the query must declare its row id parameter first.
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("TribalTrustAcres", data("TribalTrustAcres"))
        cm.Parameters.AddWithValue("AllocatedTrustAcres", data("AllocatedTrustAcres"))
        cm.Parameters.AddWithValue("GovernmentAcres", data("GovernmentAcres"))
        cm.Parameters.AddWithValue("CommercialTimberlandAcres", data("CommercialTimberlandAcres"))
        cm.Parameters.AddWithValue("CommercialWoodlandAcres", data("CommercialWoodlandAcres"))
        cm.Parameters.AddWithValue("HarvestAcres", data("HarvestAcres"))
        cm.Parameters.AddWithValue("ProtectionAcres", data("ProtectionAcres"))
        cm.Parameters.AddWithValue("ReserveForestAcres", data("ReserveForestAcres"))
        cm.Parameters.AddWithValue("CommercialTimberlandVolume", data("CommercialTimberlandVolume"))
        cm.Parameters.AddWithValue("CommercialWoodlandVolume", data("CommercialWoodlandVolume"))
        cm.Parameters.AddWithValue("TimberlandAAC", data("TimberlandAAC"))
        cm.Parameters.AddWithValue("WoodlandAAC", data("WoodlandAAC"))
        cm.Parameters.AddWithValue("OfferedVolume", data("OfferedVolume"))
        cm.Parameters.AddWithValue("SoldVolume", data("SoldVolume"))
        cm.Parameters.AddWithValue("HarvestedVolume", data("HarvestedVolume"))
        cm.Parameters.AddWithValue("FreeUseVolume", data("FreeUseVolume"))
        cm.Parameters.AddWithValue("SoldValue", data("SoldValue"))
        cm.Parameters.AddWithValue("HarvestValue", data("HarvestValue"))
        cm.Parameters.AddWithValue("FreeUseValue", data("FreeUseValue"))
        cm.Parameters.AddWithValue("CordToBoardFeet", data("CordToBoardFeet"))
        cm.Parameters.AddWithValue("ThousandBoardFeetToTon", data("ThousandBoardFeetToTon"))
        cm.Parameters.AddWithValue("RoadConstructionMiles", data("RoadConstructionMiles"))
        cm.Parameters.AddWithValue("RoadConstructionCost", data("RoadConstructionCost"))
        cm.Parameters.AddWithValue("RoadReconstructionMiles", data("RoadReconstructionMiles"))
        cm.Parameters.AddWithValue("RoadReconstructionCost", data("RoadReconstructionCost"))
        cm.Parameters.AddWithValue("RoadMaintenanceMiles", data("RoadMaintenanceMiles"))
        cm.Parameters.AddWithValue("RoadMaintenanceCost", data("RoadMaintenanceCost"))
        cm.Parameters.AddWithValue("PlantedAcres", data("PlantedAcres"))
        cm.Parameters.AddWithValue("ThinnedAcres", data("ThinnedAcres"))
        cm.Parameters.AddWithValue("HazardReductionAcres", data("HazardReductionAcres"))
        cm.Parameters.AddWithValue("SalesSupervised", data("SalesSupervised"))
        cm.Parameters.AddWithValue("PaidPermits", data("PaidPermits"))
        cm.Parameters.AddWithValue("FreeUseIssued", data("FreeUseIssued"))
        cm.Parameters.AddWithValue("StandExams", data("StandExams"))
        cm.Parameters.AddWithValue("ProcessingFacilityDistance", data("ProcessingFacilityDistance"))
        cm.Parameters.AddWithValue("HauledToFacilities", data("HauledToFacilities"))
        cm.Parameters.AddWithValue("ServiceAreaFacilities", data("ServiceAreaFacilities"))
        ' The update result count is ignored here as well, so an unmatched id is not detected.
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Allocations Section"

    ''' <summary>
    ''' Fetches the allocations section for a given report id.
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <returns></returns>
    Public Function FetchAllocationsSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchAllocationsSectionForReportId
        ' Same pattern as the statistics fetch: one report id parameter and a live reader returned
        ' on the shared connection.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetAllocationsSectionForReportID"
            ' The report id fills the query's only parameter by position; the name "ReportID" just
            ' labels it.
            cm.Parameters.AddWithValue("ReportID", reportId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Saves the changes to the allocations section.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateAllocationsSection(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateAllocationsSection
        ' Shares the same lazily created manager as the other methods on this instance.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Sets the query name only; the overload adds the 31 values and executes.
            cm.CommandText = "UpdateSectionAllocations"
            UpdateAllocationsSection(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Sends 31 values: the id followed by the 30 allocation amounts. Their order must match the
    ''' parameter order of the update query exactly, because OLE DB ignores the names.
    ''' </summary>
    Private Sub UpdateAllocationsSection(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("TribalPriorityAllocation", data("TribalPriorityAllocation"))
        cm.Parameters.AddWithValue("CentralOperations", data("CentralOperations"))
        cm.Parameters.AddWithValue("RegionalOperations", data("RegionalOperations"))
        cm.Parameters.AddWithValue("OtherRecurring", data("OtherRecurring"))
        cm.Parameters.AddWithValue("FMIPNonRecurring", data("FMIPNonRecurring"))
        cm.Parameters.AddWithValue("DevelopmentNonRecurring", data("DevelopmentNonRecurring"))
        cm.Parameters.AddWithValue("WoodlandNonRecurring", data("WoodlandNonRecurring"))
        cm.Parameters.AddWithValue("THINonRecurring", data("THINonRecurring"))
        cm.Parameters.AddWithValue("OtherNonRecurring", data("OtherNonRecurring"))
        cm.Parameters.AddWithValue("IRMP", data("IRMP"))
        cm.Parameters.AddWithValue("ESA", data("ESA"))
        cm.Parameters.AddWithValue("FPM", data("FPM"))
        cm.Parameters.AddWithValue("PresidentPlan", data("PresidentPlan"))
        cm.Parameters.AddWithValue("OtherSpecial", data("OtherSpecial"))
        cm.Parameters.AddWithValue("FirePreparedness", data("FirePreparedness"))
        cm.Parameters.AddWithValue("FireHazardReduction", data("FireHazardReduction"))
        cm.Parameters.AddWithValue("EmergencyStabilization", data("EmergencyStabilization"))
        cm.Parameters.AddWithValue("StumpageReinvestment", data("StumpageReinvestment"))
        cm.Parameters.AddWithValue("FMDEarned", data("FMDEarned"))
        cm.Parameters.AddWithValue("FMDCarryover", data("FMDCarryover"))
        cm.Parameters.AddWithValue("ForestLandAssistance", data("ForestLandAssistance"))
        cm.Parameters.AddWithValue("InvestmentsSaleAppraisals", data("InvestmentsSaleAppraisals"))
        cm.Parameters.AddWithValue("GrantsEndowments", data("GrantsEndowments"))
        cm.Parameters.AddWithValue("EnterpriseContributions", data("EnterpriseContributions"))
        cm.Parameters.AddWithValue("ClaimSettlements", data("ClaimSettlements"))
        cm.Parameters.AddWithValue("GamingContributions", data("GamingContributions"))
        cm.Parameters.AddWithValue("ForestUseFees", data("ForestUseFees"))
        cm.Parameters.AddWithValue("OtherContributions", data("OtherContributions"))
        cm.Parameters.AddWithValue("InKindLaborValue", data("InKindLaborValue"))
        cm.Parameters.AddWithValue("InKindCapitalValue", data("InKindCapitalValue"))
        ' The returned row count is not checked, so no error is raised when nothing is updated.
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Staffing Section"

    ''' <summary>
    ''' Fetches the staffing section sheet for the given report id.
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <returns></returns>
    Public Function FetchStaffingSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchStaffingSectionForReportId
        ' First of the two staffing reads: it returns the staffing sheet for a report. The sheet's
        ' id is then passed to the detail fetch below.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetStaffingSectionSheetForReportID"
            cm.Parameters.AddWithValue("ReportID", reportId)
            ' Close this reader before relying on the shared connection for the detail fetch that
            ' typically follows.
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Fetches the staffing section sheet detail for a given sheet Id.
    ''' </summary>
    ''' <param name="sheetId"></param>
    ''' <returns></returns>
    Public Function FetchStaffingSectionSheetDetailForSheetId(ByVal sheetId As Integer) As IDataReader Implements IFPAReportData.FetchStaffingSectionSheetDetailForSheetId
        ' Second step of the staffing read: returns the detail rows of one sheet, found by the
        ' sheet id taken from the sheet fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetStaffingSheetDetailsForSheetID"
            ' The sheet id fills the query's only positional parameter.
            cm.Parameters.AddWithValue("StaffingSheetID", sheetId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Updates the staffing section sheet detail data.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateStaffingSectionSheetDetail(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateStaffingSectionSheetDetail
        ' Writes one staffing detail row per call. Callers that save several rows call this once
        ' per row, and every call reuses the same connection.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Sets only the query name; the private overload binds the values and runs it.
            cm.CommandText = "UpdateStaffingSheetDetail"
            UpdateStaffingSectionSheetDetail(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Eight values in order: id, TypeID, SubFunctionID, then the five staffing counts. A missing
    ''' key throws before execution, and a reordered line shifts values into the wrong columns.
    ''' </summary>
    Private Sub UpdateStaffingSectionSheetDetail(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("TypeID", data("TypeID"))
        cm.Parameters.AddWithValue("SubFunctionID", data("SubFunctionID"))
        cm.Parameters.AddWithValue("Professional", data("Professional"))
        cm.Parameters.AddWithValue("Technical", data("Technical"))
        cm.Parameters.AddWithValue("Support", data("Support"))
        cm.Parameters.AddWithValue("TempSeasonal", data("TempSeasonal"))
        cm.Parameters.AddWithValue("Contractor", data("Contractor"))
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Needs Section"

    ''' <summary>
    ''' Fetches the needs section sheet for given report id
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <returns></returns>
    Public Function FetchNeedsSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchNeedsSectionForReportId
        ' The needs section follows the same sheet-then-details read as staffing, with this call
        ' returning the sheet for a report id.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetNeedsSectionSheetForReportId"
            cm.Parameters.AddWithValue("ReportID", reportId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Fetches the needs section sheet detail for a given sheet id.
    ''' </summary>
    ''' <param name="sheetId"></param>
    ''' <returns></returns>
    Public Function FetchNeedsSectionSheetDetailsForSheetId(ByVal sheetId As Integer) As IDataReader Implements IFPAReportData.FetchNeedsSectionSheetDetailsForSheetId
        ' Returns the needs detail rows for one sheet id, obtained from the needs sheet fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetNeedsSheetDetailsForSheetId"
            ' The sheet id is bound as the single positional parameter; the label "NeedsSheetID"
            ' is informational only.
            cm.Parameters.AddWithValue("NeedsSheetID", sheetId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Updates the needs section sheet data.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateNeedsSectionSheetDetail(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateNeedsSectionSheetDetail
        ' Shares the instance's manager. Each call writes one needs detail row.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Only the query name is set before handing off to the private overload.
            cm.CommandText = "UpdateNeedsSheetDetail"
            UpdateNeedsSectionSheetDetail(cm, data)
        End Using

    End Sub

    ''' <summary>
    ''' Ten values: id, SubFunctionID, seven amounts, then Priority. Unlike staffing there is no
    ''' TypeID, and the first amount key is "ProfessionalServices" rather than "Professional", so
    ''' dictionaries built for staffing rows will throw KeyNotFoundException here.
    ''' </summary>
    Private Sub UpdateNeedsSectionSheetDetail(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("SubFunctionID", data("SubFunctionID"))
        cm.Parameters.AddWithValue("ProfessionalServices", data("ProfessionalServices"))
        cm.Parameters.AddWithValue("Technical", data("Technical"))
        cm.Parameters.AddWithValue("Support", data("Support"))
        cm.Parameters.AddWithValue("TempSeasonal", data("TempSeasonal"))
        cm.Parameters.AddWithValue("PersonalServices", data("PersonalServices"))
        cm.Parameters.AddWithValue("ServiceContracts", data("ServiceContracts"))
        cm.Parameters.AddWithValue("Other", data("Other"))
        cm.Parameters.AddWithValue("Priority", data("Priority"))
        ' The row count is discarded, as in the other updates.
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Training Section"

    ''' <summary>
    ''' Fetches the training section sheet for a given report id.
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <returns></returns>
    Public Function FetchTrainingSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchTrainingSectionForReportId
        ' First step of the training read: the sheet for a report id. Its id feeds the training
        ' detail fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetTrainingSectionSheetForReportID"
            cm.Parameters.AddWithValue("ReportID", reportId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Fetches the training section sheet details for given sheet id.
    ''' </summary>
    ''' <param name="sheetId"></param>
    ''' <returns></returns>
    Public Function FetchTrainingSectionSheetDetailsForSheetId(ByVal sheetId As Integer) As IDataReader Implements IFPAReportData.FetchTrainingSectionSheetDetailsForSheetId
        ' Returns the training detail rows for one sheet id, obtained from the training sheet
        ' fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetTrainingSheetDetailsForSheetID"
            ' The sheet id fills the query's single positional parameter.
            cm.Parameters.AddWithValue("TrainingSheetID", sheetId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Updates the training section sheet detail data.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateTrainingSectionSheetDetail(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateTrainingSectionSheetDetail
        ' Writes one training detail row through the shared connection.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Query name only; the overload sets the command type and values.
            cm.CommandText = "UpdateTrainingSheetDetail"
            UpdateTrainingSectionSheetDetail(cm, data)
        End Using

    End Sub

    ''' <summary>
    ''' Eight values: id, TypeID, ProgramCategoryID, four counts, then Priority. It keys on
    ''' ProgramCategoryID where staffing uses SubFunctionID, so the dictionary must carry the
    ''' training-specific keys.
    ''' </summary>
    Private Sub UpdateTrainingSectionSheetDetail(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("TypeID", data("TypeID"))
        cm.Parameters.AddWithValue("ProgramCategoryID", data("ProgramCategoryID"))
        cm.Parameters.AddWithValue("Professional", data("Professional"))
        cm.Parameters.AddWithValue("Technical", data("Technical"))
        cm.Parameters.AddWithValue("Support", data("Support"))
        cm.Parameters.AddWithValue("TempSeasonal", data("TempSeasonal"))
        cm.Parameters.AddWithValue("Priority", data("Priority"))
        cm.ExecuteNonQuery()
    End Sub

#End Region

#Region "Retirement Section"

    ''' <summary>
    ''' Fetches the retirement section sheet for a given report id.
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <returns></returns>
    Public Function FetchRetirementSectionForReportId(ByVal reportId As Integer) As IDataReader Implements IFPAReportData.FetchRetirementSectionForReportId
        ' First step of the retirement read: the sheet for a report id, whose id is then used for
        ' the retirement detail fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetRetirementSectionSheetForReportID"
            cm.Parameters.AddWithValue("ReportID", reportId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Fetches the retirement section sheet details for a given sheet id.
    ''' </summary>
    ''' <param name="sheetId"></param>
    ''' <returns></returns>
    Public Function FetchRetirementSectionSheetDetailForSheetId(ByVal sheetId As Integer) As IDataReader Implements IFPAReportData.FetchRetirementSectionSheetDetailForSheetId
        ' Returns the retirement detail rows for one sheet id, obtained from the retirement sheet
        ' fetch.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetRetirementSheetDetailsForSheetID"
            ' The label here is "RetirementsSheetID", with an s. It has no effect on binding,
            ' since OLE DB matches parameters by position.
            cm.Parameters.AddWithValue("RetirementsSheetID", sheetId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Updates the retirement section sheet detail data.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateRetirementSectionSheetDetail(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateRetirementSectionSheetDetail
        ' Writes one retirement detail row on the shared connection.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Query name only; the private overload finishes the command.
            cm.CommandText = "UpdateRetirementSheetDetail"
            UpdateRetirementSectionSheetDetail(cm, data)
        End Using

    End Sub

    ''' <summary>
    ''' Seven values: id, TypeID, ProgramCategoryID and four counts. Unlike training there is no
    ''' Priority, so the update query must declare exactly this many parameters in this order.
    ''' </summary>
    Private Sub UpdateRetirementSectionSheetDetail(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("TypeID", data("TypeID"))
        cm.Parameters.AddWithValue("ProgramCategoryID", data("ProgramCategoryID"))
        cm.Parameters.AddWithValue("Professional", data("Professional"))
        cm.Parameters.AddWithValue("Technical", data("Technical"))
        cm.Parameters.AddWithValue("Support", data("Support"))
        cm.Parameters.AddWithValue("TempSeasonal", data("TempSeasonal"))
        cm.ExecuteNonQuery()
    End Sub
#End Region

#Region "Justifications"

    ''' <summary>
    ''' Fetches the justifications for a report id and section type id.
    ''' </summary>
    ''' <param name="reportId"></param>
    ''' <param name="sectionTypeId"></param>
    ''' <returns></returns>
    Public Function FetchJustificationsForReportIdAndSectionTypeId(ByVal reportId As Integer, ByVal sectionTypeId As Integer) As IDataReader Implements IFPAReportData.FetchJustificationsForReportIdAndSectionTypeId
        ' Justifications are filtered by two keys, the report id and a section type id, so each
        ' section of a report has its own list.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "GetJustificationsForReportAndSection"
            cm.Parameters.AddWithValue("ReportID", reportId)
            ' sectionTypeId fills the second position, under the label "ReportSectionID". Keep it
            ' after the report id to match the query.
            cm.Parameters.AddWithValue("ReportSectionID", sectionTypeId)
            Return cm.ExecuteReader
        End Using
    End Function

    ''' <summary>
    ''' Deletes the justification with given id
    ''' </summary>
    ''' <param name="id"></param>
    Public Sub DeleteJustification(ByVal id As Guid) Implements IFPAReportData.DeleteJustification
        ' Deletes by a Guid id, unlike the integer ids used for reports and sheets.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "DeleteJustification"
            ' A Guid value makes AddWithValue infer a GUID parameter type, so the Access column is
            ' expected to hold a GUID as well.
            cm.Parameters.AddWithValue("ID", id)
            ' The affected count is ignored: deleting an id that does not exist completes without
            ' error.
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Updates a justification.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub UpdateJustification(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.UpdateJustification
        ' Update and create share one private binder; only the query name chosen here tells them
        ' apart.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' With the same dictionary, this runs the update query where CreateJustification runs
            ' the insert query.
            cm.CommandText = "UpdateJustification"
            CreateUpdateJustification(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Creates a justification.
    ''' </summary>
    ''' <param name="data"></param>
    Public Sub CreateJustification(ByVal data As Dictionary(Of String, Object)) Implements IFPAReportData.CreateJustification
        ' Creating a justification binds the same five values as updating one. The caller supplies
        ' the new Guid under "Id", since nothing here generates it.
        If DataConnectionManager Is Nothing Then DataConnectionManager = ConnectionManager(Of OleDbConnection).GetManager(ConnectionString, False)
        Using cm As OleDbCommand = DataConnectionManager.Connection.CreateCommand
            ' Insert query name. It must accept the same five parameters, in the same order, as
            ' "UpdateJustification", because both go through CreateUpdateJustification.
            cm.CommandText = "AddJustificationForReportAndSection"
            CreateUpdateJustification(cm, data)
        End Using
    End Sub

    ''' <summary>
    ''' Binds id, ReportID, ReportSectionID, Item and Comment in that order for both the insert and
    ''' the update query. Changing the order here changes it for both.
    ''' </summary>
    Private Sub CreateUpdateJustification(ByVal cm As OleDbCommand, ByVal data As Dictionary(Of String, Object))
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.AddWithValue("ID", data("Id"))
        cm.Parameters.AddWithValue("ReportID", data("ReportID"))
        cm.Parameters.AddWithValue("ReportSectionID", data("ReportSectionID"))
        cm.Parameters.AddWithValue("Item", data("Item"))
        cm.Parameters.AddWithValue("Comment", data("Comment"))
        ' Runs whichever query the caller set; the row count is not returned to either public
        ' method.
        cm.ExecuteNonQuery()
    End Sub

#End Region

End Class
End Namespace
