<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTimeLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTimeLog))
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panLegend = New System.Windows.Forms.Panel()
        Me.lblMoreThan = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLegendInvalid = New System.Windows.Forms.Label()
        Me.lblLegendClockedOn = New System.Windows.Forms.Label()
        Me.lblInvalidRecords = New System.Windows.Forms.Label()
        Me.lblRelatedHoursTitle = New System.Windows.Forms.Label()
        Me.lblRelatedHours = New System.Windows.Forms.Label()
        Me.butTimeLogEdit = New System.Windows.Forms.Button()
        Me.butTimeLogDelete = New System.Windows.Forms.Button()
        Me.grdTimeLog = New System.Windows.Forms.DataGridView()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
        Me.lblTotalDaysInRange = New System.Windows.Forms.Label()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstDateTo = New System.Windows.Forms.DateTimePicker()
        Me.lstDateFrom = New System.Windows.Forms.DateTimePicker()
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
        Me.butTabTasks = New PPControls.MetroButton()
        Me.butTabAttendance = New PPControls.MetroButton()
        Me.butInvalidRecords = New System.Windows.Forms.Button()
        Me.panLegend.SuspendLayout()
        CType(Me.grdTimeLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.popDateMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(956, 647)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(76, 29)
        Me.butClose.TabIndex = 10
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'panLegend
        '
        Me.panLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panLegend.Controls.Add(Me.lblMoreThan)
        Me.panLegend.Controls.Add(Me.Label4)
        Me.panLegend.Controls.Add(Me.Label2)
        Me.panLegend.Controls.Add(Me.lblLegendInvalid)
        Me.panLegend.Controls.Add(Me.lblLegendClockedOn)
        Me.panLegend.Location = New System.Drawing.Point(12, 597)
        Me.panLegend.Name = "panLegend"
        Me.panLegend.Size = New System.Drawing.Size(167, 78)
        Me.panLegend.TabIndex = 66
        '
        'lblMoreThan
        '
        Me.lblMoreThan.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblMoreThan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMoreThan.Location = New System.Drawing.Point(37, 50)
        Me.lblMoreThan.Name = "lblMoreThan"
        Me.lblMoreThan.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblMoreThan.Size = New System.Drawing.Size(127, 25)
        Me.lblMoreThan.TabIndex = 66
        Me.lblMoreThan.Text = "More than"
        Me.lblMoreThan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.MistyRose
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(37, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(127, 25)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Clocked on"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 17)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Legend"
        '
        'lblLegendInvalid
        '
        Me.lblLegendInvalid.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblLegendInvalid.Image = My.Resources.Resources.warning
        Me.lblLegendInvalid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLegendInvalid.Location = New System.Drawing.Point(3, 50)
        Me.lblLegendInvalid.Name = "lblLegendInvalid"
        Me.lblLegendInvalid.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblLegendInvalid.Size = New System.Drawing.Size(161, 25)
        Me.lblLegendInvalid.TabIndex = 10
        Me.lblLegendInvalid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLegendClockedOn
        '
        Me.lblLegendClockedOn.BackColor = System.Drawing.Color.MistyRose
        Me.lblLegendClockedOn.Image = My.Resources.Resources.record
        Me.lblLegendClockedOn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLegendClockedOn.Location = New System.Drawing.Point(3, 22)
        Me.lblLegendClockedOn.Name = "lblLegendClockedOn"
        Me.lblLegendClockedOn.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblLegendClockedOn.Size = New System.Drawing.Size(161, 25)
        Me.lblLegendClockedOn.TabIndex = 11
        Me.lblLegendClockedOn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvalidRecords
        '
        Me.lblInvalidRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInvalidRecords.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvalidRecords.ForeColor = System.Drawing.Color.Black
        Me.lblInvalidRecords.Location = New System.Drawing.Point(649, 98)
        Me.lblInvalidRecords.Name = "lblInvalidRecords"
        Me.lblInvalidRecords.Size = New System.Drawing.Size(158, 17)
        Me.lblInvalidRecords.TabIndex = 64
        Me.lblInvalidRecords.Text = "0 invalid records"
        Me.lblInvalidRecords.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRelatedHoursTitle
        '
        Me.lblRelatedHoursTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRelatedHoursTitle.Location = New System.Drawing.Point(579, 597)
        Me.lblRelatedHoursTitle.Name = "lblRelatedHoursTitle"
        Me.lblRelatedHoursTitle.Size = New System.Drawing.Size(164, 22)
        Me.lblRelatedHoursTitle.TabIndex = 61
        Me.lblRelatedHoursTitle.Text = "Rostered Hours"
        Me.lblRelatedHoursTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRelatedHours
        '
        Me.lblRelatedHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRelatedHours.AutoSize = True
        Me.lblRelatedHours.ForeColor = System.Drawing.Color.DimGray
        Me.lblRelatedHours.Location = New System.Drawing.Point(749, 597)
        Me.lblRelatedHours.Name = "lblRelatedHours"
        Me.lblRelatedHours.Size = New System.Drawing.Size(12, 17)
        Me.lblRelatedHours.TabIndex = 59
        Me.lblRelatedHours.Text = "-"
        '
        'butTimeLogEdit
        '
        Me.butTimeLogEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTimeLogEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeLogEdit.ForeColor = System.Drawing.Color.Black
        Me.butTimeLogEdit.Image = My.Resources.Resources.edit
        Me.butTimeLogEdit.Location = New System.Drawing.Point(986, 160)
        Me.butTimeLogEdit.Name = "butTimeLogEdit"
        Me.butTimeLogEdit.Size = New System.Drawing.Size(45, 25)
        Me.butTimeLogEdit.TabIndex = 5
        Me.butTimeLogEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTimeLogEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTimeLogEdit.UseVisualStyleBackColor = False
        '
        'butTimeLogDelete
        '
        Me.butTimeLogDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTimeLogDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeLogDelete.ForeColor = System.Drawing.Color.Black
        Me.butTimeLogDelete.Image = My.Resources.Resources.delete
        Me.butTimeLogDelete.Location = New System.Drawing.Point(986, 190)
        Me.butTimeLogDelete.Name = "butTimeLogDelete"
        Me.butTimeLogDelete.Size = New System.Drawing.Size(45, 25)
        Me.butTimeLogDelete.TabIndex = 6
        Me.butTimeLogDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTimeLogDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTimeLogDelete.UseVisualStyleBackColor = False
        '
        'grdTimeLog
        '
        Me.grdTimeLog.AllowUserToAddRows = False
        Me.grdTimeLog.AllowUserToDeleteRows = False
        Me.grdTimeLog.AllowUserToOrderColumns = True
        Me.grdTimeLog.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTimeLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdTimeLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTimeLog.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTimeLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTimeLog.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTimeLog.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTimeLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTimeLog.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTimeLog.Location = New System.Drawing.Point(12, 124)
        Me.grdTimeLog.Name = "grdTimeLog"
        Me.grdTimeLog.ReadOnly = True
        Me.grdTimeLog.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdTimeLog.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTimeLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTimeLog.Size = New System.Drawing.Size(968, 467)
        Me.grdTimeLog.StandardTab = True
        Me.grdTimeLog.TabIndex = 4
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Controls.Add(Me.lblTotalDaysInRange)
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label3)
        Me.panFind.Controls.Add(Me.Label5)
        Me.panFind.Controls.Add(Me.lstDateTo)
        Me.panFind.Controls.Add(Me.lstDateFrom)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.Color.Black
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(1043, 69)
        Me.panFind.TabIndex = 0
        '
        'lblWorkingDaysInRange
        '
        Me.lblWorkingDaysInRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWorkingDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkingDaysInRange.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lblWorkingDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWorkingDaysInRange.Location = New System.Drawing.Point(867, 35)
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
        Me.lblTotalDaysInRange.Location = New System.Drawing.Point(870, 14)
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
        Me.butDateRange.Image = My.Resources.Resources.down2
        Me.butDateRange.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butDateRange.Location = New System.Drawing.Point(10, 20)
        Me.butDateRange.Name = "butDateRange"
        Me.butDateRange.Size = New System.Drawing.Size(202, 28)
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
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(665, 20)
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
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(630, 20)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 27)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(381, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "To"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(381, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "From"
        '
        'lstDateTo
        '
        Me.lstDateTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateTo.Enabled = False
        Me.lstDateTo.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lstDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateTo.Location = New System.Drawing.Point(420, 35)
        Me.lstDateTo.Name = "lstDateTo"
        Me.lstDateTo.Size = New System.Drawing.Size(195, 24)
        Me.lstDateTo.TabIndex = 2
        Me.lstDateTo.Tag = "Created"
        '
        'lstDateFrom
        '
        Me.lstDateFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDateFrom.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateFrom.Enabled = False
        Me.lstDateFrom.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lstDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateFrom.Location = New System.Drawing.Point(420, 10)
        Me.lstDateFrom.Name = "lstDateFrom"
        Me.lstDateFrom.Size = New System.Drawing.Size(195, 24)
        Me.lstDateFrom.TabIndex = 1
        Me.lstDateFrom.Tag = "Created"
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
        Me.LastWeekMenuItem.Image = My.Resources.Resources.back3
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
        Me.NextWeekMenuItem.Image = My.Resources.Resources.forward3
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
        Me.LastMonthMenuItem.Image = My.Resources.Resources.back3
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
        Me.NextMonthMenuItem.Image = My.Resources.Resources.forward3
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
        Me.LastYearMenuItem.Image = My.Resources.Resources.back3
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
        Me.NextYearMenuItem.Image = My.Resources.Resources.forward3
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
        Me.PreviousPayPeroidMenuItem.Image = My.Resources.Resources.back3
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
        Me.NextPayPeriodMenuItem.Image = My.Resources.Resources.forward3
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
        'butTabTasks
        '
        Me.butTabTasks.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butTabTasks.AlignmentOffsetX = 8
        Me.butTabTasks.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabTasks.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabTasks.BorderColor = System.Drawing.Color.Empty
        Me.butTabTasks.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butTabTasks.BorderSize = 2.0!
        Me.butTabTasks.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabTasks.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabTasks.ClickForeColor = System.Drawing.Color.White
        Me.butTabTasks.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabTasks.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabTasks.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabTasks.DisabledOpacity = 35.0!
        Me.butTabTasks.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabTasks.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabTasks.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabTasks.ForeColor = System.Drawing.Color.DimGray
        Me.butTabTasks.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabTasks.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabTasks.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabTasks.Icon = Nothing
        Me.butTabTasks.IconScaling = 100
        Me.butTabTasks.InvertIconColours = False
        Me.butTabTasks.Location = New System.Drawing.Point(151, 92)
        Me.butTabTasks.Name = "butTabTasks"
        Me.butTabTasks.Selected = False
        Me.butTabTasks.Size = New System.Drawing.Size(73, 34)
        Me.butTabTasks.TabIndex = 2
        Me.butTabTasks.Tag = "1"
        Me.butTabTasks.Text = "Tasks"
        '
        'butTabAttendance
        '
        Me.butTabAttendance.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butTabAttendance.AlignmentOffsetX = 8
        Me.butTabAttendance.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabAttendance.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabAttendance.BorderColor = System.Drawing.Color.Empty
        Me.butTabAttendance.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butTabAttendance.BorderSize = 2.0!
        Me.butTabAttendance.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabAttendance.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabAttendance.ClickForeColor = System.Drawing.Color.White
        Me.butTabAttendance.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabAttendance.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabAttendance.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabAttendance.DisabledOpacity = 35.0!
        Me.butTabAttendance.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabAttendance.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabAttendance.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabAttendance.ForeColor = System.Drawing.Color.DimGray
        Me.butTabAttendance.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabAttendance.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabAttendance.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabAttendance.Icon = Nothing
        Me.butTabAttendance.IconScaling = 100
        Me.butTabAttendance.InvertIconColours = False
        Me.butTabAttendance.Location = New System.Drawing.Point(28, 92)
        Me.butTabAttendance.Name = "butTabAttendance"
        Me.butTabAttendance.Selected = False
        Me.butTabAttendance.Size = New System.Drawing.Size(120, 34)
        Me.butTabAttendance.TabIndex = 1
        Me.butTabAttendance.Tag = "0"
        Me.butTabAttendance.Text = "Attendance"
        '
        'butInvalidRecords
        '
        Me.butInvalidRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butInvalidRecords.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butInvalidRecords.Image = My.Resources.Resources.warning
        Me.butInvalidRecords.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butInvalidRecords.Location = New System.Drawing.Point(813, 91)
        Me.butInvalidRecords.Name = "butInvalidRecords"
        Me.butInvalidRecords.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.butInvalidRecords.Size = New System.Drawing.Size(167, 30)
        Me.butInvalidRecords.TabIndex = 69
        Me.butInvalidRecords.Text = "Show Invalid Records"
        Me.butInvalidRecords.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butInvalidRecords.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butInvalidRecords.UseVisualStyleBackColor = False
        '
        'fTimeLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1043, 687)
        Me.Controls.Add(Me.lblRelatedHoursTitle)
        Me.Controls.Add(Me.lblRelatedHours)
        Me.Controls.Add(Me.butInvalidRecords)
        Me.Controls.Add(Me.panLegend)
        Me.Controls.Add(Me.lblInvalidRecords)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grdTimeLog)
        Me.Controls.Add(Me.butTimeLogEdit)
        Me.Controls.Add(Me.butTimeLogDelete)
        Me.Controls.Add(Me.butTabTasks)
        Me.Controls.Add(Me.butTabAttendance)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(792, 499)
        Me.Name = "fTimeLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Log Management"
        Me.panLegend.ResumeLayout(False)
        Me.panLegend.PerformLayout()
        CType(Me.grdTimeLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.popDateMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butClose As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents grdTimeLog As DataGridView
    Friend WithEvents butTimeLogEdit As Button
    Friend WithEvents butTimeLogDelete As Button
    Friend WithEvents lblLegendClockedOn As Label
    Friend WithEvents lblLegendInvalid As Label
    Friend WithEvents lblInvalidRecords As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents panLegend As Panel
    Friend WithEvents lblRelatedHours As Label
    Friend WithEvents lblRelatedHoursTitle As Label
    Friend WithEvents panFind As Panel
    Friend WithEvents lblWorkingDaysInRange As Label
    Friend WithEvents lblTotalDaysInRange As Label
    Friend WithEvents butDateRange As Button
    Friend WithEvents butNextDay As Button
    Friend WithEvents butPreviousDay As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lstDateTo As DateTimePicker
    Friend WithEvents lstDateFrom As DateTimePicker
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
    Friend WithEvents butTabTasks As PPControls.MetroButton
    Friend WithEvents butTabAttendance As PPControls.MetroButton
    Friend WithEvents butInvalidRecords As Button
    Friend WithEvents lblMoreThan As Label
    Friend WithEvents Label4 As Label
End Class
