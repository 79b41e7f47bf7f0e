Imports C1.Win.C1Ribbon
Imports Quarara.FPAnalysis.ApplicationState

''' <summary>
''' No database is opened here, so the form stays in the state the program starts in.
''' </summary>
Public Class MainWindowTests
  Implements IDisposable

  Private ReadOnly App As New AppSession()

  Public Sub New()
    App.Form.Show()
    Application.DoEvents()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    App.Dispose()
  End Sub

  <Fact>
  Public Sub StartShowsAndClosesTheSplashThenDatabaseUnavailableWithTabsAndMenuItemsDisabled()
    ' The splash form stays reachable through its manager after Start, so its labels can be read
    ' although it has already been disposed.
    Dim splash = DirectCast(App.Context.SplashScreenManager.SplashForm, Form)
    Assert.Equal("FP Analysis", AppSession.Member(Of Label)(splash, "ApplicationTitleLabel").Text)
    Assert.Equal("Version 1.0.0.0", AppSession.Member(Of Label)(splash, "VersionLabel").Text)
    Assert.True(splash.IsDisposed)
    Assert.Equal("Database Unavailable", App.Form.MainStatusDataSourceName)
    Assert.Equal("FP Analysis", App.Form.Text)
    Assert.False(App.Form.ApplicationMenuSelectOrganization.Enabled)
    Assert.False(App.Form.ApplicationMenuSpecifyContact.Enabled)
    Assert.Equal({"Statistics", "Allocations", "Staffing", "Needs", "Training", "Retirements"},
                 App.Form.ApplicationTabs.Cast(Of RibbonTab).Select(Function(t) t.Text))
    Assert.All(App.Form.ApplicationTabs.Cast(Of RibbonTab), Sub(t) Assert.False(t.Enabled))
    Assert.Equal("Documents/Introduction.htm", App.Form.ApplicationTaskGuide.Text)
  End Sub

  <Fact>
  Public Sub TheFirstFormStateRefreshesBeforeTheWindowShowsAndAContextOnAMainFormInitializesWithNoSplash()
    ' This session's form is never shown, so UpdateUI runs on a window not yet displayed; the test
    ' passes if that does not throw.
    Using session As New AppSession()
      session.Form.FormState.UpdateUI()
    End Using
    ' A context made from a form alone, with no splash manager supplied, must still reach the
    ' initialized state from the loading state.
    Using form As New RibbonFormMain(), context As New Quarara.FPAnalysis.Core.UI.WinForms.WinFormsApplicationContext(form)
      context.Initialize(New StateApplicationLoading(context))
      Assert.True(context.IsInitialized)
    End Using
  End Sub

  <Fact>
  Public Sub ChoosingADatabaseShowsItsNameAndATextFileLeavesTheDatabaseUnavailable()
    App.ChooseDatabase(App.File)
    Assert.IsType(Of StateApplicationDataReady)(App.Context.CurrentApplicationState)
    Assert.Equal(Path.GetFileName(App.File), App.Form.MainStatusDataSourceName)
    Assert.Equal(App.File, App.Form.MainStatusDataSourceToolTip)
    Assert.Equal("Select reporting organization", App.Form.MainStatusSelectedOrganization)
    Assert.True(App.Form.ApplicationMenuSelectOrganization.Enabled)
    Assert.False(App.Form.ApplicationMenuSpecifyContact.Enabled)
    ' The text file's name starts with the database file's name, so the session's Dispose deletes
    ' it with the others.
    IO.File.WriteAllText(App.File & ".txt", "not a database")
    App.ChooseDatabase(App.File & ".txt")
    ' Failing to open it drops the state back to no data instead of keeping the earlier database.
    Assert.IsType(Of StateApplicationNoData)(App.Context.CurrentApplicationState)
    Assert.Equal("Database Unavailable", App.Form.MainStatusDataSourceName)
    Assert.False(App.Form.ApplicationMenuSelectOrganization.Enabled)
  End Sub

  <Fact>
  Public Sub ChoosingATabShowsItsPanelAndHidesThePreviousOne()
    App.Handle("OnRibbonTabSelectTab", App.Control(Of RibbonTab)("RibbonTabStaffing"))
    Assert.True(App.Control(Of Panel)("PanelStaffingContents").Visible)
    Assert.False(App.Control(Of Panel)("PanelStatisticsContents").Visible)
    ' The panel becomes visible but stays disabled, since no report is loaded.
    Assert.False(App.Control(Of Panel)("PanelStaffingContents").Enabled)
  End Sub

  <Fact>
  Public Sub ExitAsksAndNoKeepsTheWindow()
    Dim asked As String = Nothing
    App.WhenShown("MessageBoxForm", Sub(box)
                                             asked = box.Text
                                             AppSession.Click(box, "No")
                                           End Sub)
    ' Answering No to the exit question leaves the window shown.
    App.Handle("RibbonButtonAppMenuExit_Click", Nothing)
    Assert.Equal("FPAnalysis", asked)
    Assert.True(App.Form.Visible)
  End Sub

End Class
