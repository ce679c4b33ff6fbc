Partial Class fAttendance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fAttendance))
        Me.butClose = New System.Windows.Forms.Button()
        Me.splitAttendance = New System.Windows.Forms.SplitContainer()
        Me.panEmployees = New System.Windows.Forms.Panel()
        Me.butAttendanceImport = New System.Windows.Forms.Button()
        Me.lblMultiSelect = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butAttendanceAdd = New System.Windows.Forms.Button()
        Me.grdEmployees = New System.Windows.Forms.DataGridView()
        Me.panAttendance = New System.Windows.Forms.Panel()
        Me.txtPaidSuper = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSuper = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBonusRate = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtHourlyRate = New System.Windows.Forms.TextBox()
        Me.txtPaidAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOvertimeMultiplier = New System.Windows.Forms.TextBox()
        Me.butAttendanceEdit = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.butAttendanceDelete = New System.Windows.Forms.Button()
        Me.txtWeighting = New System.Windows.Forms.TextBox()
        Me.grdAttendance = New System.Windows.Forms.DataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPaidHours = New System.Windows.Forms.TextBox()
        Me.butAttendanceSave = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.butAttendanceCancel = New System.Windows.Forms.Button()
        Me.txtRequiredHours = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRosteredHours = New System.Windows.Forms.TextBox()
        Me.lstAbsentReason = New System.Windows.Forms.ComboBox()
        Me.txtUnpaidHours = New System.Windows.Forms.TextBox()
        Me.numRegularHours = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.numOvertimeHours = New System.Windows.Forms.NumericUpDown()
        Me.lstDate = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butYesterday = New System.Windows.Forms.Button()
        Me.butToday = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabAttendance = New System.Windows.Forms.TabPage()
        Me.tabRounding = New System.Windows.Forms.TabPage()
        Me.panTestRounding = New System.Windows.Forms.Panel()
        Me.dtTestDay = New System.Windows.Forms.DateTimePicker()
        Me.lstTestEmployee = New System.Windows.Forms.ComboBox()
        Me.lblTestResult = New System.Windows.Forms.Label()
        Me.rbTestOut = New System.Windows.Forms.RadioButton()
        Me.rbTestIn = New System.Windows.Forms.RadioButton()
        Me.dtTestTime = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.panRoundingRuleData = New System.Windows.Forms.Panel()
        Me.numDefaultRoundMins = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblOutRoundUp = New System.Windows.Forms.Label()
        Me.lblOutRoundDown = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.barOutRoundSplit = New System.Windows.Forms.TrackBar()
        Me.numOutRoundBuffer = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.numOutRoundMins = New System.Windows.Forms.NumericUpDown()
        Me.lblInRoundUp = New System.Windows.Forms.Label()
        Me.lblInRoundDown = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.barInRoundSplit = New System.Windows.Forms.TrackBar()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.numInRoundBuffer = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numInRoundMins = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtRoundingRuleName = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.butUncheckAll = New System.Windows.Forms.Button()
        Me.butCheckAll = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grdRoundingEmployees = New System.Windows.Forms.DataGridView()
        Me.grdRoundingRules = New System.Windows.Forms.DataGridView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.butRoundingRuleCancel = New System.Windows.Forms.Button()
        Me.butRoundingRuleSave = New System.Windows.Forms.Button()
        Me.butRoundingRuleDelete = New System.Windows.Forms.Button()
        Me.butRoundingRuleEdit = New System.Windows.Forms.Button()
        Me.butRoundingRuleAdd = New System.Windows.Forms.Button()
        CType(Me.splitAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitAttendance.Panel1.SuspendLayout()
        Me.splitAttendance.Panel2.SuspendLayout()
        Me.splitAttendance.SuspendLayout()
        Me.panEmployees.SuspendLayout()
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAttendance.SuspendLayout()
        CType(Me.grdAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRegularHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOvertimeHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabAttendance.SuspendLayout()
        Me.tabRounding.SuspendLayout()
        Me.panTestRounding.SuspendLayout()
        Me.panRoundingRuleData.SuspendLayout()
        CType(Me.numDefaultRoundMins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barOutRoundSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOutRoundBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOutRoundMins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barInRoundSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numInRoundBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numInRoundMins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRoundingEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRoundingRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(837, 594)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 47
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'splitAttendance
        '
        Me.splitAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitAttendance.Location = New System.Drawing.Point(10, 10)
        Me.splitAttendance.Name = "splitAttendance"
        '
        'splitAttendance.Panel1
        '
        Me.splitAttendance.Panel1.Controls.Add(Me.panEmployees)
        '
        'splitAttendance.Panel2
        '
        Me.splitAttendance.Panel2.Controls.Add(Me.panAttendance)
        Me.splitAttendance.Size = New System.Drawing.Size(869, 484)
        Me.splitAttendance.SplitterDistance = 290
        Me.splitAttendance.SplitterWidth = 5
        Me.splitAttendance.TabIndex = 106
        '
        'panEmployees
        '
        Me.panEmployees.Controls.Add(Me.butAttendanceImport)
        Me.panEmployees.Controls.Add(Me.lblMultiSelect)
        Me.panEmployees.Controls.Add(Me.Label5)
        Me.panEmployees.Controls.Add(Me.butAttendanceAdd)
        Me.panEmployees.Controls.Add(Me.grdEmployees)
        Me.panEmployees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panEmployees.Location = New System.Drawing.Point(0, 0)
        Me.panEmployees.Name = "panEmployees"
        Me.panEmployees.Size = New System.Drawing.Size(290, 484)
        Me.panEmployees.TabIndex = 0
        '
        'butAttendanceImport
        '
        Me.butAttendanceImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceImport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceImport.Image = My.Resources.Resources.report
        Me.butAttendanceImport.Location = New System.Drawing.Point(0, 386)
        Me.butAttendanceImport.Name = "butAttendanceImport"
        Me.butAttendanceImport.Size = New System.Drawing.Size(290, 35)
        Me.butAttendanceImport.TabIndex = 107
        Me.butAttendanceImport.Text = "Import Roster from Time Log"
        Me.butAttendanceImport.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butAttendanceImport.UseVisualStyleBackColor = False
        '
        'lblMultiSelect
        '
        Me.lblMultiSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMultiSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblMultiSelect.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.lblMultiSelect.Location = New System.Drawing.Point(0, 428)
        Me.lblMultiSelect.Name = "lblMultiSelect"
        Me.lblMultiSelect.Size = New System.Drawing.Size(290, 56)
        Me.lblMultiSelect.TabIndex = 106
        Me.lblMultiSelect.Text = "Select Employee/s (to multi-select, hold the Ctrl key and click the employee or h" &
    "ighlight with the mouse)."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 18)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Available Employees"
        '
        'butAttendanceAdd
        '
        Me.butAttendanceAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceAdd.Image = My.Resources.Resources.add
        Me.butAttendanceAdd.Location = New System.Drawing.Point(0, 350)
        Me.butAttendanceAdd.Name = "butAttendanceAdd"
        Me.butAttendanceAdd.Size = New System.Drawing.Size(290, 35)
        Me.butAttendanceAdd.TabIndex = 105
        Me.butAttendanceAdd.Text = "Roster Selected Employee/s"
        Me.butAttendanceAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butAttendanceAdd.UseVisualStyleBackColor = False
        '
        'grdEmployees
        '
        Me.grdEmployees.AllowUserToAddRows = False
        Me.grdEmployees.AllowUserToDeleteRows = False
        Me.grdEmployees.AllowUserToOrderColumns = True
        Me.grdEmployees.AllowUserToResizeRows = False
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdEmployees.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle40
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.grdEmployees.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEmployees.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployees.Size = New System.Drawing.Size(290, 324)
        Me.grdEmployees.StandardTab = True
        Me.grdEmployees.TabIndex = 6
        '
        'panAttendance
        '
        Me.panAttendance.Controls.Add(Me.txtPaidSuper)
        Me.panAttendance.Controls.Add(Me.Label10)
        Me.panAttendance.Controls.Add(Me.txtSuper)
        Me.panAttendance.Controls.Add(Me.Label9)
        Me.panAttendance.Controls.Add(Me.txtBonusRate)
        Me.panAttendance.Controls.Add(Me.Label8)
        Me.panAttendance.Controls.Add(Me.txtHourlyRate)
        Me.panAttendance.Controls.Add(Me.txtPaidAmount)
        Me.panAttendance.Controls.Add(Me.Label1)
        Me.panAttendance.Controls.Add(Me.Label6)
        Me.panAttendance.Controls.Add(Me.txtOvertimeMultiplier)
        Me.panAttendance.Controls.Add(Me.butAttendanceEdit)
        Me.panAttendance.Controls.Add(Me.Label21)
        Me.panAttendance.Controls.Add(Me.butAttendanceDelete)
        Me.panAttendance.Controls.Add(Me.txtWeighting)
        Me.panAttendance.Controls.Add(Me.grdAttendance)
        Me.panAttendance.Controls.Add(Me.Label20)
        Me.panAttendance.Controls.Add(Me.Label15)
        Me.panAttendance.Controls.Add(Me.txtPaidHours)
        Me.panAttendance.Controls.Add(Me.butAttendanceSave)
        Me.panAttendance.Controls.Add(Me.Label19)
        Me.panAttendance.Controls.Add(Me.butAttendanceCancel)
        Me.panAttendance.Controls.Add(Me.txtRequiredHours)
        Me.panAttendance.Controls.Add(Me.Label3)
        Me.panAttendance.Controls.Add(Me.Label18)
        Me.panAttendance.Controls.Add(Me.Label2)
        Me.panAttendance.Controls.Add(Me.txtRosteredHours)
        Me.panAttendance.Controls.Add(Me.lstAbsentReason)
        Me.panAttendance.Controls.Add(Me.txtUnpaidHours)
        Me.panAttendance.Controls.Add(Me.numRegularHours)
        Me.panAttendance.Controls.Add(Me.Label13)
        Me.panAttendance.Controls.Add(Me.Label14)
        Me.panAttendance.Controls.Add(Me.numOvertimeHours)
        Me.panAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAttendance.Location = New System.Drawing.Point(0, 0)
        Me.panAttendance.Name = "panAttendance"
        Me.panAttendance.Size = New System.Drawing.Size(574, 484)
        Me.panAttendance.TabIndex = 0
        '
        'txtPaidSuper
        '
        Me.txtPaidSuper.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaidSuper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaidSuper.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidSuper.Location = New System.Drawing.Point(89, 390)
        Me.txtPaidSuper.Name = "txtPaidSuper"
        Me.txtPaidSuper.ReadOnly = True
        Me.txtPaidSuper.Size = New System.Drawing.Size(60, 17)
        Me.txtPaidSuper.TabIndex = 116
        Me.txtPaidSuper.TabStop = False
        Me.txtPaidSuper.Tag = "PaidSuper"
        Me.txtPaidSuper.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 430)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 17)
        Me.Label10.TabIndex = 115
        Me.Label10.Text = "Super %"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSuper
        '
        Me.txtSuper.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSuper.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuper.Location = New System.Drawing.Point(13, 450)
        Me.txtSuper.Name = "txtSuper"
        Me.txtSuper.ReadOnly = True
        Me.txtSuper.Size = New System.Drawing.Size(70, 17)
        Me.txtSuper.TabIndex = 114
        Me.txtSuper.TabStop = False
        Me.txtSuper.Tag = "SuperPercentage"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 390)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 17)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Bonus Rate"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBonusRate
        '
        Me.txtBonusRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBonusRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBonusRate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBonusRate.Location = New System.Drawing.Point(13, 410)
        Me.txtBonusRate.Name = "txtBonusRate"
        Me.txtBonusRate.ReadOnly = True
        Me.txtBonusRate.Size = New System.Drawing.Size(70, 17)
        Me.txtBonusRate.TabIndex = 112
        Me.txtBonusRate.TabStop = False
        Me.txtBonusRate.Tag = "BonusHourlyRate"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 350)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "Hourly Rate"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtHourlyRate
        '
        Me.txtHourlyRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHourlyRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHourlyRate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourlyRate.Location = New System.Drawing.Point(13, 370)
        Me.txtHourlyRate.Name = "txtHourlyRate"
        Me.txtHourlyRate.ReadOnly = True
        Me.txtHourlyRate.Size = New System.Drawing.Size(70, 17)
        Me.txtHourlyRate.TabIndex = 110
        Me.txtHourlyRate.TabStop = False
        Me.txtHourlyRate.Tag = "HourlyRate"
        '
        'txtPaidAmount
        '
        Me.txtPaidAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaidAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaidAmount.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidAmount.Location = New System.Drawing.Point(89, 372)
        Me.txtPaidAmount.Name = "txtPaidAmount"
        Me.txtPaidAmount.ReadOnly = True
        Me.txtPaidAmount.Size = New System.Drawing.Size(60, 17)
        Me.txtPaidAmount.TabIndex = 109
        Me.txtPaidAmount.TabStop = False
        Me.txtPaidAmount.Tag = "PaidAmount"
        Me.txtPaidAmount.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.SeaGreen
        Me.Label1.Location = New System.Drawing.Point(118, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 18)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Lunch break is deducted from rostered and actual hours when applicable"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Registered"
        '
        'txtOvertimeMultiplier
        '
        Me.txtOvertimeMultiplier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOvertimeMultiplier.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOvertimeMultiplier.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOvertimeMultiplier.Location = New System.Drawing.Point(269, 424)
        Me.txtOvertimeMultiplier.Name = "txtOvertimeMultiplier"
        Me.txtOvertimeMultiplier.ReadOnly = True
        Me.txtOvertimeMultiplier.Size = New System.Drawing.Size(60, 17)
        Me.txtOvertimeMultiplier.TabIndex = 99
        Me.txtOvertimeMultiplier.TabStop = False
        Me.txtOvertimeMultiplier.Tag = "OvertimeMultiplier"
        '
        'butAttendanceEdit
        '
        Me.butAttendanceEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceEdit.Image = My.Resources.Resources.edit
        Me.butAttendanceEdit.Location = New System.Drawing.Point(529, 45)
        Me.butAttendanceEdit.Name = "butAttendanceEdit"
        Me.butAttendanceEdit.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceEdit.TabIndex = 9
        Me.butAttendanceEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceEdit.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(139, 425)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 17)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Overtime Multiplier"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butAttendanceDelete
        '
        Me.butAttendanceDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceDelete.Image = My.Resources.Resources.delete
        Me.butAttendanceDelete.Location = New System.Drawing.Point(529, 75)
        Me.butAttendanceDelete.Name = "butAttendanceDelete"
        Me.butAttendanceDelete.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceDelete.TabIndex = 10
        Me.butAttendanceDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceDelete.UseVisualStyleBackColor = False
        '
        'txtWeighting
        '
        Me.txtWeighting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWeighting.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWeighting.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeighting.Location = New System.Drawing.Point(459, 374)
        Me.txtWeighting.Name = "txtWeighting"
        Me.txtWeighting.ReadOnly = True
        Me.txtWeighting.Size = New System.Drawing.Size(60, 17)
        Me.txtWeighting.TabIndex = 97
        Me.txtWeighting.TabStop = False
        Me.txtWeighting.Tag = "Weighting"
        '
        'grdAttendance
        '
        Me.grdAttendance.AllowUserToAddRows = False
        Me.grdAttendance.AllowUserToDeleteRows = False
        Me.grdAttendance.AllowUserToOrderColumns = True
        Me.grdAttendance.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAttendance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAttendance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAttendance.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdAttendance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttendance.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdAttendance.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdAttendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttendance.GridColor = System.Drawing.Color.Gainsboro
        Me.grdAttendance.Location = New System.Drawing.Point(0, 20)
        Me.grdAttendance.Name = "grdAttendance"
        Me.grdAttendance.ReadOnly = True
        Me.grdAttendance.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.grdAttendance.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAttendance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttendance.Size = New System.Drawing.Size(519, 324)
        Me.grdAttendance.StandardTab = True
        Me.grdAttendance.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(353, 375)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 17)
        Me.Label20.TabIndex = 96
        Me.Label20.Text = "Weighting"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(139, 350)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 17)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Rostered Hours"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPaidHours
        '
        Me.txtPaidHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaidHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaidHours.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidHours.Location = New System.Drawing.Point(459, 350)
        Me.txtPaidHours.Name = "txtPaidHours"
        Me.txtPaidHours.ReadOnly = True
        Me.txtPaidHours.Size = New System.Drawing.Size(60, 17)
        Me.txtPaidHours.TabIndex = 95
        Me.txtPaidHours.TabStop = False
        Me.txtPaidHours.Tag = "PaidHours"
        '
        'butAttendanceSave
        '
        Me.butAttendanceSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceSave.Image = My.Resources.Resources.save
        Me.butAttendanceSave.Location = New System.Drawing.Point(529, 418)
        Me.butAttendanceSave.Name = "butAttendanceSave"
        Me.butAttendanceSave.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceSave.TabIndex = 14
        Me.butAttendanceSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceSave.UseVisualStyleBackColor = False
        Me.butAttendanceSave.Visible = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(353, 350)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 17)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "Total Paid Hours"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butAttendanceCancel
        '
        Me.butAttendanceCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAttendanceCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendanceCancel.Image = My.Resources.Resources.cancel
        Me.butAttendanceCancel.Location = New System.Drawing.Point(529, 448)
        Me.butAttendanceCancel.Name = "butAttendanceCancel"
        Me.butAttendanceCancel.Size = New System.Drawing.Size(45, 25)
        Me.butAttendanceCancel.TabIndex = 15
        Me.butAttendanceCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAttendanceCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butAttendanceCancel.UseVisualStyleBackColor = False
        Me.butAttendanceCancel.Visible = False
        '
        'txtRequiredHours
        '
        Me.txtRequiredHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRequiredHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRequiredHours.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequiredHours.Location = New System.Drawing.Point(459, 399)
        Me.txtRequiredHours.Name = "txtRequiredHours"
        Me.txtRequiredHours.ReadOnly = True
        Me.txtRequiredHours.Size = New System.Drawing.Size(60, 17)
        Me.txtRequiredHours.TabIndex = 93
        Me.txtRequiredHours.TabStop = False
        Me.txtRequiredHours.Tag = "RequiredHours"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(139, 375)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 17)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Paid Regular Hours"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(353, 400)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 17)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "Required Hours"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(115, 453)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(213, 17)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Absent/Unpaid Reason (if applicable)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRosteredHours
        '
        Me.txtRosteredHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRosteredHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRosteredHours.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRosteredHours.Location = New System.Drawing.Point(269, 350)
        Me.txtRosteredHours.Name = "txtRosteredHours"
        Me.txtRosteredHours.ReadOnly = True
        Me.txtRosteredHours.Size = New System.Drawing.Size(60, 17)
        Me.txtRosteredHours.TabIndex = 91
        Me.txtRosteredHours.TabStop = False
        Me.txtRosteredHours.Tag = "RosteredHours"
        '
        'lstAbsentReason
        '
        Me.lstAbsentReason.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAbsentReason.BackColor = System.Drawing.Color.White
        Me.lstAbsentReason.ForeColor = System.Drawing.Color.Black
        Me.lstAbsentReason.FormattingEnabled = True
        Me.lstAbsentReason.Location = New System.Drawing.Point(334, 450)
        Me.lstAbsentReason.Name = "lstAbsentReason"
        Me.lstAbsentReason.Size = New System.Drawing.Size(185, 25)
        Me.lstAbsentReason.TabIndex = 13
        Me.lstAbsentReason.Tag = "AbsentReason"
        '
        'txtUnpaidHours
        '
        Me.txtUnpaidHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUnpaidHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUnpaidHours.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnpaidHours.Location = New System.Drawing.Point(459, 424)
        Me.txtUnpaidHours.Name = "txtUnpaidHours"
        Me.txtUnpaidHours.ReadOnly = True
        Me.txtUnpaidHours.Size = New System.Drawing.Size(60, 17)
        Me.txtUnpaidHours.TabIndex = 89
        Me.txtUnpaidHours.TabStop = False
        Me.txtUnpaidHours.Tag = "UnpaidHours"
        '
        'numRegularHours
        '
        Me.numRegularHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numRegularHours.DecimalPlaces = 2
        Me.numRegularHours.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numRegularHours.Location = New System.Drawing.Point(269, 372)
        Me.numRegularHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numRegularHours.Name = "numRegularHours"
        Me.numRegularHours.Size = New System.Drawing.Size(60, 24)
        Me.numRegularHours.TabIndex = 11
        Me.numRegularHours.Tag = "RegularHours"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(139, 400)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 17)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "Paid Overtime Hours"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(353, 425)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 17)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Unpaid Hours"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numOvertimeHours
        '
        Me.numOvertimeHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numOvertimeHours.DecimalPlaces = 2
        Me.numOvertimeHours.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numOvertimeHours.Location = New System.Drawing.Point(269, 397)
        Me.numOvertimeHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numOvertimeHours.Name = "numOvertimeHours"
        Me.numOvertimeHours.Size = New System.Drawing.Size(60, 24)
        Me.numOvertimeHours.TabIndex = 12
        Me.numOvertimeHours.Tag = "OvertimeHours"
        '
        'lstDate
        '
        Me.lstDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDate.CustomFormat = ""
        Me.lstDate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDate.Location = New System.Drawing.Point(370, 14)
        Me.lstDate.Name = "lstDate"
        Me.lstDate.Size = New System.Drawing.Size(225, 24)
        Me.lstDate.TabIndex = 4
        Me.lstDate.Tag = "Created"
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.butYesterday)
        Me.panFind.Controls.Add(Me.butToday)
        Me.panFind.Controls.Add(Me.lstDate)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(918, 47)
        Me.panFind.TabIndex = 0
        '
        'butYesterday
        '
        Me.butYesterday.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butYesterday.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butYesterday.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butYesterday.Location = New System.Drawing.Point(224, 12)
        Me.butYesterday.Name = "butYesterday"
        Me.butYesterday.Size = New System.Drawing.Size(80, 25)
        Me.butYesterday.TabIndex = 1
        Me.butYesterday.Text = "Yesterday"
        Me.butYesterday.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butYesterday.UseVisualStyleBackColor = False
        '
        'butToday
        '
        Me.butToday.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butToday.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butToday.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butToday.Location = New System.Drawing.Point(304, 12)
        Me.butToday.Name = "butToday"
        Me.butToday.Size = New System.Drawing.Size(60, 25)
        Me.butToday.TabIndex = 2
        Me.butToday.Text = "Today"
        Me.butToday.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butToday.UseVisualStyleBackColor = False
        '
        'butNextDay
        '
        Me.butNextDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(637, 12)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(35, 25)
        Me.butNextDay.TabIndex = 5
        Me.butNextDay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butNextDay.UseVisualStyleBackColor = False
        '
        'butPreviousDay
        '
        Me.butPreviousDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butPreviousDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(600, 12)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 25)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabAttendance)
        Me.tabMain.Controls.Add(Me.tabRounding)
        Me.tabMain.Location = New System.Drawing.Point(9, 53)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(897, 534)
        Me.tabMain.TabIndex = 107
        '
        'tabAttendance
        '
        Me.tabAttendance.BackColor = System.Drawing.Color.White
        Me.tabAttendance.Controls.Add(Me.splitAttendance)
        Me.tabAttendance.ForeColor = System.Drawing.Color.Black
        Me.tabAttendance.Location = New System.Drawing.Point(4, 26)
        Me.tabAttendance.Name = "tabAttendance"
        Me.tabAttendance.Padding = New System.Windows.Forms.Padding(10)
        Me.tabAttendance.Size = New System.Drawing.Size(889, 504)
        Me.tabAttendance.TabIndex = 0
        Me.tabAttendance.Text = "Payroll"
        '
        'tabRounding
        '
        Me.tabRounding.BackColor = System.Drawing.Color.White
        Me.tabRounding.Controls.Add(Me.panTestRounding)
        Me.tabRounding.Controls.Add(Me.panRoundingRuleData)
        Me.tabRounding.Controls.Add(Me.butUncheckAll)
        Me.tabRounding.Controls.Add(Me.butCheckAll)
        Me.tabRounding.Controls.Add(Me.Label4)
        Me.tabRounding.Controls.Add(Me.grdRoundingEmployees)
        Me.tabRounding.Controls.Add(Me.grdRoundingRules)
        Me.tabRounding.Controls.Add(Me.Label22)
        Me.tabRounding.Controls.Add(Me.butRoundingRuleCancel)
        Me.tabRounding.Controls.Add(Me.butRoundingRuleSave)
        Me.tabRounding.Controls.Add(Me.butRoundingRuleDelete)
        Me.tabRounding.Controls.Add(Me.butRoundingRuleEdit)
        Me.tabRounding.Controls.Add(Me.butRoundingRuleAdd)
        Me.tabRounding.ForeColor = System.Drawing.Color.Black
        Me.tabRounding.Location = New System.Drawing.Point(4, 26)
        Me.tabRounding.Name = "tabRounding"
        Me.tabRounding.Size = New System.Drawing.Size(889, 504)
        Me.tabRounding.TabIndex = 1
        Me.tabRounding.Text = "Rounding Rules"
        '
        'panTestRounding
        '
        Me.panTestRounding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTestRounding.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panTestRounding.Controls.Add(Me.dtTestDay)
        Me.panTestRounding.Controls.Add(Me.lstTestEmployee)
        Me.panTestRounding.Controls.Add(Me.lblTestResult)
        Me.panTestRounding.Controls.Add(Me.rbTestOut)
        Me.panTestRounding.Controls.Add(Me.rbTestIn)
        Me.panTestRounding.Controls.Add(Me.dtTestTime)
        Me.panTestRounding.Controls.Add(Me.Label17)
        Me.panTestRounding.ForeColor = System.Drawing.Color.Black
        Me.panTestRounding.Location = New System.Drawing.Point(435, 418)
        Me.panTestRounding.Name = "panTestRounding"
        Me.panTestRounding.Size = New System.Drawing.Size(441, 75)
        Me.panTestRounding.TabIndex = 10
        '
        'dtTestDay
        '
        Me.dtTestDay.CustomFormat = "dddd, d"
        Me.dtTestDay.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTestDay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTestDay.Location = New System.Drawing.Point(152, 40)
        Me.dtTestDay.Name = "dtTestDay"
        Me.dtTestDay.ShowUpDown = True
        Me.dtTestDay.Size = New System.Drawing.Size(138, 28)
        Me.dtTestDay.TabIndex = 3
        '
        'lstTestEmployee
        '
        Me.lstTestEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTestEmployee.Enabled = False
        Me.lstTestEmployee.FormattingEnabled = True
        Me.lstTestEmployee.Location = New System.Drawing.Point(152, 9)
        Me.lstTestEmployee.Name = "lstTestEmployee"
        Me.lstTestEmployee.Size = New System.Drawing.Size(277, 25)
        Me.lstTestEmployee.TabIndex = 0
        '
        'lblTestResult
        '
        Me.lblTestResult.AutoSize = True
        Me.lblTestResult.BackColor = System.Drawing.Color.Transparent
        Me.lblTestResult.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestResult.Location = New System.Drawing.Point(382, 44)
        Me.lblTestResult.Name = "lblTestResult"
        Me.lblTestResult.Size = New System.Drawing.Size(21, 20)
        Me.lblTestResult.TabIndex = 136
        Me.lblTestResult.Text = "..."
        Me.lblTestResult.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbTestOut
        '
        Me.rbTestOut.AutoSize = True
        Me.rbTestOut.Location = New System.Drawing.Point(72, 43)
        Me.rbTestOut.Name = "rbTestOut"
        Me.rbTestOut.Size = New System.Drawing.Size(46, 21)
        Me.rbTestOut.TabIndex = 2
        Me.rbTestOut.Text = "Out"
        Me.rbTestOut.UseVisualStyleBackColor = True
        '
        'rbTestIn
        '
        Me.rbTestIn.AutoSize = True
        Me.rbTestIn.Checked = True
        Me.rbTestIn.Location = New System.Drawing.Point(26, 43)
        Me.rbTestIn.Name = "rbTestIn"
        Me.rbTestIn.Size = New System.Drawing.Size(36, 21)
        Me.rbTestIn.TabIndex = 1
        Me.rbTestIn.TabStop = True
        Me.rbTestIn.Text = "In"
        Me.rbTestIn.UseVisualStyleBackColor = True
        '
        'dtTestTime
        '
        Me.dtTestTime.CustomFormat = "HH:mm"
        Me.dtTestTime.Enabled = False
        Me.dtTestTime.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTestTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTestTime.Location = New System.Drawing.Point(296, 40)
        Me.dtTestTime.Name = "dtTestTime"
        Me.dtTestTime.ShowUpDown = True
        Me.dtTestTime.Size = New System.Drawing.Size(71, 28)
        Me.dtTestTime.TabIndex = 4
        Me.dtTestTime.Tag = ""
        Me.dtTestTime.Value = New Date(2010, 12, 21, 8, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 17)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Test rounding rule for"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panRoundingRuleData
        '
        Me.panRoundingRuleData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panRoundingRuleData.Controls.Add(Me.numDefaultRoundMins)
        Me.panRoundingRuleData.Controls.Add(Me.Label11)
        Me.panRoundingRuleData.Controls.Add(Me.Label12)
        Me.panRoundingRuleData.Controls.Add(Me.Label16)
        Me.panRoundingRuleData.Controls.Add(Me.lblOutRoundUp)
        Me.panRoundingRuleData.Controls.Add(Me.lblOutRoundDown)
        Me.panRoundingRuleData.Controls.Add(Me.Label45)
        Me.panRoundingRuleData.Controls.Add(Me.barOutRoundSplit)
        Me.panRoundingRuleData.Controls.Add(Me.numOutRoundBuffer)
        Me.panRoundingRuleData.Controls.Add(Me.Label46)
        Me.panRoundingRuleData.Controls.Add(Me.numOutRoundMins)
        Me.panRoundingRuleData.Controls.Add(Me.lblInRoundUp)
        Me.panRoundingRuleData.Controls.Add(Me.lblInRoundDown)
        Me.panRoundingRuleData.Controls.Add(Me.Label35)
        Me.panRoundingRuleData.Controls.Add(Me.Label41)
        Me.panRoundingRuleData.Controls.Add(Me.Label43)
        Me.panRoundingRuleData.Controls.Add(Me.Label40)
        Me.panRoundingRuleData.Controls.Add(Me.barInRoundSplit)
        Me.panRoundingRuleData.Controls.Add(Me.Label39)
        Me.panRoundingRuleData.Controls.Add(Me.numInRoundBuffer)
        Me.panRoundingRuleData.Controls.Add(Me.Label36)
        Me.panRoundingRuleData.Controls.Add(Me.Label7)
        Me.panRoundingRuleData.Controls.Add(Me.numInRoundMins)
        Me.panRoundingRuleData.Controls.Add(Me.Label37)
        Me.panRoundingRuleData.Controls.Add(Me.txtRoundingRuleName)
        Me.panRoundingRuleData.Controls.Add(Me.Label38)
        Me.panRoundingRuleData.Location = New System.Drawing.Point(10, 158)
        Me.panRoundingRuleData.Name = "panRoundingRuleData"
        Me.panRoundingRuleData.Size = New System.Drawing.Size(411, 335)
        Me.panRoundingRuleData.TabIndex = 4
        '
        'numDefaultRoundMins
        '
        Me.numDefaultRoundMins.Location = New System.Drawing.Point(256, 304)
        Me.numDefaultRoundMins.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numDefaultRoundMins.Name = "numDefaultRoundMins"
        Me.numDefaultRoundMins.Size = New System.Drawing.Size(49, 24)
        Me.numDefaultRoundMins.TabIndex = 7
        Me.numDefaultRoundMins.Tag = "DefaultRoundMins"
        Me.numDefaultRoundMins.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(309, 306)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 17)
        Me.Label11.TabIndex = 145
        Me.Label11.Text = "minutes"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(120, 306)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 17)
        Me.Label12.TabIndex = 144
        Me.Label12.Text = "Round to nearest"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 17)
        Me.Label16.TabIndex = 143
        Me.Label16.Text = "Default Rounding"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOutRoundUp
        '
        Me.lblOutRoundUp.BackColor = System.Drawing.Color.Transparent
        Me.lblOutRoundUp.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutRoundUp.Location = New System.Drawing.Point(311, 243)
        Me.lblOutRoundUp.Name = "lblOutRoundUp"
        Me.lblOutRoundUp.Size = New System.Drawing.Size(99, 17)
        Me.lblOutRoundUp.TabIndex = 142
        Me.lblOutRoundUp.Text = "Round Up"
        '
        'lblOutRoundDown
        '
        Me.lblOutRoundDown.BackColor = System.Drawing.Color.Transparent
        Me.lblOutRoundDown.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutRoundDown.Location = New System.Drawing.Point(2, 243)
        Me.lblOutRoundDown.Name = "lblOutRoundDown"
        Me.lblOutRoundDown.Size = New System.Drawing.Size(114, 17)
        Me.lblOutRoundDown.TabIndex = 141
        Me.lblOutRoundDown.Text = "Round Down"
        Me.lblOutRoundDown.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(311, 206)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(79, 17)
        Me.Label45.TabIndex = 140
        Me.Label45.Text = "minute block"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'barOutRoundSplit
        '
        Me.barOutRoundSplit.BackColor = System.Drawing.Color.White
        Me.barOutRoundSplit.LargeChange = 1
        Me.barOutRoundSplit.Location = New System.Drawing.Point(122, 234)
        Me.barOutRoundSplit.Maximum = 15
        Me.barOutRoundSplit.Name = "barOutRoundSplit"
        Me.barOutRoundSplit.Size = New System.Drawing.Size(185, 45)
        Me.barOutRoundSplit.TabIndex = 6
        Me.barOutRoundSplit.Tag = "OutRoundDown"
        Me.barOutRoundSplit.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'numOutRoundBuffer
        '
        Me.numOutRoundBuffer.Location = New System.Drawing.Point(256, 174)
        Me.numOutRoundBuffer.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numOutRoundBuffer.Name = "numOutRoundBuffer"
        Me.numOutRoundBuffer.Size = New System.Drawing.Size(49, 24)
        Me.numOutRoundBuffer.TabIndex = 4
        Me.numOutRoundBuffer.Tag = "OutRoundBuffer"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(2, 206)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(248, 17)
        Me.Label46.TabIndex = 137
        Me.Label46.Text = "Then round to nearest"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numOutRoundMins
        '
        Me.numOutRoundMins.Location = New System.Drawing.Point(256, 204)
        Me.numOutRoundMins.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numOutRoundMins.Name = "numOutRoundMins"
        Me.numOutRoundMins.Size = New System.Drawing.Size(49, 24)
        Me.numOutRoundMins.TabIndex = 5
        Me.numOutRoundMins.Tag = "OutRoundMins"
        Me.numOutRoundMins.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lblInRoundUp
        '
        Me.lblInRoundUp.BackColor = System.Drawing.Color.Transparent
        Me.lblInRoundUp.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInRoundUp.Location = New System.Drawing.Point(309, 116)
        Me.lblInRoundUp.Name = "lblInRoundUp"
        Me.lblInRoundUp.Size = New System.Drawing.Size(99, 17)
        Me.lblInRoundUp.TabIndex = 135
        Me.lblInRoundUp.Text = "Round Up"
        '
        'lblInRoundDown
        '
        Me.lblInRoundDown.BackColor = System.Drawing.Color.Transparent
        Me.lblInRoundDown.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInRoundDown.Location = New System.Drawing.Point(0, 116)
        Me.lblInRoundDown.Name = "lblInRoundDown"
        Me.lblInRoundDown.Size = New System.Drawing.Size(114, 17)
        Me.lblInRoundDown.TabIndex = 134
        Me.lblInRoundDown.Text = "Round Down"
        Me.lblInRoundDown.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(309, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(83, 17)
        Me.Label35.TabIndex = 131
        Me.Label35.Text = "minutes after"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(0, 176)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(249, 17)
        Me.Label41.TabIndex = 129
        Me.Label41.Text = "Round down to end time if clocked out up to"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(0, 159)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 17)
        Me.Label43.TabIndex = 127
        Me.Label43.Text = "Clock Out"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(309, 79)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 17)
        Me.Label40.TabIndex = 125
        Me.Label40.Text = "minute block"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'barInRoundSplit
        '
        Me.barInRoundSplit.BackColor = System.Drawing.Color.White
        Me.barInRoundSplit.LargeChange = 1
        Me.barInRoundSplit.Location = New System.Drawing.Point(120, 107)
        Me.barInRoundSplit.Maximum = 15
        Me.barInRoundSplit.Name = "barInRoundSplit"
        Me.barInRoundSplit.Size = New System.Drawing.Size(185, 45)
        Me.barInRoundSplit.TabIndex = 3
        Me.barInRoundSplit.Tag = "InRoundDown"
        Me.barInRoundSplit.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(309, 49)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(93, 17)
        Me.Label39.TabIndex = 123
        Me.Label39.Text = "minutes before"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numInRoundBuffer
        '
        Me.numInRoundBuffer.Location = New System.Drawing.Point(254, 47)
        Me.numInRoundBuffer.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numInRoundBuffer.Name = "numInRoundBuffer"
        Me.numInRoundBuffer.Size = New System.Drawing.Size(49, 24)
        Me.numInRoundBuffer.TabIndex = 1
        Me.numInRoundBuffer.Tag = "InRoundBuffer"
        Me.numInRoundBuffer.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(0, 49)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(248, 17)
        Me.Label36.TabIndex = 121
        Me.Label36.Text = "Round up to start time if clocked in up to"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 17)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "Then round to nearest"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numInRoundMins
        '
        Me.numInRoundMins.Location = New System.Drawing.Point(254, 77)
        Me.numInRoundMins.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numInRoundMins.Name = "numInRoundMins"
        Me.numInRoundMins.Size = New System.Drawing.Size(49, 24)
        Me.numInRoundMins.TabIndex = 2
        Me.numInRoundMins.Tag = "InRoundMins"
        Me.numInRoundMins.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(1, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 17)
        Me.Label37.TabIndex = 80
        Me.Label37.Text = "Clock In"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRoundingRuleName
        '
        Me.txtRoundingRuleName.BackColor = System.Drawing.Color.White
        Me.txtRoundingRuleName.Enabled = False
        Me.txtRoundingRuleName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoundingRuleName.ForeColor = System.Drawing.Color.Black
        Me.txtRoundingRuleName.Location = New System.Drawing.Point(75, 1)
        Me.txtRoundingRuleName.Name = "txtRoundingRuleName"
        Me.txtRoundingRuleName.Size = New System.Drawing.Size(318, 24)
        Me.txtRoundingRuleName.TabIndex = 0
        Me.txtRoundingRuleName.Tag = "Label"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(0, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(69, 17)
        Me.Label38.TabIndex = 79
        Me.Label38.Text = "Rule Name"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butUncheckAll
        '
        Me.butUncheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butUncheckAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUncheckAll.Image = My.Resources.Resources.uncheck
        Me.butUncheckAll.Location = New System.Drawing.Point(540, 383)
        Me.butUncheckAll.Name = "butUncheckAll"
        Me.butUncheckAll.Size = New System.Drawing.Size(114, 25)
        Me.butUncheckAll.TabIndex = 7
        Me.butUncheckAll.Text = " Uncheck All"
        Me.butUncheckAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUncheckAll.UseVisualStyleBackColor = False
        '
        'butCheckAll
        '
        Me.butCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butCheckAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCheckAll.Image = My.Resources.Resources.check
        Me.butCheckAll.Location = New System.Drawing.Point(435, 383)
        Me.butCheckAll.Name = "butCheckAll"
        Me.butCheckAll.Size = New System.Drawing.Size(99, 25)
        Me.butCheckAll.TabIndex = 6
        Me.butCheckAll.Text = " Check All"
        Me.butCheckAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butCheckAll.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(432, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 18)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "Employee Assignment"
        '
        'grdRoundingEmployees
        '
        Me.grdRoundingEmployees.AllowUserToAddRows = False
        Me.grdRoundingEmployees.AllowUserToDeleteRows = False
        Me.grdRoundingEmployees.AllowUserToOrderColumns = True
        Me.grdRoundingEmployees.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRoundingEmployees.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdRoundingEmployees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRoundingEmployees.BackgroundColor = System.Drawing.Color.White
        Me.grdRoundingEmployees.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRoundingEmployees.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdRoundingEmployees.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdRoundingEmployees.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRoundingEmployees.GridColor = System.Drawing.Color.Gainsboro
        Me.grdRoundingEmployees.Location = New System.Drawing.Point(435, 36)
        Me.grdRoundingEmployees.MultiSelect = False
        Me.grdRoundingEmployees.Name = "grdRoundingEmployees"
        Me.grdRoundingEmployees.ReadOnly = True
        Me.grdRoundingEmployees.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.grdRoundingEmployees.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdRoundingEmployees.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRoundingEmployees.Size = New System.Drawing.Size(441, 341)
        Me.grdRoundingEmployees.StandardTab = True
        Me.grdRoundingEmployees.TabIndex = 5
        '
        'grdRoundingRules
        '
        Me.grdRoundingRules.AllowUserToAddRows = False
        Me.grdRoundingRules.AllowUserToDeleteRows = False
        Me.grdRoundingRules.AllowUserToOrderColumns = True
        Me.grdRoundingRules.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRoundingRules.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRoundingRules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdRoundingRules.BackgroundColor = System.Drawing.Color.White
        Me.grdRoundingRules.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRoundingRules.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdRoundingRules.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdRoundingRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRoundingRules.GridColor = System.Drawing.Color.Gainsboro
        Me.grdRoundingRules.Location = New System.Drawing.Point(10, 36)
        Me.grdRoundingRules.MultiSelect = False
        Me.grdRoundingRules.Name = "grdRoundingRules"
        Me.grdRoundingRules.ReadOnly = True
        Me.grdRoundingRules.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.grdRoundingRules.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRoundingRules.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRoundingRules.Size = New System.Drawing.Size(341, 116)
        Me.grdRoundingRules.StandardTab = True
        Me.grdRoundingRules.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 18)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "Rounding Rules"
        '
        'butRoundingRuleCancel
        '
        Me.butRoundingRuleCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRoundingRuleCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRoundingRuleCancel.Image = My.Resources.Resources.cancel
        Me.butRoundingRuleCancel.Location = New System.Drawing.Point(831, 383)
        Me.butRoundingRuleCancel.Name = "butRoundingRuleCancel"
        Me.butRoundingRuleCancel.Size = New System.Drawing.Size(45, 25)
        Me.butRoundingRuleCancel.TabIndex = 9
        Me.butRoundingRuleCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRoundingRuleCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRoundingRuleCancel.UseVisualStyleBackColor = False
        Me.butRoundingRuleCancel.Visible = False
        '
        'butRoundingRuleSave
        '
        Me.butRoundingRuleSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRoundingRuleSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRoundingRuleSave.Image = My.Resources.Resources.save
        Me.butRoundingRuleSave.Location = New System.Drawing.Point(780, 383)
        Me.butRoundingRuleSave.Name = "butRoundingRuleSave"
        Me.butRoundingRuleSave.Size = New System.Drawing.Size(45, 25)
        Me.butRoundingRuleSave.TabIndex = 8
        Me.butRoundingRuleSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRoundingRuleSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRoundingRuleSave.UseVisualStyleBackColor = False
        Me.butRoundingRuleSave.Visible = False
        '
        'butRoundingRuleDelete
        '
        Me.butRoundingRuleDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRoundingRuleDelete.Image = My.Resources.Resources.delete
        Me.butRoundingRuleDelete.Location = New System.Drawing.Point(357, 98)
        Me.butRoundingRuleDelete.Name = "butRoundingRuleDelete"
        Me.butRoundingRuleDelete.Size = New System.Drawing.Size(45, 25)
        Me.butRoundingRuleDelete.TabIndex = 3
        Me.butRoundingRuleDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRoundingRuleDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRoundingRuleDelete.UseVisualStyleBackColor = False
        '
        'butRoundingRuleEdit
        '
        Me.butRoundingRuleEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRoundingRuleEdit.Image = My.Resources.Resources.edit
        Me.butRoundingRuleEdit.Location = New System.Drawing.Point(357, 67)
        Me.butRoundingRuleEdit.Name = "butRoundingRuleEdit"
        Me.butRoundingRuleEdit.Size = New System.Drawing.Size(45, 25)
        Me.butRoundingRuleEdit.TabIndex = 2
        Me.butRoundingRuleEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRoundingRuleEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRoundingRuleEdit.UseVisualStyleBackColor = False
        '
        'butRoundingRuleAdd
        '
        Me.butRoundingRuleAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRoundingRuleAdd.Image = My.Resources.Resources.add
        Me.butRoundingRuleAdd.Location = New System.Drawing.Point(357, 36)
        Me.butRoundingRuleAdd.Name = "butRoundingRuleAdd"
        Me.butRoundingRuleAdd.Size = New System.Drawing.Size(45, 25)
        Me.butRoundingRuleAdd.TabIndex = 1
        Me.butRoundingRuleAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRoundingRuleAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRoundingRuleAdd.UseVisualStyleBackColor = False
        '
        'fAttendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(918, 630)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.panFind)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(934, 669)
        Me.Name = "fAttendance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Attendance"
        Me.splitAttendance.Panel1.ResumeLayout(False)
        Me.splitAttendance.Panel2.ResumeLayout(False)
        CType(Me.splitAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAttendance.ResumeLayout(False)
        Me.panEmployees.ResumeLayout(False)
        Me.panEmployees.PerformLayout()
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAttendance.ResumeLayout(False)
        Me.panAttendance.PerformLayout()
        CType(Me.grdAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRegularHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOvertimeHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabAttendance.ResumeLayout(False)
        Me.tabRounding.ResumeLayout(False)
        Me.tabRounding.PerformLayout()
        Me.panTestRounding.ResumeLayout(False)
        Me.panTestRounding.PerformLayout()
        Me.panRoundingRuleData.ResumeLayout(False)
        Me.panRoundingRuleData.PerformLayout()
        CType(Me.numDefaultRoundMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barOutRoundSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOutRoundBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOutRoundMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barInRoundSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInRoundBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInRoundMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRoundingEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRoundingRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
