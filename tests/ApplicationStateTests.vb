Imports Quarara.FPAnalysis.ApplicationState
Imports Quarara.FPAnalysis.Domain

Public Class ApplicationStateTests
  Implements IDisposable

  Private ReadOnly App As New AppSession()

  Public Sub Dispose() Implements IDisposable.Dispose
    App.Dispose()
  End Sub

  <Fact>
  Public Sub OpeningADatabaseMovesToDataReadyAndAMissingFileBackToNoData()
    Assert.IsType(Of StateApplicationNoData)(App.Context.CurrentApplicationState)
    App.State.OpenDataSource(App.File)
    Assert.IsType(Of StateApplicationDataReady)(App.Context.CurrentApplicationState)
    App.State.OpenDataSource(App.File & ".missing")
    Assert.IsType(Of StateApplicationNoData)(App.Context.CurrentApplicationState)
  End Sub

  <Fact>
  Public Sub InfoListsComeBackForARegionAnAgencyAndAReservation()
    App.State.OpenDataSource(App.File)
    Dim selector = App.Choose("Northwest", "Cedar Agency", "Cedar River")
    Assert.Equal("R101", selector.SelectedOrganization.Code)
    Assert.Equal(2024S, selector.SelectedPeriod.ReportYear)
    Assert.Equal({"Alder Agency", "Cedar Agency"}, selector.SelectionForm.AgencyComboBox.Items.Cast(Of Object).Select(Function(i) i.ToString))
    Assert.Equal({"Bear Creek", "Cedar River"}, selector.SelectionForm.ReservationComboBox.Items.Cast(Of Object).Select(Function(i) i.ToString))
  End Sub

  <Fact>
  Public Sub LoadingAReportLoadsAllSixSections()
    App.LoadReport("Northwest", "Cedar Agency", "Cedar River", "2023")
    Assert.False(App.State.FPAReportSectionHasLoadError)
    Assert.Equal(1, App.State.FPAReport.Id)
    Assert.Equal(1000, App.State.GetSection(Of StatisticSectionDetail).TribalTrustAcres)
    Assert.Equal(100000, App.State.GetSection(Of AllocationsSectionDetail).TribalPriorityAllocation)
    Assert.Equal(4, App.State.GetSection(Of StaffingSheetSection).StaffingSheetDetails.Count)
    Assert.Equal(2, App.State.GetSection(Of NeedsSheetSection).NeedsSheetDetails.Count)
    Assert.Equal(2, App.State.GetSection(Of TrainingSheetSection).TrainingSheetDetails.Count)
    Assert.Equal(2, App.State.GetSection(Of RetirementSheetSection).RetirementSheetDetails.Count)
    Assert.Equal("Harvest volume", App.State.GetSection(Of StatisticSectionDetail).SectionJustifications.Single.Item)
  End Sub

  <Fact>
  Public Sub AReservationAndYearWithNoReportSetsTheLoadError()
    App.LoadReport("Northwest", "Cedar Agency", "Bear Creek")
    Assert.True(App.State.FPAReportSectionHasLoadError)
    Assert.False(App.State.FPAReportIsLoaded)
  End Sub

  <Fact>
  Public Sub StatisticsAndAllocationsEditsAreSaved()
    App.LoadReport("Northwest", "Cedar Agency", "Cedar River", "2023")
    App.State.GetSection(Of StatisticSectionDetail).SoldVolume = 999.5!
    App.State.GetSection(Of AllocationsSectionDetail).IRMP = 4321
    App.State.SaveSection(Of StatisticSectionDetail)()
    App.State.SaveSection(Of AllocationsSectionDetail)()
    Assert.Equal(999.5, App.Scalar("SELECT SoldVolume FROM StatisticsSections WHERE Id = 11"))
    Assert.Equal(4321L, App.Scalar("SELECT IRMP FROM AllocationsSections WHERE Id = 21"))
  End Sub

  <Fact>
  Public Sub ASheetDetailEditIsSavedInEachSheet()
    App.LoadReport("Northwest", "Cedar Agency", "Cedar River", "2023")
    App.State.GetSection(Of StaffingSheetSection).StaffingSheetDetails(0).Technical = 7
    App.State.GetSection(Of NeedsSheetSection).NeedsSheetDetails(0).Other = 77
    App.State.GetSection(Of TrainingSheetSection).TrainingSheetDetails(0).Support = 5
    App.State.GetSection(Of RetirementSheetSection).RetirementSheetDetails(0).TempSeasonal = 3
    App.State.SaveSection(Of StaffingSheetSection)()
    App.State.SaveSection(Of NeedsSheetSection)()
    App.State.SaveSection(Of TrainingSheetSection)()
    App.State.SaveSection(Of RetirementSheetSection)()
    Assert.Equal(7.0, App.Scalar("SELECT Technical FROM StaffingSheetDetails WHERE Id = 301"))
    Assert.Equal(77L, App.Scalar("SELECT Other FROM NeedsSheetDetails WHERE Id = 401"))
    Assert.Equal(5.0, App.Scalar("SELECT Support FROM TrainingSheetDetails WHERE Id = 501"))
    Assert.Equal(3.0, App.Scalar("SELECT TempSeasonal FROM RetirementSheetDetails WHERE Id = 601"))
  End Sub

  <Fact>
  Public Sub JustificationsAreAddedChangedAndRemovedWithTheirSection()
    App.LoadReport("Northwest", "Cedar Agency", "Cedar River", "2023")
    Dim statistics = App.State.GetSection(Of StatisticSectionDetail)
    statistics.SectionJustifications(0).Comment = "Changed"
    Dim added = statistics.SectionJustifications.AddNew()
    added.Item = "Roads"
    Dim allocations = App.State.GetSection(Of AllocationsSectionDetail)
    allocations.SectionJustifications.RemoveAt(0)
    App.State.SaveSection(Of StatisticSectionDetail)()
    App.State.SaveSection(Of AllocationsSectionDetail)()
    Assert.Equal("Changed", App.Scalar("SELECT Comment FROM Justifications WHERE Item = 'Harvest volume'"))
    Assert.Equal(1L, App.Scalar("SELECT COUNT(*) FROM Justifications WHERE Item = 'Roads' AND ReportID = 1 AND ReportSectionID = 1"))
    Assert.Equal(0L, App.Scalar("SELECT COUNT(*) FROM Justifications WHERE Item = 'Fire preparedness'"))
  End Sub

  <Fact>
  Public Sub ReportInformationSavesItsContactFields()
    App.State.OpenDataSource(App.File)
    Dim information = App.State.GetFPAReportInformation("R101")
    Assert.Equal("Ben Cruz", information.ContactName)
    information.Phone = "555-0199"
    DirectCast(information, Csla.Core.ISavable).Save()
    Assert.Equal("555-0199", App.Scalar("SELECT Phone FROM Reports WHERE Id = 2"))
  End Sub

End Class
