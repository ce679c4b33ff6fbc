<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardCapacity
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.panCapacity = New System.Windows.Forms.Panel()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstDateTo = New System.Windows.Forms.DateTimePicker()
        Me.lstDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grdJobs = New System.Windows.Forms.DataGridView()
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
        Me.panFind.SuspendLayout()
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popDateMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Department Capacities for Selected Period"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(581, 385)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(74, 34)
        Me.butCancel.TabIndex = 5
        Me.butCancel.Text = "Close"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'panCapacity
        '
        Me.panCapacity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCapacity.AutoScroll = True
        Me.panCapacity.BackColor = System.Drawing.Color.White
        Me.panCapacity.Location = New System.Drawing.Point(0, 130)
        Me.panCapacity.Name = "panCapacity"
        Me.panCapacity.Size = New System.Drawing.Size(667, 235)
        Me.panCapacity.TabIndex = 6
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.Color.White
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label3)
        Me.panFind.Controls.Add(Me.lstDateTo)
        Me.panFind.Controls.Add(Me.lstDateFrom)
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(667, 81)
        Me.panFind.TabIndex = 25
        '
        'butDateRange
        '
        Me.butDateRange.Image = My.Resources.down2
        Me.butDateRange.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butDateRange.Location = New System.Drawing.Point(13, 12)
        Me.butDateRange.Name = "butDateRange"
        Me.butDateRange.Size = New System.Drawing.Size(232, 32)
        Me.butDateRange.TabIndex = 0
        Me.butDateRange.Text = "Select period..."
        Me.butDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDateRange.UseVisualStyleBackColor = True
        '
        'butNextDay
        '
        Me.butNextDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.Image = My.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(607, 22)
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
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.Image = My.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(572, 22)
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
        Me.Label2.Location = New System.Drawing.Point(294, 46)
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
        Me.Label3.Location = New System.Drawing.Point(278, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "From"
        '
        'lstDateTo
        '
        Me.lstDateTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateTo.Enabled = False
        Me.lstDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateTo.Location = New System.Drawing.Point(320, 43)
        Me.lstDateTo.Name = "lstDateTo"
        Me.lstDateTo.Size = New System.Drawing.Size(221, 25)
        Me.lstDateTo.TabIndex = 2
        Me.lstDateTo.Tag = "Created"
        '
        'lstDateFrom
        '
        Me.lstDateFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDateFrom.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateFrom.Enabled = False
        Me.lstDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateFrom.Location = New System.Drawing.Point(320, 12)
        Me.lstDateFrom.Name = "lstDateFrom"
        Me.lstDateFrom.Size = New System.Drawing.Size(221, 25)
        Me.lstDateFrom.TabIndex = 1
        Me.lstDateFrom.Tag = "Created"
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
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(9, 385)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(568, 34)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "The containers above reflect both the already planned hours + estimate of hours n" &
    "ot yet planned based on the jobs date in/out coinciding with the selected date r" &
    "ange. Jobs on hold are excluded."
        '
        'grdJobs
        '
        Me.grdJobs.AllowUserToAddRows = False
        Me.grdJobs.AllowUserToDeleteRows = False
        Me.grdJobs.AllowUserToOrderColumns = True
        Me.grdJobs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdJobs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdJobs.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdJobs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdJobs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobs.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdJobs.GridColor = System.Drawing.Color.Gainsboro
        Me.grdJobs.Location = New System.Drawing.Point(354, 91)
        Me.grdJobs.Name = "grdJobs"
        Me.grdJobs.ReadOnly = True
        Me.grdJobs.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdJobs.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJobs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobs.Size = New System.Drawing.Size(56, 26)
        Me.grdJobs.StandardTab = True
        Me.grdJobs.TabIndex = 27
        Me.grdJobs.Visible = False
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
        Me.LastWeekMenuItem.Image = My.Resources.back3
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
        Me.NextWeekMenuItem.Image = My.Resources.forward3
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
        Me.LastMonthMenuItem.Image = My.Resources.back3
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
        Me.NextMonthMenuItem.Image = My.Resources.forward3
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
        Me.LastYearMenuItem.Image = My.Resources.back3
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
        Me.NextYearMenuItem.Image = My.Resources.forward3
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
        Me.PreviousPayPeroidMenuItem.Image = My.Resources.back3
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
        Me.NextPayPeriodMenuItem.Image = My.Resources.forward3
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
        'fBoardCapacity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(667, 431)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.grdJobs)
        Me.Controls.Add(Me.panCapacity)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(660, 450)
        Me.Name = "fBoardCapacity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Department Capacities"
        Me.TopMost = True
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popDateMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents panCapacity As Panel
    Friend WithEvents panFind As Panel
    Friend WithEvents butDateRange As Button
    Friend WithEvents butNextDay As Button
    Friend WithEvents butPreviousDay As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lstDateTo As DateTimePicker
    Friend WithEvents lstDateFrom As DateTimePicker
    Friend WithEvents lblWorkingDaysInRange As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents grdJobs As DataGridView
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
End Class
