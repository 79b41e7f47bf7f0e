Imports Quarara.FPAnalysis.ApplicationState

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as Sub Main builds it (Program.Start, without the message loop) over a fresh
''' database file.
''' </summary>
Public Class AppSession
  Implements IDisposable

  Public ReadOnly File As String = TestDatabase.Create()
  Public ReadOnly Context As FPAnalysisApplicationContext = Program.Start()

  Public ReadOnly Property Form As RibbonFormMain
    Get
      Return DirectCast(Context.MainForm, RibbonFormMain)
    End Get
  End Property

  Public ReadOnly Property State As IFPAnalysisApplicationState
    Get
      Return Context.MainForm.ApplicationState
    End Get
  End Property

  ''' <summary>
  ''' Picks region, agency, reservation and year through the selection dialog's selector, as the
  ''' dialog's own handlers do; an empty year keeps the preselected latest one.
  ''' </summary>
  Public Function Choose(region As String, agency As String, reservation As String, Optional year As String = "") As OrganizationSelector
    Using dialog As New RibbonFormOrganizationSelection With {.OrganizationSelector = New OrganizationSelector(Context)}
      dialog.Show()
      Application.DoEvents()
      With dialog.OrganizationSelector
        .SetSelectedRegion(region)
        .SetSelectedAgency(agency)
        .SetSelectedReservation(reservation)
        If year <> "" Then .SetSelectedReportPeriod(year)
      End With
      dialog.Close()
      Return dialog.OrganizationSelector
    End Using
  End Function

  ''' <summary>Opens the database and loads the chosen report into the application state.</summary>
  Public Sub LoadReport(region As String, agency As String, reservation As String, Optional year As String = "")
    State.OpenDataSource(File)
    Dim selector = Choose(region, agency, reservation, year)
    State.SelectedOrganization = selector.SelectedOrganization
    State.SelectedPeriod = selector.SelectedPeriod
    State.LoadFPAReport()
  End Sub

  ''' <summary>Calls one of the main form's own (private) event handlers.</summary>
  Public Sub Handle(handler As String, sender As Object, Optional e As EventArgs = Nothing)
    GetType(RibbonFormMain).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
      Invoke(Form, {sender, If(e, EventArgs.Empty)})
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Answers the selection dialog with these choices and the named button, from the ribbon's
  ''' Select Organization... item.
  ''' </summary>
  Public Sub SelectOrganization(region As String, agency As String, reservation As String, button As String)
    WhenShown("RibbonFormOrganizationSelection",
      Sub(dialog)
        With DirectCast(dialog, RibbonFormOrganizationSelection).OrganizationSelector
          .SetSelectedRegion(region)
          .SetSelectedAgency(agency)
          .SetSelectedReservation(reservation)
        End With
        Member(Of C1.Win.C1Input.C1Button)(dialog, button).PerformClick()
      End Sub)
    Handle("RibbonButtonAppMenuSelectOrganization_Click", Nothing)
  End Sub

  ''' <summary>One of a form's private controls (designer fields).</summary>
  Public Shared Function Member(Of T)(owner As Object, name As String) As T
    Return DirectCast(owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner), T)
  End Function

  Public Function Control(Of T)(name As String) As T
    Return Member(Of T)(Form, name)
  End Function

  ''' <summary>
  ''' Answers the next modal window whose type name is given (a dialog of the program, or Mono's
  ''' MessageBoxForm) from a timer, as a user would once it is shown.
  ''' </summary>
  Public Shared Sub WhenShown(typeName As String, answer As Action(Of Form))
    Dim timer As New Timer With {.Interval = 50}
    AddHandler timer.Tick, Sub()
                             Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = typeName AndAlso f.Visible)
                             If shown Is Nothing Then Return
                             timer.Stop()
                             answer(shown)
                           End Sub
    timer.Start()
  End Sub

  ''' <summary>Clicks the button with this text on a message box.</summary>
  Public Shared Sub Click(box As Form, text As String)
    box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
  End Sub

  Public Function Scalar(sql As String) As Object
    Return TestDatabase.Scalar(File, sql)
  End Function

  Public Sub Dispose() Implements IDisposable.Dispose
    Form.Dispose()
    Context.Dispose()
  End Sub

End Class
