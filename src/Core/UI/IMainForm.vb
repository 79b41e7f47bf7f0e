' Declares the main window contract: links to context and state, a replaceable form state, icon,
' title text and an initialization call.
Namespace Core.UI

    Public Interface IMainForm

        Property ApplicationContext As IApplicationContext

        ReadOnly Property ApplicationState As IApplicationState


        Property FormState As IMainFormState


        Property Icon As System.Drawing.Icon


        Property Text As String

        Sub Initialize()

    End Interface

End Namespace
