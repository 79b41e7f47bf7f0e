' Stand-in for the CSLA .NET framework's Csla.Windows namespace, written for this project from the program's calls.
Namespace Csla.Windows

  Public Enum CslaFormAction
    Save
    Cancel
  End Enum

  Public Enum PostSaveActionType
    AndClose
  End Enum

  Public NotInheritable Class BindingSourceHelper
    Private Sub New()
    End Sub

    ''' <summary>A node for the root and, below it, the container's sources whose DataSource is the root.</summary>
    Public Shared Function InitializeBindingSourceTree(container As IContainer, rootSource As BindingSource) As BindingSourceNode
      Return New BindingSourceNode(container, rootSource)
    End Function

    ' Writes the bound controls' pending values to the source's object.
    Friend Shared Sub WriteBindings(source As BindingSource)
      For Each b As Binding In source.CurrencyManager.Bindings
        b.WriteValue()
      Next
    End Sub
  End Class

  Public Class BindingSourceNode
    Private ReadOnly mSource As BindingSource
    Private ReadOnly mMember As String
    Private ReadOnly mChildren As New List(Of BindingSourceNode)
    Private ReadOnly mEmptyType As Type

    Friend Sub New(container As IContainer, source As BindingSource)
      mSource = source
      mMember = source.DataMember
      ' Bind(Nothing) falls back to the design-time type (or the bound object's type).
      mEmptyType = If(TryCast(source.DataSource, Type), source.DataSource?.GetType())
      If container Is Nothing Then Return
      For Each bs In container.Components.OfType(Of BindingSource)()
        If bs.DataSource Is source Then mChildren.Add(New BindingSourceNode(container, bs))
      Next
    End Sub

    ''' <summary>Makes the object (or nothing) the root's data; the child sources follow their DataMember.</summary>
    Public Sub Bind(objectToBind As Object)
      ' The children are detached meanwhile: Mono's child source reads the root's current item
      ' before the root has a position, and throws.
      mChildren.ForEach(Sub(c) c.mSource.DataSource = Nothing)
      mSource.DataSource = If(objectToBind, mEmptyType)
      For Each c In mChildren
        Dim init As ISupportInitialize = c.mSource
        init.BeginInit()
        c.mSource.DataSource = mSource
        c.mSource.DataMember = c.mMember
        init.EndInit()
      Next
    End Sub

    ''' <summary>Writes the bound controls' values and ends the pending edits, children first, so they reach the object.</summary>
    Public Sub Apply()
      mChildren.ForEach(Sub(c) c.Apply())
      BindingSourceHelper.WriteBindings(mSource)
      mSource.EndEdit()
    End Sub
  End Class

  ''' <summary>
  ''' Ties a dialog's OK (Save) and Cancel controls to an object. The work is done when the form
  ''' closes: DialogResult OK writes the edited values and saves (a failure shows the message and
  ''' keeps the form open); any other close cancels the edits.
  ''' </summary>
  Public Class CslaActionExtender
    Inherits Component

    Private ReadOnly mActions As New Dictionary(Of Control, CslaFormAction)
    Private ReadOnly mDisable As New List(Of Control)
    Private mObject As Core.ISavable
    Private mForm As Form
    Private ReadOnly mEdited As New HashSet(Of Object) ' bound components the user changed
    Private mRefuseClose As Boolean

    Public Sub New(container As IContainer)
      container?.Add(Me)
    End Sub

    Public Property DataSource As Object
    Public Property ObjectIsValidMessage As String

    Public Sub SetActionType(ctl As Control, value As CslaFormAction)
      mActions(ctl) = value
    End Sub

    ''' <summary>Kept for the designer; no effect here.</summary>
    Public Sub SetCommandName(ctl As Control, value As String)
    End Sub

    ''' <summary>Kept for the designer; the form's own OK/Cancel handlers close it.</summary>
    Public Sub SetPostSaveAction(ctl As Control, value As PostSaveActionType)
    End Sub

    ''' <summary>Kept for the designer; no effect here.</summary>
    Public Sub SetRebindAfterSave(ctl As Control, value As Boolean)
    End Sub

    ''' <summary>When True the control is enabled only while the object can be saved or a bound value was edited.</summary>
    Public Sub SetDisableWhenUseless(ctl As Control, value As Boolean)
      mDisable.Remove(ctl)
      If value Then mDisable.Add(ctl)
    End Sub

    Public Sub ResetActionBehaviors(objectToBind As Core.ISavable)
      Unhook()
      mObject = objectToBind
      mEdited.Clear()
      Dim bs = TryCast(DataSource, BindingSource)
      If bs IsNot Nothing Then
        bs.DataSource = objectToBind
        AddHandler bs.CurrentItemChanged, AddressOf StateChanged
        ' A value typed but not yet written to the object still counts as an edit.
        For Each b As Binding In bs.CurrencyManager.Bindings
          TypeDescriptor.GetProperties(b.BindableComponent)(b.PropertyName)?.AddValueChanged(b.BindableComponent, AddressOf ValueEdited)
        Next
      End If
      ' The snapshot Cancel returns to.
      TryCast(objectToBind, IEditableObject)?.BeginEdit()
      Dim npc = TryCast(objectToBind, INotifyPropertyChanged)
      If npc IsNot Nothing Then AddHandler npc.PropertyChanged, AddressOf StateChanged
      mForm = mActions.Keys.Select(Function(c) c.FindForm()).FirstOrDefault(Function(f) f IsNot Nothing)
      If mForm IsNot Nothing Then AddHandler mForm.FormClosing, AddressOf FormClosing
      StateChanged(Nothing, EventArgs.Empty)
    End Sub

    Private Sub Unhook()
      Dim bs = TryCast(DataSource, BindingSource)
      If bs IsNot Nothing Then RemoveHandler bs.CurrentItemChanged, AddressOf StateChanged
      Dim npc = TryCast(mObject, INotifyPropertyChanged)
      If npc IsNot Nothing Then RemoveHandler npc.PropertyChanged, AddressOf StateChanged
      If mForm IsNot Nothing Then RemoveHandler mForm.FormClosing, AddressOf FormClosing
    End Sub

    Private Sub ValueEdited(sender As Object, e As EventArgs)
      mEdited.Add(sender)
      StateChanged(sender, e)
    End Sub

    Private Sub StateChanged(sender As Object, e As EventArgs)
      If mObject Is Nothing Then Return
      Dim obj As Object = mObject
      Dim usable = mEdited.Count > 0 OrElse CBool(obj.IsSavable)
      For Each c In mDisable
        If Not c.IsDisposed Then c.Enabled = usable
      Next
    End Sub

    Private Sub FormClosing(sender As Object, e As FormClosingEventArgs)
      If mRefuseClose Then e.Cancel = True
      If mObject Is Nothing OrElse mRefuseClose Then Return
      Dim bs = TryCast(DataSource, BindingSource)
      If mForm.DialogResult = DialogResult.OK AndAlso mActions.ContainsValue(CslaFormAction.Save) Then
        Try
          ' Only edited values, as the controls' own validation would write them.
          If bs IsNot Nothing Then
            For Each b As Binding In bs.CurrencyManager.Bindings
              If mEdited.Contains(b.BindableComponent) Then b.WriteValue()
            Next
          End If
          mObject.Save()
          bs?.EndEdit()
        Catch ex As Exception
          MessageBox.Show(ex.Message)
          e.Cancel = True
          ' Mono closes again for the Close() that follows in the same click; refuse that too.
          mRefuseClose = True
          mForm.BeginInvoke(New MethodInvoker(Sub() mRefuseClose = False))
          Return
        End Try
      Else
        bs?.CancelEdit()
        TryCast(mObject, IEditableObject)?.CancelEdit()
      End If
      Unhook()
      mObject = Nothing
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then Unhook()
      MyBase.Dispose(disposing)
    End Sub
  End Class

  ''' <summary>Makes a BindingSource's controls re-read the object after each of its property changes.</summary>
  Public Class BindingSourceRefresh
    Inherits Component
    Implements ISupportInitialize

    Private mBusy As Boolean

    Public Sub New(container As IContainer)
      container?.Add(Me)
    End Sub

    Public Sub SetReadValuesOnChange(source As BindingSource, value As Boolean)
      RemoveHandler source.ListChanged, AddressOf SourceListChanged
      If value Then AddHandler source.ListChanged, AddressOf SourceListChanged
    End Sub

    Private Sub SourceListChanged(sender As Object, e As ListChangedEventArgs)
      If mBusy OrElse e.ListChangedType <> ListChangedType.ItemChanged Then Return
      mBusy = True
      Try
        DirectCast(sender, BindingSource).ResetCurrentItem()
      Finally
        mBusy = False
      End Try
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

End Namespace
