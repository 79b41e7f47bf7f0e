''' <summary>
''' A dialog that passes each region, agency, reservation and report-period choice to its
''' OrganizationSelector and ends with an OK or Cancel result. It exposes its four selection
''' controls through read-only properties. On load it registers itself with the selector.
''' OrganizationSelector must be assigned before the form loads, because Load and every selection
''' handler use it.
''' </summary>
Public Class RibbonFormOrganizationSelection
    Public Property OrganizationSelector As OrganizationSelector
    Public ReadOnly Property RegionListBox() As C1.Win.C1List.C1List
        Get
            Return C1ListRegions
        End Get
    End Property
    Public ReadOnly Property AgencyComboBox() As C1.Win.C1Input.C1ComboBox
        Get
            Return C1ComboBoxAgency
        End Get
    End Property
    Public ReadOnly Property ReservationComboBox() As C1.Win.C1Input.C1ComboBox
        Get
            Return C1ComboBoxReservation
        End Get
    End Property
    Public ReadOnly Property ReportPeriodListBox() As C1.Win.C1List.C1List
        Get
            Return C1ListReportPeriods
        End Get
    End Property
    ''' <summary>
    ''' Hands the selector a reference back to this form, so it can reach the controls through the
    ''' properties above.
    ''' </summary>
    Private Sub RibbonFormOrganizationSelection_Load(sender As Object, e As EventArgs) Handles Me.Load
        OrganizationSelector.SelectionForm = Me
    End Sub

    ''' <summary>
    ''' The list handlers pass SelectedText directly and, unlike the combo handlers, have no Nothing
    ''' check.
    ''' </summary>
    Private Sub C1ListRegions_RowChange(sender As Object, e As EventArgs) Handles C1ListRegions.RowChange
        OrganizationSelector.SetSelectedRegion(C1ListRegions.SelectedText)
    End Sub

    Private Sub C1ComboBoxAgency_SelectedItemChanged(sender As Object, e As EventArgs) Handles C1ComboBoxAgency.SelectedItemChanged
        ' Returns early when the selection is cleared, since calling ToString on Nothing would
        ' throw.
        If C1ComboBoxAgency.SelectedItem Is Nothing Then Exit Sub
        OrganizationSelector.SetSelectedAgency(C1ComboBoxAgency.SelectedItem.ToString)
    End Sub

    Private Sub C1ComboBoxReservation_SelectedItemChanged(sender As Object, e As EventArgs) Handles C1ComboBoxReservation.SelectedItemChanged
        If C1ComboBoxReservation.SelectedItem Is Nothing Then Exit Sub
        OrganizationSelector.SetSelectedReservation(C1ComboBoxReservation.SelectedItem.ToString)
    End Sub

    Private Sub C1ListReportPeriods_RowChange(sender As Object, e As EventArgs) Handles C1ListReportPeriods.RowChange
        OrganizationSelector.SetSelectedReportPeriod(C1ListReportPeriods.SelectedText)
    End Sub


    Private Sub C1ButtonOk_Click(sender As Object, e As EventArgs) Handles C1ButtonOk.Click
        ' The caller reads DialogResult after ShowDialog returns, so it is set before closing.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub C1ButtonCancel_Click(sender As Object, e As EventArgs) Handles C1ButtonCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
