' Ties the staffing panel of the main form to the staffing sheet section. On construction, the
' form's indexed flag for the panel is set False and a click-triggered help topic is attached.
' UpdateUI enables the panel by the inherited rule, lazily obtains the section, shows the panel
' and copies IsSavable into the flag. The section's events keep the flag current until a save
' releases the section.
Imports Quarara.FPAnalysis.Core
Imports C1.Win.C1DynamicHelp
Imports C1.Win.C1Sizer
Imports Quarara.FPAnalysis.Domain
Imports Csla
Imports Csla.Core

Namespace MainFormState
    Public Class StateMainFormStaffing
        Inherits FPAnalysisStateMainForm

        Private WithEvents StateSection As BusinessBase(Of StaffingSheetSection)
        Dim MapItemState As New MapItem

        Public Sub New(stateForm As Core.UI.IMainForm, contentControl As Control)
            Me.StateForm = stateForm
            Me.ContentControl = contentControl
            CType(stateForm, IFPAnalysisMainForm)(ContentControl) = False
            InitializeTaskGuide()

        End Sub

        Private Sub InitializeTaskGuide()
            MapItemState.HelpTopicTrigger = HelpTopicTrigger.Click
            MapItemState.ItemType = MapItemType.Normal
            MapItemState.ShowDefaultTopicFirst = False
            MapItemState.UIElement = ContentControl
            MapItemState.Url = "Documents/reportingstaffing.htm"
            MapItemState.UseDefaultTrigger = True

            CType(StateForm, IFPAnalysisMainForm).ApplicationTaskGuide.SetHelpTopic(ContentControl, MapItemState)
        End Sub

        Public Overrides Sub UpdateUI()
            MyBase.UpdateUI()
            ' Fetched only while no section is held; if GetSection returns Nothing, the flag is
            ' left as it was and the next call tries again.
            If StateSection Is Nothing Then
                StateSection = CType(StateForm, IFPAnalysisMainForm).ApplicationState.GetSection(Of StaffingSheetSection)()
            End If
            With CType(StateForm, Form)
                .SuspendLayout()
                ContentControl.Visible = True
                If StateSection IsNot Nothing Then
                    CType(StateForm, IFPAnalysisMainForm)(ContentControl) = StateSection.IsSavable
                End If
                .ResumeLayout()
            End With

        End Sub

        Private Sub StateSection_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles StateSection.PropertyChanged
            If StateSection IsNot Nothing Then
                CType(StateForm, IFPAnalysisMainForm)(ContentControl) = StateSection.IsSavable
            End If
        End Sub

        Private Sub StateSection_Saved(sender As Object, e As Csla.Core.SavedEventArgs) Handles StateSection.Saved
            ' After a save, the held reference is dropped, which detaches the handlers; UpdateUI
            ' then fetches and hooks the section again.
            StateSection = Nothing
        End Sub

    End Class

End Namespace
