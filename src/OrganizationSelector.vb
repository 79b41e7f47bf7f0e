' Drives a cascading region, agency and reservation choice on a selection form, plus a report
' period choice. The constructor loads the region and period lists once through adapters from the
' application context. Assigning SelectionForm fills the form's lists from those cached lists and
' picks a period. Each later choice fetches the next level's list by the parent's code and fills
' the next combo box; choosing a reservation records it as the selected organization. Resets
' cascade downward, and SelectionForm must be assigned before any method that touches the form.
Imports Quarara.FPAnalysis.Core.UI
Imports Quarara.FPAnalysis.Domain

Public Class OrganizationSelector

    ''' <summary>
    ''' Supplies the adapter for each domain list type and the DalFactory that every fetch passes
    ''' on.
    ''' </summary>
    Private TheApplicationContext As IWPAnalysisApplicationContext

    ''' <summary>
    ''' Cleared together with TheSelectedOrganization by MarkOrganizationUnSelected whenever the
    ''' reservation list is reset.
    ''' </summary>
    Private TheOrganizationSelected As Boolean
    Private ThePeriodSelected As Boolean
    Private TheSelectionForm As RibbonFormOrganizationSelection
    Private TheSelectedOrganization As IReservationInfoItem = Nothing
    Private TheSelectedPeriod As IReportPeriodInfoItem = Nothing
    Private TheRegionSelectionList As RegionInfoList = Nothing
    Private TheAgencySelectionList As AgencyInfoList = Nothing
    Private TheReservationSelectionList As ReservationInfoList = Nothing
    Private TheReportPeriodSelectionList As ReportPeriodList = Nothing

    ''' <summary>
    ''' Regions and periods are queried only here, so a later RefreshSelectionLists re-fills the
    ''' form from these cached lists without querying again.
    ''' </summary>
    Sub New(context As IWPAnalysisApplicationContext)
        TheApplicationContext = context
        FetchRegionSelectionList()
        FetchReportPeriodSelectionList()
    End Sub

    Public Property SelectionForm As RibbonFormOrganizationSelection
        Get
            Return TheSelectionForm
        End Get
        Set(value As RibbonFormOrganizationSelection)
            ' Stored before the refresh because RefreshSelectionLists and the reset and load
            ' methods reach the form through SelectionForm.
            TheSelectionForm = value
            RefreshSelectionLists()

            ' Takes the year of the last fetched period; since the list box shows periods
            ' reversed, this is the entry listed first. Last fails on an empty period list.
            SetSelectedReportPeriod(TheReportPeriodSelectionList.Last.ReportYear.ToString)
        End Set
    End Property

    Public ReadOnly Property SelectedOrganization As IReservationInfoItem
        Get
            Return TheSelectedOrganization
        End Get
    End Property

    Public ReadOnly Property SelectedPeriod As IReportPeriodInfoItem
        Get
            Return TheSelectedPeriod
        End Get
    End Property

    Public ReadOnly Property OrganizationIsSelected As Boolean
        Get
            Return TheOrganizationSelected
        End Get
    End Property

    Public ReadOnly Property PeriodIsSelected As Boolean
        Get
            Return ThePeriodSelected
        End Get
    End Property

    Public Sub SetSelectedRegion(ByVal regionName As String)
        ' Single throws unless exactly one region has this exact name.
        Dim selectedRegion As RegionInfoItem = (From Region As RegionInfoItem In TheRegionSelectionList
                                                Where Region.Name = regionName).Single

        ' Reset before loading so old agencies and reservations are removed and the organization
        ' is unmarked.
        ResetAgencySelectionList()
        LoadAgencySelectionList(selectedRegion)
    End Sub

    Public Sub SetSelectedAgency(ByVal agencyName As String)
        Dim selectedAgency As AgencyInfoItem = (From Agency As AgencyInfoItem In TheAgencySelectionList
                                                Where Agency.Name = agencyName).Single

        ' Choosing another agency clears the reservation list and unmarks the organization before
        ' the new reservations are loaded.
        ResetReservationSelectionList()
        LoadReservationSelectionList(selectedAgency)
    End Sub

    Public Sub SetSelectedReservation(ByVal reservationName As String)
        Dim selectedReservation As ReservationInfoItem = (From Reservation As ReservationInfoItem In TheReservationSelectionList
                                                          Where Reservation.Name = reservationName).Single
        ' An organization counts as selected only once a reservation is chosen, and the
        ' reservation item itself becomes the selected organization.
        TheOrganizationSelected = True
        Me.TheSelectedOrganization = selectedReservation
    End Sub

    Public Sub SetSelectedReportPeriod(ByVal period As String)
        ThePeriodSelected = True

        If Not IsNumeric(period) Then
            ThrowInvalidReportPeriodValue(period)
        End If

        ' CShort throws if the number does not fit a Short, for example "40000"; Single then
        ' requires exactly one period with that ReportYear.
        TheSelectedPeriod = (From MatchPeriod As ReportPeriodInfoItem In TheReportPeriodSelectionList
                             Where MatchPeriod.ReportYear = CShort(period)).Single
    End Sub

    Private Sub ThrowInvalidReportPeriodValue(ByVal period As String)
        Throw New Exception($"Period value of {period.ToString} is not numeric. Specified period value must be numeric.")
    End Sub

    ''' <summary>
    ''' Rebuilds regions, which also empties agencies and reservations and unmarks the organization,
    ''' then re-fills periods; the selected period is left as it was.
    ''' </summary>
    Public Sub RefreshSelectionLists()
        ResetRegionSelectionList()
        LoadRegionSelectionList()
        SelectionForm.ReportPeriodListBox.ClearItems()
        LoadReportPeriodSelectionList()
    End Sub

    ''' <summary>
    ''' Clearing cascades: region list, then agency list, then reservation list, then the
    ''' organization selection.
    ''' </summary>
    Public Sub ResetRegionSelectionList()
        SelectionForm.RegionListBox.SelectedIndex = -1
        SelectionForm.RegionListBox.ClearItems()
        ResetAgencySelectionList()
    End Sub

    Public Sub ResetAgencySelectionList()
        SelectionForm.AgencyComboBox.Items.Clear()
        SelectionForm.AgencyComboBox.SelectedIndex = -1
        ResetReservationSelectionList()
    End Sub

    Public Sub ResetReservationSelectionList()
        SelectionForm.ReservationComboBox.Items.Clear()
        SelectionForm.ReservationComboBox.SelectedIndex = -1
        MarkOrganizationUnSelected()
    End Sub

    Public Sub MarkOrganizationUnSelected()
        TheOrganizationSelected = False
        Me.TheSelectedOrganization = Nothing
    End Sub

    Private Sub FetchRegionSelectionList()
        ' The context hands out an adapter keyed by the domain list type; CType fails if it
        ' returns any other adapter class.
        Dim adapter As RegionInfoListAdapter = CType(TheApplicationContext.CreateDomainFactoryAdapter(Of RegionInfoList)(),
            RegionInfoListAdapter)
        TheRegionSelectionList = adapter.FetchAllRegionsInfoList(TheApplicationContext.DalFactory)
    End Sub

    Private Sub FetchReportPeriodSelectionList()
        Dim adapter As ReportPeriodInfoListAdapter = CType(TheApplicationContext.CreateDomainFactoryAdapter(Of ReportPeriodList)(),
            ReportPeriodInfoListAdapter)
        TheReportPeriodSelectionList = adapter.FetchAllReportPeriodsInfoList(TheApplicationContext.DalFactory)
    End Sub

    Public Sub LoadRegionSelectionList()
        For Each Region As IRegionInfoItem In TheRegionSelectionList
            SelectionForm.RegionListBox.AddItem(Region.Name)
        Next
    End Sub

    Public Sub LoadReportPeriodSelectionList()
        ' Reverse lists the periods in the opposite order to the fetched list.
        For Each Period As IReportPeriodInfoItem In TheReportPeriodSelectionList.Reverse
            SelectionForm.ReportPeriodListBox.AddItem(Period.ReportYear.ToString)
        Next
    End Sub

    ''' <summary>
    ''' This does not clear the combo box, so callers reset first, as SetSelectedRegion does, or new
    ''' agencies are appended to the old ones.
    ''' </summary>
    Public Sub LoadAgencySelectionList(ByVal region As IRegionInfoItem)
        Dim adapter As AgencyInfoListAdapter = CType(TheApplicationContext.CreateDomainFactoryAdapter(Of AgencyInfoList)(),
            AgencyInfoListAdapter)
        TheAgencySelectionList = adapter.FetchAgencyInfoListForRegionCode(TheApplicationContext.DalFactory, region.Code)
        For Each Agency As IAgencyInfoItem In TheAgencySelectionList
            SelectionForm.AgencyComboBox.Items.Add(Agency.Name)
        Next
    End Sub

    ''' <summary>
    ''' Like the agency load, this replaces the cached reservation list but only appends to the
    ''' combo box, so the list must be reset first.
    ''' </summary>
    Public Sub LoadReservationSelectionList(ByVal agency As IAgencyInfoItem)
        Dim adapter As ReservationInfoListAdapter =
            CType(TheApplicationContext.CreateDomainFactoryAdapter(Of ReservationInfoList)(),
            ReservationInfoListAdapter)
        TheReservationSelectionList =
            adapter.FetchReservationInfoListForAgencyCode(TheApplicationContext.DalFactory, agency.Code)
        For Each Reservation As IReservationInfoItem In TheReservationSelectionList
            SelectionForm.ReservationComboBox.Items.Add(Reservation.Name)
        Next
    End Sub
End Class
