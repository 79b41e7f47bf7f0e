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
  Private ReadOnly Timers As New List(Of Timer)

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

  ''' <summary>Calls one of the main form's own (private) event handlers.</summary>
  Public Sub Handle(handler As String, sender As Object)
    Handle(Form, handler, sender)
  End Sub

  Public Shared Sub Handle(owner As Form, handler As String, sender As Object)
    owner.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
      Invoke(owner, {sender, EventArgs.Empty})
    Application.DoEvents()
  End Sub

  ''' <summary>Answers the file dialog of Choose FPA Database... with this file.</summary>
  Public Sub ChooseDatabase(file As String)
    ' Mono's file dialog opens on the desktop folder when it has no last folder, and stops on a
    ' modal warning where that folder is missing.
    Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
    WhenShown("DialogForm", Sub(dialog)
                              dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                              Click(dialog, "Open")
                            End Sub)
    Handle("RibbonButtonChooseDatasource_Click", Nothing)
  End Sub

  ''' <summary>
  ''' Answers the selection dialog, from the Select Organization... item, with these picks in its
  ''' lists (an empty year keeps the preselected one) and the named button; seen, if given, looks
  ''' at the dialog first.
  ''' </summary>
  Public Sub SelectOrganization(region As String, agency As String, reservation As String, year As String, button As String,
                                Optional seen As Action(Of RibbonFormOrganizationSelection) = Nothing)
    WhenShown("RibbonFormOrganizationSelection",
      Sub(dialog)
        Pick(dialog, "C1ListRegions", region)
        Pick(dialog, "C1ComboBoxAgency", agency)
        Pick(dialog, "C1ComboBoxReservation", reservation)
        If year <> "" Then Pick(dialog, "C1ListReportPeriods", year)
        seen?.Invoke(DirectCast(dialog, RibbonFormOrganizationSelection))
        Member(Of C1.Win.C1Input.C1Button)(dialog, button).PerformClick()
      End Sub)
    Handle("RibbonButtonAppMenuSelectOrganization_Click", Nothing)
  End Sub

  ''' <summary>
  ''' Picks the item in one of the dialog's lists: a list's row as a click does, a combo box's item
  ''' with the handler its pick raises.
  ''' </summary>
  Public Shared Sub Pick(dialog As Form, list As String, item As String)
    Dim control = Member(Of Control)(dialog, list)
    Dim combo = TryCast(control, ComboBox)
    If combo Is Nothing Then
      control.Controls.OfType(Of ListBox).Single().SelectedItem = item
    Else
      combo.SelectedItem = item
      Handle(dialog, list & "_SelectedItemChanged", combo)
    End If
  End Sub

  ''' <summary>The rows one of the dialog's C1Lists shows.</summary>
  Public Shared Function Rows(list As Control) As String()
    Return list.Controls.OfType(Of ListBox).Single().Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
  End Function

  ''' <summary>One of a form's private controls (designer fields).</summary>
  Public Shared Function Member(Of T)(owner As Object, name As String) As T
    Return DirectCast(owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner), T)
  End Function

  Public Function Control(Of T)(name As String) As T
    Return Member(Of T)(Form, name)
  End Function

  ''' <summary>
  ''' Answers the next modal window whose type name is given (a dialog of the program, Mono's
  ''' MessageBoxForm or its file dialog's DialogForm) from a timer, as a user would once it is
  ''' shown; the timer stops with the session.
  ''' </summary>
  Public Sub WhenShown(typeName As String, answer As Action(Of Form))
    Dim timer As New Timer With {.Interval = 50}
    AddHandler timer.Tick, Sub()
                             Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = typeName AndAlso f.Visible)
                             If shown Is Nothing Then Return
                             timer.Stop()
                             answer(shown)
                           End Sub
    Timers.Add(timer)
    timer.Start()
  End Sub

  ''' <summary>Clicks the button with this text on a message box or dialog.</summary>
  Public Shared Sub Click(box As Form, text As String)
    box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
  End Sub

  ''' <summary>The text a message box shows.</summary>
  Public Shared Function MessageText(box As Form) As String
    Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
  End Function

  Public Function Scalar(sql As String) As Object
    Return TestDatabase.Scalar(File, sql)
  End Function

  Public Sub Dispose() Implements IDisposable.Dispose
    Timers.ForEach(Sub(t) t.Dispose())
    Form.Dispose()
    Context.Dispose()
    For Each made In Directory.GetFiles(Path.GetDirectoryName(File), Path.GetFileName(File) & "*")
      IO.File.Delete(made)
    Next
  End Sub

End Class
