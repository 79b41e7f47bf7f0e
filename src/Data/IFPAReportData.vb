' Declares the data access contract for reports. Reads return an IDataReader: the report and its
' information are looked up by reservation code, and each section by integer report id. The
' staffing, needs, training and retirement sections also have a second fetch that returns detail
' rows by sheet id. Every write takes a string-keyed dictionary of values. Only justifications
' also have create and delete calls.
Namespace Data
    ''' <summary>
    ''' Defines the data and operations supported by all FPAReports.
    ''' </summary>
    Public Interface IFPAReportData

        Inherits Quarara.Core.Data.IDataProvider

        Function FetchForReservationCode(reservationCode As String) As IDataReader
        ''' <summary>
        ''' Same lookup as the line above, narrowed by an integer period id that matches PeriodID on
        ''' the report types.
        ''' </summary>
        Function FetchForReservationCodeAndPeriod(reservationCode As String, periodId As Integer) As IDataReader

        Function FetchInformationForReservationCode(reservationCode As String) As IDataReader

        ''' <summary>
        ''' Updates take a string-keyed dictionary rather than a typed object, so the key spellings
        ''' must match what the implementation reads, and the compiler cannot check them.
        ''' </summary>
        Sub UpdateInformation(ByVal data As Dictionary(Of String, Object))

        Function FetchStatisticsSectionForReportId(reportId As Integer) As IDataReader

        Sub UpdateStatisticsSection(ByVal data As Dictionary(Of String, Object))

        Function FetchAllocationsSectionForReportId(reportId As Integer) As IDataReader

        Sub UpdateAllocationsSection(ByVal data As Dictionary(Of String, Object))

        Function FetchStaffingSectionForReportId(reportId As Integer) As IDataReader

        Function FetchStaffingSectionSheetDetailForSheetId(sheetId As Integer) As IDataReader

        ''' <summary>
        ''' Staffing, needs, training and retirement data are written only at detail-row level; this
        ''' interface has no update for their sheet headers.
        ''' </summary>
        Sub UpdateStaffingSectionSheetDetail(ByVal data As Dictionary(Of String, Object))

        Function FetchNeedsSectionForReportId(reportId As Integer) As IDataReader

        Function FetchNeedsSectionSheetDetailsForSheetId(sheetId As Integer) As IDataReader

        Sub UpdateNeedsSectionSheetDetail(ByVal data As Dictionary(Of String, Object))

        Function FetchTrainingSectionForReportId(reportId As Integer) As IDataReader
        Function FetchTrainingSectionSheetDetailsForSheetId(sheetId As Integer) As IDataReader
        Sub UpdateTrainingSectionSheetDetail(ByVal data As Dictionary(Of String, Object))

        Function FetchRetirementSectionForReportId(reportId As Integer) As IDataReader
        Function FetchRetirementSectionSheetDetailForSheetId(sheetId As Integer) As IDataReader
        Sub UpdateRetirementSectionSheetDetail(ByVal data As Dictionary(Of String, Object))

        ''' <summary>
        ''' sectionTypeId is a plain Integer, while the domain types the same field as
        ''' ReportSectionType, whose members take the values 0 through 6.
        ''' </summary>
        Function FetchJustificationsForReportIdAndSectionTypeId(reportId As Integer, sectionTypeId As Integer) As IDataReader
        Sub UpdateJustification(ByVal data As Dictionary(Of String, Object))
        ''' <summary>
        ''' Deletion is by Guid, the same type as IJustification.Id, whereas report and sheet ids
        ''' elsewhere are integers.
        ''' </summary>
        Sub DeleteJustification(ByVal id As Guid)
        Sub CreateJustification(ByVal data As Dictionary(Of String, Object))

    End Interface
End Namespace
