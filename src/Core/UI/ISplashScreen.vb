Namespace Core.UI

    ''' <summary>
    ''' The splash form's texts; the manager shows and closes the form that implements it.
    ''' </summary>
    Public Interface ISplashScreen

        Property ApplicationTitle As String
        Property ApplicationSubtitle As String
        Property ApplicationDescription As String
        Property ApplicationVersion As Version
        Property ApplicationCopyRight As String

    End Interface

End Namespace
