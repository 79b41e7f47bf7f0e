' Declares a form state that knows its form, can select another state, and refreshes UI.
Namespace Core.UI

    Public Interface IMainFormState

        Property StateForm As IMainForm

        Sub SetStateSelected(selectedState As IMainFormState)


        Sub UpdateUI()

    End Interface

End Namespace
