Imports C1.Win.C1Input
Imports C1.Win.C1InputPanel
Imports C1.Win.C1Ribbon

''' <summary>
''' Each test runs on its own AppSession and database file; the constructor opens that file through
''' the state directly, skipping the file dialog, so the organization dialog can be reached from the
''' start.
''' </summary>
Public Class DialogTests
  Implements IDisposable

  Private ReadOnly App As New AppSession()

  ''' <summary>
  ''' Showing the form and pumping messages first lets it finish loading before OpenDataSource and
  ''' UpdateUI bring the ribbon in line with the opened database.
  ''' </summary>
  Public Sub New()
    App.Form.Show()
    Application.DoEvents()
    App.State.OpenDataSource(App.File)
    App.State.UpdateUI()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    App.Dispose()
  End Sub

  ''' <summary>
  ''' True only when every ribbon tab is enabled, which the tests read as a report having loaded;
  ''' one disabled tab makes it False.
  ''' </summary>
  Private Function TabsEnabled() As Boolean
    Return App.Form.ApplicationTabs.Cast(Of RibbonTab).All(Function(t) t.Enabled)
  End Function

  <Fact>
  Public Sub SelectingARegionAgencyReservationAndYearLoadsThatReport()
    ' Filled inside the callback, which runs while the dialog is still open and after the four
    ' picks, so each list shows what the earlier picks narrowed it to.
    Dim lists As String() = Nothing
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "2023", "C1ButtonOk",
      Sub(dialog) lists = {String.Join(",", AppSession.Rows(dialog.RegionListBox)),
                           String.Join(",", dialog.AgencyComboBox.Items.Cast(Of Object)),
                           String.Join(",", dialog.ReservationComboBox.Items.Cast(Of Object)),
                           String.Join(",", AppSession.Rows(dialog.ReportPeriodListBox))})
    Assert.Equal({"Northwest,Southwest", "Alder Agency,Cedar Agency", "Bear Creek,Cedar River", "2024,2023"}, lists)
    Assert.Equal("Cedar River", App.Form.MainStatusSelectedOrganization)
    Assert.Equal("2023", App.Form.MainStatusSelectedPeriod)
    Assert.True(TabsEnabled())
    Assert.True(App.Form.ApplicationMenuSpecifyContact.Enabled)
    Assert.Equal(1000D, App.Control(Of InputNumericBox)("numTribalTrustAcres").Value)
  End Sub

  <Fact>
  Public Sub ChoosingAnotherRegionClearsTheAgencyAndReservationLists()
    ' Each starts at the opposite of its asserted value, so the test fails if the callback never
    ' ran.
    Dim agencies As String = Nothing, reservations = -1, selected = True
    ' Cancel closes the dialog afterwards; everything checked happens inside the callback, after
    ' Cedar River was first picked.
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "", "C1ButtonCancel",
      Sub(dialog)
        ' Choosing Southwest refills the agency list with that region's agencies and leaves the
        ' reservation list empty.
        AppSession.Pick(dialog, "C1ListRegions", "Southwest")
        ' As the agency and reservation lists raise it when they are cleared.
        AppSession.Handle(dialog, "C1ComboBoxAgency_SelectedItemChanged", dialog.AgencyComboBox)
        AppSession.Handle(dialog, "C1ComboBoxReservation_SelectedItemChanged", dialog.ReservationComboBox)
        agencies = String.Join(",", dialog.AgencyComboBox.Items.Cast(Of Object))
        reservations = dialog.ReservationComboBox.Items.Count
        selected = dialog.OrganizationSelector.OrganizationIsSelected
      End Sub)
    Assert.Equal("Mesa Agency", agencies)
    Assert.Equal(0, reservations)
    Assert.False(selected)
  End Sub

  <Fact>
  Public Sub CancelChangesNothing()
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "", "C1ButtonCancel")
    Assert.Equal("Select reporting organization", App.Form.MainStatusSelectedOrganization)
    Assert.False(TabsEnabled())
  End Sub

  <Fact>
  Public Sub AReservationWithNoReportOrAReportMissingASectionShowsTheLoadErrorAndLogsIt()
    ' The log sits in the base directory and is shared by every test, so its length now marks
    ' where this test's entries begin.
    Dim log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FPAnalysis.log")
    Dim logged = New FileInfo(log).Length
    Dim titles As New List(Of String)
    ' One WhenShown answers only one box, so the same answer is registered again before each of
    ' the two loads.
    Dim answer = Sub(box As Form)
                   titles.Add(box.Text)
                   AppSession.Click(box, "OK")
                 End Sub
    App.WhenShown("MessageBoxForm", answer)
    ' An empty year takes the preselected one; the first log entry shows Bear Creek has no report,
    ' so nothing loads and the tabs stay disabled.
    App.SelectOrganization("Northwest", "Cedar Agency", "Bear Creek", "", "C1ButtonOk")
    Assert.False(TabsEnabled())
    ' Removing report 1's allocations section makes the 2023 Cedar River load fail part way,
    ' giving the second error.
    App.Scalar("DELETE FROM AllocationsSections WHERE ReportID = 1")
    App.WhenShown("MessageBoxForm", answer)
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "2023", "C1ButtonOk")
    Assert.Equal({"Load Report Error", "Load Report Error"}, titles)
    ' ReadWrite sharing lets this read open the file while another handle may still be writing it;
    ' seeking to the saved length checks only this test's output.
    Using reader As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
      reader.BaseStream.Seek(logged, SeekOrigin.Begin)
      Dim written = reader.ReadToEnd()
      Assert.Contains("ERROR Quarara.FPAnalysis.ApplicationState.FPAnalysisStateApplication - An error loading requested report data for Bear Creek 2024 has occurred." &
                      Environment.NewLine & "System.InvalidOperationException: No FPA report exists for reservation 'R102'", written)
      Assert.Contains("Unable to load allocations section data for report." & Environment.NewLine &
                      "System.InvalidOperationException: No allocations section exists for report 1.", written)
    End Using
  End Sub

  ''' <summary>
  ''' Opens Specify Contact on the loaded report, edits the phone and answers; returns what the
  ''' dialog showed and the phone its report information holds before the answer.
  ''' </summary>
  Private Function EditPhone(button As String) As String
    ' With an empty year the preselected period loads: report 2, reservation R101, as the test's
    ' queries use it.
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "", "C1ButtonOk")
    Dim shown As String = Nothing
    App.WhenShown("RibbonFormSpecifyContact",
      Sub(dialog)
        Dim phone = AppSession.Member(Of InputTextBox)(dialog, "txtPhone")
        phone.BoundValue = "555-0199"
        ' Enter in the field, which writes it to the report information.
        Dim box = GetType(InputComponent).GetField("Ctl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(phone)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
        ' The report information is read before the button is clicked, so the phone it holds
        ' reflects the Enter, not OK or Cancel.
        Dim information = DirectCast(dialog.GetType().GetField("FormFPAReportInformation", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog),
                                     Quarara.FPAnalysis.Domain.IFPAReportInformation)
        shown = AppSession.Member(Of InputTextBox)(dialog, "txtContactName").BoundValue & " " &
                AppSession.Member(Of C1.Win.C1DynamicHelp.C1DynamicHelp)(dialog, "C1DynamicHelpTaskGuide").Text & " " & information.Phone
        AppSession.Member(Of C1Button)(dialog, button).PerformClick()
      End Sub)
    App.Handle("RibbonButtonAppMenuSpecifyContact_Click", Nothing)
    Return shown
  End Function

  <Fact>
  Public Sub SpecifyContactShowsTheContactAndOkSavesTheEdit()
    ' The returned text joins contact name, task guide topic and the edited phone; OK then writes
    ' the phone to the database row and to the state's information for R101.
    Assert.Equal("Ben Cruz Documents/generalcontact.htm 555-0199", EditPhone("C1ButtonOk"))
    Assert.Equal("555-0199", App.Scalar("SELECT Phone FROM Reports WHERE Id = 2"))
    Assert.Equal("555-0199", App.State.GetFPAReportInformation("R101").Phone)
  End Sub

  <Fact>
  Public Sub SpecifyContactCancelDiscardsTheEdit()
    ' The information held the new phone before Cancel, yet the database keeps its seed value.
    Assert.EndsWith(" 555-0199", EditPhone("C1ButtonCancel"))
    Assert.Equal("555-0102", App.Scalar("SELECT Phone FROM Reports WHERE Id = 2"))
  End Sub

End Class
