<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSplash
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
        Me.components = New System.ComponentModel.Container()
        Me.lblLicensedTo = New System.Windows.Forms.Label()
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.lblDBVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.OptionsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CheckForUpdatesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butOptions = New PPControls.MetroButton()
        Me.butClose = New PPControls.MetroButton()
        Me.panFill = New System.Windows.Forms.Panel()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsMenu.SuspendLayout()
        Me.panFill.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLicensedTo
        '
        Me.lblLicensedTo.AutoSize = True
        Me.lblLicensedTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLicensedTo.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensedTo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblLicensedTo.Location = New System.Drawing.Point(20, 12)
        Me.lblLicensedTo.Name = "lblLicensedTo"
        Me.lblLicensedTo.Size = New System.Drawing.Size(76, 17)
        Me.lblLicensedTo.TabIndex = 2
        Me.lblLicensedTo.Text = "Licensed to"
        Me.lblLicensedTo.UseMnemonic = False
        '
        'lblAppVersion
        '
        Me.lblAppVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAppVersion.AutoSize = True
        Me.lblAppVersion.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppVersion.Location = New System.Drawing.Point(20, 295)
        Me.lblAppVersion.Name = "lblAppVersion"
        Me.lblAppVersion.Size = New System.Drawing.Size(146, 22)
        Me.lblAppVersion.TabIndex = 3
        Me.lblAppVersion.Text = "Software Version"
        '
        'lblDBVersion
        '
        Me.lblDBVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDBVersion.AutoSize = True
        Me.lblDBVersion.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBVersion.Location = New System.Drawing.Point(20, 320)
        Me.lblDBVersion.Name = "lblDBVersion"
        Me.lblDBVersion.Size = New System.Drawing.Size(112, 18)
        Me.lblDBVersion.TabIndex = 4
        Me.lblDBVersion.Text = "Database Version"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 350)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Copyright (C) BririFen Software (TM)"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 365)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Warning: Do not make illegal copies of this program."
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.lblStatus.Font = New System.Drawing.Font("Open Sans Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(0, 202)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.lblStatus.Size = New System.Drawing.Size(594, 50)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Loading, please wait..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLogo
        '
        Me.picLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.Image = My.Resources.Resources.logo_splash
        Me.picLogo.Location = New System.Drawing.Point(0, 39)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(594, 168)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'tmrLoad
        '
        Me.tmrLoad.Interval = 1
        '
        'OptionsMenu
        '
        Me.OptionsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatesMenuItem, Me.SettingsMenuItem})
        Me.OptionsMenu.Name = "ToolsMenu"
        Me.OptionsMenu.Size = New System.Drawing.Size(172, 48)
        '
        'CheckForUpdatesMenuItem
        '
        Me.CheckForUpdatesMenuItem.Image = My.Resources.Resources.update
        Me.CheckForUpdatesMenuItem.Name = "CheckForUpdatesMenuItem"
        Me.CheckForUpdatesMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheckForUpdatesMenuItem.Text = "Check for Updates"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Image = My.Resources.Resources.settings
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SettingsMenuItem.Text = "Settings"
        '
        'butOptions
        '
        Me.butOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.butOptions.BaseColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.butOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.butOptions.BorderShape = PPControls.MetroButton.BorderShapeValues.Oblique
        Me.butOptions.BorderSize = 2.0!
        Me.butOptions.ClickBackColor = System.Drawing.Color.Empty
        Me.butOptions.ClickBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butOptions.ClickForeColor = System.Drawing.Color.Empty
        Me.butOptions.DisabledBackColor = System.Drawing.Color.Empty
        Me.butOptions.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butOptions.DisabledForeColor = System.Drawing.Color.Empty
        Me.butOptions.DisabledOpacity = 35.0!
        Me.butOptions.FocusBackColor = System.Drawing.Color.Empty
        Me.butOptions.FocusBorderColor = System.Drawing.Color.Empty
        Me.butOptions.FocusForeColor = System.Drawing.Color.Empty
        Me.butOptions.ForeColor = System.Drawing.Color.White
        Me.butOptions.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butOptions.HoverBorderColor = System.Drawing.Color.Empty
        Me.butOptions.HoverForeColor = System.Drawing.Color.Empty
        Me.butOptions.Icon = My.Resources.Resources.down2
        Me.butOptions.InvertIconColours = False
        Me.butOptions.Location = New System.Drawing.Point(382, 336)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.Selected = False
        Me.butOptions.Size = New System.Drawing.Size(113, 44)
        Me.butOptions.TabIndex = 11
        Me.butOptions.Text = "Options"
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.butClose.BaseColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.butClose.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.butClose.BorderShape = PPControls.MetroButton.BorderShapeValues.Oblique
        Me.butClose.BorderSize = 2.0!
        Me.butClose.ClickBackColor = System.Drawing.Color.Empty
        Me.butClose.ClickBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butClose.ClickForeColor = System.Drawing.Color.Empty
        Me.butClose.DisabledBackColor = System.Drawing.Color.Empty
        Me.butClose.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butClose.DisabledForeColor = System.Drawing.Color.Empty
        Me.butClose.DisabledOpacity = 35.0!
        Me.butClose.FocusBackColor = System.Drawing.Color.Empty
        Me.butClose.FocusBorderColor = System.Drawing.Color.Empty
        Me.butClose.FocusForeColor = System.Drawing.Color.Empty
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butClose.HoverBorderColor = System.Drawing.Color.Empty
        Me.butClose.HoverForeColor = System.Drawing.Color.Empty
        Me.butClose.Icon = Nothing
        Me.butClose.InvertIconColours = False
        Me.butClose.Location = New System.Drawing.Point(501, 336)
        Me.butClose.Name = "butClose"
        Me.butClose.Selected = False
        Me.butClose.Size = New System.Drawing.Size(82, 44)
        Me.butClose.TabIndex = 12
        Me.butClose.Text = "Close"
        '
        'panFill
        '
        Me.panFill.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.panFill.Controls.Add(Me.butClose)
        Me.panFill.Controls.Add(Me.butOptions)
        Me.panFill.Controls.Add(Me.lblStatus)
        Me.panFill.Controls.Add(Me.Label3)
        Me.panFill.Controls.Add(Me.picLogo)
        Me.panFill.Controls.Add(Me.Label2)
        Me.panFill.Controls.Add(Me.lblDBVersion)
        Me.panFill.Controls.Add(Me.lblAppVersion)
        Me.panFill.Controls.Add(Me.lblLicensedTo)
        Me.panFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFill.Location = New System.Drawing.Point(10, 10)
        Me.panFill.Name = "panFill"
        Me.panFill.Size = New System.Drawing.Size(594, 399)
        Me.panFill.TabIndex = 13
        '
        'fSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(614, 419)
        Me.Controls.Add(Me.panFill)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fSplash"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BririFen 2"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsMenu.ResumeLayout(False)
        Me.panFill.ResumeLayout(False)
        Me.panFill.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picLogo As PictureBox
    Friend WithEvents lblLicensedTo As Label
    Friend WithEvents lblAppVersion As Label
    Friend WithEvents lblDBVersion As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents tmrLoad As Timer
    Friend WithEvents OptionsMenu As ContextMenuStrip
    Friend WithEvents CheckForUpdatesMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As ToolStripMenuItem
    Friend WithEvents butOptions As PPControls.MetroButton
    Friend WithEvents butClose As PPControls.MetroButton
    Friend WithEvents panFill As Panel
End Class
