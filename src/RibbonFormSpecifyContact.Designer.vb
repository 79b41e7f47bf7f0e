<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RibbonFormSpecifyContact
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.C1ButtonCancel = New C1.Win.C1Input.C1Button()
        Me.C1ButtonOk = New C1.Win.C1Input.C1Button()
        Me.C1SizerOkCancel = New C1.Win.C1Sizer.C1Sizer()
        Me.CslaActionExtenderFPAReportInformation = New Csla.Windows.CslaActionExtender(Me.components)
        Me.C1InputPanelFPAReportInformation = New C1.Win.C1InputPanel.C1InputPanel()
        Me.lblContactName = New C1.Win.C1InputPanel.InputLabel()
        Me.txtContactName = New C1.Win.C1InputPanel.InputTextBox()
        Me.lblPhone = New C1.Win.C1InputPanel.InputLabel()
        Me.txtPhone = New C1.Win.C1InputPanel.InputTextBox()
        Me.lblEmail = New C1.Win.C1InputPanel.InputLabel()
        Me.txtEmail = New C1.Win.C1InputPanel.InputTextBox()
        Me.InputSeparator1 = New C1.Win.C1InputPanel.InputSeparator()
        Me.chkCompletedAsTeam = New C1.Win.C1InputPanel.InputCheckBox()
        Me.lblCompletionDate = New C1.Win.C1InputPanel.InputLabel()
        Me.dtpCompletionDate = New C1.Win.C1InputPanel.InputDatePicker()
        Me.lblTimeToComplete = New C1.Win.C1InputPanel.InputLabel()
        Me.numTimeToComplete = New C1.Win.C1InputPanel.InputNumericBox()
        Me.BindingSourceRefreshFPAReportInformation = New Csla.Windows.BindingSourceRefresh(Me.components)
        Me.lblComments = New C1.Win.C1InputPanel.InputLabel()
        Me.txtComments = New C1.Win.C1InputPanel.InputTextBox()
        Me.InputSeparator2 = New C1.Win.C1InputPanel.InputSeparator()
        Me.BindingSourceFPAReportInformation = New System.Windows.Forms.BindingSource(Me.components)
        Me.C1SplitContainerFPAReportInfoMain = New C1.Win.C1SplitContainer.C1SplitContainer()
        Me.C1SplitterPanelTaskGuide = New C1.Win.C1SplitContainer.C1SplitterPanel()
        Me.C1DynamicHelpTaskGuide = New C1.Win.C1DynamicHelp.C1DynamicHelp()
        Me.C1SizerFPAReportInfo = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.C1ButtonCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ButtonOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerOkCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerOkCancel.SuspendLayout()
        CType(Me.C1InputPanelFPAReportInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceRefreshFPAReportInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceFPAReportInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SplitContainerFPAReportInfoMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SplitContainerFPAReportInfoMain.SuspendLayout()
        Me.C1SplitterPanelTaskGuide.SuspendLayout()
        CType(Me.C1SizerFPAReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerFPAReportInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1ButtonCancel
        '
        Me.CslaActionExtenderFPAReportInformation.SetActionType(Me.C1ButtonCancel, Csla.Windows.CslaFormAction.Cancel)
        Me.CslaActionExtenderFPAReportInformation.SetCommandName(Me.C1ButtonCancel, "C1ButtonCancel")
        Me.C1ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1ButtonCancel, Nothing)
        Me.C1ButtonCancel.Location = New System.Drawing.Point(83, 4)
        Me.C1ButtonCancel.Name = "C1ButtonCancel"
        Me.CslaActionExtenderFPAReportInformation.SetPostSaveAction(Me.C1ButtonCancel, Csla.Windows.PostSaveActionType.AndClose)
        Me.CslaActionExtenderFPAReportInformation.SetRebindAfterSave(Me.C1ButtonCancel, False)
        Me.C1ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.C1ButtonCancel.TabIndex = 0
        Me.C1ButtonCancel.Text = "Cancel"
        Me.C1ButtonCancel.UseVisualStyleBackColor = True
        '
        'C1ButtonOk
        '
        Me.CslaActionExtenderFPAReportInformation.SetActionType(Me.C1ButtonOk, Csla.Windows.CslaFormAction.Save)
        Me.CslaActionExtenderFPAReportInformation.SetCommandName(Me.C1ButtonOk, "C1ButtonOk")
        Me.CslaActionExtenderFPAReportInformation.SetDisableWhenUseless(Me.C1ButtonOk, True)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1ButtonOk, Nothing)
        Me.C1ButtonOk.Location = New System.Drawing.Point(4, 4)
        Me.C1ButtonOk.Name = "C1ButtonOk"
        Me.CslaActionExtenderFPAReportInformation.SetPostSaveAction(Me.C1ButtonOk, Csla.Windows.PostSaveActionType.AndClose)
        Me.CslaActionExtenderFPAReportInformation.SetRebindAfterSave(Me.C1ButtonOk, False)
        Me.C1ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.C1ButtonOk.TabIndex = 1
        Me.C1ButtonOk.Text = "OK"
        Me.C1ButtonOk.UseVisualStyleBackColor = True
        '
        'C1SizerOkCancel
        '
        Me.C1SizerOkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1SizerOkCancel.Controls.Add(Me.C1ButtonOk)
        Me.C1SizerOkCancel.Controls.Add(Me.C1ButtonCancel)
        Me.C1SizerOkCancel.GridDefinition = "79.3103448275862:False:True;" & vbTab & "46.2962962962963:False:True;46.2962962962963:False:Tru" & _
    "e;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerOkCancel, Nothing)
        Me.C1SizerOkCancel.Location = New System.Drawing.Point(458, 329)
        Me.C1SizerOkCancel.Name = "C1SizerOkCancel"
        Me.C1SizerOkCancel.Size = New System.Drawing.Size(162, 29)
        Me.C1SizerOkCancel.TabIndex = 2
        Me.C1SizerOkCancel.Text = "C1Sizer1"
        '
        'CslaActionExtenderFPAReportInformation
        '
        Me.CslaActionExtenderFPAReportInformation.DataSource = Me.BindingSourceFPAReportInformation
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.CslaActionExtenderFPAReportInformation, Nothing)
        Me.CslaActionExtenderFPAReportInformation.ObjectIsValidMessage = "Object is valid"
        '
        'C1InputPanelFPAReportInformation
        '
        Me.C1InputPanelFPAReportInformation.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1InputPanelFPAReportInformation.DataSource = Me.BindingSourceFPAReportInformation
        Me.C1InputPanelFPAReportInformation.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1InputPanelFPAReportInformation, Nothing)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblContactName)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.txtContactName)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblPhone)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.txtPhone)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblEmail)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.txtEmail)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.InputSeparator1)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.chkCompletedAsTeam)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblCompletionDate)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.dtpCompletionDate)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblTimeToComplete)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.numTimeToComplete)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.InputSeparator2)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.lblComments)
        Me.C1InputPanelFPAReportInformation.Items.Add(Me.txtComments)
        Me.C1InputPanelFPAReportInformation.Location = New System.Drawing.Point(4, 4)
        Me.C1InputPanelFPAReportInformation.Name = "C1InputPanelFPAReportInformation"
        Me.C1InputPanelFPAReportInformation.Size = New System.Drawing.Size(350, 303)
        Me.C1InputPanelFPAReportInformation.SmoothScrolling = True
        Me.C1InputPanelFPAReportInformation.TabIndex = 3
        '
        'lblContactName
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblContactName, Nothing)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Text = "&Contact Name:"
        Me.lblContactName.Width = 106
        '
        'txtContactName
        '
        Me.txtContactName.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "ContactName", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.txtContactName, Nothing)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Width = 200
        '
        'lblPhone
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblPhone, Nothing)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Text = "P&hone:"
        Me.lblPhone.Width = 106
        '
        'txtPhone
        '
        Me.txtPhone.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "Phone", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.txtPhone, Nothing)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Width = 200
        '
        'lblEmail
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblEmail, Nothing)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "&Email:"
        Me.lblEmail.Width = 106
        '
        'txtEmail
        '
        Me.txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "Email", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.txtEmail, Nothing)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Width = 200
        '
        'InputSeparator1
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.InputSeparator1, Nothing)
        Me.InputSeparator1.Name = "InputSeparator1"
        '
        'chkCompletedAsTeam
        '
        Me.chkCompletedAsTeam.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "CompletedAsTeam", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.chkCompletedAsTeam, Nothing)
        Me.chkCompletedAsTeam.Name = "chkCompletedAsTeam"
        Me.chkCompletedAsTeam.Text = "Completed &As Team"
        '
        'lblCompletionDate
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblCompletionDate, Nothing)
        Me.lblCompletionDate.Name = "lblCompletionDate"
        Me.lblCompletionDate.Text = "Completion &Date:"
        Me.lblCompletionDate.Width = 106
        '
        'dtpCompletionDate
        '
        Me.dtpCompletionDate.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "CompletionDate", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.dtpCompletionDate, Nothing)
        Me.dtpCompletionDate.Name = "dtpCompletionDate"
        '
        'lblTimeToComplete
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblTimeToComplete, Nothing)
        Me.lblTimeToComplete.Name = "lblTimeToComplete"
        Me.lblTimeToComplete.Text = "&Time To Complete:"
        Me.lblTimeToComplete.Width = 106
        '
        'numTimeToComplete
        '
        Me.numTimeToComplete.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "TimeToComplete", True))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.numTimeToComplete, Nothing)
        Me.numTimeToComplete.Name = "numTimeToComplete"
        '
        'BindingSourceRefreshFPAReportInformation
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceRefreshFPAReportInformation, Nothing)
        '
        'lblComments
        '
        Me.lblComments.Break = C1.Win.C1InputPanel.BreakType.Row
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.lblComments, Nothing)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.DataBindings.Add(New System.Windows.Forms.Binding("BoundValue", Me.BindingSourceFPAReportInformation, "Comments", True))
        Me.txtComments.Height = 110
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.txtComments, Nothing)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.VerticalAlign = C1.Win.C1InputPanel.InputContentAlignment.Spread
        Me.txtComments.Width = 310
        '
        'InputSeparator2
        '
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.InputSeparator2, Nothing)
        Me.InputSeparator2.Name = "InputSeparator2"
        '
        'BindingSourceFPAReportInformation
        '
        Me.BindingSourceFPAReportInformation.DataSource = GetType(FPAnalysis.Domain.FPAReportInformation)
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.BindingSourceFPAReportInformation, Nothing)
        '
        'BindingSourceRefreshFPAReportInformation
        '
        Me.BindingSourceRefreshFPAReportInformation.SetReadValuesOnChange(Me.BindingSourceFPAReportInformation, True)
        '
        'C1SplitContainerFPAReportInfoMain
        '
        Me.C1SplitContainerFPAReportInfoMain.AutoSizeElement = C1.Framework.AutoSizeElement.Both
        Me.C1SplitContainerFPAReportInfoMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.C1SplitContainerFPAReportInfoMain.CollapsingAreaColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.C1SplitContainerFPAReportInfoMain.FixedLineColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerFPAReportInfoMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitContainerFPAReportInfoMain, Nothing)
        Me.C1SplitContainerFPAReportInfoMain.Location = New System.Drawing.Point(358, 4)
        Me.C1SplitContainerFPAReportInfoMain.Name = "C1SplitContainerFPAReportInfoMain"
        Me.C1SplitContainerFPAReportInfoMain.Panels.Add(Me.C1SplitterPanelTaskGuide)
        Me.C1SplitContainerFPAReportInfoMain.Size = New System.Drawing.Size(246, 303)
        Me.C1SplitContainerFPAReportInfoMain.SplitterColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.C1SplitContainerFPAReportInfoMain.TabIndex = 4
        Me.C1SplitContainerFPAReportInfoMain.ToolTipGradient = C1.Win.C1SplitContainer.ToolTipGradient.Blue
        '
        'C1SplitterPanelTaskGuide
        '
        Me.C1SplitterPanelTaskGuide.Controls.Add(Me.C1DynamicHelpTaskGuide)
        Me.C1SplitterPanelTaskGuide.Height = 303
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SplitterPanelTaskGuide, Nothing)
        Me.C1SplitterPanelTaskGuide.Location = New System.Drawing.Point(0, 21)
        Me.C1SplitterPanelTaskGuide.Name = "C1SplitterPanelTaskGuide"
        Me.C1SplitterPanelTaskGuide.Size = New System.Drawing.Size(246, 282)
        Me.C1SplitterPanelTaskGuide.TabIndex = 1
        Me.C1SplitterPanelTaskGuide.Text = "Task Guide"
        '
        'C1DynamicHelpTaskGuide
        '
        Me.C1DynamicHelpTaskGuide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelpTaskGuide.Location = New System.Drawing.Point(0, 0)
        Me.C1DynamicHelpTaskGuide.Name = "C1DynamicHelpTaskGuide"
        Me.C1DynamicHelpTaskGuide.Size = New System.Drawing.Size(246, 282)
        Me.C1DynamicHelpTaskGuide.TabIndex = 0
        '
        'C1SizerFPAReportInfo
        '
        Me.C1SizerFPAReportInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1SizerFPAReportInfo.Controls.Add(Me.C1InputPanelFPAReportInformation)
        Me.C1SizerFPAReportInfo.Controls.Add(Me.C1SplitContainerFPAReportInfoMain)
        Me.C1SizerFPAReportInfo.GridDefinition = "97.427652733119:False:False;" & vbTab & "57.5657894736842:True:False;40.4605263157895:True:False;"
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me.C1SizerFPAReportInfo, Nothing)
        Me.C1SizerFPAReportInfo.Location = New System.Drawing.Point(12, 12)
        Me.C1SizerFPAReportInfo.Name = "C1SizerFPAReportInfo"
        Me.C1SizerFPAReportInfo.Size = New System.Drawing.Size(608, 311)
        Me.C1SizerFPAReportInfo.TabIndex = 5
        Me.C1SizerFPAReportInfo.Text = "C1Sizer1"
        '
        'RibbonFormSpecifyContact
        '
        Me.AcceptButton = Me.C1ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.C1ButtonCancel
        Me.ClientSize = New System.Drawing.Size(632, 370)
        Me.Controls.Add(Me.C1SizerFPAReportInfo)
        Me.Controls.Add(Me.C1SizerOkCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.C1DynamicHelpTaskGuide.SetHelpTopic(Me, Nothing)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RibbonFormSpecifyContact"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Specify Contact..."
        CType(Me.C1ButtonCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ButtonOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerOkCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerOkCancel.ResumeLayout(False)
        CType(Me.C1InputPanelFPAReportInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceRefreshFPAReportInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceFPAReportInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SplitContainerFPAReportInfoMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SplitContainerFPAReportInfoMain.ResumeLayout(False)
        Me.C1SplitterPanelTaskGuide.ResumeLayout(False)
        CType(Me.C1SizerFPAReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerFPAReportInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents C1ButtonCancel As C1.Win.C1Input.C1Button
    Private WithEvents C1ButtonOk As C1.Win.C1Input.C1Button
    Private WithEvents C1SizerOkCancel As C1.Win.C1Sizer.C1Sizer
    Private WithEvents BindingSourceFPAReportInformation As System.Windows.Forms.BindingSource
    Private WithEvents CslaActionExtenderFPAReportInformation As Csla.Windows.CslaActionExtender
    Private WithEvents C1InputPanelFPAReportInformation As C1.Win.C1InputPanel.C1InputPanel
    Private WithEvents BindingSourceRefreshFPAReportInformation As Csla.Windows.BindingSourceRefresh
    Private WithEvents InputSeparator2 As C1.Win.C1InputPanel.InputSeparator
    Private WithEvents lblComments As C1.Win.C1InputPanel.InputLabel
    Private WithEvents txtComments As C1.Win.C1InputPanel.InputTextBox
    Private WithEvents lblContactName As C1.Win.C1InputPanel.InputLabel
    Private WithEvents txtContactName As C1.Win.C1InputPanel.InputTextBox
    Private WithEvents lblPhone As C1.Win.C1InputPanel.InputLabel
    Private WithEvents txtPhone As C1.Win.C1InputPanel.InputTextBox
    Private WithEvents lblEmail As C1.Win.C1InputPanel.InputLabel
    Private WithEvents txtEmail As C1.Win.C1InputPanel.InputTextBox
    Private WithEvents chkCompletedAsTeam As C1.Win.C1InputPanel.InputCheckBox
    Private WithEvents lblCompletionDate As C1.Win.C1InputPanel.InputLabel
    Private WithEvents dtpCompletionDate As C1.Win.C1InputPanel.InputDatePicker
    Private WithEvents lblTimeToComplete As C1.Win.C1InputPanel.InputLabel
    Private WithEvents numTimeToComplete As C1.Win.C1InputPanel.InputNumericBox
    Private WithEvents InputSeparator1 As C1.Win.C1InputPanel.InputSeparator
    Private WithEvents C1SplitContainerFPAReportInfoMain As C1.Win.C1SplitContainer.C1SplitContainer
    Private WithEvents C1SplitterPanelTaskGuide As C1.Win.C1SplitContainer.C1SplitterPanel
    Private WithEvents C1DynamicHelpTaskGuide As C1.Win.C1DynamicHelp.C1DynamicHelp
    Private WithEvents C1SizerFPAReportInfo As C1.Win.C1Sizer.C1Sizer
End Class
