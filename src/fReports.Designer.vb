<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fReports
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fReports))
        Me.panFind = New System.Windows.Forms.Panel()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
        Me.lblTotalDaysInRange = New System.Windows.Forms.Label()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDateTo = New System.Windows.Forms.DateTimePicker()
        Me.dtDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.rbPayPercentage = New System.Windows.Forms.RadioButton()
        Me.rbProfitByDebtor = New System.Windows.Forms.RadioButton()
        Me.rbRecordedEfficiency = New System.Windows.Forms.RadioButton()
        Me.rbJobsByDebtor = New System.Windows.Forms.RadioButton()
        Me.lblGroupBy = New System.Windows.Forms.Label()
        Me.lstGroupBy = New System.Windows.Forms.ComboBox()
        Me.rbDailyAttendance = New System.Windows.Forms.RadioButton()
        Me.rbJobProfits = New System.Windows.Forms.RadioButton()
        Me.rbTimeLogTasks = New System.Windows.Forms.RadioButton()
        Me.rbTimeLogAttendance = New System.Windows.Forms.RadioButton()
        Me.rbStaffPerformance = New System.Windows.Forms.RadioButton()
        Me.rbCostEfficiency = New System.Windows.Forms.RadioButton()
        Me.rbPaySlip = New System.Windows.Forms.RadioButton()
        Me.rbVehicleDeparture = New System.Windows.Forms.RadioButton()
        Me.rbVehicleArrival = New System.Windows.Forms.RadioButton()
        Me.butClose = New System.Windows.Forms.Button()
        Me.grdData = New System.Windows.Forms.DataGridView()
        Me.butPrint = New System.Windows.Forms.Button()
        Me.lblMultiSelect = New System.Windows.Forms.Label()
        Me.butCheckAll = New System.Windows.Forms.Button()
        Me.chkOption1 = New System.Windows.Forms.CheckBox()
        Me.chkOption2 = New System.Windows.Forms.CheckBox()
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
        Me.chkOption3 = New System.Windows.Forms.CheckBox()
        Me.butCheckNone = New System.Windows.Forms.Button()
        Me.panFind.SuspendLayout()
        Me.grpReportType.SuspendLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popDateMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.SystemColors.Window
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Controls.Add(Me.lblTotalDaysInRange)
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.dtDateTo)
        Me.panFind.Controls.Add(Me.dtDateFrom)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(807, 57)
        Me.panFind.TabIndex = 2
        '
        'lblWorkingDaysInRange
        '
        Me.lblWorkingDaysInRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWorkingDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkingDaysInRange.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lblWorkingDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWorkingDaysInRange.Location = New System.Drawing.Point(631, 30)
        Me.lblWorkingDaysInRange.Name = "lblWorkingDaysInRange"
        Me.lblWorkingDaysInRange.Size = New System.Drawing.Size(166, 17)
        Me.lblWorkingDaysInRange.TabIndex = 17
        Me.lblWorkingDaysInRange.Text = "Working days in range:"
        Me.lblWorkingDaysInRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDaysInRange
        '
        Me.lblTotalDaysInRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalDaysInRange.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lblTotalDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotalDaysInRange.Location = New System.Drawing.Point(634, 9)
        Me.lblTotalDaysInRange.Name = "lblTotalDaysInRange"
        Me.lblTotalDaysInRange.Size = New System.Drawing.Size(163, 17)
        Me.lblTotalDaysInRange.TabIndex = 16
        Me.lblTotalDaysInRange.Text = "Total days in range:"
        Me.lblTotalDaysInRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butDateRange
        '
        Me.butDateRange.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDateRange.ForeColor = System.Drawing.Color.Black
        Me.butDateRange.Image = Global.BririFen.My.Resources.Resources.down2
        Me.butDateRange.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butDateRange.Location = New System.Drawing.Point(10, 10)
        Me.butDateRange.Name = "butDateRange"
        Me.butDateRange.Size = New System.Drawing.Size(197, 28)
        Me.butDateRange.TabIndex = 0
        Me.butDateRange.Text = "Today"
        Me.butDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDateRange.UseVisualStyleBackColor = False
        '
        'butNextDay
        '
        Me.butNextDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.butNextDay.ForeColor = System.Drawing.Color.Black
        Me.butNextDay.Image = Global.BririFen.My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(547, 11)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(35, 27)
        Me.butNextDay.TabIndex = 4
        Me.butNextDay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butNextDay.UseVisualStyleBackColor = False
        '
        'butPreviousDay
        '
        Me.butPreviousDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butPreviousDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.butPreviousDay.ForeColor = System.Drawing.Color.Black
        Me.butPreviousDay.Image = Global.BririFen.My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(512, 11)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 27)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(263, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(263, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From"
        '
        'dtDateTo
        '
        Me.dtDateTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.dtDateTo.Enabled = False
        Me.dtDateTo.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.dtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateTo.Location = New System.Drawing.Point(302, 25)
        Me.dtDateTo.Name = "dtDateTo"
        Me.dtDateTo.Size = New System.Drawing.Size(195, 24)
        Me.dtDateTo.TabIndex = 2
        Me.dtDateTo.Tag = "Created"
        '
        'dtDateFrom
        '
        Me.dtDateFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDateFrom.CustomFormat = "dddd     dd MMM yyyy"
        Me.dtDateFrom.Enabled = False
        Me.dtDateFrom.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.dtDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateFrom.Location = New System.Drawing.Point(302, 5)
        Me.dtDateFrom.Name = "dtDateFrom"
        Me.dtDateFrom.Size = New System.Drawing.Size(195, 24)
        Me.dtDateFrom.TabIndex = 1
        Me.dtDateFrom.Tag = "Created"
        '
        'grpReportType
        '
        Me.grpReportType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpReportType.Controls.Add(Me.rbPayPercentage)
        Me.grpReportType.Controls.Add(Me.rbProfitByDebtor)
        Me.grpReportType.Controls.Add(Me.rbRecordedEfficiency)
        Me.grpReportType.Controls.Add(Me.rbJobsByDebtor)
        Me.grpReportType.Controls.Add(Me.lblGroupBy)
        Me.grpReportType.Controls.Add(Me.lstGroupBy)
        Me.grpReportType.Controls.Add(Me.rbDailyAttendance)
        Me.grpReportType.Controls.Add(Me.rbJobProfits)
        Me.grpReportType.Controls.Add(Me.rbTimeLogTasks)
        Me.grpReportType.Controls.Add(Me.rbTimeLogAttendance)
        Me.grpReportType.Controls.Add(Me.rbStaffPerformance)
        Me.grpReportType.Controls.Add(Me.rbCostEfficiency)
        Me.grpReportType.Controls.Add(Me.rbPaySlip)
        Me.grpReportType.Controls.Add(Me.rbVehicleDeparture)
        Me.grpReportType.Controls.Add(Me.rbVehicleArrival)
        Me.grpReportType.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpReportType.Location = New System.Drawing.Point(10, 70)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(160, 439)
        Me.grpReportType.TabIndex = 3
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Select Report Type"
        '
        'rbPayPercentage
        '
        Me.rbPayPercentage.AutoSize = True
        Me.rbPayPercentage.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbPayPercentage.Location = New System.Drawing.Point(15, 278)
        Me.rbPayPercentage.Name = "rbPayPercentage"
        Me.rbPayPercentage.Size = New System.Drawing.Size(113, 21)
        Me.rbPayPercentage.TabIndex = 9
        Me.rbPayPercentage.Text = "Pay Percentage"
        Me.rbPayPercentage.UseVisualStyleBackColor = True
        '
        'rbProfitByDebtor
        '
        Me.rbProfitByDebtor.AutoSize = True
        Me.rbProfitByDebtor.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbProfitByDebtor.Location = New System.Drawing.Point(15, 116)
        Me.rbProfitByDebtor.Name = "rbProfitByDebtor"
        Me.rbProfitByDebtor.Size = New System.Drawing.Size(115, 21)
        Me.rbProfitByDebtor.TabIndex = 3
        Me.rbProfitByDebtor.Text = "Profit By Debtor"
        Me.rbProfitByDebtor.UseVisualStyleBackColor = True
        '
        'rbRecordedEfficiency
        '
        Me.rbRecordedEfficiency.AutoSize = True
        Me.rbRecordedEfficiency.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbRecordedEfficiency.Location = New System.Drawing.Point(15, 197)
        Me.rbRecordedEfficiency.Name = "rbRecordedEfficiency"
        Me.rbRecordedEfficiency.Size = New System.Drawing.Size(135, 21)
        Me.rbRecordedEfficiency.TabIndex = 6
        Me.rbRecordedEfficiency.Text = "Recorded Efficiency"
        Me.rbRecordedEfficiency.UseVisualStyleBackColor = True
        '
        'rbJobsByDebtor
        '
        Me.rbJobsByDebtor.AutoSize = True
        Me.rbJobsByDebtor.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbJobsByDebtor.Location = New System.Drawing.Point(15, 89)
        Me.rbJobsByDebtor.Name = "rbJobsByDebtor"
        Me.rbJobsByDebtor.Size = New System.Drawing.Size(108, 21)
        Me.rbJobsByDebtor.TabIndex = 2
        Me.rbJobsByDebtor.Text = "Jobs By Debtor"
        Me.rbJobsByDebtor.UseVisualStyleBackColor = True
        '
        'lblGroupBy
        '
        Me.lblGroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGroupBy.AutoSize = True
        Me.lblGroupBy.Location = New System.Drawing.Point(6, 392)
        Me.lblGroupBy.Name = "lblGroupBy"
        Me.lblGroupBy.Size = New System.Drawing.Size(63, 17)
        Me.lblGroupBy.TabIndex = 69
        Me.lblGroupBy.Text = "Group By"
        Me.lblGroupBy.Visible = False
        '
        'lstGroupBy
        '
        Me.lstGroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstGroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstGroupBy.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lstGroupBy.FormattingEnabled = True
        Me.lstGroupBy.Location = New System.Drawing.Point(6, 410)
        Me.lstGroupBy.Name = "lstGroupBy"
        Me.lstGroupBy.Size = New System.Drawing.Size(148, 25)
        Me.lstGroupBy.TabIndex = 13
        Me.lstGroupBy.Visible = False
        '
        'rbDailyAttendance
        '
        Me.rbDailyAttendance.AutoSize = True
        Me.rbDailyAttendance.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbDailyAttendance.Location = New System.Drawing.Point(15, 305)
        Me.rbDailyAttendance.Name = "rbDailyAttendance"
        Me.rbDailyAttendance.Size = New System.Drawing.Size(121, 21)
        Me.rbDailyAttendance.TabIndex = 10
        Me.rbDailyAttendance.Text = "Daily Attendance"
        Me.rbDailyAttendance.UseVisualStyleBackColor = True
        '
        'rbJobProfits
        '
        Me.rbJobProfits.AutoSize = True
        Me.rbJobProfits.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbJobProfits.Location = New System.Drawing.Point(15, 143)
        Me.rbJobProfits.Name = "rbJobProfits"
        Me.rbJobProfits.Size = New System.Drawing.Size(82, 21)
        Me.rbJobProfits.TabIndex = 4
        Me.rbJobProfits.Text = "Job Profits"
        Me.rbJobProfits.UseVisualStyleBackColor = True
        '
        'rbTimeLogTasks
        '
        Me.rbTimeLogTasks.AutoSize = True
        Me.rbTimeLogTasks.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbTimeLogTasks.Location = New System.Drawing.Point(15, 359)
        Me.rbTimeLogTasks.Name = "rbTimeLogTasks"
        Me.rbTimeLogTasks.Size = New System.Drawing.Size(112, 21)
        Me.rbTimeLogTasks.TabIndex = 12
        Me.rbTimeLogTasks.Text = "Time Log Tasks"
        Me.rbTimeLogTasks.UseVisualStyleBackColor = True
        '
        'rbTimeLogAttendance
        '
        Me.rbTimeLogAttendance.AutoSize = True
        Me.rbTimeLogAttendance.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbTimeLogAttendance.Location = New System.Drawing.Point(15, 332)
        Me.rbTimeLogAttendance.Name = "rbTimeLogAttendance"
        Me.rbTimeLogAttendance.Size = New System.Drawing.Size(144, 21)
        Me.rbTimeLogAttendance.TabIndex = 11
        Me.rbTimeLogAttendance.Text = "Time Log Attendance"
        Me.rbTimeLogAttendance.UseVisualStyleBackColor = True
        '
        'rbStaffPerformance
        '
        Me.rbStaffPerformance.AutoSize = True
        Me.rbStaffPerformance.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbStaffPerformance.Location = New System.Drawing.Point(15, 224)
        Me.rbStaffPerformance.Name = "rbStaffPerformance"
        Me.rbStaffPerformance.Size = New System.Drawing.Size(128, 21)
        Me.rbStaffPerformance.TabIndex = 7
        Me.rbStaffPerformance.Text = "Staff Performance"
        Me.rbStaffPerformance.UseVisualStyleBackColor = True
        '
        'rbCostEfficiency
        '
        Me.rbCostEfficiency.AutoSize = True
        Me.rbCostEfficiency.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbCostEfficiency.Location = New System.Drawing.Point(15, 170)
        Me.rbCostEfficiency.Name = "rbCostEfficiency"
        Me.rbCostEfficiency.Size = New System.Drawing.Size(107, 21)
        Me.rbCostEfficiency.TabIndex = 5
        Me.rbCostEfficiency.Text = "Cost Efficiency"
        Me.rbCostEfficiency.UseVisualStyleBackColor = True
        '
        'rbPaySlip
        '
        Me.rbPaySlip.AutoSize = True
        Me.rbPaySlip.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbPaySlip.Location = New System.Drawing.Point(15, 251)
        Me.rbPaySlip.Name = "rbPaySlip"
        Me.rbPaySlip.Size = New System.Drawing.Size(69, 21)
        Me.rbPaySlip.TabIndex = 8
        Me.rbPaySlip.Text = "Pay Slip"
        Me.rbPaySlip.UseVisualStyleBackColor = True
        '
        'rbVehicleDeparture
        '
        Me.rbVehicleDeparture.AutoSize = True
        Me.rbVehicleDeparture.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbVehicleDeparture.Location = New System.Drawing.Point(15, 62)
        Me.rbVehicleDeparture.Name = "rbVehicleDeparture"
        Me.rbVehicleDeparture.Size = New System.Drawing.Size(127, 21)
        Me.rbVehicleDeparture.TabIndex = 1
        Me.rbVehicleDeparture.Text = "Vehicle Departure"
        Me.rbVehicleDeparture.UseVisualStyleBackColor = True
        '
        'rbVehicleArrival
        '
        Me.rbVehicleArrival.AutoSize = True
        Me.rbVehicleArrival.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.rbVehicleArrival.Location = New System.Drawing.Point(15, 35)
        Me.rbVehicleArrival.Name = "rbVehicleArrival"
        Me.rbVehicleArrival.Size = New System.Drawing.Size(106, 21)
        Me.rbVehicleArrival.TabIndex = 0
        Me.rbVehicleArrival.Text = "Vehicle Arrival"
        Me.rbVehicleArrival.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(727, 515)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 35)
        Me.butClose.TabIndex = 21
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'grdData
        '
        Me.grdData.AllowUserToAddRows = False
        Me.grdData.AllowUserToDeleteRows = False
        Me.grdData.AllowUserToOrderColumns = True
        Me.grdData.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdData.BackgroundColor = System.Drawing.Color.White
        Me.grdData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdData.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.grdData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdData.GridColor = System.Drawing.Color.Gainsboro
        Me.grdData.Location = New System.Drawing.Point(175, 80)
        Me.grdData.Name = "grdData"
        Me.grdData.ReadOnly = True
        Me.grdData.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdData.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdData.Size = New System.Drawing.Size(621, 399)
        Me.grdData.StandardTab = True
        Me.grdData.TabIndex = 10
        '
        'butPrint
        '
        Me.butPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butPrint.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPrint.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butPrint.ForeColor = System.Drawing.Color.Black
        Me.butPrint.Image = Global.BririFen.My.Resources.Resources.report
        Me.butPrint.Location = New System.Drawing.Point(596, 515)
        Me.butPrint.Name = "butPrint"
        Me.butPrint.Size = New System.Drawing.Size(125, 35)
        Me.butPrint.TabIndex = 20
        Me.butPrint.Text = " &Produce Report"
        Me.butPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPrint.UseVisualStyleBackColor = False
        '
        'lblMultiSelect
        '
        Me.lblMultiSelect.AutoSize = True
        Me.lblMultiSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblMultiSelect.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.lblMultiSelect.Location = New System.Drawing.Point(175, 60)
        Me.lblMultiSelect.Name = "lblMultiSelect"
        Me.lblMultiSelect.Size = New System.Drawing.Size(297, 15)
        Me.lblMultiSelect.TabIndex = 65
        Me.lblMultiSelect.Text = "Tick the Employee/s you wish to generate this report for"
        Me.lblMultiSelect.Visible = False
        '
        'butCheckAll
        '
        Me.butCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCheckAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCheckAll.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butCheckAll.ForeColor = System.Drawing.Color.Black
        Me.butCheckAll.Image = Global.BririFen.My.Resources.Resources.check
        Me.butCheckAll.Location = New System.Drawing.Point(446, 515)
        Me.butCheckAll.Name = "butCheckAll"
        Me.butCheckAll.Size = New System.Drawing.Size(61, 35)
        Me.butCheckAll.TabIndex = 18
        Me.butCheckAll.Text = " &All"
        Me.butCheckAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butCheckAll.UseVisualStyleBackColor = False
        Me.butCheckAll.Visible = False
        '
        'chkOption1
        '
        Me.chkOption1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOption1.AutoSize = True
        Me.chkOption1.Location = New System.Drawing.Point(175, 491)
        Me.chkOption1.Name = "chkOption1"
        Me.chkOption1.Size = New System.Drawing.Size(71, 21)
        Me.chkOption1.TabIndex = 16
        Me.chkOption1.Text = "Option1"
        Me.chkOption1.UseVisualStyleBackColor = True
        Me.chkOption1.Visible = False
        '
        'chkOption2
        '
        Me.chkOption2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOption2.AutoSize = True
        Me.chkOption2.Location = New System.Drawing.Point(175, 512)
        Me.chkOption2.Name = "chkOption2"
        Me.chkOption2.Size = New System.Drawing.Size(71, 21)
        Me.chkOption2.TabIndex = 17
        Me.chkOption2.Text = "Option2"
        Me.chkOption2.UseVisualStyleBackColor = True
        Me.chkOption2.Visible = False
        '
        'popDateMenu
        '
        Me.popDateMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TodayMenuItem, Me.ToolStripMenuItem3, Me.WeekMenuItem, Me.MonthMenuItem, Me.YearMenuItem, Me.PayPeriodMenuItem, Me.ToolStripMenuItem1, Me.SpecifiedDayMenuItem, Me.SpecifiedDateRangeMenuItem})
        Me.popDateMenu.Name = "popDateMenu"
        Me.popDateMenu.Size = New System.Drawing.Size(186, 170)
        '
        'TodayMenuItem
        '
        Me.TodayMenuItem.Name = "TodayMenuItem"
        Me.TodayMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.TodayMenuItem.Tag = "Today"
        Me.TodayMenuItem.Text = "Today"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(182, 6)
        '
        'WeekMenuItem
        '
        Me.WeekMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastWeekMenuItem, Me.WeekToDateMenuItem, Me.ThisWeekMenuItem, Me.NextWeekMenuItem})
        Me.WeekMenuItem.Name = "WeekMenuItem"
        Me.WeekMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.WeekMenuItem.Tag = "NA"
        Me.WeekMenuItem.Text = "Week"
        '
        'LastWeekMenuItem
        '
        Me.LastWeekMenuItem.Image = Global.BririFen.My.Resources.Resources.back3
        Me.LastWeekMenuItem.Name = "LastWeekMenuItem"
        Me.LastWeekMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.LastWeekMenuItem.Tag = "Last Week"
        Me.LastWeekMenuItem.Text = "Last Week"
        '
        'WeekToDateMenuItem
        '
        Me.WeekToDateMenuItem.Name = "WeekToDateMenuItem"
        Me.WeekToDateMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.WeekToDateMenuItem.Tag = "Week To Date"
        Me.WeekToDateMenuItem.Text = "Week To Date"
        '
        'ThisWeekMenuItem
        '
        Me.ThisWeekMenuItem.Name = "ThisWeekMenuItem"
        Me.ThisWeekMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ThisWeekMenuItem.Tag = "This Week"
        Me.ThisWeekMenuItem.Text = "This Week"
        '
        'NextWeekMenuItem
        '
        Me.NextWeekMenuItem.Image = Global.BririFen.My.Resources.Resources.forward3
        Me.NextWeekMenuItem.Name = "NextWeekMenuItem"
        Me.NextWeekMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NextWeekMenuItem.Tag = "Next Week"
        Me.NextWeekMenuItem.Text = "Next Week"
        '
        'MonthMenuItem
        '
        Me.MonthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastMonthMenuItem, Me.MonthToDateMenuItem, Me.ThisMonthMenuItem, Me.NextMonthMenuItem})
        Me.MonthMenuItem.Name = "MonthMenuItem"
        Me.MonthMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MonthMenuItem.Tag = "NA"
        Me.MonthMenuItem.Text = "Month"
        '
        'LastMonthMenuItem
        '
        Me.LastMonthMenuItem.Image = Global.BririFen.My.Resources.Resources.back3
        Me.LastMonthMenuItem.Name = "LastMonthMenuItem"
        Me.LastMonthMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.LastMonthMenuItem.Tag = "Last Month"
        Me.LastMonthMenuItem.Text = "Last Month"
        '
        'MonthToDateMenuItem
        '
        Me.MonthToDateMenuItem.Name = "MonthToDateMenuItem"
        Me.MonthToDateMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.MonthToDateMenuItem.Tag = "Month To Date"
        Me.MonthToDateMenuItem.Text = "Month To Date"
        '
        'ThisMonthMenuItem
        '
        Me.ThisMonthMenuItem.Name = "ThisMonthMenuItem"
        Me.ThisMonthMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ThisMonthMenuItem.Tag = "This Month"
        Me.ThisMonthMenuItem.Text = "This Month"
        '
        'NextMonthMenuItem
        '
        Me.NextMonthMenuItem.Image = Global.BririFen.My.Resources.Resources.forward3
        Me.NextMonthMenuItem.Name = "NextMonthMenuItem"
        Me.NextMonthMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NextMonthMenuItem.Tag = "Next Month"
        Me.NextMonthMenuItem.Text = "Next Month"
        '
        'YearMenuItem
        '
        Me.YearMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastYearMenuItem, Me.YearToDateMenuItem, Me.ThisYearMenuItem, Me.NextYearMenuItem})
        Me.YearMenuItem.Name = "YearMenuItem"
        Me.YearMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.YearMenuItem.Tag = "NA"
        Me.YearMenuItem.Text = "Year"
        '
        'LastYearMenuItem
        '
        Me.LastYearMenuItem.Image = Global.BririFen.My.Resources.Resources.back3
        Me.LastYearMenuItem.Name = "LastYearMenuItem"
        Me.LastYearMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.LastYearMenuItem.Tag = "Last Year"
        Me.LastYearMenuItem.Text = "Last Year"
        '
        'YearToDateMenuItem
        '
        Me.YearToDateMenuItem.Name = "YearToDateMenuItem"
        Me.YearToDateMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.YearToDateMenuItem.Tag = "Year To Date"
        Me.YearToDateMenuItem.Text = "Year To Date"
        '
        'ThisYearMenuItem
        '
        Me.ThisYearMenuItem.Name = "ThisYearMenuItem"
        Me.ThisYearMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ThisYearMenuItem.Tag = "This Year"
        Me.ThisYearMenuItem.Text = "This Year"
        '
        'NextYearMenuItem
        '
        Me.NextYearMenuItem.Image = Global.BririFen.My.Resources.Resources.forward3
        Me.NextYearMenuItem.Name = "NextYearMenuItem"
        Me.NextYearMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NextYearMenuItem.Tag = "Next Year"
        Me.NextYearMenuItem.Text = "Next Year"
        '
        'PayPeriodMenuItem
        '
        Me.PayPeriodMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousPayPeroidMenuItem, Me.CurrentPayPeriodMenuItem, Me.NextPayPeriodMenuItem})
        Me.PayPeriodMenuItem.Name = "PayPeriodMenuItem"
        Me.PayPeriodMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.PayPeriodMenuItem.Tag = "NA"
        Me.PayPeriodMenuItem.Text = "Pay Period"
        '
        'PreviousPayPeroidMenuItem
        '
        Me.PreviousPayPeroidMenuItem.Image = Global.BririFen.My.Resources.Resources.back3
        Me.PreviousPayPeroidMenuItem.Name = "PreviousPayPeroidMenuItem"
        Me.PreviousPayPeroidMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.PreviousPayPeroidMenuItem.Tag = "Last Pay Period"
        Me.PreviousPayPeroidMenuItem.Text = "Last Pay Period"
        '
        'CurrentPayPeriodMenuItem
        '
        Me.CurrentPayPeriodMenuItem.Name = "CurrentPayPeriodMenuItem"
        Me.CurrentPayPeriodMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CurrentPayPeriodMenuItem.Tag = "This Pay Period"
        Me.CurrentPayPeriodMenuItem.Text = "This Pay Period"
        '
        'NextPayPeriodMenuItem
        '
        Me.NextPayPeriodMenuItem.Image = Global.BririFen.My.Resources.Resources.forward3
        Me.NextPayPeriodMenuItem.Name = "NextPayPeriodMenuItem"
        Me.NextPayPeriodMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.NextPayPeriodMenuItem.Tag = "Next Pay Period"
        Me.NextPayPeriodMenuItem.Text = "Next Pay Period"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(182, 6)
        '
        'SpecifiedDayMenuItem
        '
        Me.SpecifiedDayMenuItem.Name = "SpecifiedDayMenuItem"
        Me.SpecifiedDayMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SpecifiedDayMenuItem.Tag = "Specified Day"
        Me.SpecifiedDayMenuItem.Text = "Specified Day"
        '
        'SpecifiedDateRangeMenuItem
        '
        Me.SpecifiedDateRangeMenuItem.Name = "SpecifiedDateRangeMenuItem"
        Me.SpecifiedDateRangeMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SpecifiedDateRangeMenuItem.Tag = "Specified Date Range"
        Me.SpecifiedDateRangeMenuItem.Text = "Specified Date Range"
        '
        'chkOption3
        '
        Me.chkOption3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOption3.AutoSize = True
        Me.chkOption3.Location = New System.Drawing.Point(175, 532)
        Me.chkOption3.Name = "chkOption3"
        Me.chkOption3.Size = New System.Drawing.Size(71, 21)
        Me.chkOption3.TabIndex = 66
        Me.chkOption3.Text = "Option3"
        Me.chkOption3.UseVisualStyleBackColor = True
        Me.chkOption3.Visible = False
        '
        'butCheckNone
        '
        Me.butCheckNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCheckNone.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCheckNone.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butCheckNone.ForeColor = System.Drawing.Color.Black
        Me.butCheckNone.Image = Global.BririFen.My.Resources.Resources.uncheck
        Me.butCheckNone.Location = New System.Drawing.Point(513, 515)
        Me.butCheckNone.Name = "butCheckNone"
        Me.butCheckNone.Size = New System.Drawing.Size(69, 35)
        Me.butCheckNone.TabIndex = 19
        Me.butCheckNone.Text = " &None"
        Me.butCheckNone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butCheckNone.UseVisualStyleBackColor = False
        Me.butCheckNone.Visible = False
        '
        'fReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(807, 562)
        Me.Controls.Add(Me.butCheckNone)
        Me.Controls.Add(Me.chkOption3)
        Me.Controls.Add(Me.chkOption2)
        Me.Controls.Add(Me.chkOption1)
        Me.Controls.Add(Me.lblMultiSelect)
        Me.Controls.Add(Me.butCheckAll)
        Me.Controls.Add(Me.butPrint)
        Me.Controls.Add(Me.grdData)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.panFind)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(725, 600)
        Me.Name = "fReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Report Generator"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.grpReportType.ResumeLayout(False)
        Me.grpReportType.PerformLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popDateMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFind As Panel
    Friend WithEvents butDateRange As Button
    Friend WithEvents butNextDay As Button
    Friend WithEvents butPreviousDay As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents dtDateTo As DateTimePicker
    Friend WithEvents dtDateFrom As DateTimePicker
    Friend WithEvents grpReportType As GroupBox
    Friend WithEvents rbVehicleArrival As RadioButton
    Friend WithEvents rbStaffPerformance As RadioButton
    Friend WithEvents rbCostEfficiency As RadioButton
    Friend WithEvents rbPaySlip As RadioButton
    Friend WithEvents rbVehicleDeparture As RadioButton
    Friend WithEvents butClose As Button
    Friend WithEvents grdData As DataGridView
    Friend WithEvents butPrint As Button
    Friend WithEvents lblMultiSelect As Label
    Friend WithEvents lblWorkingDaysInRange As Label
    Friend WithEvents lblTotalDaysInRange As Label
    Friend WithEvents rbTimeLogAttendance As RadioButton
    Friend WithEvents rbTimeLogTasks As RadioButton
    Friend WithEvents butCheckAll As Button
    Friend WithEvents rbJobProfits As RadioButton
    Friend WithEvents chkOption1 As CheckBox
    Friend WithEvents rbDailyAttendance As RadioButton
    Friend WithEvents lblGroupBy As Label
    Friend WithEvents lstGroupBy As ComboBox
    Friend WithEvents chkOption2 As CheckBox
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
    Friend WithEvents rbJobsByDebtor As RadioButton
    Friend WithEvents chkOption3 As CheckBox
    Friend WithEvents rbRecordedEfficiency As RadioButton
    Friend WithEvents butCheckNone As Button
    Friend WithEvents rbProfitByDebtor As RadioButton
    Friend WithEvents rbPayPercentage As System.Windows.Forms.RadioButton
End Class
