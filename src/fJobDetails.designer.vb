Partial Class fJobDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabsMain = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lstInsurer = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lstEstimatorName = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPayroll = New System.Windows.Forms.TabPage()
        Me.lblPayrollBalance = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblPayrollAdjusted = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblPayrollClaimed = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.grdPayData = New System.Windows.Forms.DataGridView()
        Me.lblPayrollFinalisedDate = New System.Windows.Forms.Label()
        Me.chkPayrollFinalised = New System.Windows.Forms.CheckBox()
        Me.chkLoanCar = New System.Windows.Forms.CheckBox()
        Me.lstColour = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lstVehicle = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRego = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numPartsReceived = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numPartsOrdered = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpDateOut = New System.Windows.Forms.DateTimePicker()
        Me.dtpDateIn = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lstJobType = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstStatus = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLabourTotal = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtJobTotal = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtMiscTotal = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtDaysToComplete = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtTargetHoursTotal = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtJobNum = New System.Windows.Forms.TextBox()
        Me.txtEstNum = New System.Windows.Forms.TextBox()
        Me.chkSup9 = New System.Windows.Forms.CheckBox()
        Me.grpTotals = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtSubletTotal = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtPartsTotal = New System.Windows.Forms.TextBox()
        Me.lstBadge = New System.Windows.Forms.ComboBox()
        Me.lstModel = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkReadyForPickup = New System.Windows.Forms.CheckBox()
        Me.grdTasks = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtBuildYear = New System.Windows.Forms.TextBox()
        Me.chkIsAuthorized = New System.Windows.Forms.CheckBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpFlags = New System.Windows.Forms.GroupBox()
        Me.lnkDateInvoiced = New System.Windows.Forms.LinkLabel()
        Me.chkIsInvoiced = New System.Windows.Forms.CheckBox()
        Me.lnkDatePickupReady = New System.Windows.Forms.LinkLabel()
        Me.lnkDateAuthorized = New System.Windows.Forms.LinkLabel()
        Me.chkFastTrack = New System.Windows.Forms.CheckBox()
        Me.chkNonDrivable = New System.Windows.Forms.CheckBox()
        Me.chkInWorkshop = New System.Windows.Forms.CheckBox()
        Me.splitTop = New System.Windows.Forms.SplitContainer()
        Me.dtpDateOutTarget = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkDateIn = New System.Windows.Forms.CheckBox()
        Me.chkDateOut = New System.Windows.Forms.CheckBox()
        Me.chkDateOutTarget = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lstOriginEMS = New System.Windows.Forms.ComboBox()
        Me.rbShowAllTasks = New System.Windows.Forms.RadioButton()
        Me.rbShowProductiveTasks = New System.Windows.Forms.RadioButton()
        Me.rbShowAdminTasks = New System.Windows.Forms.RadioButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lnkLoanCar = New System.Windows.Forms.LinkLabel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkExtractLabour = New System.Windows.Forms.CheckBox()
        Me.calPicker = New PPControls.Calendar()
        Me.lblTargetDateChangeCount = New System.Windows.Forms.Label()
        Me.lstCustomField = New System.Windows.Forms.ComboBox()
        Me.lnkCustomField = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tabsMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPayroll.SuspendLayout()
        CType(Me.grdPayData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPartsReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPartsOrdered, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTotals.SuspendLayout()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpFlags.SuspendLayout()
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTop.Panel1.SuspendLayout()
        Me.splitTop.Panel2.SuspendLayout()
        Me.splitTop.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'tabsMain
        '
        Me.tabsMain.Controls.Add(Me.TabPage1)
        Me.tabsMain.Controls.Add(Me.TabPage2)
        Me.tabsMain.Controls.Add(Me.TabPage3)
        Me.tabsMain.Controls.Add(Me.TabPage5)
        Me.tabsMain.Controls.Add(Me.TabPage4)
        Me.tabsMain.Controls.Add(Me.TabPayroll)
        Me.tabsMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsMain.Location = New System.Drawing.Point(0, 0)
        Me.tabsMain.Name = "tabsMain"
        Me.tabsMain.SelectedIndex = 0
        Me.tabsMain.Size = New System.Drawing.Size(405, 195)
        Me.tabsMain.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtCustomer)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(397, 165)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(313, 122)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(67, 17)
        Me.TextBox13.TabIndex = 5
        Me.TextBox13.Tag = "PostCode"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(238, 122)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 17)
        Me.Label25.TabIndex = 65
        Me.Label25.Text = "Post Code"
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(110, 122)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(102, 17)
        Me.TextBox12.TabIndex = 4
        Me.TextBox12.Tag = "State"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(10, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 17)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "State"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(110, 95)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(272, 17)
        Me.TextBox5.TabIndex = 3
        Me.TextBox5.Tag = "City"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(10, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 17)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "City"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(110, 69)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(272, 17)
        Me.TextBox4.TabIndex = 2
        Me.TextBox4.Tag = "Address2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Address Line 2"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(110, 43)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(272, 17)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "Address1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(10, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 17)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Address Line 1"
        '
        'txtCustomer
        '
        Me.txtCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCustomer.ForeColor = System.Drawing.Color.Black
        Me.txtCustomer.Location = New System.Drawing.Point(110, 17)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(272, 17)
        Me.txtCustomer.TabIndex = 0
        Me.txtCustomer.Tag = "Customer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(10, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Name"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(397, 165)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contact Details"
        '
        'TextBox15
        '
        Me.TextBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(110, 95)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(259, 17)
        Me.TextBox15.TabIndex = 9
        Me.TextBox15.Tag = "Mobile"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(10, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 17)
        Me.Label26.TabIndex = 70
        Me.Label26.Tag = ""
        Me.Label26.Text = "Mobile"
        '
        'TextBox16
        '
        Me.TextBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.Location = New System.Drawing.Point(110, 69)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(259, 17)
        Me.TextBox16.TabIndex = 8
        Me.TextBox16.Tag = "Fax"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(10, 70)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 17)
        Me.Label27.TabIndex = 68
        Me.Label27.Tag = ""
        Me.Label27.Text = "Fax"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(110, 121)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(259, 17)
        Me.TextBox8.TabIndex = 10
        Me.TextBox8.Tag = "Email"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(10, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 17)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Email"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(110, 43)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(259, 17)
        Me.TextBox9.TabIndex = 7
        Me.TextBox9.Tag = "PhoneWork"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(10, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 17)
        Me.Label9.TabIndex = 64
        Me.Label9.Tag = ""
        Me.Label9.Text = "Work Phone"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(110, 17)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(259, 17)
        Me.TextBox6.TabIndex = 6
        Me.TextBox6.Tag = "PhoneHome"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(10, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.TabIndex = 62
        Me.Label6.Tag = ""
        Me.Label6.Text = "Home Phone"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.lstInsurer)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(397, 165)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Insurer"
        '
        'lstInsurer
        '
        Me.lstInsurer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstInsurer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstInsurer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstInsurer.ForeColor = System.Drawing.Color.Black
        Me.lstInsurer.FormattingEnabled = True
        Me.lstInsurer.Location = New System.Drawing.Point(110, 15)
        Me.lstInsurer.Name = "lstInsurer"
        Me.lstInsurer.Size = New System.Drawing.Size(259, 25)
        Me.lstInsurer.TabIndex = 12
        Me.lstInsurer.Tag = "Insurer"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(109, 44)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(260, 17)
        Me.TextBox7.TabIndex = 13
        Me.TextBox7.Tag = "ClaimNum"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(51, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 17)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Claim #"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(51, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Insurer"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.lstEstimatorName)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(397, 165)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Estimator"
        '
        'lstEstimatorName
        '
        Me.lstEstimatorName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEstimatorName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstEstimatorName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstEstimatorName.ForeColor = System.Drawing.Color.Black
        Me.lstEstimatorName.FormattingEnabled = True
        Me.lstEstimatorName.Location = New System.Drawing.Point(110, 14)
        Me.lstEstimatorName.Name = "lstEstimatorName"
        Me.lstEstimatorName.Size = New System.Drawing.Size(259, 25)
        Me.lstEstimatorName.TabIndex = 79
        Me.lstEstimatorName.Tag = "EstimatorName"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(60, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 17)
        Me.Label29.TabIndex = 78
        Me.Label29.Tag = ""
        Me.Label29.Text = "Name"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.TextBox11)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.TextBox14)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.TextBox17)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(397, 165)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Assessor"
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(110, 70)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(259, 17)
        Me.TextBox2.TabIndex = 17
        Me.TextBox2.Tag = "AssessorPhone"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(55, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 17)
        Me.Label18.TabIndex = 80
        Me.Label18.Tag = ""
        Me.Label18.Text = "Phone"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(110, 96)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(259, 17)
        Me.TextBox11.TabIndex = 18
        Me.TextBox11.Tag = "AssessorEmail"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(55, 97)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 17)
        Me.Label35.TabIndex = 78
        Me.Label35.Text = "Email"
        '
        'TextBox14
        '
        Me.TextBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(110, 43)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(259, 17)
        Me.TextBox14.TabIndex = 16
        Me.TextBox14.Tag = "AssessorMobile"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(55, 44)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 17)
        Me.Label36.TabIndex = 77
        Me.Label36.Tag = ""
        Me.Label36.Text = "Mobile"
        '
        'TextBox17
        '
        Me.TextBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(110, 17)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(259, 17)
        Me.TextBox17.TabIndex = 15
        Me.TextBox17.Tag = "AssessorName"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(55, 17)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 17)
        Me.Label37.TabIndex = 76
        Me.Label37.Tag = ""
        Me.Label37.Text = "Name"
        '
        'TabPayroll
        '
        Me.TabPayroll.Controls.Add(Me.lblPayrollBalance)
        Me.TabPayroll.Controls.Add(Me.Label50)
        Me.TabPayroll.Controls.Add(Me.lblPayrollAdjusted)
        Me.TabPayroll.Controls.Add(Me.Label48)
        Me.TabPayroll.Controls.Add(Me.lblPayrollClaimed)
        Me.TabPayroll.Controls.Add(Me.Label45)
        Me.TabPayroll.Controls.Add(Me.grdPayData)
        Me.TabPayroll.Controls.Add(Me.lblPayrollFinalisedDate)
        Me.TabPayroll.Controls.Add(Me.chkPayrollFinalised)
        Me.TabPayroll.Location = New System.Drawing.Point(4, 26)
        Me.TabPayroll.Name = "TabPayroll"
        Me.TabPayroll.Size = New System.Drawing.Size(397, 165)
        Me.TabPayroll.TabIndex = 5
        Me.TabPayroll.Text = "Payroll"
        Me.TabPayroll.UseVisualStyleBackColor = True
        '
        'lblPayrollBalance
        '
        Me.lblPayrollBalance.AutoSize = True
        Me.lblPayrollBalance.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollBalance.Location = New System.Drawing.Point(9, 141)
        Me.lblPayrollBalance.Name = "lblPayrollBalance"
        Me.lblPayrollBalance.Size = New System.Drawing.Size(19, 15)
        Me.lblPayrollBalance.TabIndex = 106
        Me.lblPayrollBalance.Text = "$0"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.DimGray
        Me.Label50.Location = New System.Drawing.Point(9, 124)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(47, 15)
        Me.Label50.TabIndex = 105
        Me.Label50.Text = "Balance"
        '
        'lblPayrollAdjusted
        '
        Me.lblPayrollAdjusted.AutoSize = True
        Me.lblPayrollAdjusted.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollAdjusted.Location = New System.Drawing.Point(10, 104)
        Me.lblPayrollAdjusted.Name = "lblPayrollAdjusted"
        Me.lblPayrollAdjusted.Size = New System.Drawing.Size(19, 15)
        Me.lblPayrollAdjusted.TabIndex = 104
        Me.lblPayrollAdjusted.Text = "$0"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Location = New System.Drawing.Point(10, 87)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 15)
        Me.Label48.TabIndex = 103
        Me.Label48.Text = "Adjusted"
        '
        'lblPayrollClaimed
        '
        Me.lblPayrollClaimed.AutoSize = True
        Me.lblPayrollClaimed.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollClaimed.Location = New System.Drawing.Point(9, 67)
        Me.lblPayrollClaimed.Name = "lblPayrollClaimed"
        Me.lblPayrollClaimed.Size = New System.Drawing.Size(19, 15)
        Me.lblPayrollClaimed.TabIndex = 102
        Me.lblPayrollClaimed.Text = "$0"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.Location = New System.Drawing.Point(9, 50)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(49, 15)
        Me.Label45.TabIndex = 101
        Me.Label45.Text = "Claimed"
        '
        'grdPayData
        '
        Me.grdPayData.AllowUserToAddRows = False
        Me.grdPayData.AllowUserToDeleteRows = False
        Me.grdPayData.AllowUserToOrderColumns = True
        Me.grdPayData.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPayData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPayData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPayData.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdPayData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPayData.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPayData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdPayData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPayData.GridColor = System.Drawing.Color.Gainsboro
        Me.grdPayData.Location = New System.Drawing.Point(86, 0)
        Me.grdPayData.Name = "grdPayData"
        Me.grdPayData.ReadOnly = True
        Me.grdPayData.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdPayData.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPayData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPayData.Size = New System.Drawing.Size(311, 169)
        Me.grdPayData.StandardTab = True
        Me.grdPayData.TabIndex = 100
        '
        'lblPayrollFinalisedDate
        '
        Me.lblPayrollFinalisedDate.AutoSize = True
        Me.lblPayrollFinalisedDate.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollFinalisedDate.Location = New System.Drawing.Point(10, 28)
        Me.lblPayrollFinalisedDate.Name = "lblPayrollFinalisedDate"
        Me.lblPayrollFinalisedDate.Size = New System.Drawing.Size(27, 15)
        Me.lblPayrollFinalisedDate.TabIndex = 99
        Me.lblPayrollFinalisedDate.Text = "--/--"
        '
        'chkPayrollFinalised
        '
        Me.chkPayrollFinalised.AutoSize = True
        Me.chkPayrollFinalised.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayrollFinalised.Location = New System.Drawing.Point(13, 8)
        Me.chkPayrollFinalised.Name = "chkPayrollFinalised"
        Me.chkPayrollFinalised.Size = New System.Drawing.Size(72, 19)
        Me.chkPayrollFinalised.TabIndex = 98
        Me.chkPayrollFinalised.Tag = "PayrollFinalised"
        Me.chkPayrollFinalised.Text = "Finalised"
        Me.chkPayrollFinalised.UseVisualStyleBackColor = True
        '
        'chkLoanCar
        '
        Me.chkLoanCar.AutoSize = True
        Me.chkLoanCar.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoanCar.Location = New System.Drawing.Point(201, 22)
        Me.chkLoanCar.Name = "chkLoanCar"
        Me.chkLoanCar.Size = New System.Drawing.Size(72, 19)
        Me.chkLoanCar.TabIndex = 0
        Me.chkLoanCar.Tag = "LoanCar"
        Me.chkLoanCar.Text = "Loan Car"
        Me.chkLoanCar.UseVisualStyleBackColor = True
        '
        'lstColour
        '
        Me.lstColour.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstColour.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstColour.ForeColor = System.Drawing.Color.Black
        Me.lstColour.FormattingEnabled = True
        Me.lstColour.Location = New System.Drawing.Point(63, 107)
        Me.lstColour.Name = "lstColour"
        Me.lstColour.Size = New System.Drawing.Size(339, 25)
        Me.lstColour.TabIndex = 12
        Me.lstColour.Tag = "Colour"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 17)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "Colour"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 83)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 17)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Badge"
        '
        'lstVehicle
        '
        Me.lstVehicle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstVehicle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstVehicle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstVehicle.ForeColor = System.Drawing.Color.Black
        Me.lstVehicle.FormattingEnabled = True
        Me.lstVehicle.Location = New System.Drawing.Point(63, 28)
        Me.lstVehicle.Name = "lstVehicle"
        Me.lstVehicle.Size = New System.Drawing.Size(339, 25)
        Me.lstVehicle.TabIndex = 9
        Me.lstVehicle.Tag = "Vehicle"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 17)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "Make"
        Me.Label19.UseMnemonic = False
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(63, 163)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(339, 17)
        Me.TextBox10.TabIndex = 14
        Me.TextBox10.Tag = "VIN"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 17)
        Me.Label20.TabIndex = 66
        Me.Label20.Text = "VIN #"
        '
        'txtRego
        '
        Me.txtRego.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRego.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtRego.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRego.ForeColor = System.Drawing.Color.Black
        Me.txtRego.Location = New System.Drawing.Point(63, 139)
        Me.txtRego.Name = "txtRego"
        Me.txtRego.Size = New System.Drawing.Size(82, 17)
        Me.txtRego.TabIndex = 13
        Me.txtRego.Tag = "Rego"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 139)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 17)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "Rego #"
        '
        'numPartsReceived
        '
        Me.numPartsReceived.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numPartsReceived.BackColor = System.Drawing.Color.WhiteSmoke
        Me.numPartsReceived.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.numPartsReceived.ForeColor = System.Drawing.Color.Black
        Me.numPartsReceived.Location = New System.Drawing.Point(772, 43)
        Me.numPartsReceived.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numPartsReceived.Name = "numPartsReceived"
        Me.numPartsReceived.Size = New System.Drawing.Size(65, 20)
        Me.numPartsReceived.TabIndex = 13
        Me.numPartsReceived.Tag = "PartsReceived"
        Me.numPartsReceived.ThousandsSeparator = True
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(671, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 17)
        Me.Label17.TabIndex = 64
        Me.Label17.Text = "Parts Received"
        '
        'numPartsOrdered
        '
        Me.numPartsOrdered.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numPartsOrdered.BackColor = System.Drawing.Color.WhiteSmoke
        Me.numPartsOrdered.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.numPartsOrdered.ForeColor = System.Drawing.Color.Black
        Me.numPartsOrdered.Location = New System.Drawing.Point(772, 16)
        Me.numPartsOrdered.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numPartsOrdered.Name = "numPartsOrdered"
        Me.numPartsOrdered.Size = New System.Drawing.Size(65, 20)
        Me.numPartsOrdered.TabIndex = 12
        Me.numPartsOrdered.Tag = "PartsOrdered"
        Me.numPartsOrdered.ThousandsSeparator = True
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(671, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 17)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "Parts Ordered"
        '
        'dtpDateOut
        '
        Me.dtpDateOut.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDateOut.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateOut.Location = New System.Drawing.Point(510, 41)
        Me.dtpDateOut.Name = "dtpDateOut"
        Me.dtpDateOut.Size = New System.Drawing.Size(119, 24)
        Me.dtpDateOut.TabIndex = 9
        Me.dtpDateOut.Tag = "DateOut"
        Me.dtpDateOut.Visible = False
        '
        'dtpDateIn
        '
        Me.dtpDateIn.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDateIn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateIn.Location = New System.Drawing.Point(510, 15)
        Me.dtpDateIn.Name = "dtpDateIn"
        Me.dtpDateIn.Size = New System.Drawing.Size(119, 24)
        Me.dtpDateIn.TabIndex = 7
        Me.dtpDateIn.Tag = "DateIn"
        Me.dtpDateIn.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(384, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 17)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Date Out"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(384, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 17)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Date In"
        '
        'lstJobType
        '
        Me.lstJobType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstJobType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstJobType.ForeColor = System.Drawing.Color.Black
        Me.lstJobType.FormattingEnabled = True
        Me.lstJobType.Items.AddRange(New Object() {"New", "Internal", "ReWork"})
        Me.lstJobType.Location = New System.Drawing.Point(262, 14)
        Me.lstJobType.Name = "lstJobType"
        Me.lstJobType.Size = New System.Drawing.Size(100, 25)
        Me.lstJobType.TabIndex = 3
        Me.lstJobType.Tag = "JobType"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(191, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 17)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Job Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Job #"
        '
        'lstStatus
        '
        Me.lstStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstStatus.ForeColor = System.Drawing.Color.Black
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.Items.AddRange(New Object() {"O - Open", "C - Completed", "N - On Hold", "X - Cancelled"})
        Me.lstStatus.Location = New System.Drawing.Point(262, 41)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(100, 25)
        Me.lstStatus.TabIndex = 4
        Me.lstStatus.Tag = "Status"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(191, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 17)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Status"
        '
        'txtLabourTotal
        '
        Me.txtLabourTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtLabourTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLabourTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabourTotal.ForeColor = System.Drawing.Color.Black
        Me.txtLabourTotal.Location = New System.Drawing.Point(5, 81)
        Me.txtLabourTotal.Name = "txtLabourTotal"
        Me.txtLabourTotal.ReadOnly = True
        Me.txtLabourTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtLabourTotal.TabIndex = 1
        Me.txtLabourTotal.TabStop = False
        Me.txtLabourTotal.Tag = "LabourTotal"
        Me.txtLabourTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 15)
        Me.Label28.TabIndex = 76
        Me.Label28.Text = "Labour $"
        '
        'txtJobTotal
        '
        Me.txtJobTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtJobTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJobTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobTotal.ForeColor = System.Drawing.Color.Black
        Me.txtJobTotal.Location = New System.Drawing.Point(5, 42)
        Me.txtJobTotal.Name = "txtJobTotal"
        Me.txtJobTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtJobTotal.TabIndex = 0
        Me.txtJobTotal.Tag = "JobTotal"
        Me.txtJobTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label30.Location = New System.Drawing.Point(5, 27)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 15)
        Me.Label30.TabIndex = 82
        Me.Label30.Text = "Job Total $"
        '
        'txtMiscTotal
        '
        Me.txtMiscTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMiscTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMiscTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscTotal.ForeColor = System.Drawing.Color.Black
        Me.txtMiscTotal.Location = New System.Drawing.Point(5, 201)
        Me.txtMiscTotal.Name = "txtMiscTotal"
        Me.txtMiscTotal.ReadOnly = True
        Me.txtMiscTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtMiscTotal.TabIndex = 4
        Me.txtMiscTotal.TabStop = False
        Me.txtMiscTotal.Tag = "MiscTotal"
        Me.txtMiscTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(5, 186)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 15)
        Me.Label31.TabIndex = 80
        Me.Label31.Text = "Misc/Mat. $"
        '
        'txtDaysToComplete
        '
        Me.txtDaysToComplete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDaysToComplete.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDaysToComplete.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysToComplete.ForeColor = System.Drawing.Color.Black
        Me.txtDaysToComplete.Location = New System.Drawing.Point(5, 72)
        Me.txtDaysToComplete.Name = "txtDaysToComplete"
        Me.txtDaysToComplete.ReadOnly = True
        Me.txtDaysToComplete.Size = New System.Drawing.Size(87, 17)
        Me.txtDaysToComplete.TabIndex = 6
        Me.txtDaysToComplete.TabStop = False
        Me.txtDaysToComplete.Tag = ""
        Me.txtDaysToComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(5, 57)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 15)
        Me.Label32.TabIndex = 86
        Me.Label32.Text = "Days to Complete"
        '
        'txtTargetHoursTotal
        '
        Me.txtTargetHoursTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTargetHoursTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTargetHoursTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTargetHoursTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTargetHoursTotal.Location = New System.Drawing.Point(5, 32)
        Me.txtTargetHoursTotal.Name = "txtTargetHoursTotal"
        Me.txtTargetHoursTotal.ReadOnly = True
        Me.txtTargetHoursTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtTargetHoursTotal.TabIndex = 5
        Me.txtTargetHoursTotal.TabStop = False
        Me.txtTargetHoursTotal.Tag = ""
        Me.txtTargetHoursTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 15)
        Me.Label33.TabIndex = 84
        Me.Label33.Text = "Target Hours"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(68, 17)
        Me.Label34.TabIndex = 88
        Me.Label34.Text = "Estimate #"
        '
        'txtJobNum
        '
        Me.txtJobNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtJobNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJobNum.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNum.ForeColor = System.Drawing.Color.Black
        Me.txtJobNum.Location = New System.Drawing.Point(92, 17)
        Me.txtJobNum.Name = "txtJobNum"
        Me.txtJobNum.Size = New System.Drawing.Size(80, 18)
        Me.txtJobNum.TabIndex = 0
        Me.txtJobNum.Tag = "JobNum"
        '
        'txtEstNum
        '
        Me.txtEstNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEstNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEstNum.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstNum.ForeColor = System.Drawing.Color.Black
        Me.txtEstNum.Location = New System.Drawing.Point(92, 43)
        Me.txtEstNum.Name = "txtEstNum"
        Me.txtEstNum.Size = New System.Drawing.Size(80, 18)
        Me.txtEstNum.TabIndex = 1
        Me.txtEstNum.Tag = "EstNum"
        '
        'chkSup9
        '
        Me.chkSup9.AutoSize = True
        Me.chkSup9.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSup9.Location = New System.Drawing.Point(279, 22)
        Me.chkSup9.Name = "chkSup9"
        Me.chkSup9.Size = New System.Drawing.Size(55, 19)
        Me.chkSup9.TabIndex = 1
        Me.chkSup9.Tag = "SUP9"
        Me.chkSup9.Text = "Sup 9"
        Me.chkSup9.UseVisualStyleBackColor = True
        '
        'grpTotals
        '
        Me.grpTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTotals.BackColor = System.Drawing.Color.White
        Me.grpTotals.Controls.Add(Me.Label39)
        Me.grpTotals.Controls.Add(Me.txtSubletTotal)
        Me.grpTotals.Controls.Add(Me.Label38)
        Me.grpTotals.Controls.Add(Me.txtPartsTotal)
        Me.grpTotals.Controls.Add(Me.Label28)
        Me.grpTotals.Controls.Add(Me.txtLabourTotal)
        Me.grpTotals.Controls.Add(Me.txtJobTotal)
        Me.grpTotals.Controls.Add(Me.Label31)
        Me.grpTotals.Controls.Add(Me.Label30)
        Me.grpTotals.Controls.Add(Me.txtMiscTotal)
        Me.grpTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpTotals.Location = New System.Drawing.Point(731, 370)
        Me.grpTotals.Name = "grpTotals"
        Me.grpTotals.Size = New System.Drawing.Size(104, 227)
        Me.grpTotals.TabIndex = 20
        Me.grpTotals.TabStop = False
        Me.grpTotals.Text = "Totals"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(5, 146)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 15)
        Me.Label39.TabIndex = 90
        Me.Label39.Text = "Sublet $"
        '
        'txtSubletTotal
        '
        Me.txtSubletTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubletTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubletTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubletTotal.ForeColor = System.Drawing.Color.Black
        Me.txtSubletTotal.Location = New System.Drawing.Point(5, 161)
        Me.txtSubletTotal.Name = "txtSubletTotal"
        Me.txtSubletTotal.ReadOnly = True
        Me.txtSubletTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtSubletTotal.TabIndex = 3
        Me.txtSubletTotal.TabStop = False
        Me.txtSubletTotal.Tag = "SubletTotal"
        Me.txtSubletTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(5, 106)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 15)
        Me.Label38.TabIndex = 88
        Me.Label38.Text = "Parts $"
        '
        'txtPartsTotal
        '
        Me.txtPartsTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPartsTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPartsTotal.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartsTotal.ForeColor = System.Drawing.Color.Black
        Me.txtPartsTotal.Location = New System.Drawing.Point(5, 121)
        Me.txtPartsTotal.Name = "txtPartsTotal"
        Me.txtPartsTotal.Size = New System.Drawing.Size(87, 17)
        Me.txtPartsTotal.TabIndex = 2
        Me.txtPartsTotal.Tag = "PartsTotal"
        Me.txtPartsTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstBadge
        '
        Me.lstBadge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBadge.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstBadge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstBadge.ForeColor = System.Drawing.Color.Black
        Me.lstBadge.FormattingEnabled = True
        Me.lstBadge.Location = New System.Drawing.Point(63, 80)
        Me.lstBadge.Name = "lstBadge"
        Me.lstBadge.Size = New System.Drawing.Size(339, 25)
        Me.lstBadge.TabIndex = 11
        Me.lstBadge.Tag = "Badge"
        '
        'lstModel
        '
        Me.lstModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstModel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstModel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstModel.ForeColor = System.Drawing.Color.Black
        Me.lstModel.FormattingEnabled = True
        Me.lstModel.Location = New System.Drawing.Point(63, 54)
        Me.lstModel.Name = "lstModel"
        Me.lstModel.Size = New System.Drawing.Size(339, 25)
        Me.lstModel.TabIndex = 10
        Me.lstModel.Tag = "Model"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 17)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Model"
        '
        'chkReadyForPickup
        '
        Me.chkReadyForPickup.AutoSize = True
        Me.chkReadyForPickup.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReadyForPickup.Location = New System.Drawing.Point(571, 22)
        Me.chkReadyForPickup.Name = "chkReadyForPickup"
        Me.chkReadyForPickup.Size = New System.Drawing.Size(96, 19)
        Me.chkReadyForPickup.TabIndex = 4
        Me.chkReadyForPickup.Tag = "IsReadyForPickup"
        Me.chkReadyForPickup.Text = "Pickup Ready"
        Me.chkReadyForPickup.UseVisualStyleBackColor = True
        '
        'grdTasks
        '
        Me.grdTasks.AllowUserToAddRows = False
        Me.grdTasks.AllowUserToDeleteRows = False
        Me.grdTasks.AllowUserToOrderColumns = True
        Me.grdTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTasks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTasks.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Open Sans", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTasks.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTasks.EnableHeadersVisualStyles = False
        Me.grdTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTasks.Location = New System.Drawing.Point(12, 378)
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.ReadOnly = True
        Me.grdTasks.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.grdTasks.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdTasks.Size = New System.Drawing.Size(713, 305)
        Me.grdTasks.StandardTab = True
        Me.grdTasks.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.txtBuildYear)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtRego)
        Me.GroupBox1.Controls.Add(Me.lstModel)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.lstBadge)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.lstVehicle)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lstColour)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 195)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vehicle Details"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(192, 139)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(65, 17)
        Me.Label44.TabIndex = 97
        Me.Label44.Text = "Build Year"
        '
        'txtBuildYear
        '
        Me.txtBuildYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuildYear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBuildYear.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBuildYear.ForeColor = System.Drawing.Color.Black
        Me.txtBuildYear.Location = New System.Drawing.Point(263, 139)
        Me.txtBuildYear.Name = "txtBuildYear"
        Me.txtBuildYear.Size = New System.Drawing.Size(72, 17)
        Me.txtBuildYear.TabIndex = 96
        Me.txtBuildYear.Tag = "BuildYear"
        '
        'chkIsAuthorized
        '
        Me.chkIsAuthorized.AutoSize = True
        Me.chkIsAuthorized.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsAuthorized.Location = New System.Drawing.Point(340, 22)
        Me.chkIsAuthorized.Name = "chkIsAuthorized"
        Me.chkIsAuthorized.Size = New System.Drawing.Size(83, 19)
        Me.chkIsAuthorized.TabIndex = 2
        Me.chkIsAuthorized.Tag = "IsAuthorized"
        Me.chkIsAuthorized.Text = "Authorised"
        Me.chkIsAuthorized.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.StripAmpersands = True
        '
        'grpFlags
        '
        Me.grpFlags.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFlags.Controls.Add(Me.lnkDateInvoiced)
        Me.grpFlags.Controls.Add(Me.chkIsInvoiced)
        Me.grpFlags.Controls.Add(Me.lnkDatePickupReady)
        Me.grpFlags.Controls.Add(Me.lnkDateAuthorized)
        Me.grpFlags.Controls.Add(Me.chkFastTrack)
        Me.grpFlags.Controls.Add(Me.chkNonDrivable)
        Me.grpFlags.Controls.Add(Me.chkInWorkshop)
        Me.grpFlags.Controls.Add(Me.chkLoanCar)
        Me.grpFlags.Controls.Add(Me.chkIsAuthorized)
        Me.grpFlags.Controls.Add(Me.chkSup9)
        Me.grpFlags.Controls.Add(Me.chkReadyForPickup)
        Me.grpFlags.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpFlags.Location = New System.Drawing.Point(12, 94)
        Me.grpFlags.Name = "grpFlags"
        Me.grpFlags.Size = New System.Drawing.Size(823, 49)
        Me.grpFlags.TabIndex = 13
        Me.grpFlags.TabStop = False
        Me.grpFlags.Text = "Job Flags"
        '
        'lnkDateInvoiced
        '
        Me.lnkDateInvoiced.AutoSize = True
        Me.lnkDateInvoiced.Enabled = False
        Me.lnkDateInvoiced.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDateInvoiced.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkDateInvoiced.Location = New System.Drawing.Point(789, 24)
        Me.lnkDateInvoiced.Name = "lnkDateInvoiced"
        Me.lnkDateInvoiced.Size = New System.Drawing.Size(27, 15)
        Me.lnkDateInvoiced.TabIndex = 10
        Me.lnkDateInvoiced.TabStop = True
        Me.lnkDateInvoiced.Text = "--/--"
        '
        'chkIsInvoiced
        '
        Me.chkIsInvoiced.AutoSize = True
        Me.chkIsInvoiced.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsInvoiced.Location = New System.Drawing.Point(722, 22)
        Me.chkIsInvoiced.Name = "chkIsInvoiced"
        Me.chkIsInvoiced.Size = New System.Drawing.Size(70, 19)
        Me.chkIsInvoiced.TabIndex = 9
        Me.chkIsInvoiced.Tag = "IsInvoiced"
        Me.chkIsInvoiced.Text = "Invoiced"
        Me.chkIsInvoiced.UseVisualStyleBackColor = True
        '
        'lnkDatePickupReady
        '
        Me.lnkDatePickupReady.AutoSize = True
        Me.lnkDatePickupReady.Enabled = False
        Me.lnkDatePickupReady.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDatePickupReady.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkDatePickupReady.Location = New System.Drawing.Point(669, 23)
        Me.lnkDatePickupReady.Name = "lnkDatePickupReady"
        Me.lnkDatePickupReady.Size = New System.Drawing.Size(27, 15)
        Me.lnkDatePickupReady.TabIndex = 8
        Me.lnkDatePickupReady.TabStop = True
        Me.lnkDatePickupReady.Text = "--/--"
        '
        'lnkDateAuthorized
        '
        Me.lnkDateAuthorized.AutoSize = True
        Me.lnkDateAuthorized.Enabled = False
        Me.lnkDateAuthorized.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDateAuthorized.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkDateAuthorized.Location = New System.Drawing.Point(420, 24)
        Me.lnkDateAuthorized.Name = "lnkDateAuthorized"
        Me.lnkDateAuthorized.Size = New System.Drawing.Size(27, 15)
        Me.lnkDateAuthorized.TabIndex = 7
        Me.lnkDateAuthorized.TabStop = True
        Me.lnkDateAuthorized.Text = "--/--"
        '
        'chkFastTrack
        '
        Me.chkFastTrack.AutoSize = True
        Me.chkFastTrack.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFastTrack.Location = New System.Drawing.Point(118, 22)
        Me.chkFastTrack.Name = "chkFastTrack"
        Me.chkFastTrack.Size = New System.Drawing.Size(77, 19)
        Me.chkFastTrack.TabIndex = 6
        Me.chkFastTrack.Tag = "IsFastTrack"
        Me.chkFastTrack.Text = "Fast Track"
        Me.chkFastTrack.UseVisualStyleBackColor = True
        '
        'chkNonDrivable
        '
        Me.chkNonDrivable.AutoSize = True
        Me.chkNonDrivable.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNonDrivable.Location = New System.Drawing.Point(17, 22)
        Me.chkNonDrivable.Name = "chkNonDrivable"
        Me.chkNonDrivable.Size = New System.Drawing.Size(95, 19)
        Me.chkNonDrivable.TabIndex = 5
        Me.chkNonDrivable.Tag = "IsNonDrivable"
        Me.chkNonDrivable.Text = "Non-Drivable"
        Me.chkNonDrivable.UseVisualStyleBackColor = True
        '
        'chkInWorkshop
        '
        Me.chkInWorkshop.AutoSize = True
        Me.chkInWorkshop.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInWorkshop.Location = New System.Drawing.Point(473, 22)
        Me.chkInWorkshop.Name = "chkInWorkshop"
        Me.chkInWorkshop.Size = New System.Drawing.Size(92, 19)
        Me.chkInWorkshop.TabIndex = 3
        Me.chkInWorkshop.Tag = "IsIn"
        Me.chkInWorkshop.Text = "In Workshop"
        Me.chkInWorkshop.UseVisualStyleBackColor = True
        '
        'splitTop
        '
        Me.splitTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitTop.Location = New System.Drawing.Point(12, 149)
        Me.splitTop.Name = "splitTop"
        '
        'splitTop.Panel1
        '
        Me.splitTop.Panel1.Controls.Add(Me.tabsMain)
        '
        'splitTop.Panel2
        '
        Me.splitTop.Panel2.Controls.Add(Me.GroupBox1)
        Me.splitTop.Size = New System.Drawing.Size(823, 195)
        Me.splitTop.SplitterDistance = 405
        Me.splitTop.TabIndex = 14
        '
        'dtpDateOutTarget
        '
        Me.dtpDateOutTarget.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDateOutTarget.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateOutTarget.Location = New System.Drawing.Point(510, 66)
        Me.dtpDateOutTarget.Name = "dtpDateOutTarget"
        Me.dtpDateOutTarget.Size = New System.Drawing.Size(119, 24)
        Me.dtpDateOutTarget.TabIndex = 11
        Me.dtpDateOutTarget.Tag = "DateOutTarget"
        Me.dtpDateOutTarget.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(384, 70)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(98, 17)
        Me.Label40.TabIndex = 92
        Me.Label40.Text = "Date Out Target"
        '
        'chkDateIn
        '
        Me.chkDateIn.AutoSize = True
        Me.chkDateIn.Location = New System.Drawing.Point(489, 21)
        Me.chkDateIn.Name = "chkDateIn"
        Me.chkDateIn.Size = New System.Drawing.Size(15, 14)
        Me.chkDateIn.TabIndex = 6
        Me.chkDateIn.UseVisualStyleBackColor = True
        '
        'chkDateOut
        '
        Me.chkDateOut.AutoSize = True
        Me.chkDateOut.Location = New System.Drawing.Point(489, 47)
        Me.chkDateOut.Name = "chkDateOut"
        Me.chkDateOut.Size = New System.Drawing.Size(15, 14)
        Me.chkDateOut.TabIndex = 8
        Me.chkDateOut.UseVisualStyleBackColor = True
        '
        'chkDateOutTarget
        '
        Me.chkDateOutTarget.AutoSize = True
        Me.chkDateOutTarget.Location = New System.Drawing.Point(489, 72)
        Me.chkDateOutTarget.Name = "chkDateOutTarget"
        Me.chkDateOutTarget.Size = New System.Drawing.Size(15, 14)
        Me.chkDateOutTarget.TabIndex = 10
        Me.chkDateOutTarget.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(12, 70)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(33, 17)
        Me.Label41.TabIndex = 96
        Me.Label41.Text = "EMS"
        '
        'lstOriginEMS
        '
        Me.lstOriginEMS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstOriginEMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOriginEMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstOriginEMS.ForeColor = System.Drawing.Color.Black
        Me.lstOriginEMS.FormattingEnabled = True
        Me.lstOriginEMS.Location = New System.Drawing.Point(92, 68)
        Me.lstOriginEMS.Name = "lstOriginEMS"
        Me.lstOriginEMS.Size = New System.Drawing.Size(80, 25)
        Me.lstOriginEMS.TabIndex = 2
        Me.lstOriginEMS.Tag = "OriginEMS"
        '
        'rbShowAllTasks
        '
        Me.rbShowAllTasks.AutoSize = True
        Me.rbShowAllTasks.Location = New System.Drawing.Point(12, 351)
        Me.rbShowAllTasks.Name = "rbShowAllTasks"
        Me.rbShowAllTasks.Size = New System.Drawing.Size(75, 21)
        Me.rbShowAllTasks.TabIndex = 15
        Me.rbShowAllTasks.Text = "All Tasks"
        Me.rbShowAllTasks.UseVisualStyleBackColor = True
        '
        'rbShowProductiveTasks
        '
        Me.rbShowProductiveTasks.AutoSize = True
        Me.rbShowProductiveTasks.Location = New System.Drawing.Point(196, 351)
        Me.rbShowProductiveTasks.Name = "rbShowProductiveTasks"
        Me.rbShowProductiveTasks.Size = New System.Drawing.Size(120, 21)
        Me.rbShowProductiveTasks.TabIndex = 17
        Me.rbShowProductiveTasks.Text = "Productive Tasks"
        Me.rbShowProductiveTasks.UseVisualStyleBackColor = True
        '
        'rbShowAdminTasks
        '
        Me.rbShowAdminTasks.AutoSize = True
        Me.rbShowAdminTasks.Location = New System.Drawing.Point(93, 351)
        Me.rbShowAdminTasks.Name = "rbShowAdminTasks"
        Me.rbShowAdminTasks.Size = New System.Drawing.Size(97, 21)
        Me.rbShowAdminTasks.TabIndex = 16
        Me.rbShowAdminTasks.Text = "Admin Tasks"
        Me.rbShowAdminTasks.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(671, 71)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 17)
        Me.Label42.TabIndex = 97
        Me.Label42.Text = "Loan Car"
        '
        'lnkLoanCar
        '
        Me.lnkLoanCar.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.lnkLoanCar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkLoanCar.AutoSize = True
        Me.lnkLoanCar.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLoanCar.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.lnkLoanCar.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkLoanCar.Location = New System.Drawing.Point(769, 72)
        Me.lnkLoanCar.Name = "lnkLoanCar"
        Me.lnkLoanCar.Size = New System.Drawing.Size(26, 17)
        Me.lnkLoanCar.TabIndex = 14
        Me.lnkLoanCar.TabStop = True
        Me.lnkLoanCar.Text = "NO"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(385, 353)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(195, 17)
        Me.Label43.TabIndex = 100
        Me.Label43.Text = "Convert Amounts To Labour Only:"
        '
        'chkExtractLabour
        '
        Me.chkExtractLabour.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkExtractLabour.Checked = True
        Me.chkExtractLabour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtractLabour.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExtractLabour.Location = New System.Drawing.Point(584, 350)
        Me.chkExtractLabour.Name = "chkExtractLabour"
        Me.chkExtractLabour.Size = New System.Drawing.Size(52, 22)
        Me.chkExtractLabour.TabIndex = 102
        Me.chkExtractLabour.Text = "YES"
        Me.chkExtractLabour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkExtractLabour.UseVisualStyleBackColor = False
        '
        'calPicker
        '
        Me.calPicker.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.calPicker.ButtonInvertIconColours = True
        Me.calPicker.CalendarSelectionBackColor = System.Drawing.Color.LightCyan
        Me.calPicker.CurrentDate = New Date(2018, 3, 1, 0, 0, 0, 0)
        Me.calPicker.FirstDate = New Date(2018, 3, 1, 0, 0, 0, 0)
        Me.calPicker.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calPicker.ForeColor = System.Drawing.Color.Black
        Me.calPicker.LastDate = New Date(2018, 3, 31, 0, 0, 0, 0)
        Me.calPicker.Location = New System.Drawing.Point(93, 405)
        Me.calPicker.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.calPicker.MultiSelectDates = False
        Me.calPicker.Name = "calPicker"
        Me.calPicker.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.calPicker.Size = New System.Drawing.Size(307, 232)
        Me.calPicker.TabIndex = 103
        Me.calPicker.Visible = False
        '
        'lblTargetDateChangeCount
        '
        Me.lblTargetDateChangeCount.AutoSize = True
        Me.lblTargetDateChangeCount.ForeColor = System.Drawing.Color.DarkGray
        Me.lblTargetDateChangeCount.Location = New System.Drawing.Point(635, 71)
        Me.lblTargetDateChangeCount.Name = "lblTargetDateChangeCount"
        Me.lblTargetDateChangeCount.Size = New System.Drawing.Size(15, 17)
        Me.lblTargetDateChangeCount.TabIndex = 104
        Me.lblTargetDateChangeCount.Text = "0"
        '
        'lstCustomField
        '
        Me.lstCustomField.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstCustomField.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstCustomField.ForeColor = System.Drawing.Color.Black
        Me.lstCustomField.FormattingEnabled = True
        Me.lstCustomField.Location = New System.Drawing.Point(262, 68)
        Me.lstCustomField.Name = "lstCustomField"
        Me.lstCustomField.Size = New System.Drawing.Size(100, 25)
        Me.lstCustomField.TabIndex = 5
        Me.lstCustomField.Tag = "CustomField"
        '
        'lnkCustomField
        '
        Me.lnkCustomField.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.lnkCustomField.AutoSize = True
        Me.lnkCustomField.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCustomField.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.lnkCustomField.LinkColor = System.Drawing.Color.Black
        Me.lnkCustomField.Location = New System.Drawing.Point(191, 70)
        Me.lnkCustomField.Name = "lnkCustomField"
        Me.lnkCustomField.Size = New System.Drawing.Size(51, 17)
        Me.lnkCustomField.TabIndex = 105
        Me.lnkCustomField.TabStop = True
        Me.lnkCustomField.Text = "Custom"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtTargetHoursTotal)
        Me.GroupBox2.Controls.Add(Me.txtDaysToComplete)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Location = New System.Drawing.Point(731, 594)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(104, 99)
        Me.GroupBox2.TabIndex = 106
        Me.GroupBox2.TabStop = False
        '
        'fJobDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(847, 695)
        Me.Controls.Add(Me.grpTotals)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lstCustomField)
        Me.Controls.Add(Me.lblTargetDateChangeCount)
        Me.Controls.Add(Me.calPicker)
        Me.Controls.Add(Me.chkExtractLabour)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lnkLoanCar)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.rbShowAdminTasks)
        Me.Controls.Add(Me.rbShowProductiveTasks)
        Me.Controls.Add(Me.rbShowAllTasks)
        Me.Controls.Add(Me.lstOriginEMS)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.chkDateOutTarget)
        Me.Controls.Add(Me.chkDateOut)
        Me.Controls.Add(Me.chkDateIn)
        Me.Controls.Add(Me.dtpDateOutTarget)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.splitTop)
        Me.Controls.Add(Me.grpFlags)
        Me.Controls.Add(Me.grdTasks)
        Me.Controls.Add(Me.txtEstNum)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtJobNum)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.dtpDateOut)
        Me.Controls.Add(Me.numPartsReceived)
        Me.Controls.Add(Me.numPartsOrdered)
        Me.Controls.Add(Me.dtpDateIn)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lstJobType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lnkCustomField)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fJobDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job 00000"
        Me.tabsMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPayroll.ResumeLayout(False)
        Me.TabPayroll.PerformLayout()
        CType(Me.grdPayData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPartsReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPartsOrdered, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTotals.ResumeLayout(False)
        Me.grpTotals.PerformLayout()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpFlags.ResumeLayout(False)
        Me.grpFlags.PerformLayout()
        Me.splitTop.Panel1.ResumeLayout(False)
        Me.splitTop.Panel2.ResumeLayout(False)
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTop.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
