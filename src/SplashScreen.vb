Imports Quarara.FPAnalysis.Core.UI

Public NotInheritable Class SplashScreen
    Implements ISplashScreen

    Public Property ApplicationTitle As String Implements ISplashScreen.ApplicationTitle
    Public Property ApplicationSubtitle As String Implements ISplashScreen.ApplicationSubtitle
    Public Property ApplicationDescription As String Implements ISplashScreen.ApplicationDescription
    ''' <summary>
    ''' Major, Minor, Build and Revision become format arguments 0 to 3, applied to the version
    ''' label's existing text.
    ''' </summary>
    Public Property ApplicationVersion As Version Implements ISplashScreen.ApplicationVersion
    Public Property ApplicationCopyRight As String Implements ISplashScreen.ApplicationCopyRight

    ''' <summary>
    ''' Reads the properties only at Load, so they must be set before the form is shown; a Nothing
    ''' version throws here.
    ''' </summary>
    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Application title
        ApplicationTitleLabel.Text = ApplicationTitle

        AppSubtitleLabel.Text = ApplicationSubtitle

        'Format version information.
        VersionLabel.Text = String.Format(VersionLabel.Text, ApplicationVersion.Major, ApplicationVersion.Minor, ApplicationVersion.Build, ApplicationVersion.Revision)
        ' Later property changes aren't reflected, since labels are filled once.
        CopyrightLabel.Text = ApplicationCopyRight
    End Sub

End Class
