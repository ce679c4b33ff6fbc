<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardTaskDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fBoardTaskDetails))
        Me.txtChargedHours = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExpectedHours = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtClaimableHours = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCompletedHours = New System.Windows.Forms.TextBox()
        Me.txtRemainingHours = New System.Windows.Forms.TextBox()
        Me.txtEntitledHours = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIsCompleted = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtClaimablePercentage = New System.Windows.Forms.TextBox()
        Me.txtExpectedPercentage = New System.Windows.Forms.TextBox()
        Me.txtCompletedPercentage = New System.Windows.Forms.TextBox()
        Me.txtRemainingPercentage = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.lblTaskName = New System.Windows.Forms.Label()
        Me.txtBoardNotes = New System.Windows.Forms.TextBox()
        Me.txtImportedNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtClaimedHours = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkIsAdjusted = New System.Windows.Forms.CheckBox()
        Me.lblRecordedHours = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtQuickText = New System.Windows.Forms.TextBox()
        Me.panTaskFigures = New System.Windows.Forms.Panel()
        Me.panTimeLog = New System.Windows.Forms.Panel()
        Me.grdTLTasks = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblJobNum = New System.Windows.Forms.Label()
        Me.butAddTaskNote = New System.Windows.Forms.Button()
        Me.chkSaveToLibrary = New System.Windows.Forms.CheckBox()
        Me.TaskBlock = New PPControls.TaskElement()
        Me.lblTaskDepartment = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.panBottom.SuspendLayout()
        Me.panTaskFigures.SuspendLayout()
        Me.panTimeLog.SuspendLayout()
        CType(Me.grdTLTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtChargedHours
        '
        Me.txtChargedHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtChargedHours.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargedHours.ForeColor = System.Drawing.Color.Black
        Me.txtChargedHours.Location = New System.Drawing.Point(135, 10)
        Me.txtChargedHours.Name = "txtChargedHours"
        Me.txtChargedHours.ReadOnly = True
        Me.txtChargedHours.Size = New System.Drawing.Size(71, 28)
        Me.txtChargedHours.TabIndex = 0
        Me.txtChargedHours.TabStop = False
        Me.txtChargedHours.Tag = "ChargedHours"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Charged Hours"
        '
        'txtExpectedHours
        '
        Me.txtExpectedHours.BackColor = System.Drawing.Color.White
        Me.txtExpectedHours.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpectedHours.ForeColor = System.Drawing.Color.Black
        Me.txtExpectedHours.Location = New System.Drawing.Point(135, 12)
        Me.txtExpectedHours.Name = "txtExpectedHours"
        Me.txtExpectedHours.Size = New System.Drawing.Size(71, 28)
        Me.txtExpectedHours.TabIndex = 6
        Me.txtExpectedHours.Tag = "ExpectedHours"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Open Sans Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Expected Hours"
        '
        'txtClaimableHours
        '
        Me.txtClaimableHours.BackColor = System.Drawing.Color.White
        Me.txtClaimableHours.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClaimableHours.ForeColor = System.Drawing.Color.Black
        Me.txtClaimableHours.Location = New System.Drawing.Point(135, 72)
        Me.txtClaimableHours.Name = "txtClaimableHours"
        Me.txtClaimableHours.Size = New System.Drawing.Size(71, 28)
        Me.txtClaimableHours.TabIndex = 2
        Me.txtClaimableHours.Tag = "ClaimableHours"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Open Sans Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Claimable Hours"
        '
        'txtCompletedHours
        '
        Me.txtCompletedHours.BackColor = System.Drawing.Color.White
        Me.txtCompletedHours.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompletedHours.ForeColor = System.Drawing.Color.Black
        Me.txtCompletedHours.Location = New System.Drawing.Point(135, 43)
        Me.txtCompletedHours.Name = "txtCompletedHours"
        Me.txtCompletedHours.Size = New System.Drawing.Size(71, 28)
        Me.txtCompletedHours.TabIndex = 7
        Me.txtCompletedHours.Tag = "CompletedHours"
        '
        'txtRemainingHours
        '
        Me.txtRemainingHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtRemainingHours.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemainingHours.ForeColor = System.Drawing.Color.Black
        Me.txtRemainingHours.Location = New System.Drawing.Point(135, 74)
        Me.txtRemainingHours.Name = "txtRemainingHours"
        Me.txtRemainingHours.ReadOnly = True
        Me.txtRemainingHours.Size = New System.Drawing.Size(71, 28)
        Me.txtRemainingHours.TabIndex = 8
        Me.txtRemainingHours.TabStop = False
        '
        'txtEntitledHours
        '
        Me.txtEntitledHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtEntitledHours.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntitledHours.ForeColor = System.Drawing.Color.Black
        Me.txtEntitledHours.Location = New System.Drawing.Point(135, 103)
        Me.txtEntitledHours.Name = "txtEntitledHours"
        Me.txtEntitledHours.ReadOnly = True
        Me.txtEntitledHours.Size = New System.Drawing.Size(71, 28)
        Me.txtEntitledHours.TabIndex = 3
        Me.txtEntitledHours.TabStop = False
        Me.txtEntitledHours.Tag = "EntitledHours"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Open Sans Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Completed Hours"
        '
        'chkIsCompleted
        '
        Me.chkIsCompleted.AutoSize = True
        Me.chkIsCompleted.Location = New System.Drawing.Point(135, 108)
        Me.chkIsCompleted.Name = "chkIsCompleted"
        Me.chkIsCompleted.Size = New System.Drawing.Size(93, 22)
        Me.chkIsCompleted.TabIndex = 9
        Me.chkIsCompleted.Tag = "IsCompleted"
        Me.chkIsCompleted.Text = "Completed"
        Me.chkIsCompleted.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 18)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Remaining Hours"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 18)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Entitled Hours"
        '
        'txtClaimablePercentage
        '
        Me.txtClaimablePercentage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtClaimablePercentage.ForeColor = System.Drawing.Color.Black
        Me.txtClaimablePercentage.Location = New System.Drawing.Point(212, 73)
        Me.txtClaimablePercentage.Name = "txtClaimablePercentage"
        Me.txtClaimablePercentage.ReadOnly = True
        Me.txtClaimablePercentage.Size = New System.Drawing.Size(49, 25)
        Me.txtClaimablePercentage.TabIndex = 3
        Me.txtClaimablePercentage.TabStop = False
        Me.txtClaimablePercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExpectedPercentage
        '
        Me.txtExpectedPercentage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtExpectedPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtExpectedPercentage.Location = New System.Drawing.Point(212, 14)
        Me.txtExpectedPercentage.Name = "txtExpectedPercentage"
        Me.txtExpectedPercentage.ReadOnly = True
        Me.txtExpectedPercentage.Size = New System.Drawing.Size(49, 25)
        Me.txtExpectedPercentage.TabIndex = 16
        Me.txtExpectedPercentage.TabStop = False
        Me.txtExpectedPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCompletedPercentage
        '
        Me.txtCompletedPercentage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCompletedPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtCompletedPercentage.Location = New System.Drawing.Point(212, 45)
        Me.txtCompletedPercentage.Name = "txtCompletedPercentage"
        Me.txtCompletedPercentage.ReadOnly = True
        Me.txtCompletedPercentage.Size = New System.Drawing.Size(49, 25)
        Me.txtCompletedPercentage.TabIndex = 17
        Me.txtCompletedPercentage.TabStop = False
        Me.txtCompletedPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRemainingPercentage
        '
        Me.txtRemainingPercentage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtRemainingPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtRemainingPercentage.Location = New System.Drawing.Point(212, 76)
        Me.txtRemainingPercentage.Name = "txtRemainingPercentage"
        Me.txtRemainingPercentage.ReadOnly = True
        Me.txtRemainingPercentage.Size = New System.Drawing.Size(49, 25)
        Me.txtRemainingPercentage.TabIndex = 18
        Me.txtRemainingPercentage.TabStop = False
        Me.txtRemainingPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(266, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 17)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "% of chargeable hours"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(266, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 17)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "% of chargeable hours"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(266, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "% of expected hours"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(266, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "% of expected hours"
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butOk)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 563)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(847, 51)
        Me.panBottom.TabIndex = 0
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEdit.Location = New System.Drawing.Point(10, 15)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(17, 18)
        Me.lblEdit.TabIndex = 48
        Me.lblEdit.Text = "..."
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(687, 7)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(70, 34)
        Me.butCancel.TabIndex = 1
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(763, 7)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(70, 34)
        Me.butOk.TabIndex = 2
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'lblTaskName
        '
        Me.lblTaskName.AutoEllipsis = True
        Me.lblTaskName.AutoSize = True
        Me.lblTaskName.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskName.Location = New System.Drawing.Point(51, 10)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(17, 18)
        Me.lblTaskName.TabIndex = 27
        Me.lblTaskName.Text = "..."
        Me.lblTaskName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTaskName.UseMnemonic = False
        '
        'txtBoardNotes
        '
        Me.txtBoardNotes.BackColor = System.Drawing.Color.White
        Me.txtBoardNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBoardNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoardNotes.ForeColor = System.Drawing.Color.Black
        Me.txtBoardNotes.Location = New System.Drawing.Point(0, 80)
        Me.txtBoardNotes.Multiline = True
        Me.txtBoardNotes.Name = "txtBoardNotes"
        Me.txtBoardNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBoardNotes.Size = New System.Drawing.Size(393, 208)
        Me.txtBoardNotes.TabIndex = 4
        Me.txtBoardNotes.Tag = "Notes"
        '
        'txtImportedNotes
        '
        Me.txtImportedNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtImportedNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImportedNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtImportedNotes.ForeColor = System.Drawing.Color.Black
        Me.txtImportedNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtImportedNotes.Multiline = True
        Me.txtImportedNotes.Name = "txtImportedNotes"
        Me.txtImportedNotes.ReadOnly = True
        Me.txtImportedNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtImportedNotes.Size = New System.Drawing.Size(393, 185)
        Me.txtImportedNotes.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(212, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "based on claimable hours"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(0, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 18)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Claimed Hours"
        '
        'txtClaimedHours
        '
        Me.txtClaimedHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtClaimedHours.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClaimedHours.ForeColor = System.Drawing.Color.Black
        Me.txtClaimedHours.Location = New System.Drawing.Point(135, 41)
        Me.txtClaimedHours.Name = "txtClaimedHours"
        Me.txtClaimedHours.ReadOnly = True
        Me.txtClaimedHours.Size = New System.Drawing.Size(71, 28)
        Me.txtClaimedHours.TabIndex = 1
        Me.txtClaimedHours.Tag = "ClaimedHours"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(212, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "completion of charged hours"
        '
        'chkIsAdjusted
        '
        Me.chkIsAdjusted.AutoSize = True
        Me.chkIsAdjusted.Location = New System.Drawing.Point(135, 137)
        Me.chkIsAdjusted.Name = "chkIsAdjusted"
        Me.chkIsAdjusted.Size = New System.Drawing.Size(227, 22)
        Me.chkIsAdjusted.TabIndex = 5
        Me.chkIsAdjusted.Tag = "IsAdjusted"
        Me.chkIsAdjusted.Text = "Don't Autosize (Ignore Weighting)"
        Me.chkIsAdjusted.UseVisualStyleBackColor = True
        '
        'lblRecordedHours
        '
        Me.lblRecordedHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecordedHours.BackColor = System.Drawing.Color.SlateGray
        Me.lblRecordedHours.ForeColor = System.Drawing.Color.White
        Me.lblRecordedHours.Location = New System.Drawing.Point(270, 0)
        Me.lblRecordedHours.Name = "lblRecordedHours"
        Me.lblRecordedHours.Size = New System.Drawing.Size(146, 37)
        Me.lblRecordedHours.TabIndex = 32
        Me.lblRecordedHours.Text = "Recorded  0.00 hrs"
        Me.lblRecordedHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SlateGray
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(416, 37)
        Me.Label12.TabIndex = 131
        Me.Label12.Text = "Time Log"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkOrchid
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(5)
        Me.Label18.Size = New System.Drawing.Size(416, 37)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Task Details"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label38.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(5)
        Me.Label38.Size = New System.Drawing.Size(393, 37)
        Me.Label38.TabIndex = 129
        Me.Label38.Text = "Task Notes"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(5)
        Me.Label19.Size = New System.Drawing.Size(393, 37)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "Job Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQuickText
        '
        Me.txtQuickText.BackColor = System.Drawing.Color.White
        Me.txtQuickText.ForeColor = System.Drawing.Color.DarkGray
        Me.txtQuickText.Location = New System.Drawing.Point(6, 9)
        Me.txtQuickText.Name = "txtQuickText"
        Me.txtQuickText.Size = New System.Drawing.Size(279, 25)
        Me.txtQuickText.TabIndex = 1
        Me.txtQuickText.Tag = ""
        Me.txtQuickText.Text = "Quickly add notes from here"
        '
        'panTaskFigures
        '
        Me.panTaskFigures.Controls.Add(Me.Label1)
        Me.panTaskFigures.Controls.Add(Me.Label17)
        Me.panTaskFigures.Controls.Add(Me.txtClaimedHours)
        Me.panTaskFigures.Controls.Add(Me.Label16)
        Me.panTaskFigures.Controls.Add(Me.chkIsAdjusted)
        Me.panTaskFigures.Controls.Add(Me.Label2)
        Me.panTaskFigures.Controls.Add(Me.Label7)
        Me.panTaskFigures.Controls.Add(Me.txtEntitledHours)
        Me.panTaskFigures.Controls.Add(Me.txtClaimablePercentage)
        Me.panTaskFigures.Controls.Add(Me.Label4)
        Me.panTaskFigures.Controls.Add(Me.txtChargedHours)
        Me.panTaskFigures.Controls.Add(Me.txtClaimableHours)
        Me.panTaskFigures.Controls.Add(Me.Label9)
        Me.panTaskFigures.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTaskFigures.Location = New System.Drawing.Point(0, 173)
        Me.panTaskFigures.Name = "panTaskFigures"
        Me.panTaskFigures.Size = New System.Drawing.Size(416, 164)
        Me.panTaskFigures.TabIndex = 5
        '
        'panTimeLog
        '
        Me.panTimeLog.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panTimeLog.Controls.Add(Me.grdTLTasks)
        Me.panTimeLog.Controls.Add(Me.Label13)
        Me.panTimeLog.Location = New System.Drawing.Point(9, 40)
        Me.panTimeLog.Name = "panTimeLog"
        Me.panTimeLog.Size = New System.Drawing.Size(266, 145)
        Me.panTimeLog.TabIndex = 135
        '
        'grdTLTasks
        '
        Me.grdTLTasks.AllowDrop = True
        Me.grdTLTasks.AllowUserToAddRows = False
        Me.grdTLTasks.AllowUserToDeleteRows = False
        Me.grdTLTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdTLTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdTLTasks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTLTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTLTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTLTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTLTasks.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(115, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(115, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTLTasks.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdTLTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTLTasks.EnableHeadersVisualStyles = False
        Me.grdTLTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTLTasks.Location = New System.Drawing.Point(16, 3)
        Me.grdTLTasks.Name = "grdTLTasks"
        Me.grdTLTasks.ReadOnly = True
        Me.grdTLTasks.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTLTasks.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdTLTasks.RowTemplate.Height = 35
        Me.grdTLTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTLTasks.Size = New System.Drawing.Size(247, 114)
        Me.grdTLTasks.StandardTab = True
        Me.grdTLTasks.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(0, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(5)
        Me.Label13.Size = New System.Drawing.Size(148, 27)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Double-click row to edit"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(6, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 18)
        Me.Label14.TabIndex = 136
        Me.Label14.Text = "Time logging is not enabled"
        '
        'lblJobNum
        '
        Me.lblJobNum.AutoEllipsis = True
        Me.lblJobNum.BackColor = System.Drawing.Color.DarkOrchid
        Me.lblJobNum.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNum.ForeColor = System.Drawing.Color.White
        Me.lblJobNum.Location = New System.Drawing.Point(200, 0)
        Me.lblJobNum.Name = "lblJobNum"
        Me.lblJobNum.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lblJobNum.Size = New System.Drawing.Size(216, 37)
        Me.lblJobNum.TabIndex = 138
        Me.lblJobNum.Text = "..."
        Me.lblJobNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butAddTaskNote
        '
        Me.butAddTaskNote.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAddTaskNote.ForeColor = System.Drawing.Color.Black
        Me.butAddTaskNote.Image = My.Resources.Resources.add
        Me.butAddTaskNote.Location = New System.Drawing.Point(363, 9)
        Me.butAddTaskNote.Name = "butAddTaskNote"
        Me.butAddTaskNote.Size = New System.Drawing.Size(30, 25)
        Me.butAddTaskNote.TabIndex = 3
        Me.butAddTaskNote.UseVisualStyleBackColor = False
        '
        'chkSaveToLibrary
        '
        Me.chkSaveToLibrary.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveToLibrary.Location = New System.Drawing.Point(291, 3)
        Me.chkSaveToLibrary.Name = "chkSaveToLibrary"
        Me.chkSaveToLibrary.Size = New System.Drawing.Size(66, 38)
        Me.chkSaveToLibrary.TabIndex = 2
        Me.chkSaveToLibrary.Text = "Save to library"
        Me.chkSaveToLibrary.UseVisualStyleBackColor = True
        '
        'TaskBlock
        '
        Me.TaskBlock.ActualHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.AllowDrop = True
        Me.TaskBlock.AutoRefresh = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.TaskBlock.BackgroundImage = CType(resources.GetObject("TaskBlock.BackgroundImage"), System.Drawing.Image)
        Me.TaskBlock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TaskBlock.BaseColor = System.Drawing.Color.Empty
        Me.TaskBlock.BevelRight = True
        Me.TaskBlock.Bordered = False
        Me.TaskBlock.Bordered2 = False
        Me.TaskBlock.ClaimableHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.Completed = False
        Me.TaskBlock.CompletedHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.DayDate = New Date(CType(0, Long))
        Me.TaskBlock.DragDropDisabled = False
        Me.TaskBlock.DragOffsetX = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.EntitledHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.ExpectedHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.Faded = False
        Me.TaskBlock.FastTrack = False
        Me.TaskBlock.FixedHours = False
        Me.TaskBlock.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskBlock.HiddenHours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.HiddenHoursBefore = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.HideFlags = False
        Me.TaskBlock.HideIcons = False
        Me.TaskBlock.HideNotesIndicator = False
        Me.TaskBlock.Highlighted = False
        Me.TaskBlock.Hours = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.HoursVisible = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.Icon = Nothing
        Me.TaskBlock.ID = 0
        Me.TaskBlock.Index = 0
        Me.TaskBlock.Interactive = False
        Me.TaskBlock.IsAdministrative = False
        Me.TaskBlock.IsReversed = False
        Me.TaskBlock.IsShrunk = False
        Me.TaskBlock.IsSyncJob = False
        Me.TaskBlock.JobID = 0
        Me.TaskBlock.Location = New System.Drawing.Point(12, 11)
        Me.TaskBlock.Margin = New System.Windows.Forms.Padding(0)
        Me.TaskBlock.Name = "TaskBlock"
        Me.TaskBlock.Notes = Nothing
        Me.TaskBlock.Overhang = False
        Me.TaskBlock.Overrun = False
        Me.TaskBlock.Padding = New System.Windows.Forms.Padding(2)
        Me.TaskBlock.ParentID = 0
        Me.TaskBlock.ParentTaskID = 0
        Me.TaskBlock.Pos = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TaskBlock.Rego = Nothing
        Me.TaskBlock.Size = New System.Drawing.Size(36, 36)
        Me.TaskBlock.TabIndex = 139
        Me.TaskBlock.TaskID = 0
        Me.TaskBlock.Text1 = Nothing
        Me.TaskBlock.Text2 = Nothing
        Me.TaskBlock.TimeRecorded = False
        Me.TaskBlock.TimeRecording = False
        '
        'lblTaskDepartment
        '
        Me.lblTaskDepartment.AutoEllipsis = True
        Me.lblTaskDepartment.AutoSize = True
        Me.lblTaskDepartment.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDepartment.Location = New System.Drawing.Point(51, 32)
        Me.lblTaskDepartment.Name = "lblTaskDepartment"
        Me.lblTaskDepartment.Size = New System.Drawing.Size(16, 15)
        Me.lblTaskDepartment.TabIndex = 140
        Me.lblTaskDepartment.Text = "..."
        Me.lblTaskDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtImportedNotes)
        Me.Panel1.Location = New System.Drawing.Point(12, 364)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(393, 185)
        Me.Panel1.TabIndex = 141
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.panTimeLog)
        Me.Panel2.Controls.Add(Me.lblRecordedHours)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Location = New System.Drawing.Point(417, 364)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(416, 185)
        Me.Panel2.TabIndex = 142
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.lblJobNum)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.panTaskFigures)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(417, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(416, 337)
        Me.Panel3.TabIndex = 143
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtRemainingHours)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.chkIsCompleted)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.txtCompletedHours)
        Me.Panel4.Controls.Add(Me.txtRemainingPercentage)
        Me.Panel4.Controls.Add(Me.txtExpectedHours)
        Me.Panel4.Controls.Add(Me.txtExpectedPercentage)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.txtCompletedPercentage)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 37)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(416, 136)
        Me.Panel4.TabIndex = 138
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtBoardNotes)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Location = New System.Drawing.Point(12, 61)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(393, 288)
        Me.Panel5.TabIndex = 144
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.butAddTaskNote)
        Me.Panel6.Controls.Add(Me.txtQuickText)
        Me.Panel6.Controls.Add(Me.chkSaveToLibrary)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 37)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(393, 43)
        Me.Panel6.TabIndex = 130
        '
        'fBoardTaskDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(847, 614)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.lblTaskDepartment)
        Me.Controls.Add(Me.TaskBlock)
        Me.Controls.Add(Me.lblTaskName)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fBoardTaskDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Task Details"
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.panTaskFigures.ResumeLayout(False)
        Me.panTaskFigures.PerformLayout()
        Me.panTimeLog.ResumeLayout(False)
        Me.panTimeLog.PerformLayout()
        CType(Me.grdTLTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtChargedHours As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtExpectedHours As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtClaimableHours As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtCompletedHours As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents chkIsCompleted As CheckBox
    Friend WithEvents txtRemainingHours As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtEntitledHours As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtClaimablePercentage As TextBox
    Friend WithEvents txtExpectedPercentage As TextBox
    Friend WithEvents txtCompletedPercentage As TextBox
    Friend WithEvents txtRemainingPercentage As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents panBottom As Panel
    Friend WithEvents lblEdit As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents butOk As Button
    Friend WithEvents chkIsAdjusted As CheckBox
    Friend WithEvents txtImportedNotes As TextBox
    Friend WithEvents lblRecordedHours As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtClaimedHours As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents lblTaskName As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBoardNotes As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtQuickText As TextBox
    Friend WithEvents panTaskFigures As Panel
    Friend WithEvents panTimeLog As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents grdTLTasks As DataGridView
    Friend WithEvents lblJobNum As Label
    Friend WithEvents TaskBlock As PPControls.TaskElement
    Friend WithEvents butAddTaskNote As Button
    Friend WithEvents chkSaveToLibrary As CheckBox
    Friend WithEvents lblTaskDepartment As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label13 As Label
End Class
