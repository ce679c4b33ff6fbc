<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBoardEmployeeStats
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.tabSummary = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtRequiredHours = New System.Windows.Forms.TextBox()
        Me.lblBasedOn = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAttendedEfficiency = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtExpectedProductivity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEntitledHours = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBonusHours = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtChargeableHours = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCompletedChargeableHours = New System.Windows.Forms.TextBox()
        Me.tabPlannedTasks = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCompletedPercentage = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCompletedHours = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPlannedHours = New System.Windows.Forms.TextBox()
        Me.grdPlannedTasks = New System.Windows.Forms.DataGridView()
        Me.lblPlannedTasksTip = New System.Windows.Forms.Label()
        Me.tabTimeLogTasks = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdTLTasks = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTaskHours = New System.Windows.Forms.TextBox()
        Me.txtTaskEfficiency = New System.Windows.Forms.TextBox()
        Me.lblTimeLogTasksTip = New System.Windows.Forms.Label()
        Me.tabTimeLogAttendance = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grdTLAttendance = New System.Windows.Forms.DataGridView()
        Me.txtAttendedHours = New System.Windows.Forms.TextBox()
        Me.txtClockedProductivity = New System.Windows.Forms.TextBox()
        Me.lblTimeLogAttendanceTip = New System.Windows.Forms.Label()
        Me.tabAttendanceNotes = New System.Windows.Forms.TabPage()
        Me.butAttendanceNoteCancel = New System.Windows.Forms.Button()
        Me.butAttendanceNoteSave = New System.Windows.Forms.Button()
        Me.butAttendanceNoteDelete = New System.Windows.Forms.Button()
        Me.butAttendanceNoteAdd = New System.Windows.Forms.Button()
        Me.butAttendanceNoteEdit = New System.Windows.Forms.Button()
        Me.txtAttendanceNote = New System.Windows.Forms.TextBox()
        Me.dtAttendanceNote = New System.Windows.Forms.DateTimePicker()
        Me.grdAttendanceNotes = New System.Windows.Forms.DataGridView()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstDateTo = New System.Windows.Forms.DateTimePicker()
        Me.lstDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.popDateMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TodayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.WeekMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastWeekMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeekToDateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThisWeekMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextWeekMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastMonthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthToDateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThisMonthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextMonthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YearToDateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThisYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PayPeriodMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviousPayPeroidMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentPayPeriodMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextPayPeriodMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpecifiedDayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpecifiedDateRangeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPlannedTasks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MarkAsCompletedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowOnBoardMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panBottom.SuspendLayout()
        Me.panInfo.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.tabPlannedTasks.SuspendLayout()
        CType(Me.grdPlannedTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTimeLogTasks.SuspendLayout()
        CType(Me.grdTLTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTimeLogAttendance.SuspendLayout()
        CType(Me.grdTLAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAttendanceNotes.SuspendLayout()
        CType(Me.grdAttendanceNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.popDateMenu.SuspendLayout()
        Me.MenuPlannedTasks.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 486)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(684, 51)
        Me.panBottom.TabIndex = 74
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(598, 8)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(74, 34)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Close"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEdit.Location = New System.Drawing.Point(9, 16)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(17, 18)
        Me.lblEdit.TabIndex = 48
        Me.lblEdit.Text = "..."
        '
        'panInfo
        '
        Me.panInfo.Controls.Add(Me.Tabs)
        Me.panInfo.Controls.Add(Me.panFind)
        Me.panInfo.Controls.Add(Me.lblEmployee)
        Me.panInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panInfo.Location = New System.Drawing.Point(0, 0)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(684, 486)
        Me.panInfo.TabIndex = 75
        '
        'Tabs
        '
        Me.Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabs.Controls.Add(Me.tabSummary)
        Me.Tabs.Controls.Add(Me.tabPlannedTasks)
        Me.Tabs.Controls.Add(Me.tabTimeLogTasks)
        Me.Tabs.Controls.Add(Me.tabTimeLogAttendance)
        Me.Tabs.Controls.Add(Me.tabAttendanceNotes)
        Me.Tabs.Location = New System.Drawing.Point(13, 122)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(659, 340)
        Me.Tabs.TabIndex = 27
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.Label20)
        Me.tabSummary.Controls.Add(Me.Label21)
        Me.tabSummary.Controls.Add(Me.txtRequiredHours)
        Me.tabSummary.Controls.Add(Me.lblBasedOn)
        Me.tabSummary.Controls.Add(Me.Label16)
        Me.tabSummary.Controls.Add(Me.Label15)
        Me.tabSummary.Controls.Add(Me.Label12)
        Me.tabSummary.Controls.Add(Me.txtAttendedEfficiency)
        Me.tabSummary.Controls.Add(Me.Label14)
        Me.tabSummary.Controls.Add(Me.txtExpectedProductivity)
        Me.tabSummary.Controls.Add(Me.Label11)
        Me.tabSummary.Controls.Add(Me.txtEntitledHours)
        Me.tabSummary.Controls.Add(Me.Label10)
        Me.tabSummary.Controls.Add(Me.txtBonusHours)
        Me.tabSummary.Controls.Add(Me.Label3)
        Me.tabSummary.Controls.Add(Me.txtChargeableHours)
        Me.tabSummary.Controls.Add(Me.Label8)
        Me.tabSummary.Controls.Add(Me.txtCompletedChargeableHours)
        Me.tabSummary.Location = New System.Drawing.Point(4, 27)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSummary.Size = New System.Drawing.Size(651, 309)
        Me.tabSummary.TabIndex = 0
        Me.tabSummary.Text = "Summary"
        Me.tabSummary.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(331, 129)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 17)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "based on paid attendance"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(52, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(188, 18)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "Required Hours"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRequiredHours
        '
        Me.txtRequiredHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtRequiredHours.ForeColor = System.Drawing.Color.Black
        Me.txtRequiredHours.Location = New System.Drawing.Point(254, 124)
        Me.txtRequiredHours.Name = "txtRequiredHours"
        Me.txtRequiredHours.ReadOnly = True
        Me.txtRequiredHours.Size = New System.Drawing.Size(71, 25)
        Me.txtRequiredHours.TabIndex = 60
        Me.txtRequiredHours.TabStop = False
        Me.txtRequiredHours.Tag = ""
        '
        'lblBasedOn
        '
        Me.lblBasedOn.AutoSize = True
        Me.lblBasedOn.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasedOn.ForeColor = System.Drawing.Color.Gray
        Me.lblBasedOn.Location = New System.Drawing.Point(331, 49)
        Me.lblBasedOn.Name = "lblBasedOn"
        Me.lblBasedOn.Size = New System.Drawing.Size(139, 17)
        Me.lblBasedOn.TabIndex = 57
        Me.lblBasedOn.Text = "based on planned tasks"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(331, 158)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 18)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "→"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(331, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 18)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "→"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(365, 158)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 18)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Efficiency"
        '
        'txtAttendedEfficiency
        '
        Me.txtAttendedEfficiency.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAttendedEfficiency.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedEfficiency.Location = New System.Drawing.Point(463, 155)
        Me.txtAttendedEfficiency.Name = "txtAttendedEfficiency"
        Me.txtAttendedEfficiency.ReadOnly = True
        Me.txtAttendedEfficiency.Size = New System.Drawing.Size(71, 25)
        Me.txtAttendedEfficiency.TabIndex = 53
        Me.txtAttendedEfficiency.Tag = ""
        Me.txtAttendedEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(365, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 18)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Productivity"
        '
        'txtExpectedProductivity
        '
        Me.txtExpectedProductivity.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtExpectedProductivity.ForeColor = System.Drawing.Color.Black
        Me.txtExpectedProductivity.Location = New System.Drawing.Point(463, 75)
        Me.txtExpectedProductivity.Name = "txtExpectedProductivity"
        Me.txtExpectedProductivity.ReadOnly = True
        Me.txtExpectedProductivity.Size = New System.Drawing.Size(71, 25)
        Me.txtExpectedProductivity.TabIndex = 51
        Me.txtExpectedProductivity.Tag = ""
        Me.txtExpectedProductivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(55, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(185, 18)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Claimable Hours"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEntitledHours
        '
        Me.txtEntitledHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEntitledHours.ForeColor = System.Drawing.Color.Black
        Me.txtEntitledHours.Location = New System.Drawing.Point(254, 155)
        Me.txtEntitledHours.Name = "txtEntitledHours"
        Me.txtEntitledHours.ReadOnly = True
        Me.txtEntitledHours.Size = New System.Drawing.Size(71, 25)
        Me.txtEntitledHours.TabIndex = 49
        Me.txtEntitledHours.Tag = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(58, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 18)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Bonus Hours"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBonusHours
        '
        Me.txtBonusHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBonusHours.ForeColor = System.Drawing.Color.Black
        Me.txtBonusHours.Location = New System.Drawing.Point(254, 205)
        Me.txtBonusHours.Name = "txtBonusHours"
        Me.txtBonusHours.ReadOnly = True
        Me.txtBonusHours.Size = New System.Drawing.Size(71, 25)
        Me.txtBonusHours.TabIndex = 47
        Me.txtBonusHours.Tag = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(46, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 18)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Chargeable Hours"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChargeableHours
        '
        Me.txtChargeableHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtChargeableHours.ForeColor = System.Drawing.Color.Black
        Me.txtChargeableHours.Location = New System.Drawing.Point(254, 44)
        Me.txtChargeableHours.Name = "txtChargeableHours"
        Me.txtChargeableHours.ReadOnly = True
        Me.txtChargeableHours.Size = New System.Drawing.Size(71, 25)
        Me.txtChargeableHours.TabIndex = 26
        Me.txtChargeableHours.TabStop = False
        Me.txtChargeableHours.Tag = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(49, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(191, 18)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Completed Chargeable Hours"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCompletedChargeableHours
        '
        Me.txtCompletedChargeableHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCompletedChargeableHours.ForeColor = System.Drawing.Color.Black
        Me.txtCompletedChargeableHours.Location = New System.Drawing.Point(254, 75)
        Me.txtCompletedChargeableHours.Name = "txtCompletedChargeableHours"
        Me.txtCompletedChargeableHours.ReadOnly = True
        Me.txtCompletedChargeableHours.Size = New System.Drawing.Size(71, 25)
        Me.txtCompletedChargeableHours.TabIndex = 23
        Me.txtCompletedChargeableHours.Tag = ""
        '
        'tabPlannedTasks
        '
        Me.tabPlannedTasks.Controls.Add(Me.Label25)
        Me.tabPlannedTasks.Controls.Add(Me.txtCompletedPercentage)
        Me.tabPlannedTasks.Controls.Add(Me.Label24)
        Me.tabPlannedTasks.Controls.Add(Me.txtCompletedHours)
        Me.tabPlannedTasks.Controls.Add(Me.Label22)
        Me.tabPlannedTasks.Controls.Add(Me.txtPlannedHours)
        Me.tabPlannedTasks.Controls.Add(Me.grdPlannedTasks)
        Me.tabPlannedTasks.Controls.Add(Me.lblPlannedTasksTip)
        Me.tabPlannedTasks.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPlannedTasks.Location = New System.Drawing.Point(4, 27)
        Me.tabPlannedTasks.Name = "tabPlannedTasks"
        Me.tabPlannedTasks.Padding = New System.Windows.Forms.Padding(5)
        Me.tabPlannedTasks.Size = New System.Drawing.Size(651, 309)
        Me.tabPlannedTasks.TabIndex = 3
        Me.tabPlannedTasks.Text = "Planned Tasks"
        Me.tabPlannedTasks.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(410, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 17)
        Me.Label25.TabIndex = 62
        Me.Label25.Text = "→"
        '
        'txtCompletedPercentage
        '
        Me.txtCompletedPercentage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCompletedPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtCompletedPercentage.Location = New System.Drawing.Point(435, 13)
        Me.txtCompletedPercentage.Name = "txtCompletedPercentage"
        Me.txtCompletedPercentage.ReadOnly = True
        Me.txtCompletedPercentage.Size = New System.Drawing.Size(71, 24)
        Me.txtCompletedPercentage.TabIndex = 60
        Me.txtCompletedPercentage.TabStop = False
        Me.txtCompletedPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(222, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(106, 17)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "Completed Hours"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCompletedHours
        '
        Me.txtCompletedHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCompletedHours.ForeColor = System.Drawing.Color.Black
        Me.txtCompletedHours.Location = New System.Drawing.Point(333, 13)
        Me.txtCompletedHours.Name = "txtCompletedHours"
        Me.txtCompletedHours.ReadOnly = True
        Me.txtCompletedHours.Size = New System.Drawing.Size(71, 24)
        Me.txtCompletedHours.TabIndex = 46
        Me.txtCompletedHours.Tag = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 17)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Total Planned Hours"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPlannedHours
        '
        Me.txtPlannedHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPlannedHours.ForeColor = System.Drawing.Color.Black
        Me.txtPlannedHours.Location = New System.Drawing.Point(133, 13)
        Me.txtPlannedHours.Name = "txtPlannedHours"
        Me.txtPlannedHours.ReadOnly = True
        Me.txtPlannedHours.Size = New System.Drawing.Size(71, 24)
        Me.txtPlannedHours.TabIndex = 44
        Me.txtPlannedHours.Tag = ""
        '
        'grdPlannedTasks
        '
        Me.grdPlannedTasks.AllowUserToAddRows = False
        Me.grdPlannedTasks.AllowUserToDeleteRows = False
        Me.grdPlannedTasks.AllowUserToOrderColumns = True
        Me.grdPlannedTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPlannedTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPlannedTasks.BackgroundColor = System.Drawing.Color.White
        Me.grdPlannedTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPlannedTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPlannedTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdPlannedTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPlannedTasks.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdPlannedTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdPlannedTasks.Location = New System.Drawing.Point(5, 43)
        Me.grdPlannedTasks.Name = "grdPlannedTasks"
        Me.grdPlannedTasks.ReadOnly = True
        Me.grdPlannedTasks.RowHeadersVisible = False
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.grdPlannedTasks.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPlannedTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPlannedTasks.Size = New System.Drawing.Size(641, 234)
        Me.grdPlannedTasks.StandardTab = True
        Me.grdPlannedTasks.TabIndex = 2
        '
        'lblPlannedTasksTip
        '
        Me.lblPlannedTasksTip.AutoSize = True
        Me.lblPlannedTasksTip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPlannedTasksTip.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlannedTasksTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPlannedTasksTip.Location = New System.Drawing.Point(5, 277)
        Me.lblPlannedTasksTip.Name = "lblPlannedTasksTip"
        Me.lblPlannedTasksTip.Padding = New System.Windows.Forms.Padding(5)
        Me.lblPlannedTasksTip.Size = New System.Drawing.Size(161, 27)
        Me.lblPlannedTasksTip.TabIndex = 63
        Me.lblPlannedTasksTip.Text = "Right-click row for options"
        '
        'tabTimeLogTasks
        '
        Me.tabTimeLogTasks.Controls.Add(Me.Label19)
        Me.tabTimeLogTasks.Controls.Add(Me.Label5)
        Me.tabTimeLogTasks.Controls.Add(Me.grdTLTasks)
        Me.tabTimeLogTasks.Controls.Add(Me.Label13)
        Me.tabTimeLogTasks.Controls.Add(Me.Label17)
        Me.tabTimeLogTasks.Controls.Add(Me.txtTaskHours)
        Me.tabTimeLogTasks.Controls.Add(Me.txtTaskEfficiency)
        Me.tabTimeLogTasks.Controls.Add(Me.lblTimeLogTasksTip)
        Me.tabTimeLogTasks.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabTimeLogTasks.Location = New System.Drawing.Point(4, 27)
        Me.tabTimeLogTasks.Name = "tabTimeLogTasks"
        Me.tabTimeLogTasks.Padding = New System.Windows.Forms.Padding(5)
        Me.tabTimeLogTasks.Size = New System.Drawing.Size(651, 309)
        Me.tabTimeLogTasks.TabIndex = 2
        Me.tabTimeLogTasks.Text = "Time Log Tasks"
        Me.tabTimeLogTasks.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(327, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(167, 15)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "(compared to Claimable Hours)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(161, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 17)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "→"
        '
        'grdTLTasks
        '
        Me.grdTLTasks.AllowUserToAddRows = False
        Me.grdTLTasks.AllowUserToDeleteRows = False
        Me.grdTLTasks.AllowUserToOrderColumns = True
        Me.grdTLTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTLTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdTLTasks.BackgroundColor = System.Drawing.Color.White
        Me.grdTLTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTLTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTLTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTLTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTLTasks.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdTLTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTLTasks.Location = New System.Drawing.Point(5, 43)
        Me.grdTLTasks.Name = "grdTLTasks"
        Me.grdTLTasks.ReadOnly = True
        Me.grdTLTasks.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.grdTLTasks.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdTLTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTLTasks.Size = New System.Drawing.Size(641, 234)
        Me.grdTLTasks.StandardTab = True
        Me.grdTLTasks.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 17)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Total Hours"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(186, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 17)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "Efficiency"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTaskHours
        '
        Me.txtTaskHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTaskHours.ForeColor = System.Drawing.Color.Black
        Me.txtTaskHours.Location = New System.Drawing.Point(85, 13)
        Me.txtTaskHours.Name = "txtTaskHours"
        Me.txtTaskHours.ReadOnly = True
        Me.txtTaskHours.Size = New System.Drawing.Size(71, 24)
        Me.txtTaskHours.TabIndex = 24
        Me.txtTaskHours.Tag = ""
        '
        'txtTaskEfficiency
        '
        Me.txtTaskEfficiency.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTaskEfficiency.ForeColor = System.Drawing.Color.Black
        Me.txtTaskEfficiency.Location = New System.Drawing.Point(251, 13)
        Me.txtTaskEfficiency.Name = "txtTaskEfficiency"
        Me.txtTaskEfficiency.ReadOnly = True
        Me.txtTaskEfficiency.Size = New System.Drawing.Size(71, 24)
        Me.txtTaskEfficiency.TabIndex = 36
        Me.txtTaskEfficiency.TabStop = False
        Me.txtTaskEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimeLogTasksTip
        '
        Me.lblTimeLogTasksTip.AutoSize = True
        Me.lblTimeLogTasksTip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTimeLogTasksTip.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLogTasksTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTimeLogTasksTip.Location = New System.Drawing.Point(5, 277)
        Me.lblTimeLogTasksTip.Name = "lblTimeLogTasksTip"
        Me.lblTimeLogTasksTip.Padding = New System.Windows.Forms.Padding(5)
        Me.lblTimeLogTasksTip.Size = New System.Drawing.Size(148, 27)
        Me.lblTimeLogTasksTip.TabIndex = 62
        Me.lblTimeLogTasksTip.Text = "Double-click row to edit"
        '
        'tabTimeLogAttendance
        '
        Me.tabTimeLogAttendance.Controls.Add(Me.Label7)
        Me.tabTimeLogAttendance.Controls.Add(Me.Label6)
        Me.tabTimeLogAttendance.Controls.Add(Me.Label18)
        Me.tabTimeLogAttendance.Controls.Add(Me.Label9)
        Me.tabTimeLogAttendance.Controls.Add(Me.grdTLAttendance)
        Me.tabTimeLogAttendance.Controls.Add(Me.txtAttendedHours)
        Me.tabTimeLogAttendance.Controls.Add(Me.txtClockedProductivity)
        Me.tabTimeLogAttendance.Controls.Add(Me.lblTimeLogAttendanceTip)
        Me.tabTimeLogAttendance.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabTimeLogAttendance.Location = New System.Drawing.Point(4, 27)
        Me.tabTimeLogAttendance.Name = "tabTimeLogAttendance"
        Me.tabTimeLogAttendance.Padding = New System.Windows.Forms.Padding(5)
        Me.tabTimeLogAttendance.Size = New System.Drawing.Size(651, 309)
        Me.tabTimeLogAttendance.TabIndex = 1
        Me.tabTimeLogAttendance.Text = "Time Log Attendance"
        Me.tabTimeLogAttendance.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(417, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 15)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "(compared to Claimable Hours)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 17)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Total Hours (minus break)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(266, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 17)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "Productivity"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(241, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 17)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "→"
        '
        'grdTLAttendance
        '
        Me.grdTLAttendance.AllowUserToAddRows = False
        Me.grdTLAttendance.AllowUserToDeleteRows = False
        Me.grdTLAttendance.AllowUserToOrderColumns = True
        Me.grdTLAttendance.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTLAttendance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdTLAttendance.BackgroundColor = System.Drawing.Color.White
        Me.grdTLAttendance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTLAttendance.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTLAttendance.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTLAttendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTLAttendance.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdTLAttendance.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTLAttendance.Location = New System.Drawing.Point(5, 43)
        Me.grdTLAttendance.Name = "grdTLAttendance"
        Me.grdTLAttendance.ReadOnly = True
        Me.grdTLAttendance.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        Me.grdTLAttendance.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdTLAttendance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTLAttendance.Size = New System.Drawing.Size(641, 234)
        Me.grdTLAttendance.StandardTab = True
        Me.grdTLAttendance.TabIndex = 1
        '
        'txtAttendedHours
        '
        Me.txtAttendedHours.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAttendedHours.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedHours.Location = New System.Drawing.Point(165, 13)
        Me.txtAttendedHours.Name = "txtAttendedHours"
        Me.txtAttendedHours.ReadOnly = True
        Me.txtAttendedHours.Size = New System.Drawing.Size(71, 24)
        Me.txtAttendedHours.TabIndex = 42
        Me.txtAttendedHours.Tag = ""
        '
        'txtClockedProductivity
        '
        Me.txtClockedProductivity.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtClockedProductivity.ForeColor = System.Drawing.Color.Black
        Me.txtClockedProductivity.Location = New System.Drawing.Point(341, 13)
        Me.txtClockedProductivity.Name = "txtClockedProductivity"
        Me.txtClockedProductivity.ReadOnly = True
        Me.txtClockedProductivity.Size = New System.Drawing.Size(71, 24)
        Me.txtClockedProductivity.TabIndex = 44
        Me.txtClockedProductivity.TabStop = False
        Me.txtClockedProductivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimeLogAttendanceTip
        '
        Me.lblTimeLogAttendanceTip.AutoSize = True
        Me.lblTimeLogAttendanceTip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTimeLogAttendanceTip.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLogAttendanceTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTimeLogAttendanceTip.Location = New System.Drawing.Point(5, 277)
        Me.lblTimeLogAttendanceTip.Name = "lblTimeLogAttendanceTip"
        Me.lblTimeLogAttendanceTip.Padding = New System.Windows.Forms.Padding(5)
        Me.lblTimeLogAttendanceTip.Size = New System.Drawing.Size(148, 27)
        Me.lblTimeLogAttendanceTip.TabIndex = 61
        Me.lblTimeLogAttendanceTip.Text = "Double-click row to edit"
        '
        'tabAttendanceNotes
        '
        Me.tabAttendanceNotes.Controls.Add(Me.butAttendanceNoteCancel)
        Me.tabAttendanceNotes.Controls.Add(Me.butAttendanceNoteSave)
        Me.tabAttendanceNotes.Controls.Add(Me.butAttendanceNoteDelete)
        Me.tabAttendanceNotes.Controls.Add(Me.butAttendanceNoteAdd)
        Me.tabAttendanceNotes.Controls.Add(Me.butAttendanceNoteEdit)
        Me.tabAttendanceNotes.Controls.Add(Me.txtAttendanceNote)
        Me.tabAttendanceNotes.Controls.Add(Me.dtAttendanceNote)
        Me.tabAttendanceNotes.Controls.Add(Me.grdAttendanceNotes)
        Me.tabAttendanceNotes.Location = New System.Drawing.Point(4, 27)
        Me.tabAttendanceNotes.Name = "tabAttendanceNotes"
        Me.tabAttendanceNotes.Padding = New System.Windows.Forms.Padding(5)
        Me.tabAttendanceNotes.Size = New System.Drawing.Size(651, 309)
        Me.tabAttendanceNotes.TabIndex = 4
        Me.tabAttendanceNotes.Text = "Attendance Notes"
        Me.tabAttendanceNotes.UseVisualStyleBackColor = True
        '
        'butAttendanceNoteCancel
        '
        Me.butAttendanceNoteCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceNoteCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceNoteCancel.ForeColor = System.Drawing.Color.Black
        Me.butAttendanceNoteCancel.Image = My.Resources.Resources.cancel
        Me.butAttendanceNoteCancel.Location = New System.Drawing.Point(601, 276)
        Me.butAttendanceNoteCancel.Name = "butAttendanceNoteCancel"
        Me.butAttendanceNoteCancel.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceNoteCancel.TabIndex = 7
        Me.butAttendanceNoteCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceNoteCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceNoteCancel.UseVisualStyleBackColor = False
        Me.butAttendanceNoteCancel.Visible = False
        '
        'butAttendanceNoteSave
        '
        Me.butAttendanceNoteSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceNoteSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceNoteSave.ForeColor = System.Drawing.Color.Black
        Me.butAttendanceNoteSave.Image = My.Resources.Resources.save
        Me.butAttendanceNoteSave.Location = New System.Drawing.Point(601, 246)
        Me.butAttendanceNoteSave.Name = "butAttendanceNoteSave"
        Me.butAttendanceNoteSave.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceNoteSave.TabIndex = 6
        Me.butAttendanceNoteSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceNoteSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceNoteSave.UseVisualStyleBackColor = False
        Me.butAttendanceNoteSave.Visible = False
        '
        'butAttendanceNoteDelete
        '
        Me.butAttendanceNoteDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceNoteDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceNoteDelete.Image = My.Resources.Resources.delete
        Me.butAttendanceNoteDelete.Location = New System.Drawing.Point(601, 67)
        Me.butAttendanceNoteDelete.Name = "butAttendanceNoteDelete"
        Me.butAttendanceNoteDelete.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceNoteDelete.TabIndex = 3
        Me.butAttendanceNoteDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceNoteDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceNoteDelete.UseVisualStyleBackColor = False
        '
        'butAttendanceNoteAdd
        '
        Me.butAttendanceNoteAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceNoteAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceNoteAdd.Image = My.Resources.Resources.add
        Me.butAttendanceNoteAdd.Location = New System.Drawing.Point(601, 5)
        Me.butAttendanceNoteAdd.Name = "butAttendanceNoteAdd"
        Me.butAttendanceNoteAdd.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceNoteAdd.TabIndex = 1
        Me.butAttendanceNoteAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceNoteAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceNoteAdd.UseVisualStyleBackColor = False
        '
        'butAttendanceNoteEdit
        '
        Me.butAttendanceNoteEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceNoteEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceNoteEdit.Image = My.Resources.Resources.edit
        Me.butAttendanceNoteEdit.Location = New System.Drawing.Point(601, 36)
        Me.butAttendanceNoteEdit.Name = "butAttendanceNoteEdit"
        Me.butAttendanceNoteEdit.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceNoteEdit.TabIndex = 2
        Me.butAttendanceNoteEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceNoteEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceNoteEdit.UseVisualStyleBackColor = False
        '
        'txtAttendanceNote
        '
        Me.txtAttendanceNote.Location = New System.Drawing.Point(192, 276)
        Me.txtAttendanceNote.MaxLength = 255
        Me.txtAttendanceNote.Name = "txtAttendanceNote"
        Me.txtAttendanceNote.Size = New System.Drawing.Size(403, 25)
        Me.txtAttendanceNote.TabIndex = 5
        '
        'dtAttendanceNote
        '
        Me.dtAttendanceNote.CustomFormat = ""
        Me.dtAttendanceNote.Enabled = False
        Me.dtAttendanceNote.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAttendanceNote.Location = New System.Drawing.Point(5, 276)
        Me.dtAttendanceNote.Name = "dtAttendanceNote"
        Me.dtAttendanceNote.Size = New System.Drawing.Size(181, 25)
        Me.dtAttendanceNote.TabIndex = 4
        Me.dtAttendanceNote.Tag = ""
        '
        'grdAttendanceNotes
        '
        Me.grdAttendanceNotes.AllowUserToAddRows = False
        Me.grdAttendanceNotes.AllowUserToDeleteRows = False
        Me.grdAttendanceNotes.AllowUserToOrderColumns = True
        Me.grdAttendanceNotes.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAttendanceNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAttendanceNotes.BackgroundColor = System.Drawing.Color.White
        Me.grdAttendanceNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttendanceNotes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdAttendanceNotes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdAttendanceNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttendanceNotes.GridColor = System.Drawing.Color.Gainsboro
        Me.grdAttendanceNotes.Location = New System.Drawing.Point(5, 5)
        Me.grdAttendanceNotes.Name = "grdAttendanceNotes"
        Me.grdAttendanceNotes.ReadOnly = True
        Me.grdAttendanceNotes.RowHeadersVisible = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        Me.grdAttendanceNotes.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdAttendanceNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttendanceNotes.Size = New System.Drawing.Size(590, 265)
        Me.grdAttendanceNotes.StandardTab = True
        Me.grdAttendanceNotes.TabIndex = 0
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.lstDateTo)
        Me.panFind.Controls.Add(Me.lstDateFrom)
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(684, 81)
        Me.panFind.TabIndex = 24
        '
        'butDateRange
        '
        Me.butDateRange.Image = My.Resources.Resources.down2
        Me.butDateRange.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butDateRange.Location = New System.Drawing.Point(13, 12)
        Me.butDateRange.Name = "butDateRange"
        Me.butDateRange.Size = New System.Drawing.Size(232, 32)
        Me.butDateRange.TabIndex = 0
        Me.butDateRange.Text = "Select period..."
        Me.butDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDateRange.UseVisualStyleBackColor = False
        '
        'butNextDay
        '
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.ForeColor = System.Drawing.Color.Black
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(589, 22)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(35, 34)
        Me.butNextDay.TabIndex = 4
        Me.butNextDay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butNextDay.UseVisualStyleBackColor = False
        '
        'butPreviousDay
        '
        Me.butPreviousDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.ForeColor = System.Drawing.Color.Black
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(554, 22)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 34)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(283, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(267, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From"
        '
        'lstDateTo
        '
        Me.lstDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateTo.Enabled = False
        Me.lstDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateTo.Location = New System.Drawing.Point(309, 43)
        Me.lstDateTo.Name = "lstDateTo"
        Me.lstDateTo.Size = New System.Drawing.Size(221, 25)
        Me.lstDateTo.TabIndex = 2
        Me.lstDateTo.Tag = "Created"
        '
        'lstDateFrom
        '
        Me.lstDateFrom.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateFrom.Enabled = False
        Me.lstDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateFrom.Location = New System.Drawing.Point(309, 12)
        Me.lstDateFrom.Name = "lstDateFrom"
        Me.lstDateFrom.Size = New System.Drawing.Size(221, 25)
        Me.lstDateFrom.TabIndex = 1
        Me.lstDateFrom.Tag = "Created"
        '
        'lblWorkingDaysInRange
        '
        Me.lblWorkingDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkingDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWorkingDaysInRange.Location = New System.Drawing.Point(14, 48)
        Me.lblWorkingDaysInRange.Name = "lblWorkingDaysInRange"
        Me.lblWorkingDaysInRange.Size = New System.Drawing.Size(231, 20)
        Me.lblWorkingDaysInRange.TabIndex = 14
        Me.lblWorkingDaysInRange.Text = "Working days in range:"
        Me.lblWorkingDaysInRange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.Location = New System.Drawing.Point(10, 92)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(93, 20)
        Me.lblEmployee.TabIndex = 58
        Me.lblEmployee.Tag = ""
        Me.lblEmployee.Text = "[employee]"
        '
        'popDateMenu
        '
        Me.popDateMenu.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popDateMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TodayMenuItem, Me.ToolStripMenuItem3, Me.WeekMenuItem, Me.MonthMenuItem, Me.YearMenuItem, Me.PayPeriodMenuItem, Me.ToolStripMenuItem1, Me.SpecifiedDayMenuItem, Me.SpecifiedDateRangeMenuItem})
        Me.popDateMenu.Name = "popDateMenu"
        Me.popDateMenu.Size = New System.Drawing.Size(202, 170)
        '
        'TodayMenuItem
        '
        Me.TodayMenuItem.Name = "TodayMenuItem"
        Me.TodayMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TodayMenuItem.Tag = "Today"
        Me.TodayMenuItem.Text = "Today"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(198, 6)
        '
        'WeekMenuItem
        '
        Me.WeekMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastWeekMenuItem, Me.WeekToDateMenuItem, Me.ThisWeekMenuItem, Me.NextWeekMenuItem})
        Me.WeekMenuItem.Name = "WeekMenuItem"
        Me.WeekMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.WeekMenuItem.Tag = "NA"
        Me.WeekMenuItem.Text = "Week"
        '
        'LastWeekMenuItem
        '
        Me.LastWeekMenuItem.Image = My.Resources.Resources.back3
        Me.LastWeekMenuItem.Name = "LastWeekMenuItem"
        Me.LastWeekMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.LastWeekMenuItem.Tag = "Last Week"
        Me.LastWeekMenuItem.Text = "Last Week"
        '
        'WeekToDateMenuItem
        '
        Me.WeekToDateMenuItem.Name = "WeekToDateMenuItem"
        Me.WeekToDateMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.WeekToDateMenuItem.Tag = "Week To Date"
        Me.WeekToDateMenuItem.Text = "Week To Date"
        '
        'ThisWeekMenuItem
        '
        Me.ThisWeekMenuItem.Name = "ThisWeekMenuItem"
        Me.ThisWeekMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ThisWeekMenuItem.Tag = "This Week"
        Me.ThisWeekMenuItem.Text = "This Week"
        '
        'NextWeekMenuItem
        '
        Me.NextWeekMenuItem.Image = My.Resources.Resources.forward3
        Me.NextWeekMenuItem.Name = "NextWeekMenuItem"
        Me.NextWeekMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.NextWeekMenuItem.Tag = "Next Week"
        Me.NextWeekMenuItem.Text = "Next Week"
        '
        'MonthMenuItem
        '
        Me.MonthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastMonthMenuItem, Me.MonthToDateMenuItem, Me.ThisMonthMenuItem, Me.NextMonthMenuItem})
        Me.MonthMenuItem.Name = "MonthMenuItem"
        Me.MonthMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MonthMenuItem.Tag = "NA"
        Me.MonthMenuItem.Text = "Month"
        '
        'LastMonthMenuItem
        '
        Me.LastMonthMenuItem.Image = My.Resources.Resources.back3
        Me.LastMonthMenuItem.Name = "LastMonthMenuItem"
        Me.LastMonthMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.LastMonthMenuItem.Tag = "Last Month"
        Me.LastMonthMenuItem.Text = "Last Month"
        '
        'MonthToDateMenuItem
        '
        Me.MonthToDateMenuItem.Name = "MonthToDateMenuItem"
        Me.MonthToDateMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MonthToDateMenuItem.Tag = "Month To Date"
        Me.MonthToDateMenuItem.Text = "Month To Date"
        '
        'ThisMonthMenuItem
        '
        Me.ThisMonthMenuItem.Name = "ThisMonthMenuItem"
        Me.ThisMonthMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ThisMonthMenuItem.Tag = "This Month"
        Me.ThisMonthMenuItem.Text = "This Month"
        '
        'NextMonthMenuItem
        '
        Me.NextMonthMenuItem.Image = My.Resources.Resources.forward3
        Me.NextMonthMenuItem.Name = "NextMonthMenuItem"
        Me.NextMonthMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.NextMonthMenuItem.Tag = "Next Month"
        Me.NextMonthMenuItem.Text = "Next Month"
        '
        'YearMenuItem
        '
        Me.YearMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastYearMenuItem, Me.YearToDateMenuItem, Me.ThisYearMenuItem, Me.NextYearMenuItem})
        Me.YearMenuItem.Name = "YearMenuItem"
        Me.YearMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.YearMenuItem.Tag = "NA"
        Me.YearMenuItem.Text = "Year"
        '
        'LastYearMenuItem
        '
        Me.LastYearMenuItem.Image = My.Resources.Resources.back3
        Me.LastYearMenuItem.Name = "LastYearMenuItem"
        Me.LastYearMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LastYearMenuItem.Tag = "Last Year"
        Me.LastYearMenuItem.Text = "Last Year"
        '
        'YearToDateMenuItem
        '
        Me.YearToDateMenuItem.Name = "YearToDateMenuItem"
        Me.YearToDateMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.YearToDateMenuItem.Tag = "Year To Date"
        Me.YearToDateMenuItem.Text = "Year To Date"
        '
        'ThisYearMenuItem
        '
        Me.ThisYearMenuItem.Name = "ThisYearMenuItem"
        Me.ThisYearMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ThisYearMenuItem.Tag = "This Year"
        Me.ThisYearMenuItem.Text = "This Year"
        '
        'NextYearMenuItem
        '
        Me.NextYearMenuItem.Image = My.Resources.Resources.forward3
        Me.NextYearMenuItem.Name = "NextYearMenuItem"
        Me.NextYearMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NextYearMenuItem.Tag = "Next Year"
        Me.NextYearMenuItem.Text = "Next Year"
        '
        'PayPeriodMenuItem
        '
        Me.PayPeriodMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousPayPeroidMenuItem, Me.CurrentPayPeriodMenuItem, Me.NextPayPeriodMenuItem})
        Me.PayPeriodMenuItem.Name = "PayPeriodMenuItem"
        Me.PayPeriodMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PayPeriodMenuItem.Tag = "NA"
        Me.PayPeriodMenuItem.Text = "Pay Period"
        '
        'PreviousPayPeroidMenuItem
        '
        Me.PreviousPayPeroidMenuItem.Image = My.Resources.Resources.back3
        Me.PreviousPayPeroidMenuItem.Name = "PreviousPayPeroidMenuItem"
        Me.PreviousPayPeroidMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.PreviousPayPeroidMenuItem.Tag = "Last Pay Period"
        Me.PreviousPayPeroidMenuItem.Text = "Last Pay Period"
        '
        'CurrentPayPeriodMenuItem
        '
        Me.CurrentPayPeriodMenuItem.Name = "CurrentPayPeriodMenuItem"
        Me.CurrentPayPeriodMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CurrentPayPeriodMenuItem.Tag = "This Pay Period"
        Me.CurrentPayPeriodMenuItem.Text = "This Pay Period"
        '
        'NextPayPeriodMenuItem
        '
        Me.NextPayPeriodMenuItem.Image = My.Resources.Resources.forward3
        Me.NextPayPeriodMenuItem.Name = "NextPayPeriodMenuItem"
        Me.NextPayPeriodMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.NextPayPeriodMenuItem.Tag = "Next Pay Period"
        Me.NextPayPeriodMenuItem.Text = "Next Pay Period"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(198, 6)
        '
        'SpecifiedDayMenuItem
        '
        Me.SpecifiedDayMenuItem.Name = "SpecifiedDayMenuItem"
        Me.SpecifiedDayMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SpecifiedDayMenuItem.Tag = "Specified Day"
        Me.SpecifiedDayMenuItem.Text = "Specified Day"
        '
        'SpecifiedDateRangeMenuItem
        '
        Me.SpecifiedDateRangeMenuItem.Name = "SpecifiedDateRangeMenuItem"
        Me.SpecifiedDateRangeMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SpecifiedDateRangeMenuItem.Tag = "Specified Date Range"
        Me.SpecifiedDateRangeMenuItem.Text = "Specified Date Range"
        '
        'MenuPlannedTasks
        '
        Me.MenuPlannedTasks.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuPlannedTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkAsCompletedMenuItem, Me.ShowOnBoardMenuItem})
        Me.MenuPlannedTasks.Name = "MenuPlannedTasks"
        Me.MenuPlannedTasks.Size = New System.Drawing.Size(193, 70)
        '
        'MarkAsCompletedMenuItem
        '
        Me.MarkAsCompletedMenuItem.Image = My.Resources.Resources.apply
        Me.MarkAsCompletedMenuItem.Name = "MarkAsCompletedMenuItem"
        Me.MarkAsCompletedMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.MarkAsCompletedMenuItem.Text = "Mark as Completed"
        '
        'ShowOnBoardMenuItem
        '
        Me.ShowOnBoardMenuItem.Name = "ShowOnBoardMenuItem"
        Me.ShowOnBoardMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ShowOnBoardMenuItem.Text = "Show on Board"
        '
        'fBoardEmployeeStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(684, 537)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(660, 500)
        Me.Name = "fBoardEmployeeStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Employee Statistics"
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        Me.Tabs.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.tabSummary.PerformLayout()
        Me.tabPlannedTasks.ResumeLayout(False)
        Me.tabPlannedTasks.PerformLayout()
        CType(Me.grdPlannedTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTimeLogTasks.ResumeLayout(False)
        Me.tabTimeLogTasks.PerformLayout()
        CType(Me.grdTLTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTimeLogAttendance.ResumeLayout(False)
        Me.tabTimeLogAttendance.PerformLayout()
        CType(Me.grdTLAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAttendanceNotes.ResumeLayout(False)
        Me.tabAttendanceNotes.PerformLayout()
        CType(Me.grdAttendanceNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.popDateMenu.ResumeLayout(False)
        Me.MenuPlannedTasks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panBottom As Panel
	Friend WithEvents lblEdit As Label
	Friend WithEvents butCancel As Button
    Friend WithEvents panInfo As Panel
    Friend WithEvents panFind As Panel
    Friend WithEvents butDateRange As Button
    Friend WithEvents butNextDay As Button
    Friend WithEvents butPreviousDay As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lstDateTo As DateTimePicker
    Friend WithEvents lstDateFrom As DateTimePicker
    Friend WithEvents lblWorkingDaysInRange As Label
    Friend WithEvents Tabs As TabControl
    Friend WithEvents tabSummary As TabPage
    Friend WithEvents tabTimeLogAttendance As TabPage
    Friend WithEvents grdTLAttendance As DataGridView
    Friend WithEvents tabTimeLogTasks As TabPage
    Friend WithEvents grdTLTasks As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTaskEfficiency As TextBox
    Friend WithEvents txtChargeableHours As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtTaskHours As TextBox
    Friend WithEvents txtCompletedChargeableHours As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtClockedProductivity As TextBox
    Friend WithEvents txtAttendedHours As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtBonusHours As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtEntitledHours As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtAttendedEfficiency As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtExpectedProductivity As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents lblBasedOn As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lblEmployee As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents txtRequiredHours As TextBox
    Friend WithEvents tabPlannedTasks As TabPage
    Friend WithEvents grdPlannedTasks As DataGridView
    Friend WithEvents Label22 As Label
    Friend WithEvents txtPlannedHours As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtCompletedPercentage As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtCompletedHours As TextBox
    Friend WithEvents popDateMenu As ContextMenuStrip
    Friend WithEvents TodayMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents WeekMenuItem As ToolStripMenuItem
    Friend WithEvents LastWeekMenuItem As ToolStripMenuItem
    Friend WithEvents WeekToDateMenuItem As ToolStripMenuItem
    Friend WithEvents ThisWeekMenuItem As ToolStripMenuItem
    Friend WithEvents NextWeekMenuItem As ToolStripMenuItem
    Friend WithEvents MonthMenuItem As ToolStripMenuItem
    Friend WithEvents LastMonthMenuItem As ToolStripMenuItem
    Friend WithEvents MonthToDateMenuItem As ToolStripMenuItem
    Friend WithEvents ThisMonthMenuItem As ToolStripMenuItem
    Friend WithEvents NextMonthMenuItem As ToolStripMenuItem
    Friend WithEvents YearMenuItem As ToolStripMenuItem
    Friend WithEvents LastYearMenuItem As ToolStripMenuItem
    Friend WithEvents YearToDateMenuItem As ToolStripMenuItem
    Friend WithEvents ThisYearMenuItem As ToolStripMenuItem
    Friend WithEvents NextYearMenuItem As ToolStripMenuItem
    Friend WithEvents PayPeriodMenuItem As ToolStripMenuItem
    Friend WithEvents PreviousPayPeroidMenuItem As ToolStripMenuItem
    Friend WithEvents CurrentPayPeriodMenuItem As ToolStripMenuItem
    Friend WithEvents NextPayPeriodMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents SpecifiedDayMenuItem As ToolStripMenuItem
    Friend WithEvents SpecifiedDateRangeMenuItem As ToolStripMenuItem
    Friend WithEvents tabAttendanceNotes As TabPage
    Friend WithEvents grdAttendanceNotes As DataGridView
    Friend WithEvents txtAttendanceNote As TextBox
    Friend WithEvents dtAttendanceNote As DateTimePicker
    Friend WithEvents butAttendanceNoteDelete As Button
    Friend WithEvents butAttendanceNoteAdd As Button
    Friend WithEvents butAttendanceNoteEdit As Button
    Friend WithEvents butAttendanceNoteCancel As Button
    Friend WithEvents butAttendanceNoteSave As Button
    Friend WithEvents lblTimeLogTasksTip As Label
    Friend WithEvents lblTimeLogAttendanceTip As Label
    Friend WithEvents lblPlannedTasksTip As Label
    Friend WithEvents MenuPlannedTasks As ContextMenuStrip
    Friend WithEvents MarkAsCompletedMenuItem As ToolStripMenuItem
    Friend WithEvents ShowOnBoardMenuItem As ToolStripMenuItem
End Class
