Imports C1.Win.C1FlexGrid
Imports C1.Win.C1InputPanel
Imports C1.Win.C1Ribbon
Imports Quarara.FPAnalysis.Domain

''' <summary>The six sections of the Cedar River 2024 report (report 2), loaded through the dialog.</summary>
Public Class SectionTests
  Implements IDisposable

  Private ReadOnly App As New AppSession()

  ''' <summary>
  ''' Every test starts with report 2 loaded through the dialog; the empty year keeps the
  ''' preselected period.
  ''' </summary>
  Public Sub New()
    App.Form.Show()
    Application.DoEvents()
    App.State.OpenDataSource(App.File)
    App.State.UpdateUI()
    App.SelectOrganization("Northwest", "Cedar Agency", "Cedar River", "", "C1ButtonOk")
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    App.Dispose()
  End Sub

  Private Function Number(name As String) As InputNumericBox
    Return App.Control(Of InputNumericBox)(name)
  End Function

  Private Function Unsaved(panel As String) As Boolean
    Return App.Form.SaveWarningVisibleFor(App.Control(Of Control)(panel))
  End Function

  Private Sub Save()
    App.Handle("PageActionsSaveClicked", Nothing)
  End Sub

  ''' <summary>The bound items the grid shows as rows (group headers and the new row left out).</summary>
  Private Function GridItems(Of T)(grid As String) As List(Of T)
    ' Each C1FlexGrid here hosts one DataGridView whose rows carry their bound item in Tag; OfType
    ' drops rows whose Tag is not a T, which skips headers and the new row.
    Dim view = App.Control(Of C1FlexGrid)(grid).Controls.OfType(Of DataGridView).Single()
    Return view.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Tag).OfType(Of T).ToList()
  End Function

  ''' <summary>Types the text in the column's cell of the item's row (Nothing: the new (*) row), as a user does.</summary>
  Private Function TypeIn(grid As String, item As Object, column As String, text As String) As DataGridView
    Dim view = App.Control(Of C1FlexGrid)(grid).Controls.OfType(Of DataGridView).Single()
    ' The last row is taken as the new row when item is Nothing; otherwise exactly one row must
    ' carry the item, or Single throws.
    Dim row = If(item Is Nothing, view.Rows(view.Rows.Count - 1), view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Tag Is item))
    view.CurrentCell = row.Cells(column)
    ' BeginEdit(True) selects the cell's text, so the typed text replaces it; the edit is left
    ' open for the caller to end or cancel.
    view.BeginEdit(True)
    view.EditingControl.Text = text
    Return view
  End Function

  <Fact>
  Public Sub AStatisticsEditShowsUnsavedChangesAndSaveWritesItAndHidesTheLabel()
    Assert.False(Unsaved("PanelStatisticsContents"))
    ' The edit goes to the state's section object; DoEvents lets the binding push it to the
    ' numeric box and raise the warning.
    App.State.GetSection(Of StatisticSectionDetail).HarvestAcres = 777
    Application.DoEvents()
    Assert.Equal(777D, Number("numHarvestAcres").Value)
    Assert.True(Unsaved("PanelStatisticsContents"))
    Save()
    ' The reader returns integers as Long, hence 777L; row 12 is report 2's statistics section.
    Assert.Equal(777L, App.Scalar("SELECT HarvestAcres FROM StatisticsSections WHERE Id = 12"))
    Assert.False(Unsaved("PanelStatisticsContents"))
  End Sub

  <Fact>
  Public Sub AllocationFieldsSaveAndLeavingOneRecomputesItsGroupTotal()
    ' Setting the value does not recompute the total; the LostFocus handler does, giving 110000 +
    ' 1 + 3100 + 4100 = 117201 with the other recurring fields as loaded.
    Number("numCentralOperations").Value = 1D
    App.Handle("RecurringAllocationField_LostFocus", Number("numCentralOperations"))
    Assert.Equal(110000D + 1 + 3100 + 4100, Number("numTotalRecurring").Value)
    Assert.True(Number("numTotalRecurring").ReadOnly)
    Save()
    Assert.Equal(1L, App.Scalar("SELECT CentralOperations FROM AllocationsSections WHERE Id = 22"))
    Assert.Equal(2, DirectCast(App.State.GetSection(Of AllocationsSectionDetail), IReportSection).ReportId)
    Assert.True(ConnectionReleased())
  End Sub

  ''' <summary>
  ''' Whether the program's shared connection to the database closes once this last hold on it is
  ''' released, that is, whether the loads and saves released theirs.
  ''' </summary>
  Private Function ConnectionReleased() As Boolean
    ' The connection type is resolved by name from the program's assembly, so the manager looked
    ' up is the one the program itself uses.
    Dim connection = GetType(RibbonFormMain).Assembly.GetType("System.Data.OleDb.OleDbConnection")
    ' GetManager adds one hold for the program's connection string and Dispose removes it, so the
    ' state read afterwards tells whether other holds remain.
    Dim manager As Object = GetType(Csla.Data.ConnectionManager(Of )).MakeGenericType(connection).GetMethod("GetManager").
      Invoke(Nothing, {App.Context.DalFactory.CreateConnectionStringBuilder.ConnectionString, False})
    manager.Dispose()
    Return manager.Connection.State = ConnectionState.Closed
  End Function

  <Fact>
  Public Sub AllTotalsAddTheirFieldsAndAnEmptyFieldCountsAsZero()
    ' With numIRMP emptied, CalculateAllocationSums recomputes all four totals at once, e.g.
    ' non-recurring 5100+6100+7100+8100+9100 = 35500, special 50400, fire emergency 48300, and
    ' tribal contributions, thirteen fields from 18100 rising by 1000, 313300.
    Number("numIRMP").Value = Nothing
    App.Form.CalculateAllocationSums()
    Assert.Equal(5100D + 6100 + 7100 + 8100 + 9100, Number("numTotalNonRecurring").Value)
    Assert.Equal(11100D + 12100 + 13100 + 14100, Number("numTotalSpecial").Value)
    Assert.Equal(15100D + 16100 + 17100, Number("numTotalFireEmergency").Value)
    Assert.Equal(Enumerable.Range(0, 13).Sum(Function(i) 18100D + 1000 * i), Number("numTotalTribalContributions").Value)
  End Sub

  <Fact>
  Public Sub StaffingPagesShowOnlyTheirRowsAndACountTypedInTheGridShowsUnsavedChangesAndSaves()
    Dim federal = GridItems(Of IStaffingSheetSectionDetail)("C1FlexGridStaffingSectionDetailFederal")
    Dim tribal = GridItems(Of IStaffingSheetSectionDetail)("C1FlexGridStaffingSectionDetailTribal")
    Assert.Equal({305}, federal.Select(Function(d) d.Id))
    Assert.Equal({306}, tribal.Select(Function(d) d.Id))
    ' One group header row per program function, above its row.
    Assert.Equal(3, App.Control(Of C1FlexGrid)("C1FlexGridStaffingSectionDetailTribal").Rows.Count)
    App.Handle("OnRibbonTabSelectTab", App.Control(Of RibbonTab)("RibbonTabStaffing"))
    Assert.False(Unsaved("PanelStaffingContents"))
    ' EndEdit commits the typed 8 into the bound detail; DoEvents lets that change reach the
    ' unsaved warning.
    TypeIn("C1FlexGridStaffingSectionDetailTribal", tribal(0), "Technical", "8").EndEdit()
    Application.DoEvents()
    Assert.True(Unsaved("PanelStaffingContents"))
    Save()
    ' The column comes back as a Double, hence 8.0.
    Assert.Equal(8.0, App.Scalar("SELECT Technical FROM StaffingSheetDetails WHERE Id = 306"))
    Assert.False(Unsaved("PanelStaffingContents"))
  End Sub

  <Fact>
  Public Sub NeedsTrainingAndRetirementRowsShowAndAnEditSaves()
    ' These edits go straight to the bound items, not through the grid cells; one Save writes all
    ' three sheets.
    GridItems(Of INeedsSheetSectionDetail)("C1FlexGridNeedsSectionDetail").Single().Other = 9
    GridItems(Of ITrainingSheetSectionDetail)("C1FlexGridTrainingSectionDetail").Single().Priority = 3
    GridItems(Of IRetirementSheetSectionDetail)("C1FlexGridRetirementSectionDetail").Single().Support = 2
    Save()
    Assert.Equal(9L, App.Scalar("SELECT Other FROM NeedsSheetDetails WHERE Id = 403"))
    Assert.Equal(3L, App.Scalar("SELECT Priority FROM TrainingSheetDetails WHERE Id = 503"))
    Assert.Equal(2.0, App.Scalar("SELECT Support FROM RetirementSheetDetails WHERE Id = 603"))
  End Sub

  <Fact>
  Public Sub AJustificationRowAddedInEachGridSavesWithItsSectionAndACancelledOneIsDropped()
    ' The names double as part of each grid's name and as the typed Item, and their order matches
    ' the ReportSectionID values 1 to 6 checked after Save.
    Dim sections = {"Statistics", "Allocations", "Staffing", "Needs", "Training", "Retirement"}
    For Each section In sections
      TypeIn("C1FlexGrid" & section & "Justifications", Nothing, "Item", section).EndEdit()
      Application.DoEvents()
    Next
    Dim cancelled = TypeIn("C1FlexGridNeedsJustifications", Nothing, "Item", "x")
    ' Escape, as the key reaches the grid from its cell editor.
    cancelled.EditingControl.PreProcessMessage(Message.Create(cancelled.EditingControl.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero))
    Application.DoEvents()
    ' Only the committed Needs row reached the section; the cancelled x added nothing, and the row
    ' header shows the new row is back.
    Assert.Equal({"Needs"}, App.State.GetSection(Of NeedsSheetSection).SectionJustifications.Select(Function(j) j.Item))
    Assert.Equal("*", cancelled.Rows(cancelled.Rows.Count - 1).HeaderCell.Value)
    Save()
    For i = 0 To sections.Length - 1
      Assert.Equal(CLng(i + 1), App.Scalar("SELECT ReportSectionID FROM Justifications WHERE ReportID = 2 AND Item = '" & sections(i) & "'"))
    Next
    ' Seven rows: the six added here plus the single staffing justification report 2 starts with.
    Assert.Equal(7L, App.Scalar("SELECT COUNT(*) FROM Justifications WHERE ReportID = 2"))
  End Sub

  <Fact>
  Public Sub AnEditedJustificationSavesAndADeletedOneIsRemoved()
    Dim justifications = App.State.GetSection(Of StaffingSheetSection).SectionJustifications
    justifications(0).Comment = "Three positions"
    Save()
    Assert.Equal("Three positions", App.Scalar("SELECT Comment FROM Justifications WHERE ReportID = 2"))
    App.State.GetSection(Of StaffingSheetSection).SectionJustifications.RemoveAt(0)
    Save()
    ' Removing it from the state's list and saving deletes the row rather than leaving it.
    Assert.Equal(0L, App.Scalar("SELECT COUNT(*) FROM Justifications WHERE ReportID = 2"))
  End Sub

  <Fact>
  Public Sub AFailedSaveShowsItsMessageAndLeavesTheOtherSectionsSaved()
    ' The trigger, created through the test's own connection, aborts every update of
    ' AllocationsSections with that text, so only that section's save fails.
    App.Scalar("CREATE TRIGGER Locked BEFORE UPDATE ON AllocationsSections BEGIN SELECT RAISE(ABORT, 'allocations are locked'); END")
    App.State.GetSection(Of StatisticSectionDetail).HarvestAcres = 555
    App.State.GetSection(Of AllocationsSectionDetail).IRMP = 1
    App.State.GetSection(Of TrainingSheetSection).TrainingSheetDetails(0).Priority = 4
    Dim message As String = Nothing
    App.WhenShown("MessageBoxForm", Sub(box)
                                      message = AppSession.MessageText(box)
                                      AppSession.Click(box, "OK")
                                    End Sub)
    Save()
    Assert.Contains("allocations are locked", message)
    ' Statistics and training changes still reach the database despite the allocations failure.
    Assert.Equal(555L, App.Scalar("SELECT HarvestAcres FROM StatisticsSections WHERE Id = 12"))
    Assert.Equal(4L, App.Scalar("SELECT Priority FROM TrainingSheetDetails WHERE Id = 503"))
  End Sub

  <Fact>
  Public Sub ExitWithYesSavesTheSectionsBeforeClosing()
    App.State.GetSection(Of RetirementSheetSection).RetirementSheetDetails(0).Technical = 6
    ' Yes on the exit question saves the edited retirement detail and then closes the form.
    App.WhenShown("MessageBoxForm", Sub(box) AppSession.Click(box, "Yes"))
    App.Handle("RibbonButtonAppMenuExit_Click", Nothing)
    Assert.False(App.Form.Visible)
    Assert.Equal(6.0, App.Scalar("SELECT Technical FROM RetirementSheetDetails WHERE Id = 603"))
  End Sub

  <Fact>
  Public Sub TheTaskGuideShowsATabsTopicWhenItsPanelIsClicked()
    App.Handle("OnRibbonTabSelectTab", App.Control(Of RibbonTab)("RibbonTabStaffing"))
    Dim pane = App.Form.ApplicationTaskGuide
    ' A left button press on a grid in the panel, as the pane's message filter sees it.
    Dim press = Message.Create(App.Control(Of Control)("C1FlexGridStaffingSectionDetailTribal").Handle, &H201, IntPtr.Zero, IntPtr.Zero)
    ' PreFilterMessage is called directly on the pane, the way it would receive the message as an
    ' application filter.
    DirectCast(pane, IMessageFilter).PreFilterMessage(press)
    Assert.Equal("Documents/reportingstaffing.htm", pane.Text)
  End Sub

End Class
