' Base class for main form states: it swaps the form's current state only when a different one is
' selected, and leaves UpdateUI to subclasses.
Namespace Core.UI

  Public MustInherit Class StateMainFormBase
    Implements IMainFormState

    Public Overridable Property StateForm As IMainForm Implements IMainFormState.StateForm

    Public Overridable Sub SetStateSelected(selectedState As IMainFormState)
      If selectedState IsNot Nothing Then
        StateChangeCheck(selectedState)
      End If
    End Sub

    ''' <summary>
    ''' Calls made through IMainFormState land here and skip both the Nothing guard and any override
    ''' of SetStateSelected.
    ''' </summary>
    Private Sub IMainFormState_SetStateSelected(selectedState As IMainFormState) Implements IMainFormState.SetStateSelected
      Me.StateChangeCheck(selectedState)
    End Sub

    Public Overridable Sub StateChangeCheck(selectedState As IMainFormState)
      If Not StateForm.FormState.Equals(selectedState) Then
        StateForm.FormState = selectedState
      End If
    End Sub

    Public MustOverride Sub UpdateUI() Implements IMainFormState.UpdateUI

  End Class

End Namespace
