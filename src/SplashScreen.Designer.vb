<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.AppSubtitleLabel = New System.Windows.Forms.Label()
        Me.ApplicationTitleLabel = New System.Windows.Forms.Label()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Moccasin
        Me.Label3.Location = New System.Drawing.Point(230, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(265, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Sample Land Stewardship Unit"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Moccasin
        Me.Label2.Location = New System.Drawing.Point(230, 262)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(265, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Sample Department Sample Land Stewardship Unit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Moccasin
        Me.Label4.Location = New System.Drawing.Point(230, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(265, 20)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Sample Agency"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.VersionLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.Moccasin
        Me.VersionLabel.Location = New System.Drawing.Point(319, -1)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VersionLabel.Size = New System.Drawing.Size(176, 17)
        Me.VersionLabel.TabIndex = 22
        Me.VersionLabel.Text = "Version {0}.{1}.{2}.{3}"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AppSubtitleLabel
        '
        Me.AppSubtitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.AppSubtitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AppSubtitleLabel.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppSubtitleLabel.ForeColor = System.Drawing.Color.Moccasin
        Me.AppSubtitleLabel.Location = New System.Drawing.Point(269, 66)
        Me.AppSubtitleLabel.Name = "AppSubtitleLabel"
        Me.AppSubtitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AppSubtitleLabel.Size = New System.Drawing.Size(226, 55)
        Me.AppSubtitleLabel.TabIndex = 23
        Me.AppSubtitleLabel.Text = "Sub Title"
        Me.AppSubtitleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ApplicationTitleLabel
        '
        Me.ApplicationTitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplicationTitleLabel.Font = New System.Drawing.Font("Times New Roman", 32.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitleLabel.ForeColor = System.Drawing.Color.Moccasin
        Me.ApplicationTitleLabel.Location = New System.Drawing.Point(1, 10)
        Me.ApplicationTitleLabel.Name = "ApplicationTitleLabel"
        Me.ApplicationTitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplicationTitleLabel.Size = New System.Drawing.Size(494, 56)
        Me.ApplicationTitleLabel.TabIndex = 24
        Me.ApplicationTitleLabel.Text = "APP TITLE"
        Me.ApplicationTitleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyrightLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyrightLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.Color.Moccasin
        Me.CopyrightLabel.Location = New System.Drawing.Point(-2, -1)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyrightLabel.Size = New System.Drawing.Size(175, 17)
        Me.CopyrightLabel.TabIndex = 25
        Me.CopyrightLabel.Text = "Copyright"
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(496, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.ApplicationTitleLabel)
        Me.Controls.Add(Me.AppSubtitleLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents VersionLabel As System.Windows.Forms.Label
    Private WithEvents AppSubtitleLabel As System.Windows.Forms.Label
    Private WithEvents ApplicationTitleLabel As System.Windows.Forms.Label
    Private WithEvents CopyrightLabel As System.Windows.Forms.Label

End Class
