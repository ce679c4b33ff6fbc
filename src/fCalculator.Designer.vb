<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCalculator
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fCalculator))
        Me.panFind = New System.Windows.Forms.Panel()
        Me.lblWorkingDaysInRange = New System.Windows.Forms.Label()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDateTo = New System.Windows.Forms.DateTimePicker()
        Me.dtDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblTotalDaysInRange = New System.Windows.Forms.Label()
        Me.grdEmployees = New System.Windows.Forms.DataGridView()
        Me.grdDepartments = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.splitCalculator = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.butHelp = New System.Windows.Forms.Button()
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
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitCalculator.Panel1.SuspendLayout()
        Me.splitCalculator.Panel2.SuspendLayout()
        Me.splitCalculator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.popDateMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.SystemColors.Window
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.dtDateTo)
        Me.panFind.Controls.Add(Me.dtDateFrom)
        Me.panFind.Controls.Add(Me.lblTotalDaysInRange)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(776, 50)
        Me.panFind.TabIndex = 1
        '
        'lblWorkingDaysInRange
        '
        Me.lblWorkingDaysInRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWorkingDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkingDaysInRange.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWorkingDaysInRange.Location = New System.Drawing.Point(599, 28)
        Me.lblWorkingDaysInRange.Name = "lblWorkingDaysInRange"
        Me.lblWorkingDaysInRange.Size = New System.Drawing.Size(166, 17)
        Me.lblWorkingDaysInRange.TabIndex = 15
        Me.lblWorkingDaysInRange.Text = "Working days in range:"
        Me.lblWorkingDaysInRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butDateRange
        '
        Me.butDateRange.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDateRange.Image = My.Resources.Resources.down2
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
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(522, 12)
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
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(487, 12)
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
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(235, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(235, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtDateTo
        '
        Me.dtDateTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.dtDateTo.Enabled = False
        Me.dtDateTo.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateTo.Location = New System.Drawing.Point(275, 25)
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
        Me.dtDateFrom.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateFrom.Location = New System.Drawing.Point(275, 5)
        Me.dtDateFrom.Name = "dtDateFrom"
        Me.dtDateFrom.Size = New System.Drawing.Size(195, 24)
        Me.dtDateFrom.TabIndex = 1
        Me.dtDateFrom.Tag = "Created"
        '
        'lblTotalDaysInRange
        '
        Me.lblTotalDaysInRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDaysInRange.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalDaysInRange.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDaysInRange.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotalDaysInRange.Location = New System.Drawing.Point(602, 7)
        Me.lblTotalDaysInRange.Name = "lblTotalDaysInRange"
        Me.lblTotalDaysInRange.Size = New System.Drawing.Size(163, 17)
        Me.lblTotalDaysInRange.TabIndex = 14
        Me.lblTotalDaysInRange.Text = "Total days in range:"
        Me.lblTotalDaysInRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdEmployees
        '
        Me.grdEmployees.AllowUserToAddRows = False
        Me.grdEmployees.AllowUserToDeleteRows = False
        Me.grdEmployees.AllowUserToOrderColumns = True
        Me.grdEmployees.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdEmployees.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEmployees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmployees.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdEmployees.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEmployees.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdEmployees.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdEmployees.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployees.GridColor = System.Drawing.Color.Gainsboro
        Me.grdEmployees.Location = New System.Drawing.Point(0, 20)
        Me.grdEmployees.Name = "grdEmployees"
        Me.grdEmployees.ReadOnly = True
        Me.grdEmployees.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdEmployees.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdEmployees.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdEmployees.Size = New System.Drawing.Size(755, 257)
        Me.grdEmployees.StandardTab = True
        Me.grdEmployees.TabIndex = 5
        '
        'grdDepartments
        '
        Me.grdDepartments.AllowUserToAddRows = False
        Me.grdDepartments.AllowUserToDeleteRows = False
        Me.grdDepartments.AllowUserToOrderColumns = True
        Me.grdDepartments.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdDepartments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDepartments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDepartments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdDepartments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDepartments.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdDepartments.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdDepartments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDepartments.GridColor = System.Drawing.Color.Gainsboro
        Me.grdDepartments.Location = New System.Drawing.Point(0, 20)
        Me.grdDepartments.Name = "grdDepartments"
        Me.grdDepartments.ReadOnly = True
        Me.grdDepartments.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.grdDepartments.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdDepartments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdDepartments.Size = New System.Drawing.Size(755, 152)
        Me.grdDepartments.StandardTab = True
        Me.grdDepartments.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 18)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Employees"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 18)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Departments"
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.Location = New System.Drawing.Point(695, 529)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 8
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'splitCalculator
        '
        Me.splitCalculator.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitCalculator.Location = New System.Drawing.Point(10, 65)
        Me.splitCalculator.Name = "splitCalculator"
        Me.splitCalculator.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitCalculator.Panel1
        '
        Me.splitCalculator.Panel1.Controls.Add(Me.Panel1)
        Me.splitCalculator.Panel1MinSize = 100
        '
        'splitCalculator.Panel2
        '
        Me.splitCalculator.Panel2.Controls.Add(Me.Panel2)
        Me.splitCalculator.Panel2MinSize = 100
        Me.splitCalculator.Size = New System.Drawing.Size(755, 454)
        Me.splitCalculator.SplitterDistance = 277
        Me.splitCalculator.SplitterWidth = 5
        Me.splitCalculator.TabIndex = 47
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.grdEmployees)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(755, 277)
        Me.Panel1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(606, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 17)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "All hours are weighted"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.grdDepartments)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(755, 172)
        Me.Panel2.TabIndex = 0
        '
        'butHelp
        '
        Me.butHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butHelp.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHelp.Image = My.Resources.Resources.help
        Me.butHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butHelp.Location = New System.Drawing.Point(585, 529)
        Me.butHelp.Name = "butHelp"
        Me.butHelp.Size = New System.Drawing.Size(100, 25)
        Me.butHelp.TabIndex = 7
        Me.butHelp.Text = " Quick Help"
        Me.butHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butHelp.UseVisualStyleBackColor = True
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
        'fCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(776, 565)
        Me.Controls.Add(Me.butHelp)
        Me.Controls.Add(Me.splitCalculator)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.panFind)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(702, 534)
        Me.Name = "fCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Budget Calculator"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitCalculator.Panel1.ResumeLayout(False)
        Me.splitCalculator.Panel2.ResumeLayout(False)
        Me.splitCalculator.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.popDateMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents dtDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents butDateRange As System.Windows.Forms.Button
    Friend WithEvents grdEmployees As System.Windows.Forms.DataGridView
    Friend WithEvents grdDepartments As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents butNextDay As System.Windows.Forms.Button
    Friend WithEvents butPreviousDay As System.Windows.Forms.Button
    Friend WithEvents splitCalculator As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTotalDaysInRange As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butHelp As Button
    Friend WithEvents lblWorkingDaysInRange As Label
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
