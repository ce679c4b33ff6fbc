Partial Class fEmployee
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.rbEmployee = New System.Windows.Forms.RadioButton()
        Me.rbDock = New System.Windows.Forms.RadioButton()
        Me.panEmployee = New System.Windows.Forms.Panel()
        Me.panDock = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDockLabel = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtDockInitials = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtEmployee = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInitials = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstClass = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstDepartments = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPinCode = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.chkIsPlannable = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.rbPayHourly = New System.Windows.Forms.RadioButton()
        Me.rbPayPercentage = New System.Windows.Forms.RadioButton()
        Me.panWorkshop = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numWeighting = New System.Windows.Forms.NumericUpDown()
        Me.lblWeighting = New System.Windows.Forms.Label()
        Me.chkEnableBonus = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numReqHoursForBonus = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numBonusRate = New System.Windows.Forms.NumericUpDown()
        Me.panOverview = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWeeklyWage = New System.Windows.Forms.TextBox()
        Me.panProductiveFigures = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtWeightedWeeklyHours = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDailyWeightedHours = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTargetLabourSales = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLabourProfitMargin = New System.Windows.Forms.TextBox()
        Me.tabsMain = New System.Windows.Forms.TabControl()
        Me.tabRateHourly = New System.Windows.Forms.TabPage()
        Me.tabRatePercentage = New System.Windows.Forms.TabPage()
        Me.tabRoster = New System.Windows.Forms.TabPage()
        Me.tabCalendar = New System.Windows.Forms.TabPage()
        Me.tabNotes = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numHourlyRate = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numHourlySuper = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblBenefitHourlyRate = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTotalRate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numOTMultiplier = New System.Windows.Forms.NumericUpDown()
        Me.panRates = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDeptRate = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMaxRate = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMaxPercentage = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.numPayPercentage = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.numPercentageSuper = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtDeptRate2 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.panRoster = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.chkSun = New System.Windows.Forms.CheckBox()
        Me.dtSunFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtSunTo = New System.Windows.Forms.DateTimePicker()
        Me.txtSunHrs = New System.Windows.Forms.TextBox()
        Me.numSunOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkMon = New System.Windows.Forms.CheckBox()
        Me.dtMonFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtMonTo = New System.Windows.Forms.DateTimePicker()
        Me.txtMonHrs = New System.Windows.Forms.TextBox()
        Me.numMonOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkTue = New System.Windows.Forms.CheckBox()
        Me.dtTueFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtTueTo = New System.Windows.Forms.DateTimePicker()
        Me.txtTueHrs = New System.Windows.Forms.TextBox()
        Me.numTueOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkWed = New System.Windows.Forms.CheckBox()
        Me.dtWedFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtWedTo = New System.Windows.Forms.DateTimePicker()
        Me.txtWedHrs = New System.Windows.Forms.TextBox()
        Me.numWedOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkThu = New System.Windows.Forms.CheckBox()
        Me.dtThuFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtThuTo = New System.Windows.Forms.DateTimePicker()
        Me.txtThuHrs = New System.Windows.Forms.TextBox()
        Me.numThuOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkFri = New System.Windows.Forms.CheckBox()
        Me.dtFriFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtFriTo = New System.Windows.Forms.DateTimePicker()
        Me.txtFriHrs = New System.Windows.Forms.TextBox()
        Me.numFriOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.chkSat = New System.Windows.Forms.CheckBox()
        Me.dtSatFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtSatTo = New System.Windows.Forms.DateTimePicker()
        Me.txtSatHrs = New System.Windows.Forms.TextBox()
        Me.numSatOTHrs = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWorkingDays = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtWeeklyHours = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numMinHoursForBreak = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numBreakMinutes = New System.Windows.Forms.NumericUpDown()
        Me.rbBreakType1 = New System.Windows.Forms.RadioButton()
        Me.rbBreakType2 = New System.Windows.Forms.RadioButton()
        Me.butBackMonth = New PPControls.MetroButton()
        Me.lblCalendarMY = New System.Windows.Forms.Label()
        Me.butForwardMonth = New PPControls.MetroButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMon = New System.Windows.Forms.Label()
        Me.lblTue = New System.Windows.Forms.Label()
        Me.lblWed = New System.Windows.Forms.Label()
        Me.lblThu = New System.Windows.Forms.Label()
        Me.lblFri = New System.Windows.Forms.Label()
        Me.lblSat = New System.Windows.Forms.Label()
        Me.lblSun = New System.Windows.Forms.Label()
        Me.grdCalendar = New System.Windows.Forms.DataGridView()
        Me.Moday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tuesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wednesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thursday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Friday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saturday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sunday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPayableHours = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lstLeaveReason = New System.Windows.Forms.ComboBox()
        Me.butLeaveHelp = New System.Windows.Forms.Button()
        Me.lblPayableHours = New System.Windows.Forms.Label()
        Me.txtPayableHours = New System.Windows.Forms.TextBox()
        Me.btnAssign = New System.Windows.Forms.Button()
        Me.btnUnassign = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkEmploymentStart = New System.Windows.Forms.CheckBox()
        Me.dtEmploymentStart = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkEmploymentEnd = New System.Windows.Forms.CheckBox()
        Me.dtEmploymentEnd = New System.Windows.Forms.DateTimePicker()
        Me.lnkInsertDateTime = New System.Windows.Forms.LinkLabel()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.panBottom.SuspendLayout()
        Me.panEmployee.SuspendLayout()
        Me.panDock.SuspendLayout()
        Me.panWorkshop.SuspendLayout()
        CType(Me.numWeighting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReqHoursForBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBonusRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOverview.SuspendLayout()
        Me.panProductiveFigures.SuspendLayout()
        Me.tabsMain.SuspendLayout()
        Me.tabRateHourly.SuspendLayout()
        Me.tabRatePercentage.SuspendLayout()
        Me.tabRoster.SuspendLayout()
        Me.tabCalendar.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        CType(Me.numHourlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHourlySuper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOTMultiplier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRates.SuspendLayout()
        CType(Me.numPayPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPercentageSuper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRoster.SuspendLayout()
        CType(Me.numSunOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMonOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTueOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWedOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numThuOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFriOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSatOTHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinHoursForBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBreakMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPayableHours.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBottom
        '
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butOk)
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(780, 45)
        Me.panBottom.TabIndex = 0
        '
        'rbEmployee
        '
        Me.rbEmployee.AutoSize = True
        Me.rbEmployee.Location = New System.Drawing.Point(12, 8)
        Me.rbEmployee.Name = "rbEmployee"
        Me.rbEmployee.TabIndex = 1
        Me.rbEmployee.Text = "Employee"
        '
        'rbDock
        '
        Me.rbDock.AutoSize = True
        Me.rbDock.Location = New System.Drawing.Point(112, 8)
        Me.rbDock.Name = "rbDock"
        Me.rbDock.TabIndex = 2
        Me.rbDock.Text = "Dock"
        '
        'panEmployee
        '
        Me.panEmployee.Controls.Add(Me.tabsMain)
        Me.panEmployee.Controls.Add(Me.panOverview)
        Me.panEmployee.Controls.Add(Me.panWorkshop)
        Me.panEmployee.Controls.Add(Me.rbPayPercentage)
        Me.panEmployee.Controls.Add(Me.rbPayHourly)
        Me.panEmployee.Controls.Add(Me.Label39)
        Me.panEmployee.Controls.Add(Me.chkIsPlannable)
        Me.panEmployee.Controls.Add(Me.CheckBox1)
        Me.panEmployee.Controls.Add(Me.txtPinCode)
        Me.panEmployee.Controls.Add(Me.Label14)
        Me.panEmployee.Controls.Add(Me.ComboBox1)
        Me.panEmployee.Controls.Add(Me.Label43)
        Me.panEmployee.Controls.Add(Me.lstDepartments)
        Me.panEmployee.Controls.Add(Me.Label3)
        Me.panEmployee.Controls.Add(Me.lstClass)
        Me.panEmployee.Controls.Add(Me.Label2)
        Me.panEmployee.Controls.Add(Me.txtInitials)
        Me.panEmployee.Controls.Add(Me.Label1)
        Me.panEmployee.Controls.Add(Me.txtEmployee)
        Me.panEmployee.Controls.Add(Me.Label40)
        Me.panEmployee.Location = New System.Drawing.Point(0, 32)
        Me.panEmployee.Name = "panEmployee"
        Me.panEmployee.Size = New System.Drawing.Size(780, 563)
        Me.panEmployee.TabIndex = 3
        '
        'panDock
        '
        Me.panDock.Controls.Add(Me.txtDockInitials)
        Me.panDock.Controls.Add(Me.Label31)
        Me.panDock.Controls.Add(Me.txtDockLabel)
        Me.panDock.Controls.Add(Me.Label25)
        Me.panDock.Location = New System.Drawing.Point(0, 32)
        Me.panDock.Name = "panDock"
        Me.panDock.Size = New System.Drawing.Size(780, 563)
        Me.panDock.TabIndex = 4
        Me.panDock.Visible = False
        '
        'lblEdit
        '
        Me.lblEdit.ForeColor = System.Drawing.Color.Gray
        Me.lblEdit.Location = New System.Drawing.Point(12, 15)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(300, 18)
        Me.lblEdit.TabIndex = 0
        Me.lblEdit.Text = ""
        '
        'butOk
        '
        Me.butOk.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.butOk.Location = New System.Drawing.Point(592, 9)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(85, 28)
        Me.butOk.TabIndex = 1
        Me.butOk.Text = "OK"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(683, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(85, 28)
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 14)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Dock Label"
        '
        'txtDockLabel
        '
        Me.txtDockLabel.Location = New System.Drawing.Point(120, 11)
        Me.txtDockLabel.Name = "txtDockLabel"
        Me.txtDockLabel.Size = New System.Drawing.Size(250, 20)
        Me.txtDockLabel.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Initials"
        '
        'txtDockInitials
        '
        Me.txtDockInitials.Location = New System.Drawing.Point(120, 37)
        Me.txtDockInitials.Name = "txtDockInitials"
        Me.txtDockInitials.Size = New System.Drawing.Size(80, 20)
        Me.txtDockInitials.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 11)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Full Name"
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(120, 8)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.Size = New System.Drawing.Size(240, 20)
        Me.txtEmployee.TabIndex = 1
        Me.txtEmployee.Tag = "Label"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Initials"
        '
        'txtInitials
        '
        Me.txtInitials.Location = New System.Drawing.Point(120, 34)
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(80, 20)
        Me.txtInitials.TabIndex = 3
        Me.txtInitials.Tag = "Initials"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Class"
        '
        'lstClass
        '
        Me.lstClass.Location = New System.Drawing.Point(120, 60)
        Me.lstClass.Name = "lstClass"
        Me.lstClass.Size = New System.Drawing.Size(160, 21)
        Me.lstClass.TabIndex = 5
        Me.lstClass.Tag = "Class"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Department"
        '
        'lstDepartments
        '
        Me.lstDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDepartments.Location = New System.Drawing.Point(120, 86)
        Me.lstDepartments.Name = "lstDepartments"
        Me.lstDepartments.Size = New System.Drawing.Size(160, 21)
        Me.lstDepartments.TabIndex = 7
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(12, 115)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "Employment"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(120, 112)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Tag = "Employment"
        Me.ComboBox1.Items.AddRange(New Object() {"Full-Time", "Part-Time", "Casual"})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Pin Code"
        '
        'txtPinCode
        '
        Me.txtPinCode.Location = New System.Drawing.Point(120, 138)
        Me.txtPinCode.MaxLength = 6
        Me.txtPinCode.Name = "txtPinCode"
        Me.txtPinCode.Size = New System.Drawing.Size(80, 20)
        Me.txtPinCode.TabIndex = 11
        Me.txtPinCode.Tag = "PinCode"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(120, 164)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Tag = "IsActive"
        Me.CheckBox1.Text = "Active"
        '
        'chkIsPlannable
        '
        Me.chkIsPlannable.AutoSize = True
        Me.chkIsPlannable.Location = New System.Drawing.Point(120, 186)
        Me.chkIsPlannable.Name = "chkIsPlannable"
        Me.chkIsPlannable.TabIndex = 13
        Me.chkIsPlannable.Tag = "IsPlannable"
        Me.chkIsPlannable.Text = "Plannable (shown on the planning board)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 212)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Pay Type"
        '
        'rbPayHourly
        '
        Me.rbPayHourly.AutoSize = True
        Me.rbPayHourly.Location = New System.Drawing.Point(120, 210)
        Me.rbPayHourly.Name = "rbPayHourly"
        Me.rbPayHourly.TabIndex = 15
        Me.rbPayHourly.Text = "Hourly"
        '
        'rbPayPercentage
        '
        Me.rbPayPercentage.AutoSize = True
        Me.rbPayPercentage.Location = New System.Drawing.Point(200, 210)
        Me.rbPayPercentage.Name = "rbPayPercentage"
        Me.rbPayPercentage.TabIndex = 16
        Me.rbPayPercentage.Text = "Percentage"
        '
        'panWorkshop
        '
        Me.panWorkshop.Controls.Add(Me.numBonusRate)
        Me.panWorkshop.Controls.Add(Me.Label13)
        Me.panWorkshop.Controls.Add(Me.numReqHoursForBonus)
        Me.panWorkshop.Controls.Add(Me.Label10)
        Me.panWorkshop.Controls.Add(Me.chkEnableBonus)
        Me.panWorkshop.Controls.Add(Me.lblWeighting)
        Me.panWorkshop.Controls.Add(Me.numWeighting)
        Me.panWorkshop.Controls.Add(Me.Label15)
        Me.panWorkshop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWorkshop.Location = New System.Drawing.Point(380, 4)
        Me.panWorkshop.Name = "panWorkshop"
        Me.panWorkshop.Size = New System.Drawing.Size(390, 108)
        Me.panWorkshop.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Weighting"
        '
        'numWeighting
        '
        Me.numWeighting.DecimalPlaces = 2
        Me.numWeighting.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.numWeighting.Location = New System.Drawing.Point(210, 5)
        Me.numWeighting.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numWeighting.Name = "numWeighting"
        Me.numWeighting.Size = New System.Drawing.Size(70, 20)
        Me.numWeighting.TabIndex = 1
        Me.numWeighting.Tag = "Weighting"
        '
        'lblWeighting
        '
        Me.lblWeighting.AutoSize = True
        Me.lblWeighting.Location = New System.Drawing.Point(285, 8)
        Me.lblWeighting.Name = "lblWeighting"
        Me.lblWeighting.TabIndex = 2
        Me.lblWeighting.Text = "(0 - 1)"
        '
        'chkEnableBonus
        '
        Me.chkEnableBonus.AutoSize = True
        Me.chkEnableBonus.Location = New System.Drawing.Point(5, 30)
        Me.chkEnableBonus.Name = "chkEnableBonus"
        Me.chkEnableBonus.TabIndex = 3
        Me.chkEnableBonus.Text = "Enable bonus scheme"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Min. Production Hours for Bonus (per week)"
        '
        'numReqHoursForBonus
        '
        Me.numReqHoursForBonus.DecimalPlaces = 2
        Me.numReqHoursForBonus.Location = New System.Drawing.Point(300, 55)
        Me.numReqHoursForBonus.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numReqHoursForBonus.Name = "numReqHoursForBonus"
        Me.numReqHoursForBonus.Size = New System.Drawing.Size(70, 20)
        Me.numReqHoursForBonus.TabIndex = 5
        Me.numReqHoursForBonus.Tag = "ReqHoursForBonus"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Bonus Hourly Rate"
        '
        'numBonusRate
        '
        Me.numBonusRate.DecimalPlaces = 2
        Me.numBonusRate.Location = New System.Drawing.Point(300, 79)
        Me.numBonusRate.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numBonusRate.Name = "numBonusRate"
        Me.numBonusRate.Size = New System.Drawing.Size(70, 20)
        Me.numBonusRate.TabIndex = 7
        Me.numBonusRate.Tag = "BonusHourlyRate"
        '
        'panOverview
        '
        Me.panOverview.Controls.Add(Me.panProductiveFigures)
        Me.panOverview.Controls.Add(Me.txtWeeklyWage)
        Me.panOverview.Controls.Add(Me.Label9)
        Me.panOverview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOverview.Location = New System.Drawing.Point(380, 116)
        Me.panOverview.Name = "panOverview"
        Me.panOverview.Size = New System.Drawing.Size(390, 112)
        Me.panOverview.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Weekly Wage (incl. super)"
        '
        'txtWeeklyWage
        '
        Me.txtWeeklyWage.Location = New System.Drawing.Point(210, 5)
        Me.txtWeeklyWage.Name = "txtWeeklyWage"
        Me.txtWeeklyWage.ReadOnly = True
        Me.txtWeeklyWage.Size = New System.Drawing.Size(90, 20)
        Me.txtWeeklyWage.TabIndex = 1
        Me.txtWeeklyWage.TabStop = False
        '
        'panProductiveFigures
        '
        Me.panProductiveFigures.Controls.Add(Me.txtLabourProfitMargin)
        Me.panProductiveFigures.Controls.Add(Me.Label23)
        Me.panProductiveFigures.Controls.Add(Me.txtTargetLabourSales)
        Me.panProductiveFigures.Controls.Add(Me.Label22)
        Me.panProductiveFigures.Controls.Add(Me.txtDailyWeightedHours)
        Me.panProductiveFigures.Controls.Add(Me.Label11)
        Me.panProductiveFigures.Controls.Add(Me.txtWeightedWeeklyHours)
        Me.panProductiveFigures.Controls.Add(Me.Label8)
        Me.panProductiveFigures.Location = New System.Drawing.Point(0, 28)
        Me.panProductiveFigures.Name = "panProductiveFigures"
        Me.panProductiveFigures.Size = New System.Drawing.Size(388, 82)
        Me.panProductiveFigures.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Weighted Weekly Hours"
        '
        'txtWeightedWeeklyHours
        '
        Me.txtWeightedWeeklyHours.Location = New System.Drawing.Point(210, 0)
        Me.txtWeightedWeeklyHours.Name = "txtWeightedWeeklyHours"
        Me.txtWeightedWeeklyHours.ReadOnly = True
        Me.txtWeightedWeeklyHours.Size = New System.Drawing.Size(90, 20)
        Me.txtWeightedWeeklyHours.TabIndex = 1
        Me.txtWeightedWeeklyHours.TabStop = False
        Me.txtWeightedWeeklyHours.Tag = "ReqHoursPerWeek"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Daily Weighted Hours"
        '
        'txtDailyWeightedHours
        '
        Me.txtDailyWeightedHours.Location = New System.Drawing.Point(210, 20)
        Me.txtDailyWeightedHours.Name = "txtDailyWeightedHours"
        Me.txtDailyWeightedHours.ReadOnly = True
        Me.txtDailyWeightedHours.Size = New System.Drawing.Size(90, 20)
        Me.txtDailyWeightedHours.TabIndex = 3
        Me.txtDailyWeightedHours.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Target Labour Sales (per week)"
        '
        'txtTargetLabourSales
        '
        Me.txtTargetLabourSales.Location = New System.Drawing.Point(210, 40)
        Me.txtTargetLabourSales.Name = "txtTargetLabourSales"
        Me.txtTargetLabourSales.ReadOnly = True
        Me.txtTargetLabourSales.Size = New System.Drawing.Size(90, 20)
        Me.txtTargetLabourSales.TabIndex = 5
        Me.txtTargetLabourSales.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Labour Profit Margin"
        '
        'txtLabourProfitMargin
        '
        Me.txtLabourProfitMargin.Location = New System.Drawing.Point(210, 60)
        Me.txtLabourProfitMargin.Name = "txtLabourProfitMargin"
        Me.txtLabourProfitMargin.ReadOnly = True
        Me.txtLabourProfitMargin.Size = New System.Drawing.Size(90, 20)
        Me.txtLabourProfitMargin.TabIndex = 7
        Me.txtLabourProfitMargin.TabStop = False
        '
        'tabsMain
        '
        Me.tabsMain.Controls.Add(Me.tabRateHourly)
        Me.tabsMain.Controls.Add(Me.tabRatePercentage)
        Me.tabsMain.Controls.Add(Me.tabRoster)
        Me.tabsMain.Controls.Add(Me.tabCalendar)
        Me.tabsMain.Controls.Add(Me.tabNotes)
        Me.tabsMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabsMain.Location = New System.Drawing.Point(8, 236)
        Me.tabsMain.Name = "tabsMain"
        Me.tabsMain.Size = New System.Drawing.Size(764, 322)
        Me.tabsMain.TabIndex = 19
        '
        'tabRateHourly
        '
        Me.tabRateHourly.Controls.Add(Me.panRates)
        Me.tabRateHourly.Controls.Add(Me.numOTMultiplier)
        Me.tabRateHourly.Controls.Add(Me.Label4)
        Me.tabRateHourly.Controls.Add(Me.txtTotalRate)
        Me.tabRateHourly.Controls.Add(Me.Label28)
        Me.tabRateHourly.Controls.Add(Me.lblBenefitHourlyRate)
        Me.tabRateHourly.Controls.Add(Me.Label26)
        Me.tabRateHourly.Controls.Add(Me.numHourlySuper)
        Me.tabRateHourly.Controls.Add(Me.Label7)
        Me.tabRateHourly.Controls.Add(Me.numHourlyRate)
        Me.tabRateHourly.Controls.Add(Me.Label6)
        Me.tabRateHourly.Location = New System.Drawing.Point(4, 22)
        Me.tabRateHourly.Name = "tabRateHourly"
        Me.tabRateHourly.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRateHourly.Size = New System.Drawing.Size(756, 296)
        Me.tabRateHourly.Text = "Hourly Rate"
        Me.tabRateHourly.UseVisualStyleBackColor = True
        '
        'tabRatePercentage
        '
        Me.tabRatePercentage.Controls.Add(Me.Label37)
        Me.tabRatePercentage.Controls.Add(Me.txtDeptRate2)
        Me.tabRatePercentage.Controls.Add(Me.Label36)
        Me.tabRatePercentage.Controls.Add(Me.Label35)
        Me.tabRatePercentage.Controls.Add(Me.numPercentageSuper)
        Me.tabRatePercentage.Controls.Add(Me.Label34)
        Me.tabRatePercentage.Controls.Add(Me.Label33)
        Me.tabRatePercentage.Controls.Add(Me.numPayPercentage)
        Me.tabRatePercentage.Controls.Add(Me.Label32)
        Me.tabRatePercentage.Location = New System.Drawing.Point(4, 22)
        Me.tabRatePercentage.Name = "tabRatePercentage"
        Me.tabRatePercentage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRatePercentage.Size = New System.Drawing.Size(756, 296)
        Me.tabRatePercentage.Text = "Percentage Pay"
        Me.tabRatePercentage.UseVisualStyleBackColor = True
        '
        'tabRoster
        '
        Me.tabRoster.Controls.Add(Me.rbBreakType2)
        Me.tabRoster.Controls.Add(Me.rbBreakType1)
        Me.tabRoster.Controls.Add(Me.numBreakMinutes)
        Me.tabRoster.Controls.Add(Me.Label21)
        Me.tabRoster.Controls.Add(Me.numMinHoursForBreak)
        Me.tabRoster.Controls.Add(Me.Label17)
        Me.tabRoster.Controls.Add(Me.panRoster)
        Me.tabRoster.Location = New System.Drawing.Point(4, 22)
        Me.tabRoster.Name = "tabRoster"
        Me.tabRoster.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRoster.Size = New System.Drawing.Size(756, 296)
        Me.tabRoster.Text = "Roster"
        Me.tabRoster.UseVisualStyleBackColor = True
        '
        'tabCalendar
        '
        Me.tabCalendar.Controls.Add(Me.pnlPayableHours)
        Me.tabCalendar.Controls.Add(Me.grdCalendar)
        Me.tabCalendar.Controls.Add(Me.TableLayoutPanel1)
        Me.tabCalendar.Controls.Add(Me.butForwardMonth)
        Me.tabCalendar.Controls.Add(Me.lblCalendarMY)
        Me.tabCalendar.Controls.Add(Me.butBackMonth)
        Me.tabCalendar.Location = New System.Drawing.Point(4, 22)
        Me.tabCalendar.Name = "tabCalendar"
        Me.tabCalendar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCalendar.Size = New System.Drawing.Size(756, 296)
        Me.tabCalendar.Text = "Leave Calendar"
        Me.tabCalendar.UseVisualStyleBackColor = True
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.txtNotes)
        Me.tabNotes.Controls.Add(Me.lnkInsertDateTime)
        Me.tabNotes.Controls.Add(Me.dtEmploymentEnd)
        Me.tabNotes.Controls.Add(Me.chkEmploymentEnd)
        Me.tabNotes.Controls.Add(Me.Label30)
        Me.tabNotes.Controls.Add(Me.dtEmploymentStart)
        Me.tabNotes.Controls.Add(Me.chkEmploymentStart)
        Me.tabNotes.Controls.Add(Me.Label29)
        Me.tabNotes.Location = New System.Drawing.Point(4, 22)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNotes.Size = New System.Drawing.Size(756, 296)
        Me.tabNotes.Text = "Notes"
        Me.tabNotes.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Hourly Rate"
        '
        'numHourlyRate
        '
        Me.numHourlyRate.DecimalPlaces = 2
        Me.numHourlyRate.Location = New System.Drawing.Point(160, 9)
        Me.numHourlyRate.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numHourlyRate.Name = "numHourlyRate"
        Me.numHourlyRate.Size = New System.Drawing.Size(80, 20)
        Me.numHourlyRate.TabIndex = 1
        Me.numHourlyRate.Tag = "HourlyRate"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Superannuation %"
        '
        'numHourlySuper
        '
        Me.numHourlySuper.DecimalPlaces = 2
        Me.numHourlySuper.Location = New System.Drawing.Point(160, 35)
        Me.numHourlySuper.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numHourlySuper.Name = "numHourlySuper"
        Me.numHourlySuper.Size = New System.Drawing.Size(80, 20)
        Me.numHourlySuper.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 64)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Super per hour"
        '
        'lblBenefitHourlyRate
        '
        Me.lblBenefitHourlyRate.Location = New System.Drawing.Point(160, 64)
        Me.lblBenefitHourlyRate.Name = "lblBenefitHourlyRate"
        Me.lblBenefitHourlyRate.Size = New System.Drawing.Size(150, 18)
        Me.lblBenefitHourlyRate.TabIndex = 5
        Me.lblBenefitHourlyRate.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Total Hourly Rate"
        '
        'txtTotalRate
        '
        Me.txtTotalRate.Location = New System.Drawing.Point(160, 87)
        Me.txtTotalRate.Name = "txtTotalRate"
        Me.txtTotalRate.ReadOnly = True
        Me.txtTotalRate.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalRate.TabIndex = 7
        Me.txtTotalRate.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Overtime Multiplier"
        '
        'numOTMultiplier
        '
        Me.numOTMultiplier.DecimalPlaces = 2
        Me.numOTMultiplier.Location = New System.Drawing.Point(160, 113)
        Me.numOTMultiplier.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numOTMultiplier.Name = "numOTMultiplier"
        Me.numOTMultiplier.Size = New System.Drawing.Size(80, 20)
        Me.numOTMultiplier.TabIndex = 9
        Me.numOTMultiplier.Tag = "OvertimeMultiplier"
        Me.numOTMultiplier.Value = New Decimal(New Integer() {15, 0, 0, 65536})
        '
        'panRates
        '
        Me.panRates.Controls.Add(Me.lblMaxPercentage)
        Me.panRates.Controls.Add(Me.Label12)
        Me.panRates.Controls.Add(Me.txtMaxRate)
        Me.panRates.Controls.Add(Me.Label27)
        Me.panRates.Controls.Add(Me.txtDeptRate)
        Me.panRates.Controls.Add(Me.Label24)
        Me.panRates.Controls.Add(Me.Label19)
        Me.panRates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panRates.Location = New System.Drawing.Point(330, 6)
        Me.panRates.Name = "panRates"
        Me.panRates.Size = New System.Drawing.Size(410, 110)
        Me.panRates.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Department Rates"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Department Labour Rate"
        '
        'txtDeptRate
        '
        Me.txtDeptRate.Location = New System.Drawing.Point(220, 27)
        Me.txtDeptRate.Name = "txtDeptRate"
        Me.txtDeptRate.ReadOnly = True
        Me.txtDeptRate.Size = New System.Drawing.Size(90, 20)
        Me.txtDeptRate.TabIndex = 2
        Me.txtDeptRate.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Maximum Recommended Hourly Rate"
        '
        'txtMaxRate
        '
        Me.txtMaxRate.Location = New System.Drawing.Point(220, 53)
        Me.txtMaxRate.Name = "txtMaxRate"
        Me.txtMaxRate.ReadOnly = True
        Me.txtMaxRate.Size = New System.Drawing.Size(90, 20)
        Me.txtMaxRate.TabIndex = 4
        Me.txtMaxRate.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Max. share of department rate"
        '
        'lblMaxPercentage
        '
        Me.lblMaxPercentage.Location = New System.Drawing.Point(220, 82)
        Me.lblMaxPercentage.Name = "lblMaxPercentage"
        Me.lblMaxPercentage.Size = New System.Drawing.Size(60, 18)
        Me.lblMaxPercentage.TabIndex = 6
        Me.lblMaxPercentage.Text = "33%"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Pay Percentage"
        '
        'numPayPercentage
        '
        Me.numPayPercentage.DecimalPlaces = 2
        Me.numPayPercentage.Location = New System.Drawing.Point(160, 9)
        Me.numPayPercentage.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numPayPercentage.Name = "numPayPercentage"
        Me.numPayPercentage.Size = New System.Drawing.Size(80, 20)
        Me.numPayPercentage.TabIndex = 1
        Me.numPayPercentage.Tag = "PayPercentage"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(245, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "% of labour sales"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Superannuation %"
        '
        'numPercentageSuper
        '
        Me.numPercentageSuper.DecimalPlaces = 2
        Me.numPercentageSuper.Location = New System.Drawing.Point(160, 35)
        Me.numPercentageSuper.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numPercentageSuper.Name = "numPercentageSuper"
        Me.numPercentageSuper.Size = New System.Drawing.Size(80, 20)
        Me.numPercentageSuper.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(245, 38)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "%"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 64)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "Department Labour Rate"
        '
        'txtDeptRate2
        '
        Me.txtDeptRate2.Location = New System.Drawing.Point(160, 61)
        Me.txtDeptRate2.Name = "txtDeptRate2"
        Me.txtDeptRate2.ReadOnly = True
        Me.txtDeptRate2.Size = New System.Drawing.Size(80, 20)
        Me.txtDeptRate2.TabIndex = 7
        Me.txtDeptRate2.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "The employee is paid a percentage of the labour sold."
        '
        'panRoster
        '
        Me.panRoster.Controls.Add(Me.txtWeeklyHours)
        Me.panRoster.Controls.Add(Me.Label16)
        Me.panRoster.Controls.Add(Me.txtWorkingDays)
        Me.panRoster.Controls.Add(Me.Label5)
        Me.panRoster.Controls.Add(Me.numSatOTHrs)
        Me.panRoster.Controls.Add(Me.txtSatHrs)
        Me.panRoster.Controls.Add(Me.dtSatTo)
        Me.panRoster.Controls.Add(Me.dtSatFrom)
        Me.panRoster.Controls.Add(Me.chkSat)
        Me.panRoster.Controls.Add(Me.numFriOTHrs)
        Me.panRoster.Controls.Add(Me.txtFriHrs)
        Me.panRoster.Controls.Add(Me.dtFriTo)
        Me.panRoster.Controls.Add(Me.dtFriFrom)
        Me.panRoster.Controls.Add(Me.chkFri)
        Me.panRoster.Controls.Add(Me.numThuOTHrs)
        Me.panRoster.Controls.Add(Me.txtThuHrs)
        Me.panRoster.Controls.Add(Me.dtThuTo)
        Me.panRoster.Controls.Add(Me.dtThuFrom)
        Me.panRoster.Controls.Add(Me.chkThu)
        Me.panRoster.Controls.Add(Me.numWedOTHrs)
        Me.panRoster.Controls.Add(Me.txtWedHrs)
        Me.panRoster.Controls.Add(Me.dtWedTo)
        Me.panRoster.Controls.Add(Me.dtWedFrom)
        Me.panRoster.Controls.Add(Me.chkWed)
        Me.panRoster.Controls.Add(Me.numTueOTHrs)
        Me.panRoster.Controls.Add(Me.txtTueHrs)
        Me.panRoster.Controls.Add(Me.dtTueTo)
        Me.panRoster.Controls.Add(Me.dtTueFrom)
        Me.panRoster.Controls.Add(Me.chkTue)
        Me.panRoster.Controls.Add(Me.numMonOTHrs)
        Me.panRoster.Controls.Add(Me.txtMonHrs)
        Me.panRoster.Controls.Add(Me.dtMonTo)
        Me.panRoster.Controls.Add(Me.dtMonFrom)
        Me.panRoster.Controls.Add(Me.chkMon)
        Me.panRoster.Controls.Add(Me.numSunOTHrs)
        Me.panRoster.Controls.Add(Me.txtSunHrs)
        Me.panRoster.Controls.Add(Me.dtSunTo)
        Me.panRoster.Controls.Add(Me.dtSunFrom)
        Me.panRoster.Controls.Add(Me.chkSun)
        Me.panRoster.Controls.Add(Me.Label44)
        Me.panRoster.Controls.Add(Me.Label42)
        Me.panRoster.Controls.Add(Me.Label41)
        Me.panRoster.Controls.Add(Me.Label38)
        Me.panRoster.Location = New System.Drawing.Point(4, 4)
        Me.panRoster.Name = "panRoster"
        Me.panRoster.Size = New System.Drawing.Size(440, 226)
        Me.panRoster.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(100, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Start"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(200, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Finish"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(300, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Std Hrs"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(368, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "OT Hrs"
        '
        'chkSun
        '
        Me.chkSun.AutoSize = True
        Me.chkSun.Location = New System.Drawing.Point(5, 23)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.TabIndex = 4
        Me.chkSun.Text = "Sunday"
        '
        'dtSunFrom
        '
        Me.dtSunFrom.CustomFormat = "h:mm tt"
        Me.dtSunFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunFrom.Location = New System.Drawing.Point(100, 22)
        Me.dtSunFrom.Name = "dtSunFrom"
        Me.dtSunFrom.ShowUpDown = True
        Me.dtSunFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtSunFrom.TabIndex = 5
        Me.dtSunFrom.Tag = "SunStartTime"
        '
        'dtSunTo
        '
        Me.dtSunTo.CustomFormat = "h:mm tt"
        Me.dtSunTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunTo.Location = New System.Drawing.Point(200, 22)
        Me.dtSunTo.Name = "dtSunTo"
        Me.dtSunTo.ShowUpDown = True
        Me.dtSunTo.Size = New System.Drawing.Size(95, 20)
        Me.dtSunTo.TabIndex = 6
        Me.dtSunTo.Tag = "SunEndTime"
        '
        'txtSunHrs
        '
        Me.txtSunHrs.Location = New System.Drawing.Point(300, 22)
        Me.txtSunHrs.Name = "txtSunHrs"
        Me.txtSunHrs.ReadOnly = True
        Me.txtSunHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtSunHrs.TabIndex = 7
        Me.txtSunHrs.TabStop = False
        Me.txtSunHrs.Tag = "SunHrs"
        '
        'numSunOTHrs
        '
        Me.numSunOTHrs.DecimalPlaces = 2
        Me.numSunOTHrs.Location = New System.Drawing.Point(368, 22)
        Me.numSunOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numSunOTHrs.Name = "numSunOTHrs"
        Me.numSunOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numSunOTHrs.TabIndex = 8
        Me.numSunOTHrs.Tag = "SunOTHrs"
        '
        'chkMon
        '
        Me.chkMon.AutoSize = True
        Me.chkMon.Location = New System.Drawing.Point(5, 47)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.TabIndex = 9
        Me.chkMon.Text = "Monday"
        '
        'dtMonFrom
        '
        Me.dtMonFrom.CustomFormat = "h:mm tt"
        Me.dtMonFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonFrom.Location = New System.Drawing.Point(100, 46)
        Me.dtMonFrom.Name = "dtMonFrom"
        Me.dtMonFrom.ShowUpDown = True
        Me.dtMonFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtMonFrom.TabIndex = 10
        Me.dtMonFrom.Tag = "MonStartTime"
        '
        'dtMonTo
        '
        Me.dtMonTo.CustomFormat = "h:mm tt"
        Me.dtMonTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonTo.Location = New System.Drawing.Point(200, 46)
        Me.dtMonTo.Name = "dtMonTo"
        Me.dtMonTo.ShowUpDown = True
        Me.dtMonTo.Size = New System.Drawing.Size(95, 20)
        Me.dtMonTo.TabIndex = 11
        Me.dtMonTo.Tag = "MonEndTime"
        '
        'txtMonHrs
        '
        Me.txtMonHrs.Location = New System.Drawing.Point(300, 46)
        Me.txtMonHrs.Name = "txtMonHrs"
        Me.txtMonHrs.ReadOnly = True
        Me.txtMonHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtMonHrs.TabIndex = 12
        Me.txtMonHrs.TabStop = False
        Me.txtMonHrs.Tag = "MonHrs"
        '
        'numMonOTHrs
        '
        Me.numMonOTHrs.DecimalPlaces = 2
        Me.numMonOTHrs.Location = New System.Drawing.Point(368, 46)
        Me.numMonOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numMonOTHrs.Name = "numMonOTHrs"
        Me.numMonOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numMonOTHrs.TabIndex = 13
        Me.numMonOTHrs.Tag = "MonOTHrs"
        '
        'chkTue
        '
        Me.chkTue.AutoSize = True
        Me.chkTue.Location = New System.Drawing.Point(5, 71)
        Me.chkTue.Name = "chkTue"
        Me.chkTue.TabIndex = 14
        Me.chkTue.Text = "Tuesday"
        '
        'dtTueFrom
        '
        Me.dtTueFrom.CustomFormat = "h:mm tt"
        Me.dtTueFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueFrom.Location = New System.Drawing.Point(100, 70)
        Me.dtTueFrom.Name = "dtTueFrom"
        Me.dtTueFrom.ShowUpDown = True
        Me.dtTueFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtTueFrom.TabIndex = 15
        Me.dtTueFrom.Tag = "TueStartTime"
        '
        'dtTueTo
        '
        Me.dtTueTo.CustomFormat = "h:mm tt"
        Me.dtTueTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueTo.Location = New System.Drawing.Point(200, 70)
        Me.dtTueTo.Name = "dtTueTo"
        Me.dtTueTo.ShowUpDown = True
        Me.dtTueTo.Size = New System.Drawing.Size(95, 20)
        Me.dtTueTo.TabIndex = 16
        Me.dtTueTo.Tag = "TueEndTime"
        '
        'txtTueHrs
        '
        Me.txtTueHrs.Location = New System.Drawing.Point(300, 70)
        Me.txtTueHrs.Name = "txtTueHrs"
        Me.txtTueHrs.ReadOnly = True
        Me.txtTueHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtTueHrs.TabIndex = 17
        Me.txtTueHrs.TabStop = False
        Me.txtTueHrs.Tag = "TueHrs"
        '
        'numTueOTHrs
        '
        Me.numTueOTHrs.DecimalPlaces = 2
        Me.numTueOTHrs.Location = New System.Drawing.Point(368, 70)
        Me.numTueOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numTueOTHrs.Name = "numTueOTHrs"
        Me.numTueOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numTueOTHrs.TabIndex = 18
        Me.numTueOTHrs.Tag = "TueOTHrs"
        '
        'chkWed
        '
        Me.chkWed.AutoSize = True
        Me.chkWed.Location = New System.Drawing.Point(5, 95)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.TabIndex = 19
        Me.chkWed.Text = "Wednesday"
        '
        'dtWedFrom
        '
        Me.dtWedFrom.CustomFormat = "h:mm tt"
        Me.dtWedFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedFrom.Location = New System.Drawing.Point(100, 94)
        Me.dtWedFrom.Name = "dtWedFrom"
        Me.dtWedFrom.ShowUpDown = True
        Me.dtWedFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtWedFrom.TabIndex = 20
        Me.dtWedFrom.Tag = "WedStartTime"
        '
        'dtWedTo
        '
        Me.dtWedTo.CustomFormat = "h:mm tt"
        Me.dtWedTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedTo.Location = New System.Drawing.Point(200, 94)
        Me.dtWedTo.Name = "dtWedTo"
        Me.dtWedTo.ShowUpDown = True
        Me.dtWedTo.Size = New System.Drawing.Size(95, 20)
        Me.dtWedTo.TabIndex = 21
        Me.dtWedTo.Tag = "WedEndTime"
        '
        'txtWedHrs
        '
        Me.txtWedHrs.Location = New System.Drawing.Point(300, 94)
        Me.txtWedHrs.Name = "txtWedHrs"
        Me.txtWedHrs.ReadOnly = True
        Me.txtWedHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtWedHrs.TabIndex = 22
        Me.txtWedHrs.TabStop = False
        Me.txtWedHrs.Tag = "WedHrs"
        '
        'numWedOTHrs
        '
        Me.numWedOTHrs.DecimalPlaces = 2
        Me.numWedOTHrs.Location = New System.Drawing.Point(368, 94)
        Me.numWedOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numWedOTHrs.Name = "numWedOTHrs"
        Me.numWedOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numWedOTHrs.TabIndex = 23
        Me.numWedOTHrs.Tag = "WedOTHrs"
        '
        'chkThu
        '
        Me.chkThu.AutoSize = True
        Me.chkThu.Location = New System.Drawing.Point(5, 119)
        Me.chkThu.Name = "chkThu"
        Me.chkThu.TabIndex = 24
        Me.chkThu.Text = "Thursday"
        '
        'dtThuFrom
        '
        Me.dtThuFrom.CustomFormat = "h:mm tt"
        Me.dtThuFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuFrom.Location = New System.Drawing.Point(100, 118)
        Me.dtThuFrom.Name = "dtThuFrom"
        Me.dtThuFrom.ShowUpDown = True
        Me.dtThuFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtThuFrom.TabIndex = 25
        Me.dtThuFrom.Tag = "ThuStartTime"
        '
        'dtThuTo
        '
        Me.dtThuTo.CustomFormat = "h:mm tt"
        Me.dtThuTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuTo.Location = New System.Drawing.Point(200, 118)
        Me.dtThuTo.Name = "dtThuTo"
        Me.dtThuTo.ShowUpDown = True
        Me.dtThuTo.Size = New System.Drawing.Size(95, 20)
        Me.dtThuTo.TabIndex = 26
        Me.dtThuTo.Tag = "ThuEndTime"
        '
        'txtThuHrs
        '
        Me.txtThuHrs.Location = New System.Drawing.Point(300, 118)
        Me.txtThuHrs.Name = "txtThuHrs"
        Me.txtThuHrs.ReadOnly = True
        Me.txtThuHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtThuHrs.TabIndex = 27
        Me.txtThuHrs.TabStop = False
        Me.txtThuHrs.Tag = "ThuHrs"
        '
        'numThuOTHrs
        '
        Me.numThuOTHrs.DecimalPlaces = 2
        Me.numThuOTHrs.Location = New System.Drawing.Point(368, 118)
        Me.numThuOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numThuOTHrs.Name = "numThuOTHrs"
        Me.numThuOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numThuOTHrs.TabIndex = 28
        Me.numThuOTHrs.Tag = "ThuOTHrs"
        '
        'chkFri
        '
        Me.chkFri.AutoSize = True
        Me.chkFri.Location = New System.Drawing.Point(5, 143)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.TabIndex = 29
        Me.chkFri.Text = "Friday"
        '
        'dtFriFrom
        '
        Me.dtFriFrom.CustomFormat = "h:mm tt"
        Me.dtFriFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriFrom.Location = New System.Drawing.Point(100, 142)
        Me.dtFriFrom.Name = "dtFriFrom"
        Me.dtFriFrom.ShowUpDown = True
        Me.dtFriFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtFriFrom.TabIndex = 30
        Me.dtFriFrom.Tag = "FriStartTime"
        '
        'dtFriTo
        '
        Me.dtFriTo.CustomFormat = "h:mm tt"
        Me.dtFriTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriTo.Location = New System.Drawing.Point(200, 142)
        Me.dtFriTo.Name = "dtFriTo"
        Me.dtFriTo.ShowUpDown = True
        Me.dtFriTo.Size = New System.Drawing.Size(95, 20)
        Me.dtFriTo.TabIndex = 31
        Me.dtFriTo.Tag = "FriEndTime"
        '
        'txtFriHrs
        '
        Me.txtFriHrs.Location = New System.Drawing.Point(300, 142)
        Me.txtFriHrs.Name = "txtFriHrs"
        Me.txtFriHrs.ReadOnly = True
        Me.txtFriHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtFriHrs.TabIndex = 32
        Me.txtFriHrs.TabStop = False
        Me.txtFriHrs.Tag = "FriHrs"
        '
        'numFriOTHrs
        '
        Me.numFriOTHrs.DecimalPlaces = 2
        Me.numFriOTHrs.Location = New System.Drawing.Point(368, 142)
        Me.numFriOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numFriOTHrs.Name = "numFriOTHrs"
        Me.numFriOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numFriOTHrs.TabIndex = 33
        Me.numFriOTHrs.Tag = "FriOTHrs"
        '
        'chkSat
        '
        Me.chkSat.AutoSize = True
        Me.chkSat.Location = New System.Drawing.Point(5, 167)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.TabIndex = 34
        Me.chkSat.Text = "Saturday"
        '
        'dtSatFrom
        '
        Me.dtSatFrom.CustomFormat = "h:mm tt"
        Me.dtSatFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatFrom.Location = New System.Drawing.Point(100, 166)
        Me.dtSatFrom.Name = "dtSatFrom"
        Me.dtSatFrom.ShowUpDown = True
        Me.dtSatFrom.Size = New System.Drawing.Size(95, 20)
        Me.dtSatFrom.TabIndex = 35
        Me.dtSatFrom.Tag = "SatStartTime"
        '
        'dtSatTo
        '
        Me.dtSatTo.CustomFormat = "h:mm tt"
        Me.dtSatTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatTo.Location = New System.Drawing.Point(200, 166)
        Me.dtSatTo.Name = "dtSatTo"
        Me.dtSatTo.ShowUpDown = True
        Me.dtSatTo.Size = New System.Drawing.Size(95, 20)
        Me.dtSatTo.TabIndex = 36
        Me.dtSatTo.Tag = "SatEndTime"
        '
        'txtSatHrs
        '
        Me.txtSatHrs.Location = New System.Drawing.Point(300, 166)
        Me.txtSatHrs.Name = "txtSatHrs"
        Me.txtSatHrs.ReadOnly = True
        Me.txtSatHrs.Size = New System.Drawing.Size(60, 20)
        Me.txtSatHrs.TabIndex = 37
        Me.txtSatHrs.TabStop = False
        Me.txtSatHrs.Tag = "SatHrs"
        '
        'numSatOTHrs
        '
        Me.numSatOTHrs.DecimalPlaces = 2
        Me.numSatOTHrs.Location = New System.Drawing.Point(368, 166)
        Me.numSatOTHrs.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numSatOTHrs.Name = "numSatOTHrs"
        Me.numSatOTHrs.Size = New System.Drawing.Size(60, 20)
        Me.numSatOTHrs.TabIndex = 38
        Me.numSatOTHrs.Tag = "SatOTHrs"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Working Days"
        '
        'txtWorkingDays
        '
        Me.txtWorkingDays.Location = New System.Drawing.Point(100, 197)
        Me.txtWorkingDays.Name = "txtWorkingDays"
        Me.txtWorkingDays.ReadOnly = True
        Me.txtWorkingDays.Size = New System.Drawing.Size(60, 20)
        Me.txtWorkingDays.TabIndex = 40
        Me.txtWorkingDays.TabStop = False
        Me.txtWorkingDays.Tag = "WorkingDays"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(200, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Weekly Hours"
        '
        'txtWeeklyHours
        '
        Me.txtWeeklyHours.Location = New System.Drawing.Point(300, 197)
        Me.txtWeeklyHours.Name = "txtWeeklyHours"
        Me.txtWeeklyHours.ReadOnly = True
        Me.txtWeeklyHours.Size = New System.Drawing.Size(60, 20)
        Me.txtWeeklyHours.TabIndex = 42
        Me.txtWeeklyHours.TabStop = False
        Me.txtWeeklyHours.Tag = "PaidHoursPerWeek"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(460, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Min. hours worked for a break"
        '
        'numMinHoursForBreak
        '
        Me.numMinHoursForBreak.DecimalPlaces = 2
        Me.numMinHoursForBreak.Location = New System.Drawing.Point(660, 7)
        Me.numMinHoursForBreak.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numMinHoursForBreak.Name = "numMinHoursForBreak"
        Me.numMinHoursForBreak.Size = New System.Drawing.Size(60, 20)
        Me.numMinHoursForBreak.TabIndex = 2
        Me.numMinHoursForBreak.Tag = "MinHoursForBreak"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(460, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Break (minutes)"
        '
        'numBreakMinutes
        '
        Me.numBreakMinutes.DecimalPlaces = 0
        Me.numBreakMinutes.Location = New System.Drawing.Point(660, 33)
        Me.numBreakMinutes.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numBreakMinutes.Name = "numBreakMinutes"
        Me.numBreakMinutes.Size = New System.Drawing.Size(60, 20)
        Me.numBreakMinutes.TabIndex = 4
        '
        'rbBreakType1
        '
        Me.rbBreakType1.AutoSize = True
        Me.rbBreakType1.Checked = True
        Me.rbBreakType1.Location = New System.Drawing.Point(460, 62)
        Me.rbBreakType1.Name = "rbBreakType1"
        Me.rbBreakType1.TabIndex = 5
        Me.rbBreakType1.Text = "Fixed break, deducted from worked hours"
        '
        'rbBreakType2
        '
        Me.rbBreakType2.AutoSize = True
        Me.rbBreakType2.Location = New System.Drawing.Point(460, 84)
        Me.rbBreakType2.Name = "rbBreakType2"
        Me.rbBreakType2.TabIndex = 6
        Me.rbBreakType2.Text = "Break is the time clocked off"
        '
        'butBackMonth
        '
        Me.butBackMonth.Location = New System.Drawing.Point(5, 5)
        Me.butBackMonth.Name = "butBackMonth"
        Me.butBackMonth.Size = New System.Drawing.Size(30, 26)
        Me.butBackMonth.TabIndex = 0
        Me.butBackMonth.Text = "<"
        '
        'lblCalendarMY
        '
        Me.lblCalendarMY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalendarMY.Location = New System.Drawing.Point(40, 5)
        Me.lblCalendarMY.Name = "lblCalendarMY"
        Me.lblCalendarMY.Size = New System.Drawing.Size(276, 26)
        Me.lblCalendarMY.TabIndex = 1
        Me.lblCalendarMY.Text = ""
        Me.lblCalendarMY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butForwardMonth
        '
        Me.butForwardMonth.Location = New System.Drawing.Point(321, 5)
        Me.butForwardMonth.Name = "butForwardMonth"
        Me.butForwardMonth.Size = New System.Drawing.Size(30, 26)
        Me.butForwardMonth.TabIndex = 2
        Me.butForwardMonth.Text = ">"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Controls.Add(Me.lblMon, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTue, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWed, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblThu, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFri, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSat, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSun, 6, 0)
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(350, 20)
        Me.TableLayoutPanel1.TabIndex = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        '
        'lblMon
        '
        Me.lblMon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMon.Name = "lblMon"
        Me.lblMon.TabIndex = 0
        Me.lblMon.Text = "Mon"
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTue
        '
        Me.lblTue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTue.Name = "lblTue"
        Me.lblTue.TabIndex = 1
        Me.lblTue.Text = "Tue"
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWed
        '
        Me.lblWed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWed.Name = "lblWed"
        Me.lblWed.TabIndex = 2
        Me.lblWed.Text = "Wed"
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThu
        '
        Me.lblThu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblThu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThu.Name = "lblThu"
        Me.lblThu.TabIndex = 3
        Me.lblThu.Text = "Thu"
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFri
        '
        Me.lblFri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFri.Name = "lblFri"
        Me.lblFri.TabIndex = 4
        Me.lblFri.Text = "Fri"
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSat
        '
        Me.lblSat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSat.Name = "lblSat"
        Me.lblSat.TabIndex = 5
        Me.lblSat.Text = "Sat"
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSun
        '
        Me.lblSun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSun.Name = "lblSun"
        Me.lblSun.TabIndex = 6
        Me.lblSun.Text = "Sun"
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdCalendar
        '
        Me.grdCalendar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Moday, Me.Tuesday, Me.Wednesday, Me.Thursday, Me.Friday, Me.Saturday, Me.sunday})
        Me.grdCalendar.AllowUserToAddRows = False
        Me.grdCalendar.AllowUserToDeleteRows = False
        Me.grdCalendar.AllowUserToResizeColumns = False
        Me.grdCalendar.AllowUserToResizeRows = False
        Me.grdCalendar.BackgroundColor = System.Drawing.Color.White
        Me.grdCalendar.ColumnHeadersVisible = False
        Me.grdCalendar.Location = New System.Drawing.Point(5, 57)
        Me.grdCalendar.Name = "grdCalendar"
        Me.grdCalendar.ReadOnly = True
        Me.grdCalendar.RowHeadersVisible = False
        Me.grdCalendar.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdCalendar.Size = New System.Drawing.Size(352, 188)
        Me.grdCalendar.TabIndex = 4
        Me.grdCalendar.RowTemplate.Height = 31
        '
        'Moday
        '
        Me.Moday.HeaderText = "Mon"
        Me.Moday.Name = "Moday"
        Me.Moday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Moday.Width = 50
        '
        'Tuesday
        '
        Me.Tuesday.HeaderText = "Tue"
        Me.Tuesday.Name = "Tuesday"
        Me.Tuesday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Tuesday.Width = 50
        '
        'Wednesday
        '
        Me.Wednesday.HeaderText = "Wed"
        Me.Wednesday.Name = "Wednesday"
        Me.Wednesday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Wednesday.Width = 50
        '
        'Thursday
        '
        Me.Thursday.HeaderText = "Thu"
        Me.Thursday.Name = "Thursday"
        Me.Thursday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Thursday.Width = 50
        '
        'Friday
        '
        Me.Friday.HeaderText = "Fri"
        Me.Friday.Name = "Friday"
        Me.Friday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Friday.Width = 50
        '
        'Saturday
        '
        Me.Saturday.HeaderText = "Sat"
        Me.Saturday.Name = "Saturday"
        Me.Saturday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Saturday.Width = 50
        '
        'sunday
        '
        Me.sunday.HeaderText = "Sun"
        Me.sunday.Name = "sunday"
        Me.sunday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.sunday.Width = 50
        '
        'pnlPayableHours
        '
        Me.pnlPayableHours.Controls.Add(Me.btnUnassign)
        Me.pnlPayableHours.Controls.Add(Me.btnAssign)
        Me.pnlPayableHours.Controls.Add(Me.txtPayableHours)
        Me.pnlPayableHours.Controls.Add(Me.lblPayableHours)
        Me.pnlPayableHours.Controls.Add(Me.butLeaveHelp)
        Me.pnlPayableHours.Controls.Add(Me.lstLeaveReason)
        Me.pnlPayableHours.Controls.Add(Me.Label18)
        Me.pnlPayableHours.Controls.Add(Me.Label20)
        Me.pnlPayableHours.Location = New System.Drawing.Point(370, 35)
        Me.pnlPayableHours.Name = "pnlPayableHours"
        Me.pnlPayableHours.Size = New System.Drawing.Size(370, 210)
        Me.pnlPayableHours.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Select one or more days on the calendar."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Reason for Leave"
        '
        'lstLeaveReason
        '
        Me.lstLeaveReason.Location = New System.Drawing.Point(5, 48)
        Me.lstLeaveReason.Name = "lstLeaveReason"
        Me.lstLeaveReason.Size = New System.Drawing.Size(250, 21)
        Me.lstLeaveReason.TabIndex = 2
        '
        'butLeaveHelp
        '
        Me.butLeaveHelp.Location = New System.Drawing.Point(262, 47)
        Me.butLeaveHelp.Name = "butLeaveHelp"
        Me.butLeaveHelp.Size = New System.Drawing.Size(26, 23)
        Me.butLeaveHelp.TabIndex = 3
        Me.butLeaveHelp.Text = "?"
        '
        'lblPayableHours
        '
        Me.lblPayableHours.AutoSize = True
        Me.lblPayableHours.Location = New System.Drawing.Point(5, 78)
        Me.lblPayableHours.Name = "lblPayableHours"
        Me.lblPayableHours.TabIndex = 4
        Me.lblPayableHours.Text = "Payable Hrs per Day"
        '
        'txtPayableHours
        '
        Me.txtPayableHours.Location = New System.Drawing.Point(5, 96)
        Me.txtPayableHours.Name = "txtPayableHours"
        Me.txtPayableHours.Size = New System.Drawing.Size(80, 20)
        Me.txtPayableHours.TabIndex = 5
        '
        'btnAssign
        '
        Me.btnAssign.Location = New System.Drawing.Point(5, 130)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(100, 28)
        Me.btnAssign.TabIndex = 6
        Me.btnAssign.Text = "Assign"
        '
        'btnUnassign
        '
        Me.btnUnassign.Location = New System.Drawing.Point(111, 130)
        Me.btnUnassign.Name = "btnUnassign"
        Me.btnUnassign.Size = New System.Drawing.Size(100, 28)
        Me.btnUnassign.TabIndex = 7
        Me.btnUnassign.Text = "Unassign"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Employment Start"
        '
        'chkEmploymentStart
        '
        Me.chkEmploymentStart.Location = New System.Drawing.Point(130, 9)
        Me.chkEmploymentStart.Name = "chkEmploymentStart"
        Me.chkEmploymentStart.Size = New System.Drawing.Size(16, 16)
        Me.chkEmploymentStart.TabIndex = 1
        '
        'dtEmploymentStart
        '
        Me.dtEmploymentStart.Enabled = False
        Me.dtEmploymentStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEmploymentStart.Location = New System.Drawing.Point(150, 7)
        Me.dtEmploymentStart.Name = "dtEmploymentStart"
        Me.dtEmploymentStart.Size = New System.Drawing.Size(110, 20)
        Me.dtEmploymentStart.TabIndex = 2
        Me.dtEmploymentStart.Tag = "DateEmploymentStart"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(290, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Employment End"
        '
        'chkEmploymentEnd
        '
        Me.chkEmploymentEnd.Location = New System.Drawing.Point(400, 9)
        Me.chkEmploymentEnd.Name = "chkEmploymentEnd"
        Me.chkEmploymentEnd.Size = New System.Drawing.Size(16, 16)
        Me.chkEmploymentEnd.TabIndex = 4
        '
        'dtEmploymentEnd
        '
        Me.dtEmploymentEnd.Enabled = False
        Me.dtEmploymentEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEmploymentEnd.Location = New System.Drawing.Point(420, 7)
        Me.dtEmploymentEnd.Name = "dtEmploymentEnd"
        Me.dtEmploymentEnd.Size = New System.Drawing.Size(110, 20)
        Me.dtEmploymentEnd.TabIndex = 5
        Me.dtEmploymentEnd.Tag = "DateEmploymentEnd"
        '
        'lnkInsertDateTime
        '
        Me.lnkInsertDateTime.AutoSize = True
        Me.lnkInsertDateTime.Location = New System.Drawing.Point(10, 38)
        Me.lnkInsertDateTime.Name = "lnkInsertDateTime"
        Me.lnkInsertDateTime.TabIndex = 6
        Me.lnkInsertDateTime.Text = "Insert Date/Time"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(10, 58)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(734, 230)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.Tag = "Notes"
        '
        'fEmployee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(780, 640)
        Me.Controls.Add(Me.panDock)
        Me.Controls.Add(Me.panEmployee)
        Me.Controls.Add(Me.rbDock)
        Me.Controls.Add(Me.rbEmployee)
        Me.Controls.Add(Me.panBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.AcceptButton = Me.butOk
        Me.CancelButton = Me.butCancel
        Me.Name = "fEmployee"
        Me.Text = "Employee"
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.panEmployee.ResumeLayout(False)
        Me.panEmployee.PerformLayout()
        Me.panDock.ResumeLayout(False)
        Me.panDock.PerformLayout()
        Me.panWorkshop.ResumeLayout(False)
        Me.panWorkshop.PerformLayout()
        CType(Me.numWeighting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReqHoursForBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBonusRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOverview.ResumeLayout(False)
        Me.panOverview.PerformLayout()
        Me.panProductiveFigures.ResumeLayout(False)
        Me.panProductiveFigures.PerformLayout()
        Me.tabsMain.ResumeLayout(False)
        Me.tabRateHourly.ResumeLayout(False)
        Me.tabRateHourly.PerformLayout()
        Me.tabRatePercentage.ResumeLayout(False)
        Me.tabRatePercentage.PerformLayout()
        Me.tabRoster.ResumeLayout(False)
        Me.tabRoster.PerformLayout()
        Me.tabCalendar.ResumeLayout(False)
        Me.tabCalendar.PerformLayout()
        Me.tabNotes.ResumeLayout(False)
        Me.tabNotes.PerformLayout()
        CType(Me.numHourlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHourlySuper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOTMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRates.ResumeLayout(False)
        Me.panRates.PerformLayout()
        CType(Me.numPayPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPercentageSuper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRoster.ResumeLayout(False)
        Me.panRoster.PerformLayout()
        CType(Me.numSunOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMonOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTueOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWedOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numThuOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFriOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSatOTHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinHoursForBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBreakMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPayableHours.ResumeLayout(False)
        Me.pnlPayableHours.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
