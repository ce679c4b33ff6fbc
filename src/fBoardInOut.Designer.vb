<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBoardInOut
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDateTo = New System.Windows.Forms.DateTimePicker()
        Me.dtDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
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
        Me.grdData = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLabourAvg = New System.Windows.Forms.Label()
        Me.lblLabourTotal = New System.Windows.Forms.Label()
        Me.lblPartsAvg = New System.Windows.Forms.Label()
        Me.lblPartsTotal = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSubletAvg = New System.Windows.Forms.Label()
        Me.lblSubletTotal = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblJobAvg = New System.Windows.Forms.Label()
        Me.lblJobTotal = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.chkNonDrivable = New System.Windows.Forms.CheckBox()
        Me.lstJobStatus = New System.Windows.Forms.ComboBox()
        Me.butReset = New System.Windows.Forms.Button()
        Me.chkFastTrack = New System.Windows.Forms.CheckBox()
        Me.lstFilterList = New System.Windows.Forms.CheckedListBox()
        Me.lstDebtor = New System.Windows.Forms.ComboBox()
        Me.tmrFocus = New System.Windows.Forms.Timer(Me.components)
        Me.butTabAll = New PPControls.MetroButton()
        Me.butTabOut = New PPControls.MetroButton()
        Me.butTabIn = New PPControls.MetroButton()
        Me.panFilterList = New System.Windows.Forms.Panel()
        Me.butFilterListClose = New System.Windows.Forms.Button()
        Me.butFilterListApply = New System.Windows.Forms.Button()
        Me.butReport = New System.Windows.Forms.Button()
        Me.popReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReportInOutDollarsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportInOutHoursItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportByDebtorItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMiscAvg = New System.Windows.Forms.Label()
        Me.lblMiscTotal = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lnkSelNone = New System.Windows.Forms.LinkLabel()
        Me.lnkSelAll = New System.Windows.Forms.LinkLabel()
        Me.butTabTargetOut = New PPControls.MetroButton()
        Me.lstEstimator = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtJobValueFrom = New System.Windows.Forms.TextBox()
        Me.txtJobValueTo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lstJobValueField = New System.Windows.Forms.ComboBox()
        Me.butApplyFilter = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panFind.SuspendLayout()
        Me.popDateMenu.SuspendLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFilterList.SuspendLayout()
        Me.popReport.SuspendLayout()
        Me.panBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Vehicles In/Out"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.Location = New System.Drawing.Point(888, 33)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 34)
        Me.butCancel.TabIndex = 15
        Me.butCancel.Text = "Close"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label3)
        Me.panFind.Controls.Add(Me.dtDateTo)
        Me.panFind.Controls.Add(Me.dtDateFrom)
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(972, 81)
        Me.panFind.TabIndex = 0
        '
        'butDateRange
        '
        Me.butDateRange.BackColor = System.Drawing.Color.WhiteSmoke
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
        Me.butNextDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.ForeColor = System.Drawing.Color.Black
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(760, 22)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(35, 34)
        Me.butNextDay.TabIndex = 4
        Me.butNextDay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butNextDay.UseVisualStyleBackColor = False
        '
        'butPreviousDay
        '
        Me.butPreviousDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butPreviousDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPreviousDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.ForeColor = System.Drawing.Color.Black
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(725, 22)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 34)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(447, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(431, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "From"
        '
        'dtDateTo
        '
        Me.dtDateTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.dtDateTo.Enabled = False
        Me.dtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateTo.Location = New System.Drawing.Point(473, 43)
        Me.dtDateTo.Name = "dtDateTo"
        Me.dtDateTo.Size = New System.Drawing.Size(221, 25)
        Me.dtDateTo.TabIndex = 2
        Me.dtDateTo.Tag = "Created"
        '
        'dtDateFrom
        '
        Me.dtDateFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDateFrom.CustomFormat = "dddd     dd MMM yyyy"
        Me.dtDateFrom.Enabled = False
        Me.dtDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateFrom.Location = New System.Drawing.Point(473, 12)
        Me.dtDateFrom.Name = "dtDateFrom"
        Me.dtDateFrom.Size = New System.Drawing.Size(221, 25)
        Me.dtDateFrom.TabIndex = 1
        Me.dtDateFrom.Tag = "Created"
        '
        'lblWorkingDaysInRange
        '
        Me.lblWorkingDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkingDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWorkingDaysInRange.Location = New System.Drawing.Point(13, 47)
        Me.lblWorkingDaysInRange.Name = "lblWorkingDaysInRange"
        Me.lblWorkingDaysInRange.Size = New System.Drawing.Size(232, 21)
        Me.lblWorkingDaysInRange.TabIndex = 14
        Me.lblWorkingDaysInRange.Text = "Working days in range:"
        Me.lblWorkingDaysInRange.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'grdData
        '
        Me.grdData.AllowUserToAddRows = False
        Me.grdData.AllowUserToDeleteRows = False
        Me.grdData.AllowUserToOrderColumns = True
        Me.grdData.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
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
        Me.grdData.Location = New System.Drawing.Point(0, 164)
        Me.grdData.Name = "grdData"
        Me.grdData.ReadOnly = True
        Me.grdData.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.grdData.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdData.Size = New System.Drawing.Size(972, 415)
        Me.grdData.StandardTab = True
        Me.grdData.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Total"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(80, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 17)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Labour"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(80, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 17)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Labour"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 17)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Average"
        '
        'lblLabourAvg
        '
        Me.lblLabourAvg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLabourAvg.AutoSize = True
        Me.lblLabourAvg.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabourAvg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblLabourAvg.Location = New System.Drawing.Point(136, 50)
        Me.lblLabourAvg.Name = "lblLabourAvg"
        Me.lblLabourAvg.Size = New System.Drawing.Size(39, 17)
        Me.lblLabourAvg.TabIndex = 45
        Me.lblLabourAvg.Text = "$0.00"
        '
        'lblLabourTotal
        '
        Me.lblLabourTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLabourTotal.AutoSize = True
        Me.lblLabourTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabourTotal.Location = New System.Drawing.Point(136, 33)
        Me.lblLabourTotal.Name = "lblLabourTotal"
        Me.lblLabourTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblLabourTotal.TabIndex = 44
        Me.lblLabourTotal.Text = "$0.00"
        '
        'lblPartsAvg
        '
        Me.lblPartsAvg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPartsAvg.AutoSize = True
        Me.lblPartsAvg.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartsAvg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblPartsAvg.Location = New System.Drawing.Point(266, 50)
        Me.lblPartsAvg.Name = "lblPartsAvg"
        Me.lblPartsAvg.Size = New System.Drawing.Size(39, 17)
        Me.lblPartsAvg.TabIndex = 49
        Me.lblPartsAvg.Text = "$0.00"
        '
        'lblPartsTotal
        '
        Me.lblPartsTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPartsTotal.AutoSize = True
        Me.lblPartsTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartsTotal.Location = New System.Drawing.Point(266, 33)
        Me.lblPartsTotal.Name = "lblPartsTotal"
        Me.lblPartsTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblPartsTotal.TabIndex = 48
        Me.lblPartsTotal.Text = "$0.00"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(221, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 17)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Parts"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(221, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 17)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Parts"
        '
        'lblSubletAvg
        '
        Me.lblSubletAvg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSubletAvg.AutoSize = True
        Me.lblSubletAvg.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubletAvg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblSubletAvg.Location = New System.Drawing.Point(404, 50)
        Me.lblSubletAvg.Name = "lblSubletAvg"
        Me.lblSubletAvg.Size = New System.Drawing.Size(39, 17)
        Me.lblSubletAvg.TabIndex = 53
        Me.lblSubletAvg.Text = "$0.00"
        '
        'lblSubletTotal
        '
        Me.lblSubletTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSubletTotal.AutoSize = True
        Me.lblSubletTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubletTotal.Location = New System.Drawing.Point(404, 33)
        Me.lblSubletTotal.Name = "lblSubletTotal"
        Me.lblSubletTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblSubletTotal.TabIndex = 52
        Me.lblSubletTotal.Text = "$0.00"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(351, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 17)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "Sublet"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(351, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 17)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "Sublet"
        '
        'lblJobAvg
        '
        Me.lblJobAvg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJobAvg.AutoSize = True
        Me.lblJobAvg.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobAvg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblJobAvg.Location = New System.Drawing.Point(648, 50)
        Me.lblJobAvg.Name = "lblJobAvg"
        Me.lblJobAvg.Size = New System.Drawing.Size(39, 17)
        Me.lblJobAvg.TabIndex = 57
        Me.lblJobAvg.Text = "$0.00"
        '
        'lblJobTotal
        '
        Me.lblJobTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJobTotal.AutoSize = True
        Me.lblJobTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobTotal.Location = New System.Drawing.Point(648, 33)
        Me.lblJobTotal.Name = "lblJobTotal"
        Me.lblJobTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblJobTotal.TabIndex = 56
        Me.lblJobTotal.Text = "$0.00"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(615, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 17)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Job"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(615, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 17)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Job"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(616, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 17)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "Debtor"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(683, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(277, 20)
        Me.lblCount.TabIndex = 61
        Me.lblCount.Text = "Items: 0    Selected: 0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNonDrivable
        '
        Me.chkNonDrivable.AutoSize = True
        Me.chkNonDrivable.Checked = True
        Me.chkNonDrivable.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNonDrivable.Location = New System.Drawing.Point(316, 131)
        Me.chkNonDrivable.Name = "chkNonDrivable"
        Me.chkNonDrivable.Size = New System.Drawing.Size(46, 22)
        Me.chkNonDrivable.TabIndex = 6
        Me.chkNonDrivable.Text = "ND"
        Me.chkNonDrivable.ThreeState = True
        Me.chkNonDrivable.UseVisualStyleBackColor = True
        '
        'lstJobStatus
        '
        Me.lstJobStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstJobStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstJobStatus.FormattingEnabled = True
        Me.lstJobStatus.Items.AddRange(New Object() {"All", "Open", "Completed", "On Hold", "Cancelled"})
        Me.lstJobStatus.Location = New System.Drawing.Point(270, 101)
        Me.lstJobStatus.Name = "lstJobStatus"
        Me.lstJobStatus.Size = New System.Drawing.Size(94, 23)
        Me.lstJobStatus.TabIndex = 4
        '
        'butReset
        '
        Me.butReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butReset.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReset.ForeColor = System.Drawing.Color.Black
        Me.butReset.Image = My.Resources.Resources.reset
        Me.butReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butReset.Location = New System.Drawing.Point(888, 127)
        Me.butReset.Name = "butReset"
        Me.butReset.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.butReset.Size = New System.Drawing.Size(72, 26)
        Me.butReset.TabIndex = 14
        Me.butReset.Text = "Reset"
        Me.butReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butReset.UseVisualStyleBackColor = False
        '
        'chkFastTrack
        '
        Me.chkFastTrack.AutoSize = True
        Me.chkFastTrack.Checked = True
        Me.chkFastTrack.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkFastTrack.Location = New System.Drawing.Point(270, 131)
        Me.chkFastTrack.Name = "chkFastTrack"
        Me.chkFastTrack.Size = New System.Drawing.Size(41, 22)
        Me.chkFastTrack.TabIndex = 5
        Me.chkFastTrack.Text = "FT"
        Me.chkFastTrack.ThreeState = True
        Me.chkFastTrack.UseVisualStyleBackColor = True
        '
        'lstFilterList
        '
        Me.lstFilterList.BackColor = System.Drawing.Color.White
        Me.lstFilterList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstFilterList.CheckOnClick = True
        Me.lstFilterList.ForeColor = System.Drawing.Color.Black
        Me.lstFilterList.FormattingEnabled = True
        Me.lstFilterList.Location = New System.Drawing.Point(3, 3)
        Me.lstFilterList.Name = "lstFilterList"
        Me.lstFilterList.Size = New System.Drawing.Size(205, 204)
        Me.lstFilterList.TabIndex = 64
        '
        'lstDebtor
        '
        Me.lstDebtor.DropDownHeight = 1
        Me.lstDebtor.DropDownWidth = 1
        Me.lstDebtor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDebtor.FormattingEnabled = True
        Me.lstDebtor.IntegralHeight = False
        Me.lstDebtor.Location = New System.Drawing.Point(669, 101)
        Me.lstDebtor.MaxDropDownItems = 1
        Me.lstDebtor.Name = "lstDebtor"
        Me.lstDebtor.Size = New System.Drawing.Size(197, 23)
        Me.lstDebtor.TabIndex = 10
        '
        'butTabAll
        '
        Me.butTabAll.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabAll.AlignmentOffsetX = 8
        Me.butTabAll.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabAll.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabAll.BorderColor = System.Drawing.Color.Empty
        Me.butTabAll.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butTabAll.BorderSize = 2.0!
        Me.butTabAll.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabAll.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.ClickForeColor = System.Drawing.Color.White
        Me.butTabAll.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledOpacity = 35.0!
        Me.butTabAll.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabAll.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabAll.ForeColor = System.Drawing.Color.DimGray
        Me.butTabAll.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabAll.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabAll.Icon = Nothing
        Me.butTabAll.IconScaling = 100
        Me.butTabAll.InvertIconColours = False
        Me.butTabAll.Location = New System.Drawing.Point(179, 130)
        Me.butTabAll.Name = "butTabAll"
        Me.butTabAll.Selected = True
        Me.butTabAll.Size = New System.Drawing.Size(52, 34)
        Me.butTabAll.TabIndex = 3
        Me.butTabAll.Tag = "0"
        Me.butTabAll.Text = "All"
        '
        'butTabOut
        '
        Me.butTabOut.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabOut.AlignmentOffsetX = 8
        Me.butTabOut.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabOut.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabOut.BorderColor = System.Drawing.Color.Empty
        Me.butTabOut.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butTabOut.BorderSize = 2.0!
        Me.butTabOut.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabOut.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabOut.ClickForeColor = System.Drawing.Color.White
        Me.butTabOut.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabOut.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabOut.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabOut.DisabledOpacity = 35.0!
        Me.butTabOut.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabOut.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabOut.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabOut.ForeColor = System.Drawing.Color.DimGray
        Me.butTabOut.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabOut.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabOut.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabOut.Icon = Nothing
        Me.butTabOut.IconScaling = 100
        Me.butTabOut.InvertIconColours = False
        Me.butTabOut.Location = New System.Drawing.Point(67, 130)
        Me.butTabOut.Name = "butTabOut"
        Me.butTabOut.Selected = False
        Me.butTabOut.Size = New System.Drawing.Size(52, 34)
        Me.butTabOut.TabIndex = 1
        Me.butTabOut.Tag = "1"
        Me.butTabOut.Text = "Out"
        '
        'butTabIn
        '
        Me.butTabIn.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabIn.AlignmentOffsetX = 8
        Me.butTabIn.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabIn.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabIn.BorderColor = System.Drawing.Color.Empty
        Me.butTabIn.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butTabIn.BorderSize = 2.0!
        Me.butTabIn.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabIn.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabIn.ClickForeColor = System.Drawing.Color.White
        Me.butTabIn.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabIn.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabIn.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabIn.DisabledOpacity = 35.0!
        Me.butTabIn.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabIn.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabIn.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabIn.ForeColor = System.Drawing.Color.DimGray
        Me.butTabIn.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabIn.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabIn.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabIn.Icon = Nothing
        Me.butTabIn.IconScaling = 100
        Me.butTabIn.InvertIconColours = False
        Me.butTabIn.Location = New System.Drawing.Point(13, 130)
        Me.butTabIn.Name = "butTabIn"
        Me.butTabIn.Selected = False
        Me.butTabIn.Size = New System.Drawing.Size(52, 34)
        Me.butTabIn.TabIndex = 0
        Me.butTabIn.Tag = "0"
        Me.butTabIn.Text = "In"
        '
        'panFilterList
        '
        Me.panFilterList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFilterList.Controls.Add(Me.butFilterListClose)
        Me.panFilterList.Controls.Add(Me.butFilterListApply)
        Me.panFilterList.Controls.Add(Me.lstFilterList)
        Me.panFilterList.Location = New System.Drawing.Point(381, 203)
        Me.panFilterList.Name = "panFilterList"
        Me.panFilterList.Size = New System.Drawing.Size(211, 263)
        Me.panFilterList.TabIndex = 11
        Me.panFilterList.Visible = False
        '
        'butFilterListClose
        '
        Me.butFilterListClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butFilterListClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFilterListClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFilterListClose.Location = New System.Drawing.Point(3, 229)
        Me.butFilterListClose.Name = "butFilterListClose"
        Me.butFilterListClose.Size = New System.Drawing.Size(61, 27)
        Me.butFilterListClose.TabIndex = 66
        Me.butFilterListClose.Text = "Close"
        Me.butFilterListClose.UseVisualStyleBackColor = False
        '
        'butFilterListApply
        '
        Me.butFilterListApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFilterListApply.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFilterListApply.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFilterListApply.Location = New System.Drawing.Point(145, 229)
        Me.butFilterListApply.Name = "butFilterListApply"
        Me.butFilterListApply.Size = New System.Drawing.Size(61, 27)
        Me.butFilterListApply.TabIndex = 65
        Me.butFilterListApply.Text = "Apply"
        Me.butFilterListApply.UseVisualStyleBackColor = False
        '
        'butReport
        '
        Me.butReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butReport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butReport.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReport.Location = New System.Drawing.Point(803, 33)
        Me.butReport.Name = "butReport"
        Me.butReport.Size = New System.Drawing.Size(79, 34)
        Me.butReport.TabIndex = 14
        Me.butReport.Text = "Report"
        Me.butReport.UseVisualStyleBackColor = False
        '
        'popReport
        '
        Me.popReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportInOutDollarsItem, Me.ReportInOutHoursItem, Me.ReportByDebtorItem})
        Me.popReport.Name = "popReport"
        Me.popReport.Size = New System.Drawing.Size(235, 70)
        '
        'ReportInOutDollarsItem
        '
        Me.ReportInOutDollarsItem.Name = "ReportInOutDollarsItem"
        Me.ReportInOutDollarsItem.Size = New System.Drawing.Size(234, 22)
        Me.ReportInOutDollarsItem.Text = "Vehicle In/Out Report (Dollars)"
        '
        'ReportInOutHoursItem
        '
        Me.ReportInOutHoursItem.Name = "ReportInOutHoursItem"
        Me.ReportInOutHoursItem.Size = New System.Drawing.Size(234, 22)
        Me.ReportInOutHoursItem.Text = "Vehicle In/Out Report (Hours)"
        '
        'ReportByDebtorItem
        '
        Me.ReportByDebtorItem.Name = "ReportByDebtorItem"
        Me.ReportByDebtorItem.Size = New System.Drawing.Size(234, 22)
        Me.ReportByDebtorItem.Text = "Jobs By Debtor Report"
        '
        'lblMiscAvg
        '
        Me.lblMiscAvg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMiscAvg.AutoSize = True
        Me.lblMiscAvg.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiscAvg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblMiscAvg.Location = New System.Drawing.Point(530, 50)
        Me.lblMiscAvg.Name = "lblMiscAvg"
        Me.lblMiscAvg.Size = New System.Drawing.Size(39, 17)
        Me.lblMiscAvg.TabIndex = 69
        Me.lblMiscAvg.Text = "$0.00"
        '
        'lblMiscTotal
        '
        Me.lblMiscTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMiscTotal.AutoSize = True
        Me.lblMiscTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiscTotal.Location = New System.Drawing.Point(530, 33)
        Me.lblMiscTotal.Name = "lblMiscTotal"
        Me.lblMiscTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblMiscTotal.TabIndex = 68
        Me.lblMiscTotal.Text = "$0.00"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(489, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 17)
        Me.Label14.TabIndex = 67
        Me.Label14.Text = "Misc"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(489, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 17)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Misc"
        '
        'panBottom
        '
        Me.panBottom.Controls.Add(Me.Label9)
        Me.panBottom.Controls.Add(Me.lnkSelNone)
        Me.panBottom.Controls.Add(Me.lnkSelAll)
        Me.panBottom.Controls.Add(Me.lblMiscAvg)
        Me.panBottom.Controls.Add(Me.lblMiscTotal)
        Me.panBottom.Controls.Add(Me.Label14)
        Me.panBottom.Controls.Add(Me.Label15)
        Me.panBottom.Controls.Add(Me.butReport)
        Me.panBottom.Controls.Add(Me.lblJobAvg)
        Me.panBottom.Controls.Add(Me.lblJobTotal)
        Me.panBottom.Controls.Add(Me.Label20)
        Me.panBottom.Controls.Add(Me.Label21)
        Me.panBottom.Controls.Add(Me.lblSubletAvg)
        Me.panBottom.Controls.Add(Me.lblSubletTotal)
        Me.panBottom.Controls.Add(Me.Label16)
        Me.panBottom.Controls.Add(Me.Label17)
        Me.panBottom.Controls.Add(Me.lblPartsAvg)
        Me.panBottom.Controls.Add(Me.lblPartsTotal)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.Label12)
        Me.panBottom.Controls.Add(Me.Label13)
        Me.panBottom.Controls.Add(Me.lblCount)
        Me.panBottom.Controls.Add(Me.Label4)
        Me.panBottom.Controls.Add(Me.lblLabourAvg)
        Me.panBottom.Controls.Add(Me.Label5)
        Me.panBottom.Controls.Add(Me.lblLabourTotal)
        Me.panBottom.Controls.Add(Me.Label7)
        Me.panBottom.Controls.Add(Me.Label6)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panBottom.Location = New System.Drawing.Point(0, 561)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(972, 79)
        Me.panBottom.TabIndex = 70
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 17)
        Me.Label9.TabIndex = 163
        Me.Label9.Text = "Select"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkSelNone
        '
        Me.lnkSelNone.AutoSize = True
        Me.lnkSelNone.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelNone.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelNone.Location = New System.Drawing.Point(86, 6)
        Me.lnkSelNone.Name = "lnkSelNone"
        Me.lnkSelNone.Size = New System.Drawing.Size(39, 17)
        Me.lnkSelNone.TabIndex = 162
        Me.lnkSelNone.TabStop = True
        Me.lnkSelNone.Text = "None"
        '
        'lnkSelAll
        '
        Me.lnkSelAll.AutoSize = True
        Me.lnkSelAll.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelAll.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelAll.Location = New System.Drawing.Point(60, 6)
        Me.lnkSelAll.Name = "lnkSelAll"
        Me.lnkSelAll.Size = New System.Drawing.Size(22, 17)
        Me.lnkSelAll.TabIndex = 161
        Me.lnkSelAll.TabStop = True
        Me.lnkSelAll.Text = "All"
        '
        'butTabTargetOut
        '
        Me.butTabTargetOut.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabTargetOut.AlignmentOffsetX = 8
        Me.butTabTargetOut.BackColor = System.Drawing.Color.Gainsboro
        Me.butTabTargetOut.BaseColor = System.Drawing.Color.Gainsboro
        Me.butTabTargetOut.BorderColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butTabTargetOut.BorderSize = 2.0!
        Me.butTabTargetOut.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabTargetOut.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.ClickForeColor = System.Drawing.Color.White
        Me.butTabTargetOut.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.DisabledOpacity = 35.0!
        Me.butTabTargetOut.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.ForeColor = System.Drawing.Color.DimGray
        Me.butTabTargetOut.HoverBackColor = System.Drawing.Color.LightGray
        Me.butTabTargetOut.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabTargetOut.HoverForeColor = System.Drawing.Color.DimGray
        Me.butTabTargetOut.Icon = Nothing
        Me.butTabTargetOut.IconScaling = 100
        Me.butTabTargetOut.InvertIconColours = False
        Me.butTabTargetOut.Location = New System.Drawing.Point(121, 130)
        Me.butTabTargetOut.Name = "butTabTargetOut"
        Me.butTabTargetOut.Selected = False
        Me.butTabTargetOut.Size = New System.Drawing.Size(52, 34)
        Me.butTabTargetOut.TabIndex = 2
        Me.butTabTargetOut.Tag = "2"
        Me.butTabTargetOut.Text = "T.Out"
        '
        'lstEstimator
        '
        Me.lstEstimator.DropDownHeight = 1
        Me.lstEstimator.DropDownWidth = 1
        Me.lstEstimator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEstimator.FormattingEnabled = True
        Me.lstEstimator.IntegralHeight = False
        Me.lstEstimator.Location = New System.Drawing.Point(669, 129)
        Me.lstEstimator.MaxDropDownItems = 1
        Me.lstEstimator.Name = "lstEstimator"
        Me.lstEstimator.Size = New System.Drawing.Size(197, 23)
        Me.lstEstimator.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(601, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Estimator"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(393, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 17)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "From"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobValueFrom
        '
        Me.txtJobValueFrom.Location = New System.Drawing.Point(431, 129)
        Me.txtJobValueFrom.Name = "txtJobValueFrom"
        Me.txtJobValueFrom.Size = New System.Drawing.Size(58, 25)
        Me.txtJobValueFrom.TabIndex = 8
        '
        'txtJobValueTo
        '
        Me.txtJobValueTo.Location = New System.Drawing.Point(514, 129)
        Me.txtJobValueTo.Name = "txtJobValueTo"
        Me.txtJobValueTo.Size = New System.Drawing.Size(58, 25)
        Me.txtJobValueTo.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(491, 133)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 17)
        Me.Label19.TabIndex = 77
        Me.Label19.Text = "To"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstJobValueField
        '
        Me.lstJobValueField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstJobValueField.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstJobValueField.FormattingEnabled = True
        Me.lstJobValueField.Location = New System.Drawing.Point(431, 101)
        Me.lstJobValueField.Name = "lstJobValueField"
        Me.lstJobValueField.Size = New System.Drawing.Size(141, 23)
        Me.lstJobValueField.TabIndex = 7
        '
        'butApplyFilter
        '
        Me.butApplyFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butApplyFilter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butApplyFilter.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butApplyFilter.ForeColor = System.Drawing.Color.Black
        Me.butApplyFilter.Image = My.Resources.Resources.filter
        Me.butApplyFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butApplyFilter.Location = New System.Drawing.Point(888, 99)
        Me.butApplyFilter.Name = "butApplyFilter"
        Me.butApplyFilter.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.butApplyFilter.Size = New System.Drawing.Size(72, 26)
        Me.butApplyFilter.TabIndex = 13
        Me.butApplyFilter.Text = "Filter"
        Me.butApplyFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butApplyFilter.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolTip1.IsBalloon = True
        '
        'fBoardInOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(972, 640)
        Me.Controls.Add(Me.butApplyFilter)
        Me.Controls.Add(Me.lstJobValueField)
        Me.Controls.Add(Me.txtJobValueTo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtJobValueFrom)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.panFilterList)
        Me.Controls.Add(Me.lstEstimator)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.butTabTargetOut)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.chkFastTrack)
        Me.Controls.Add(Me.butReset)
        Me.Controls.Add(Me.lstJobStatus)
        Me.Controls.Add(Me.chkNonDrivable)
        Me.Controls.Add(Me.lstDebtor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.butTabAll)
        Me.Controls.Add(Me.butTabOut)
        Me.Controls.Add(Me.butTabIn)
        Me.Controls.Add(Me.grdData)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(988, 450)
        Me.Name = "fBoardInOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vehicles In/Out"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.popDateMenu.ResumeLayout(False)
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFilterList.ResumeLayout(False)
        Me.popReport.ResumeLayout(False)
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents butDateRange As System.Windows.Forms.Button
    Friend WithEvents butNextDay As System.Windows.Forms.Button
    Friend WithEvents butPreviousDay As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblWorkingDaysInRange As System.Windows.Forms.Label
    Friend WithEvents popDateMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TodayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WeekMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastWeekMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeekToDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThisWeekMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextWeekMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastMonthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthToDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThisMonthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextMonthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YearToDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThisYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PayPeriodMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousPayPeroidMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentPayPeriodMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextPayPeriodMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SpecifiedDayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecifiedDateRangeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdData As System.Windows.Forms.DataGridView
    Friend WithEvents butTabAll As PPControls.MetroButton
    Friend WithEvents butTabOut As PPControls.MetroButton
    Friend WithEvents butTabIn As PPControls.MetroButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblLabourAvg As System.Windows.Forms.Label
    Friend WithEvents lblLabourTotal As System.Windows.Forms.Label
    Friend WithEvents lblPartsAvg As System.Windows.Forms.Label
    Friend WithEvents lblPartsTotal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSubletAvg As System.Windows.Forms.Label
    Friend WithEvents lblSubletTotal As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblJobAvg As System.Windows.Forms.Label
    Friend WithEvents lblJobTotal As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents chkNonDrivable As System.Windows.Forms.CheckBox
    Friend WithEvents lstJobStatus As System.Windows.Forms.ComboBox
    Friend WithEvents butReset As System.Windows.Forms.Button
    Friend WithEvents chkFastTrack As System.Windows.Forms.CheckBox
    Friend WithEvents lstFilterList As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstDebtor As System.Windows.Forms.ComboBox
    Friend WithEvents tmrFocus As System.Windows.Forms.Timer
    Friend WithEvents panFilterList As System.Windows.Forms.Panel
    Friend WithEvents butFilterListClose As System.Windows.Forms.Button
    Friend WithEvents butFilterListApply As System.Windows.Forms.Button
    Friend WithEvents butReport As System.Windows.Forms.Button
    Friend WithEvents popReport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReportInOutDollarsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportByDebtorItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportInOutHoursItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMiscAvg As System.Windows.Forms.Label
    Friend WithEvents lblMiscTotal As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents butTabTargetOut As PPControls.MetroButton
    Friend WithEvents lstEstimator As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtJobValueFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtJobValueTo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lstJobValueField As System.Windows.Forms.ComboBox
    Friend WithEvents butApplyFilter As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lnkSelNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSelAll As System.Windows.Forms.LinkLabel
End Class
