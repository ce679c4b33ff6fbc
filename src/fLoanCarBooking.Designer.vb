<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fLoanCarBooking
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtTimePickup = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDatePickup = New System.Windows.Forms.DateTimePicker()
        Me.dtDateReturn = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeReturn = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInitials = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtOutRemarks = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lnkInsertDTOut = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numHourlyRate = New System.Windows.Forms.NumericUpDown()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lnkInsertDTIn = New System.Windows.Forms.LinkLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtInRemarks = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtJobSearch = New System.Windows.Forms.TextBox()
        Me.butFind = New System.Windows.Forms.Button()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lnkInsertDTCustomer = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lstLoanCar = New System.Windows.Forms.ComboBox()
        Me.lblJobInOut = New System.Windows.Forms.Label()
        Me.panJobResults = New System.Windows.Forms.Panel()
        Me.grdJobs = New System.Windows.Forms.DataGridView()
        Me.lblStatsClickToClose = New System.Windows.Forms.Label()
        Me.panBottom.SuspendLayout()
        CType(Me.numHourlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panJobResults.SuspendLayout()
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butOk)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 496)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(670, 51)
        Me.panBottom.TabIndex = 22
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
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(512, 6)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(70, 35)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(588, 6)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(70, 35)
        Me.butOk.TabIndex = 1
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 18)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Pickup"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 18)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Return"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtTimePickup
        '
        Me.dtTimePickup.CustomFormat = "HH:mm"
        Me.dtTimePickup.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimePickup.Location = New System.Drawing.Point(197, 110)
        Me.dtTimePickup.Name = "dtTimePickup"
        Me.dtTimePickup.ShowUpDown = True
        Me.dtTimePickup.Size = New System.Drawing.Size(69, 25)
        Me.dtTimePickup.TabIndex = 2
        Me.dtTimePickup.Tag = ""
        Me.dtTimePickup.Value = New Date(2010, 12, 21, 8, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(92, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 18)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 18)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Time"
        '
        'dtDatePickup
        '
        Me.dtDatePickup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDatePickup.Location = New System.Drawing.Point(94, 110)
        Me.dtDatePickup.Name = "dtDatePickup"
        Me.dtDatePickup.Size = New System.Drawing.Size(97, 25)
        Me.dtDatePickup.TabIndex = 1
        Me.dtDatePickup.Tag = "DatePickup"
        '
        'dtDateReturn
        '
        Me.dtDateReturn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDateReturn.Location = New System.Drawing.Point(94, 141)
        Me.dtDateReturn.Name = "dtDateReturn"
        Me.dtDateReturn.Size = New System.Drawing.Size(97, 25)
        Me.dtDateReturn.TabIndex = 3
        Me.dtDateReturn.Tag = "DateReturn"
        '
        'dtTimeReturn
        '
        Me.dtTimeReturn.CustomFormat = "HH:mm"
        Me.dtTimeReturn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeReturn.Location = New System.Drawing.Point(197, 141)
        Me.dtTimeReturn.Name = "dtTimeReturn"
        Me.dtTimeReturn.ShowUpDown = True
        Me.dtTimeReturn.Size = New System.Drawing.Size(69, 25)
        Me.dtTimeReturn.TabIndex = 4
        Me.dtTimeReturn.Tag = ""
        Me.dtTimeReturn.Value = New Date(2010, 12, 21, 12, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOrange
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(12, 299)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(283, 37)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Customer"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkOrchid
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(318, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(5)
        Me.Label18.Size = New System.Drawing.Size(340, 37)
        Me.Label18.TabIndex = 126
        Me.Label18.Text = "Pickup"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(318, 250)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(5)
        Me.Label38.Size = New System.Drawing.Size(340, 37)
        Me.Label38.TabIndex = 124
        Me.Label38.Text = "Return"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5)
        Me.Label5.Size = New System.Drawing.Size(280, 37)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "Booking"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(319, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Odometer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInitials
        '
        Me.txtInitials.BackColor = System.Drawing.Color.White
        Me.txtInitials.ForeColor = System.Drawing.Color.Black
        Me.txtInitials.Location = New System.Drawing.Point(444, 59)
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(91, 25)
        Me.txtInitials.TabIndex = 12
        Me.txtInitials.Tag = "PickupOdo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(319, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 18)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Fuel Level"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10", "0"})
        Me.ComboBox1.Location = New System.Drawing.Point(444, 90)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(66, 26)
        Me.ComboBox1.TabIndex = 13
        Me.ComboBox1.Tag = "PickupFuelLevel"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(516, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 18)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOutRemarks
        '
        Me.txtOutRemarks.BackColor = System.Drawing.Color.White
        Me.txtOutRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtOutRemarks.Location = New System.Drawing.Point(318, 182)
        Me.txtOutRemarks.Multiline = True
        Me.txtOutRemarks.Name = "txtOutRemarks"
        Me.txtOutRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutRemarks.Size = New System.Drawing.Size(340, 55)
        Me.txtOutRemarks.TabIndex = 16
        Me.txtOutRemarks.Tag = "PickupNotes"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(319, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 18)
        Me.Label9.TabIndex = 135
        Me.Label9.Text = "Notes"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkInsertDTOut
        '
        Me.lnkInsertDTOut.AutoSize = True
        Me.lnkInsertDTOut.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInsertDTOut.Image = Global.BririFen.My.Resources.Resources.calendar
        Me.lnkInsertDTOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInsertDTOut.Location = New System.Drawing.Point(546, 163)
        Me.lnkInsertDTOut.Name = "lnkInsertDTOut"
        Me.lnkInsertDTOut.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lnkInsertDTOut.Size = New System.Drawing.Size(112, 15)
        Me.lnkInsertDTOut.TabIndex = 15
        Me.lnkInsertDTOut.TabStop = True
        Me.lnkInsertDTOut.Text = "Insert Date/Time"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(516, 333)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 18)
        Me.Label11.TabIndex = 141
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10", "0"})
        Me.ComboBox2.Location = New System.Drawing.Point(444, 330)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(66, 26)
        Me.ComboBox2.TabIndex = 18
        Me.ComboBox2.Tag = "ReturnFuelLevel"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(319, 333)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 18)
        Me.Label13.TabIndex = 139
        Me.Label13.Text = "Fuel Level"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(319, 302)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 18)
        Me.Label14.TabIndex = 138
        Me.Label14.Text = "Odometer"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(444, 299)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(91, 25)
        Me.TextBox2.TabIndex = 17
        Me.TextBox2.Tag = "ReturnOdo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 454)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 18)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = "Charge $"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numHourlyRate
        '
        Me.numHourlyRate.BackColor = System.Drawing.Color.White
        Me.numHourlyRate.DecimalPlaces = 2
        Me.numHourlyRate.ForeColor = System.Drawing.Color.Black
        Me.numHourlyRate.Location = New System.Drawing.Point(97, 452)
        Me.numHourlyRate.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numHourlyRate.Name = "numHourlyRate"
        Me.numHourlyRate.Size = New System.Drawing.Size(91, 25)
        Me.numHourlyRate.TabIndex = 11
        Me.numHourlyRate.Tag = "CustomerCharge"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDays.ForeColor = System.Drawing.Color.Gray
        Me.lblDays.Location = New System.Drawing.Point(92, 169)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(44, 17)
        Me.lblDays.TabIndex = 148
        Me.lblDays.Text = "0 days"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 424)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 18)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "Licence #"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(97, 421)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(91, 25)
        Me.TextBox3.TabIndex = 10
        Me.TextBox3.Tag = "CustomerLicenseNum"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(319, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 18)
        Me.Label17.TabIndex = 152
        Me.Label17.Text = "Checked By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(444, 122)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(214, 25)
        Me.TextBox4.TabIndex = 14
        Me.TextBox4.Tag = "PickupCheckedBy"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(319, 365)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 18)
        Me.Label10.TabIndex = 157
        Me.Label10.Text = "Checked By"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(444, 362)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(214, 25)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Tag = "ReturnCheckedBy"
        '
        'lnkInsertDTIn
        '
        Me.lnkInsertDTIn.AutoSize = True
        Me.lnkInsertDTIn.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInsertDTIn.Image = Global.BririFen.My.Resources.Resources.calendar
        Me.lnkInsertDTIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInsertDTIn.Location = New System.Drawing.Point(546, 403)
        Me.lnkInsertDTIn.Name = "lnkInsertDTIn"
        Me.lnkInsertDTIn.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lnkInsertDTIn.Size = New System.Drawing.Size(112, 15)
        Me.lnkInsertDTIn.TabIndex = 20
        Me.lnkInsertDTIn.TabStop = True
        Me.lnkInsertDTIn.Text = "Insert Date/Time"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(319, 401)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 18)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInRemarks
        '
        Me.txtInRemarks.BackColor = System.Drawing.Color.White
        Me.txtInRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtInRemarks.Location = New System.Drawing.Point(318, 422)
        Me.txtInRemarks.Multiline = True
        Me.txtInRemarks.Name = "txtInRemarks"
        Me.txtInRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInRemarks.Size = New System.Drawing.Size(340, 55)
        Me.txtInRemarks.TabIndex = 21
        Me.txtInRemarks.Tag = "ReturnNotes"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 351)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 18)
        Me.Label20.TabIndex = 159
        Me.Label20.Text = "Related Job"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtJobSearch
        '
        Me.txtJobSearch.BackColor = System.Drawing.Color.White
        Me.txtJobSearch.ForeColor = System.Drawing.Color.Black
        Me.txtJobSearch.Location = New System.Drawing.Point(97, 348)
        Me.txtJobSearch.Name = "txtJobSearch"
        Me.txtJobSearch.Size = New System.Drawing.Size(162, 25)
        Me.txtJobSearch.TabIndex = 7
        Me.txtJobSearch.Tag = ""
        '
        'butFind
        '
        Me.butFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFind.ForeColor = System.Drawing.Color.Black
        Me.butFind.Image = Global.BririFen.My.Resources.Resources.browse
        Me.butFind.Location = New System.Drawing.Point(265, 348)
        Me.butFind.Name = "butFind"
        Me.butFind.Size = New System.Drawing.Size(30, 26)
        Me.butFind.TabIndex = 8
        Me.butFind.UseVisualStyleBackColor = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(94, 379)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(16, 15)
        Me.lblCustomer.TabIndex = 162
        Me.lblCustomer.Text = "..."
        Me.lblCustomer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 194)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 18)
        Me.Label22.TabIndex = 164
        Me.Label22.Text = "Notes"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(13, 215)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(283, 72)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "Notes"
        '
        'lnkInsertDTCustomer
        '
        Me.lnkInsertDTCustomer.AutoSize = True
        Me.lnkInsertDTCustomer.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInsertDTCustomer.Image = Global.BririFen.My.Resources.Resources.calendar
        Me.lnkInsertDTCustomer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInsertDTCustomer.Location = New System.Drawing.Point(184, 196)
        Me.lnkInsertDTCustomer.Name = "lnkInsertDTCustomer"
        Me.lnkInsertDTCustomer.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lnkInsertDTCustomer.Size = New System.Drawing.Size(112, 15)
        Me.lnkInsertDTCustomer.TabIndex = 5
        Me.lnkInsertDTCustomer.TabStop = True
        Me.lnkInsertDTCustomer.Text = "Insert Date/Time"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 18)
        Me.Label23.TabIndex = 166
        Me.Label23.Text = "Loan Car"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstLoanCar
        '
        Me.lstLoanCar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstLoanCar.FormattingEnabled = True
        Me.lstLoanCar.Location = New System.Drawing.Point(94, 56)
        Me.lstLoanCar.Name = "lstLoanCar"
        Me.lstLoanCar.Size = New System.Drawing.Size(198, 26)
        Me.lstLoanCar.TabIndex = 0
        Me.lstLoanCar.Tag = "LoanCarID"
        '
        'lblJobInOut
        '
        Me.lblJobInOut.AutoSize = True
        Me.lblJobInOut.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobInOut.ForeColor = System.Drawing.Color.DimGray
        Me.lblJobInOut.Location = New System.Drawing.Point(94, 397)
        Me.lblJobInOut.Name = "lblJobInOut"
        Me.lblJobInOut.Size = New System.Drawing.Size(16, 15)
        Me.lblJobInOut.TabIndex = 167
        Me.lblJobInOut.Text = "..."
        Me.lblJobInOut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panJobResults
        '
        Me.panJobResults.BackColor = System.Drawing.Color.Gainsboro
        Me.panJobResults.Controls.Add(Me.grdJobs)
        Me.panJobResults.Controls.Add(Me.lblStatsClickToClose)
        Me.panJobResults.Location = New System.Drawing.Point(168, 379)
        Me.panJobResults.Name = "panJobResults"
        Me.panJobResults.Padding = New System.Windows.Forms.Padding(4)
        Me.panJobResults.Size = New System.Drawing.Size(199, 111)
        Me.panJobResults.TabIndex = 168
        Me.panJobResults.TabStop = True
        Me.panJobResults.Visible = False
        '
        'grdJobs
        '
        Me.grdJobs.AllowUserToAddRows = False
        Me.grdJobs.AllowUserToDeleteRows = False
        Me.grdJobs.AllowUserToOrderColumns = True
        Me.grdJobs.AllowUserToResizeRows = False
        Me.grdJobs.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdJobs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdJobs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobs.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdJobs.ColumnHeadersHeight = 40
        Me.grdJobs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdJobs.ColumnHeadersVisible = False
        Me.grdJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobs.EnableHeadersVisualStyles = False
        Me.grdJobs.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grdJobs.Location = New System.Drawing.Point(4, 4)
        Me.grdJobs.MultiSelect = False
        Me.grdJobs.Name = "grdJobs"
        Me.grdJobs.ReadOnly = True
        Me.grdJobs.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdJobs.RowHeadersVisible = False
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdJobs.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJobs.RowTemplate.Height = 24
        Me.grdJobs.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdJobs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobs.Size = New System.Drawing.Size(191, 85)
        Me.grdJobs.StandardTab = True
        Me.grdJobs.TabIndex = 3
        '
        'lblStatsClickToClose
        '
        Me.lblStatsClickToClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatsClickToClose.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatsClickToClose.Location = New System.Drawing.Point(4, 89)
        Me.lblStatsClickToClose.Name = "lblStatsClickToClose"
        Me.lblStatsClickToClose.Size = New System.Drawing.Size(191, 18)
        Me.lblStatsClickToClose.TabIndex = 15
        Me.lblStatsClickToClose.Text = "Click to close"
        Me.lblStatsClickToClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fLoanCarBooking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(670, 547)
        Me.Controls.Add(Me.panJobResults)
        Me.Controls.Add(Me.lblJobInOut)
        Me.Controls.Add(Me.lstLoanCar)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lnkInsertDTCustomer)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.butFind)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtJobSearch)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lnkInsertDTIn)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtInRemarks)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.numHourlyRate)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lnkInsertDTOut)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtOutRemarks)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtInitials)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtTimeReturn)
        Me.Controls.Add(Me.dtDateReturn)
        Me.Controls.Add(Me.dtDatePickup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTimePickup)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fLoanCarBooking"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Loan Car Booking"
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        CType(Me.numHourlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panJobResults.ResumeLayout(False)
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panBottom As Panel
    Friend WithEvents lblEdit As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents butOk As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents dtTimePickup As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dtDatePickup As DateTimePicker
    Friend WithEvents dtDateReturn As DateTimePicker
    Friend WithEvents dtTimeReturn As DateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtInitials As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtOutRemarks As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lnkInsertDTOut As LinkLabel
    Friend WithEvents Label11 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents numHourlyRate As NumericUpDown
    Friend WithEvents lblDays As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lnkInsertDTIn As LinkLabel
    Friend WithEvents Label19 As Label
    Friend WithEvents txtInRemarks As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtJobSearch As TextBox
    Friend WithEvents butFind As Button
    Friend WithEvents lblCustomer As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lnkInsertDTCustomer As LinkLabel
    Friend WithEvents Label23 As Label
    Friend WithEvents lstLoanCar As ComboBox
    Friend WithEvents lblJobInOut As Label
    Friend WithEvents panJobResults As Panel
    Friend WithEvents grdJobs As DataGridView
    Friend WithEvents lblStatsClickToClose As Label
End Class
