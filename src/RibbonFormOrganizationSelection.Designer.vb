<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RibbonFormOrganizationSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RibbonFormOrganizationSelection))
        Me.C1ButtonCancel = New C1.Win.C1Input.C1Button()
        Me.C1ListRegions = New C1.Win.C1List.C1List()
        Me.C1ButtonOk = New C1.Win.C1Input.C1Button()
        Me.C1SizerOkCancel = New C1.Win.C1Sizer.C1Sizer()
        Me.C1LabelAgency = New C1.Win.C1Input.C1Label()
        Me.C1LabelReservation = New C1.Win.C1Input.C1Label()
        Me.C1ComboBoxAgency = New C1.Win.C1Input.C1ComboBox()
        Me.C1ComboBoxReservation = New C1.Win.C1Input.C1ComboBox()
        Me.C1LabelRegion = New C1.Win.C1Input.C1Label()
        Me.C1LabelReportPeriod = New C1.Win.C1Input.C1Label()
        Me.C1ListReportPeriods = New C1.Win.C1List.C1List()
        CType(Me.C1ButtonCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ListRegions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ButtonOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerOkCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerOkCancel.SuspendLayout()
        CType(Me.C1LabelAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1LabelReservation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ComboBoxAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ComboBoxReservation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1LabelRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1LabelReportPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ListReportPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1ButtonCancel
        '
        Me.C1ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.C1ButtonCancel.Location = New System.Drawing.Point(83, 4)
        Me.C1ButtonCancel.Name = "C1ButtonCancel"
        Me.C1ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.C1ButtonCancel.TabIndex = 0
        Me.C1ButtonCancel.Text = "Cancel"
        Me.C1ButtonCancel.UseVisualStyleBackColor = True
        Me.C1ButtonCancel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.C1ButtonCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1ListRegions
        '
        Me.C1ListRegions.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1ListRegions.AlternatingRows = True
        Me.C1ListRegions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.C1ListRegions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1ListRegions.Caption = "Regions"
        Me.C1ListRegions.ColumnHeaders = False
        Me.C1ListRegions.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1ListRegions.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.C1ListRegions.ExtendRightColumn = True
        Me.C1ListRegions.Images.Add(CType(resources.GetObject("C1ListRegions.Images"), System.Drawing.Image))
        Me.C1ListRegions.Location = New System.Drawing.Point(12, 28)
        Me.C1ListRegions.MatchEntryTimeout = CType(2000, Long)
        Me.C1ListRegions.Name = "C1ListRegions"
        '
        '
        '
        Me.C1ListRegions.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1ListRegions.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1ListRegions.PreviewInfo.ZoomFactor = 75.0R
        Me.C1ListRegions.PrintInfo.PageSettings = CType(resources.GetObject("C1ListRegions.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1ListRegions.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1ListRegions.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1ListRegions.ShowHeaderCheckBox = False
        Me.C1ListRegions.Size = New System.Drawing.Size(187, 214)
        Me.C1ListRegions.TabIndex = 1
        Me.C1ListRegions.PropBag = resources.GetString("C1ListRegions.PropBag")
        '
        'C1ButtonOk
        '
        Me.C1ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.C1ButtonOk.Location = New System.Drawing.Point(4, 4)
        Me.C1ButtonOk.Name = "C1ButtonOk"
        Me.C1ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.C1ButtonOk.TabIndex = 2
        Me.C1ButtonOk.Text = "OK"
        Me.C1ButtonOk.UseVisualStyleBackColor = True
        Me.C1ButtonOk.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.C1ButtonOk.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SizerOkCancel
        '
        Me.C1SizerOkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1SizerOkCancel.Controls.Add(Me.C1ButtonOk)
        Me.C1SizerOkCancel.Controls.Add(Me.C1ButtonCancel)
        Me.C1SizerOkCancel.GridDefinition = "79.3103448275862:False:True;" & Global.Microsoft.VisualBasic.ChrW(9) & "46.2962962962963:False:True;46.2962962962963:False:T" &
    "rue;"
        Me.C1SizerOkCancel.Location = New System.Drawing.Point(318, 249)
        Me.C1SizerOkCancel.Name = "C1SizerOkCancel"
        Me.C1SizerOkCancel.Size = New System.Drawing.Size(162, 29)
        Me.C1SizerOkCancel.TabIndex = 3
        Me.C1SizerOkCancel.Text = "C1Sizer1"
        '
        'C1LabelAgency
        '
        Me.C1LabelAgency.AutoSize = True
        Me.C1LabelAgency.BackColor = System.Drawing.Color.Transparent
        Me.C1LabelAgency.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1LabelAgency.ForeColor = System.Drawing.Color.Black
        Me.C1LabelAgency.Location = New System.Drawing.Point(205, 12)
        Me.C1LabelAgency.Name = "C1LabelAgency"
        Me.C1LabelAgency.Size = New System.Drawing.Size(82, 13)
        Me.C1LabelAgency.TabIndex = 4
        Me.C1LabelAgency.Tag = Nothing
        Me.C1LabelAgency.Value = "Select Agency"
        '
        'C1LabelReservation
        '
        Me.C1LabelReservation.AutoSize = True
        Me.C1LabelReservation.BackColor = System.Drawing.Color.Transparent
        Me.C1LabelReservation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1LabelReservation.ForeColor = System.Drawing.Color.Black
        Me.C1LabelReservation.Location = New System.Drawing.Point(205, 52)
        Me.C1LabelReservation.Name = "C1LabelReservation"
        Me.C1LabelReservation.Size = New System.Drawing.Size(103, 13)
        Me.C1LabelReservation.TabIndex = 6
        Me.C1LabelReservation.Tag = Nothing
        Me.C1LabelReservation.Value = "Select Reservation"
        '
        'C1ComboBoxAgency
        '
        Me.C1ComboBoxAgency.AllowSpinLoop = False
        Me.C1ComboBoxAgency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ComboBoxAgency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1ComboBoxAgency.GapHeight = 0
        Me.C1ComboBoxAgency.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1ComboBoxAgency.ItemsDisplayMember = ""
        Me.C1ComboBoxAgency.ItemsValueMember = ""
        Me.C1ComboBoxAgency.Location = New System.Drawing.Point(205, 28)
        Me.C1ComboBoxAgency.Name = "C1ComboBoxAgency"
        Me.C1ComboBoxAgency.Size = New System.Drawing.Size(275, 18)
        Me.C1ComboBoxAgency.TabIndex = 8
        Me.C1ComboBoxAgency.Tag = Nothing
        '
        'C1ComboBoxReservation
        '
        Me.C1ComboBoxReservation.AllowSpinLoop = False
        Me.C1ComboBoxReservation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ComboBoxReservation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1ComboBoxReservation.GapHeight = 0
        Me.C1ComboBoxReservation.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1ComboBoxReservation.ItemsDisplayMember = ""
        Me.C1ComboBoxReservation.ItemsValueMember = ""
        Me.C1ComboBoxReservation.Location = New System.Drawing.Point(205, 68)
        Me.C1ComboBoxReservation.Name = "C1ComboBoxReservation"
        Me.C1ComboBoxReservation.Size = New System.Drawing.Size(275, 18)
        Me.C1ComboBoxReservation.TabIndex = 9
        Me.C1ComboBoxReservation.Tag = Nothing
        '
        'C1LabelRegion
        '
        Me.C1LabelRegion.AutoSize = True
        Me.C1LabelRegion.BackColor = System.Drawing.Color.Transparent
        Me.C1LabelRegion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1LabelRegion.ForeColor = System.Drawing.Color.Black
        Me.C1LabelRegion.Location = New System.Drawing.Point(12, 12)
        Me.C1LabelRegion.Name = "C1LabelRegion"
        Me.C1LabelRegion.Size = New System.Drawing.Size(80, 13)
        Me.C1LabelRegion.TabIndex = 10
        Me.C1LabelRegion.Tag = Nothing
        Me.C1LabelRegion.Value = "Select Region"
        '
        'C1LabelReportPeriod
        '
        Me.C1LabelReportPeriod.AutoSize = True
        Me.C1LabelReportPeriod.BackColor = System.Drawing.Color.Transparent
        Me.C1LabelReportPeriod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1LabelReportPeriod.ForeColor = System.Drawing.Color.Black
        Me.C1LabelReportPeriod.Location = New System.Drawing.Point(205, 122)
        Me.C1LabelReportPeriod.Name = "C1LabelReportPeriod"
        Me.C1LabelReportPeriod.Size = New System.Drawing.Size(108, 13)
        Me.C1LabelReportPeriod.TabIndex = 11
        Me.C1LabelReportPeriod.Tag = Nothing
        Me.C1LabelReportPeriod.Value = "Select Report Period"
        Me.C1LabelReportPeriod.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1ListReportPeriods
        '
        Me.C1ListReportPeriods.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1ListReportPeriods.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.C1ListReportPeriods.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1ListReportPeriods.Caption = "Periods"
        Me.C1ListReportPeriods.ColumnHeaders = False
        Me.C1ListReportPeriods.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1ListReportPeriods.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.C1ListReportPeriods.ExtendRightColumn = True
        Me.C1ListReportPeriods.Images.Add(CType(resources.GetObject("C1ListReportPeriods.Images"), System.Drawing.Image))
        Me.C1ListReportPeriods.Location = New System.Drawing.Point(205, 138)
        Me.C1ListReportPeriods.MatchEntryTimeout = CType(2000, Long)
        Me.C1ListReportPeriods.Name = "C1ListReportPeriods"
        '
        '
        '
        Me.C1ListReportPeriods.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1ListReportPeriods.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1ListReportPeriods.PreviewInfo.ZoomFactor = 75.0R
        Me.C1ListReportPeriods.PrintInfo.PageSettings = CType(resources.GetObject("C1ListReportPeriods.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1ListReportPeriods.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1ListReportPeriods.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1ListReportPeriods.ShowHeaderCheckBox = False
        Me.C1ListReportPeriods.Size = New System.Drawing.Size(108, 104)
        Me.C1ListReportPeriods.TabIndex = 12
        Me.C1ListReportPeriods.PropBag = resources.GetString("C1ListReportPeriods.PropBag")
        '
        'RibbonFormOrganizationSelection
        '
        Me.AcceptButton = Me.C1ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.C1ButtonCancel
        Me.ClientSize = New System.Drawing.Size(492, 290)
        Me.Controls.Add(Me.C1ListReportPeriods)
        Me.Controls.Add(Me.C1LabelReportPeriod)
        Me.Controls.Add(Me.C1LabelRegion)
        Me.Controls.Add(Me.C1ComboBoxReservation)
        Me.Controls.Add(Me.C1ComboBoxAgency)
        Me.Controls.Add(Me.C1LabelReservation)
        Me.Controls.Add(Me.C1LabelAgency)
        Me.Controls.Add(Me.C1SizerOkCancel)
        Me.Controls.Add(Me.C1ListRegions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RibbonFormOrganizationSelection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select an Organization..."
        CType(Me.C1ButtonCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ListRegions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ButtonOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerOkCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerOkCancel.ResumeLayout(False)
        CType(Me.C1LabelAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1LabelReservation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ComboBoxAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ComboBoxReservation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1LabelRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1LabelReportPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ListReportPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents C1ButtonCancel As C1.Win.C1Input.C1Button
    Private WithEvents C1ListRegions As C1.Win.C1List.C1List
    Private WithEvents C1ButtonOk As C1.Win.C1Input.C1Button
    Private WithEvents C1SizerOkCancel As C1.Win.C1Sizer.C1Sizer
    Private WithEvents C1LabelAgency As C1.Win.C1Input.C1Label
    Private WithEvents C1LabelReservation As C1.Win.C1Input.C1Label
    Private WithEvents C1ComboBoxAgency As C1.Win.C1Input.C1ComboBox
    Friend WithEvents C1ComboBoxReservation As C1.Win.C1Input.C1ComboBox
    Private WithEvents C1LabelRegion As C1.Win.C1Input.C1Label
    Private WithEvents C1LabelReportPeriod As C1.Win.C1Input.C1Label
    Private WithEvents C1ListReportPeriods As C1.Win.C1List.C1List
End Class
