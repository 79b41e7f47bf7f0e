Imports Csla
Imports Csla.Windows
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports Quarara.FPAnalysis.Data
Imports Quarara.FPAnalysis.Domain
Imports Quarara.FPAnalysis.Enums
Imports C1.Win.C1Ribbon
Imports Quarara.Core.Data

Partial Public Class RibbonFormMain

#Region " Section Binding and Saving "
    ''' <summary>
    ''' Called again after every save, so each step here must be safe to repeat. The tree is rebuilt
    ''' because the save may hand back a new section object.
    ''' </summary>
    Private Sub BindUINeedsSection()
        'This is going to make sure that each manually filtered grid opens to the first row only. 
        ' This is because I want a single summary row to display no natter what, but in order 
        ' to get a summary row we have to look at the whole grid and by default with my filters 
        ' setup the subtotal row will be the last row.
        C1FlexGridNeedsSectionDetail.Rows(0).Height = 2 * C1FlexGridNeedsSectionDetail.Rows.DefaultSize

        ' These couple of lunes get rid of the stupid stoopid grou ID column when grouped. It would just
        ' show a colunm.. "85.0,132000, Permanent Total " and combine all 3 values. I don't want that. 
        C1FlexGridNeedsSectionDetail.Cols("ProgramFunction").Width = 0
        ' A fresh list replaces any earlier grouping. Adding to the old list would stack a second
        ' "ProgramFunction" group on every rebind.
        C1FlexGridNeedsSectionDetail.GroupDescriptions = New List(Of GroupDescription)
        C1FlexGridNeedsSectionDetail.GroupDescriptions.Add(New GroupDescription("ProgramFunction"))

        ' Me.components owns the new tree's binding sources, so they are disposed with the form.
        FormNeedsSectionBindingTree = BindingSourceHelper.InitializeBindingSourceTree(Me.components, Me.BindingSourceNeedsSection)
        FormNeedsSectionBindingTree.Bind(FormNeedsSection)
    End Sub
    ''' <summary>
    ''' Same steps as BindUINeedsSection, but grouped and hidden on "TypeName". The column name must
    ''' exist in the bound data, or Cols("TypeName") will not find it.
    ''' </summary>
    Private Sub BindUITrainingSection()
        'This is going to make sure that each manually filtered grid opens to the first row only. 
        ' This is because I want a single summary row to display no natter what, but in order 
        ' to get a summary row we have to look at the whole grid and by default with my filters 
        ' setup the subtotal row will be the last row.
        C1FlexGridTrainingSectionDetail.Rows(0).Height = 2 * C1FlexGridTrainingSectionDetail.Rows.DefaultSize
        ' These couple of lunes get rid of the stupid stoopid grou ID column when grouped. It would just
        ' show a colunm.. "85.0,132000, Permanent Total " and combine all 3 values. I don't want that. 
        C1FlexGridTrainingSectionDetail.Cols("TypeName").Width = 0
        ' Replaced, not appended to, so repeated binds keep a single "TypeName" group.
        C1FlexGridTrainingSectionDetail.GroupDescriptions = New List(Of GroupDescription)
        C1FlexGridTrainingSectionDetail.GroupDescriptions.Add(New GroupDescription("TypeName"))

        FormTrainingSectionBindingTree = BindingSourceHelper.InitializeBindingSourceTree(Me.components, Me.BindingSourceTrainingSection)
        FormTrainingSectionBindingTree.Bind(FormTrainingSection)
    End Sub
    ''' <summary>
    ''' Same steps as BindUITrainingSection, also keyed on "TypeName".
    ''' </summary>
    Private Sub BindUIRetirementSection()
        'This is going to make sure that each manually filtered grid opens to the first row only. 
        ' This is because I want a single summary row to display no natter what, but in order 
        ' to get a summary row we have to look at the whole grid and by default with my filters 
        ' setup the subtotal row will be the last row.
        C1FlexGridRetirementSectionDetail.Rows(0).Height = 2 * C1FlexGridRetirementSectionDetail.Rows.DefaultSize
        ' These couple of lunes get rid of the stupid stoopid grou ID column when grouped. It would just
        ' show a colunm.. "85.0,132000, Permanent Total " and combine all 3 values. I don't want that. 
        C1FlexGridRetirementSectionDetail.Cols("TypeName").Width = 0
        ' Replaced, not appended to, so repeated binds keep a single group.
        C1FlexGridRetirementSectionDetail.GroupDescriptions = New List(Of GroupDescription)
        C1FlexGridRetirementSectionDetail.GroupDescriptions.Add(New GroupDescription("TypeName"))

        FormRetirementSectionBindingTree = BindingSourceHelper.InitializeBindingSourceTree(Me.components, Me.BindingSourceRetirementSection)
        FormRetirementSectionBindingTree.Bind(FormRetirementSection)
    End Sub

    ''' <summary>
    ''' Returns True only when SaveSection returned without throwing. Callers cannot tell a failure
    ''' from success except by this value, since the error is only shown in a message box.
    ''' </summary>
    Private Function SaveStatisticsSection() As Boolean
        Dim isSuccess As Boolean = False

        ' Out with the old...
        FormStatisticsSectionDetailBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' If this throws, the field keeps the object that was bound before. The rebind below
            ' then shows that older object, with the edits already applied by Apply.
            FormStatisticsSectionDetail = ApplicationState.SaveSection(Of Domain.StatisticSectionDetail)()
            isSuccess = True
        Catch ex As Exception
            ' Only the message is shown. The exception is not logged or rethrown, so the False
            ' return is the sole signal.
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUIStatisticsSection()

        Return isSuccess
    End Function
    ''' <summary>
    ''' Same Apply, save, rebind order as SaveStatisticsSection.
    ''' </summary>
    Private Function SaveAllocationsSection() As Boolean
        Dim isSuccess as Boolean = False

        ' Out with the old...
        FormAllocationsSectionDetailBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' On failure the field is left unchanged and rebound as it stands.
            FormAllocationsSectionDetail = ApplicationState.SaveSection(Of Domain.AllocationsSectionDetail)()
            isSuccess = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUIAllocationsSection()
        
        Return isSuccess
    End Function
    ''' <summary>
    ''' Same Apply, save, rebind order as SaveStatisticsSection.
    ''' </summary>
    Private Function SaveStaffingSection() As Boolean
        Dim isSuccess as Boolean = False

        ' Out with the old...
        FormStaffingSectionBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' On failure the field is left unchanged and rebound as it stands.
            FormStaffingSection = ApplicationState.SaveSection(Of Domain.StaffingSheetSection)()
            isSuccess = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUIStaffingSection()
        
        Return isSuccess
    End Function
    ''' <summary>
    ''' Apply must come before SaveSection so that pending grid edits reach the object.
    ''' BindUINeedsSection runs whether or not the save worked, because Apply ends the current
    ''' binding.
    ''' </summary>
    Private Function SaveNeedsSection() As Boolean
        Dim isSuccess as Boolean = False

        ' Out with the old...
        FormNeedsSectionBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' On failure FormNeedsSection still holds the previous object.
            FormNeedsSection = ApplicationState.SaveSection(Of Domain.NeedsSheetSection)()
            isSuccess = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUINeedsSection()
        
        Return isSuccess
    End Function
    ''' <summary>
    ''' Same order as SaveNeedsSection. The rebind also resets grouping on "TypeName".
    ''' </summary>
    Private Function SaveTrainingSection() As Boolean
        Dim isSuccess as Boolean = False

        ' Out with the old...
        FormTrainingSectionBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' On failure FormTrainingSection still holds the previous object.
            FormTrainingSection = ApplicationState.SaveSection(Of Domain.TrainingSheetSection)()
            isSuccess = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUITrainingSection()
        
        Return isSuccess
    End Function
    ''' <summary>
    ''' Same order as SaveNeedsSection. The rebind also resets grouping on "TypeName".
    ''' </summary>
    Private Function SaveRetirementSection() As Boolean
        Dim isSuccess as Boolean = False

        ' Out with the old...
        FormRetirementSectionBindingTree.Apply()
        'Ok ok, so we don't really "save" we get our updated parent object from the bussiness layer.
        'but, it will pass the harm needed for Bussiness Logic to process with new data from the UI
        'so that it can respone back with an updated DOMAIN object.

        ' in with the new!
        Try
            ' On failure FormRetirementSection still holds the previous object.
            FormRetirementSection = ApplicationState.SaveSection(Of Domain.RetirementSheetSection)()
            isSuccess = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bind it back up
        BindUIRetirementSection()
        
        Return isSuccess
    End Function


#End Region
End Class
