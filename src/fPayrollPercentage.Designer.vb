<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fPayrollPercentage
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.splitPayroll = New System.Windows.Forms.SplitContainer()
        Me.panEmployees = New System.Windows.Forms.Panel()
        Me.lstFinaliseCriteria = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butPayrollAdd = New System.Windows.Forms.Button()
        Me.grdStaff = New System.Windows.Forms.DataGridView()
        Me.panPayroll = New System.Windows.Forms.Panel()
        Me.panPayrollEdit = New System.Windows.Forms.Panel()
        Me.txtAdjustment = New System.Windows.Forms.TextBox()
        Me.txtAdjustmentInput = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPaidSuper = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPaidAmount = New System.Windows.Forms.TextBox()
        Me.butPayrollSave = New System.Windows.Forms.Button()
        Me.butPayrollCancel = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPayEntitlement = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSuperPercentage = New System.Windows.Forms.TextBox()
        Me.txtLabourClaimed = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPayPercentage = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLabourProduced = New System.Windows.Forms.TextBox()
        Me.lstAdjustmentNote = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.butPayrollEdit = New System.Windows.Forms.Button()
        Me.butPayrollDelete = New System.Windows.Forms.Button()
        Me.grdPayroll = New System.Windows.Forms.DataGridView()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butDateRange = New System.Windows.Forms.Button()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lstDateTo = New System.Windows.Forms.DateTimePicker()
        Me.lstDateFrom = New System.Windows.Forms.DateTimePicker()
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
        Me.panEmployeePayData = New System.Windows.Forms.Panel()
        Me.grdPayData = New System.Windows.Forms.DataGridView()
        Me.lblPayDataClickToClose = New System.Windows.Forms.Label()
        Me.chkInvoicedOnly = New System.Windows.Forms.CheckBox()
        CType(Me.splitPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPayroll.Panel1.SuspendLayout()
        Me.splitPayroll.Panel2.SuspendLayout()
        Me.splitPayroll.SuspendLayout()
        Me.panEmployees.SuspendLayout()
        CType(Me.grdStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPayroll.SuspendLayout()
        Me.panPayrollEdit.SuspendLayout()
        CType(Me.grdPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.popDateMenu.SuspendLayout()
        Me.panEmployeePayData.SuspendLayout()
        CType(Me.grdPayData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitPayroll
        '
        Me.splitPayroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.splitPayroll.Location = New System.Drawing.Point(10, 98)
        Me.splitPayroll.Name = "splitPayroll"
        Me.splitPayroll.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitPayroll.Panel1
        '
        Me.splitPayroll.Panel1.Controls.Add(Me.panEmployees)
        '
        'splitPayroll.Panel2
        '
        Me.splitPayroll.Panel2.Controls.Add(Me.panPayroll)
        Me.splitPayroll.Panel2MinSize = 328
        Me.splitPayroll.Size = New System.Drawing.Size(971, 501)
        Me.splitPayroll.SplitterDistance = 168
        Me.splitPayroll.SplitterWidth = 5
        Me.splitPayroll.TabIndex = 107
        '
        'panEmployees
        '
        Me.panEmployees.Controls.Add(Me.lstFinaliseCriteria)
        Me.panEmployees.Controls.Add(Me.Label9)
        Me.panEmployees.Controls.Add(Me.chkInvoicedOnly)
        Me.panEmployees.Controls.Add(Me.Label5)
        Me.panEmployees.Controls.Add(Me.butPayrollAdd)
        Me.panEmployees.Controls.Add(Me.grdStaff)
        Me.panEmployees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panEmployees.Location = New System.Drawing.Point(0, 0)
        Me.panEmployees.Name = "panEmployees"
        Me.panEmployees.Size = New System.Drawing.Size(971, 168)
        Me.panEmployees.TabIndex = 0
        '
        'lstFinaliseCriteria
        '
        Me.lstFinaliseCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstFinaliseCriteria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFinaliseCriteria.FormattingEnabled = True
        Me.lstFinaliseCriteria.Location = New System.Drawing.Point(631, 137)
        Me.lstFinaliseCriteria.Name = "lstFinaliseCriteria"
        Me.lstFinaliseCriteria.Size = New System.Drawing.Size(193, 25)
        Me.lstFinaliseCriteria.TabIndex = 104
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(426, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(199, 17)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "Calculate adjustments and finalise"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 18)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Available Staff"
        '
        'butPayrollAdd
        '
        Me.butPayrollAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butPayrollAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPayrollAdd.Image = My.Resources.Resources.add
        Me.butPayrollAdd.Location = New System.Drawing.Point(0, 133)
        Me.butPayrollAdd.Name = "butPayrollAdd"
        Me.butPayrollAdd.Size = New System.Drawing.Size(217, 34)
        Me.butPayrollAdd.TabIndex = 1
        Me.butPayrollAdd.Text = "Add Selected Staff to Payroll"
        Me.butPayrollAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butPayrollAdd.UseVisualStyleBackColor = False
        '
        'grdStaff
        '
        Me.grdStaff.AllowUserToAddRows = False
        Me.grdStaff.AllowUserToDeleteRows = False
        Me.grdStaff.AllowUserToOrderColumns = True
        Me.grdStaff.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdStaff.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdStaff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStaff.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdStaff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdStaff.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdStaff.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStaff.GridColor = System.Drawing.Color.Gainsboro
        Me.grdStaff.Location = New System.Drawing.Point(0, 20)
        Me.grdStaff.Name = "grdStaff"
        Me.grdStaff.ReadOnly = True
        Me.grdStaff.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdStaff.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdStaff.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdStaff.Size = New System.Drawing.Size(971, 108)
        Me.grdStaff.StandardTab = True
        Me.grdStaff.TabIndex = 0
        '
        'panPayroll
        '
        Me.panPayroll.Controls.Add(Me.panPayrollEdit)
        Me.panPayroll.Controls.Add(Me.Label6)
        Me.panPayroll.Controls.Add(Me.butPayrollEdit)
        Me.panPayroll.Controls.Add(Me.butPayrollDelete)
        Me.panPayroll.Controls.Add(Me.grdPayroll)
        Me.panPayroll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPayroll.Location = New System.Drawing.Point(0, 0)
        Me.panPayroll.MinimumSize = New System.Drawing.Size(0, 328)
        Me.panPayroll.Name = "panPayroll"
        Me.panPayroll.Size = New System.Drawing.Size(971, 328)
        Me.panPayroll.TabIndex = 0
        '
        'panPayrollEdit
        '
        Me.panPayrollEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPayrollEdit.Controls.Add(Me.txtAdjustment)
        Me.panPayrollEdit.Controls.Add(Me.txtAdjustmentInput)
        Me.panPayrollEdit.Controls.Add(Me.Label8)
        Me.panPayrollEdit.Controls.Add(Me.Label18)
        Me.panPayrollEdit.Controls.Add(Me.txtPaidSuper)
        Me.panPayrollEdit.Controls.Add(Me.Label16)
        Me.panPayrollEdit.Controls.Add(Me.Label12)
        Me.panPayrollEdit.Controls.Add(Me.Label13)
        Me.panPayrollEdit.Controls.Add(Me.txtPaidAmount)
        Me.panPayrollEdit.Controls.Add(Me.butPayrollSave)
        Me.panPayrollEdit.Controls.Add(Me.butPayrollCancel)
        Me.panPayrollEdit.Controls.Add(Me.Label11)
        Me.panPayrollEdit.Controls.Add(Me.Label7)
        Me.panPayrollEdit.Controls.Add(Me.Label4)
        Me.panPayrollEdit.Controls.Add(Me.Label3)
        Me.panPayrollEdit.Controls.Add(Me.lblUnit)
        Me.panPayrollEdit.Controls.Add(Me.Label1)
        Me.panPayrollEdit.Controls.Add(Me.txtPayEntitlement)
        Me.panPayrollEdit.Controls.Add(Me.Label10)
        Me.panPayrollEdit.Controls.Add(Me.txtSuperPercentage)
        Me.panPayrollEdit.Controls.Add(Me.txtLabourClaimed)
        Me.panPayrollEdit.Controls.Add(Me.Label21)
        Me.panPayrollEdit.Controls.Add(Me.Label15)
        Me.panPayrollEdit.Controls.Add(Me.txtPayPercentage)
        Me.panPayrollEdit.Controls.Add(Me.Label19)
        Me.panPayrollEdit.Controls.Add(Me.Label2)
        Me.panPayrollEdit.Controls.Add(Me.txtLabourProduced)
        Me.panPayrollEdit.Controls.Add(Me.lstAdjustmentNote)
        Me.panPayrollEdit.Controls.Add(Me.Label14)
        Me.panPayrollEdit.Location = New System.Drawing.Point(735, 20)
        Me.panPayrollEdit.Name = "panPayrollEdit"
        Me.panPayrollEdit.Size = New System.Drawing.Size(235, 308)
        Me.panPayrollEdit.TabIndex = 130
        '
        'txtAdjustment
        '
        Me.txtAdjustment.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdjustment.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdjustment.ForeColor = System.Drawing.Color.Black
        Me.txtAdjustment.Location = New System.Drawing.Point(28, 281)
        Me.txtAdjustment.Name = "txtAdjustment"
        Me.txtAdjustment.Size = New System.Drawing.Size(32, 24)
        Me.txtAdjustment.TabIndex = 134
        Me.txtAdjustment.TabStop = False
        Me.txtAdjustment.Tag = "Adjustment"
        Me.txtAdjustment.Visible = False
        '
        'txtAdjustmentInput
        '
        Me.txtAdjustmentInput.BackColor = System.Drawing.Color.White
        Me.txtAdjustmentInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdjustmentInput.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdjustmentInput.ForeColor = System.Drawing.Color.Black
        Me.txtAdjustmentInput.Location = New System.Drawing.Point(134, 105)
        Me.txtAdjustmentInput.Name = "txtAdjustmentInput"
        Me.txtAdjustmentInput.Size = New System.Drawing.Size(70, 24)
        Me.txtAdjustmentInput.TabIndex = 0
        Me.txtAdjustmentInput.Tag = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(116, 193)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 17)
        Me.Label8.TabIndex = 132
        Me.Label8.Text = "$"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 17)
        Me.Label18.TabIndex = 131
        Me.Label18.Text = "Super Amount"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPaidSuper
        '
        Me.txtPaidSuper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaidSuper.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidSuper.Location = New System.Drawing.Point(134, 193)
        Me.txtPaidSuper.Name = "txtPaidSuper"
        Me.txtPaidSuper.ReadOnly = True
        Me.txtPaidSuper.Size = New System.Drawing.Size(70, 17)
        Me.txtPaidSuper.TabIndex = 130
        Me.txtPaidSuper.TabStop = False
        Me.txtPaidSuper.Tag = "PaidSuper"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(108, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 17)
        Me.Label16.TabIndex = 129
        Me.Label16.Text = "+/-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(116, 135)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 17)
        Me.Label12.TabIndex = 128
        Me.Label12.Text = "$"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 17)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Total Pay"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPaidAmount
        '
        Me.txtPaidAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaidAmount.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidAmount.Location = New System.Drawing.Point(134, 135)
        Me.txtPaidAmount.Name = "txtPaidAmount"
        Me.txtPaidAmount.ReadOnly = True
        Me.txtPaidAmount.Size = New System.Drawing.Size(70, 17)
        Me.txtPaidAmount.TabIndex = 126
        Me.txtPaidAmount.TabStop = False
        Me.txtPaidAmount.Tag = "PaidAmount"
        '
        'butPayrollSave
        '
        Me.butPayrollSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPayrollSave.Image = My.Resources.Resources.save
        Me.butPayrollSave.Location = New System.Drawing.Point(188, 281)
        Me.butPayrollSave.Name = "butPayrollSave"
        Me.butPayrollSave.Size = New System.Drawing.Size(45, 25)
        Me.butPayrollSave.TabIndex = 3
        Me.butPayrollSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butPayrollSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPayrollSave.UseVisualStyleBackColor = False
        Me.butPayrollSave.Visible = False
        '
        'butPayrollCancel
        '
        Me.butPayrollCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPayrollCancel.Image = My.Resources.Resources.cancel
        Me.butPayrollCancel.Location = New System.Drawing.Point(137, 281)
        Me.butPayrollCancel.Name = "butPayrollCancel"
        Me.butPayrollCancel.Size = New System.Drawing.Size(45, 25)
        Me.butPayrollCancel.TabIndex = 2
        Me.butPayrollCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butPayrollCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPayrollCancel.UseVisualStyleBackColor = False
        Me.butPayrollCancel.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(206, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 17)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(116, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 17)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = "$"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(116, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 17)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "$"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(116, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 17)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "$"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.ForeColor = System.Drawing.Color.DimGray
        Me.lblUnit.Location = New System.Drawing.Point(206, 46)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(18, 17)
        Me.lblUnit.TabIndex = 118
        Me.lblUnit.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Entitlement"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPayEntitlement
        '
        Me.txtPayEntitlement.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPayEntitlement.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayEntitlement.Location = New System.Drawing.Point(134, 69)
        Me.txtPayEntitlement.Name = "txtPayEntitlement"
        Me.txtPayEntitlement.ReadOnly = True
        Me.txtPayEntitlement.Size = New System.Drawing.Size(70, 17)
        Me.txtPayEntitlement.TabIndex = 109
        Me.txtPayEntitlement.TabStop = False
        Me.txtPayEntitlement.Tag = "PayEntitlement"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 17)
        Me.Label10.TabIndex = 115
        Me.Label10.Text = "Super Percentage"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSuperPercentage
        '
        Me.txtSuperPercentage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSuperPercentage.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuperPercentage.Location = New System.Drawing.Point(134, 170)
        Me.txtSuperPercentage.Name = "txtSuperPercentage"
        Me.txtSuperPercentage.ReadOnly = True
        Me.txtSuperPercentage.Size = New System.Drawing.Size(70, 17)
        Me.txtSuperPercentage.TabIndex = 114
        Me.txtSuperPercentage.TabStop = False
        Me.txtSuperPercentage.Tag = "SuperPercentage"
        '
        'txtLabourClaimed
        '
        Me.txtLabourClaimed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLabourClaimed.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabourClaimed.Location = New System.Drawing.Point(134, 23)
        Me.txtLabourClaimed.Name = "txtLabourClaimed"
        Me.txtLabourClaimed.ReadOnly = True
        Me.txtLabourClaimed.Size = New System.Drawing.Size(70, 17)
        Me.txtLabourClaimed.TabIndex = 99
        Me.txtLabourClaimed.TabStop = False
        Me.txtLabourClaimed.Tag = "LabourClaimed"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(1, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 17)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Claimable Labour"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 17)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Produced Labour"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPayPercentage
        '
        Me.txtPayPercentage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPayPercentage.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayPercentage.Location = New System.Drawing.Point(134, 46)
        Me.txtPayPercentage.Name = "txtPayPercentage"
        Me.txtPayPercentage.ReadOnly = True
        Me.txtPayPercentage.Size = New System.Drawing.Size(70, 17)
        Me.txtPayPercentage.TabIndex = 95
        Me.txtPayPercentage.TabStop = False
        Me.txtPayPercentage.Tag = "PayPercentage"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(1, 46)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 17)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "Pay Percentage"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 230)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 17)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Adjustment Note (if applicable)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLabourProduced
        '
        Me.txtLabourProduced.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLabourProduced.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabourProduced.Location = New System.Drawing.Point(134, 0)
        Me.txtLabourProduced.Name = "txtLabourProduced"
        Me.txtLabourProduced.ReadOnly = True
        Me.txtLabourProduced.Size = New System.Drawing.Size(70, 17)
        Me.txtLabourProduced.TabIndex = 91
        Me.txtLabourProduced.TabStop = False
        Me.txtLabourProduced.Tag = ""
        '
        'lstAdjustmentNote
        '
        Me.lstAdjustmentNote.BackColor = System.Drawing.Color.White
        Me.lstAdjustmentNote.ForeColor = System.Drawing.Color.Black
        Me.lstAdjustmentNote.FormattingEnabled = True
        Me.lstAdjustmentNote.Location = New System.Drawing.Point(4, 250)
        Me.lstAdjustmentNote.Name = "lstAdjustmentNote"
        Me.lstAdjustmentNote.Size = New System.Drawing.Size(228, 25)
        Me.lstAdjustmentNote.TabIndex = 1
        Me.lstAdjustmentNote.Tag = "AdjustmentNote"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 17)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Adjustment"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'butPayrollEdit
        '
        Me.butPayrollEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butPayrollEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPayrollEdit.Image = My.Resources.Resources.edit
        Me.butPayrollEdit.Location = New System.Drawing.Point(643, 301)
        Me.butPayrollEdit.Name = "butPayrollEdit"
        Me.butPayrollEdit.Size = New System.Drawing.Size(74, 25)
        Me.butPayrollEdit.TabIndex = 2
        Me.butPayrollEdit.Text = "Edit"
        Me.butPayrollEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butPayrollEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPayrollEdit.UseVisualStyleBackColor = False
        '
        'butPayrollDelete
        '
        Me.butPayrollDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butPayrollDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPayrollDelete.Image = My.Resources.Resources.delete
        Me.butPayrollDelete.Location = New System.Drawing.Point(0, 301)
        Me.butPayrollDelete.Name = "butPayrollDelete"
        Me.butPayrollDelete.Size = New System.Drawing.Size(45, 25)
        Me.butPayrollDelete.TabIndex = 1
        Me.butPayrollDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butPayrollDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPayrollDelete.UseVisualStyleBackColor = False
        '
        'grdPayroll
        '
        Me.grdPayroll.AllowUserToAddRows = False
        Me.grdPayroll.AllowUserToDeleteRows = False
        Me.grdPayroll.AllowUserToOrderColumns = True
        Me.grdPayroll.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPayroll.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPayroll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPayroll.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdPayroll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPayroll.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPayroll.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdPayroll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPayroll.GridColor = System.Drawing.Color.Gainsboro
        Me.grdPayroll.Location = New System.Drawing.Point(0, 20)
        Me.grdPayroll.Name = "grdPayroll"
        Me.grdPayroll.ReadOnly = True
        Me.grdPayroll.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.grdPayroll.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdPayroll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPayroll.Size = New System.Drawing.Size(717, 275)
        Me.grdPayroll.StandardTab = True
        Me.grdPayroll.TabIndex = 0
        '
        'panFind
        '
        Me.panFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFind.Controls.Add(Me.butDateRange)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Controls.Add(Me.Label17)
        Me.panFind.Controls.Add(Me.Label22)
        Me.panFind.Controls.Add(Me.lstDateTo)
        Me.panFind.Controls.Add(Me.lstDateFrom)
        Me.panFind.Controls.Add(Me.lblWorkingDaysInRange)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(993, 81)
        Me.panFind.TabIndex = 0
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
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(283, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 17)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "To"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(267, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "From"
        '
        'lstDateTo
        '
        Me.lstDateTo.CustomFormat = "dddd     dd MMM yyyy"
        Me.lstDateTo.Enabled = False
        Me.lstDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstDateTo.Location = New System.Drawing.Point(309, 43)
        Me.lstDateTo.Name = "lstDateTo"
        Me.lstDateTo.Size = New System.Drawing.Size(221, 24)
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
        Me.lstDateFrom.Size = New System.Drawing.Size(221, 24)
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
        'popDateMenu
        '
        Me.popDateMenu.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popDateMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TodayMenuItem, Me.ToolStripMenuItem3, Me.WeekMenuItem, Me.MonthMenuItem, Me.YearMenuItem, Me.PayPeriodMenuItem, Me.ToolStripMenuItem1, Me.SpecifiedDayMenuItem, Me.SpecifiedDateRangeMenuItem})
        Me.popDateMenu.Name = "popDateMenu"
        Me.popDateMenu.Size = New System.Drawing.Size(196, 170)
        '
        'TodayMenuItem
        '
        Me.TodayMenuItem.Name = "TodayMenuItem"
        Me.TodayMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.TodayMenuItem.Tag = "Today"
        Me.TodayMenuItem.Text = "Today"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(192, 6)
        '
        'WeekMenuItem
        '
        Me.WeekMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastWeekMenuItem, Me.WeekToDateMenuItem, Me.ThisWeekMenuItem, Me.NextWeekMenuItem})
        Me.WeekMenuItem.Name = "WeekMenuItem"
        Me.WeekMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.WeekMenuItem.Tag = "NA"
        Me.WeekMenuItem.Text = "Week"
        '
        'LastWeekMenuItem
        '
        Me.LastWeekMenuItem.Image = My.Resources.Resources.back3
        Me.LastWeekMenuItem.Name = "LastWeekMenuItem"
        Me.LastWeekMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.LastWeekMenuItem.Tag = "Last Week"
        Me.LastWeekMenuItem.Text = "Last Week"
        '
        'WeekToDateMenuItem
        '
        Me.WeekToDateMenuItem.Name = "WeekToDateMenuItem"
        Me.WeekToDateMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.WeekToDateMenuItem.Tag = "Week To Date"
        Me.WeekToDateMenuItem.Text = "Week To Date"
        '
        'ThisWeekMenuItem
        '
        Me.ThisWeekMenuItem.Name = "ThisWeekMenuItem"
        Me.ThisWeekMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ThisWeekMenuItem.Tag = "This Week"
        Me.ThisWeekMenuItem.Text = "This Week"
        '
        'NextWeekMenuItem
        '
        Me.NextWeekMenuItem.Image = My.Resources.Resources.forward3
        Me.NextWeekMenuItem.Name = "NextWeekMenuItem"
        Me.NextWeekMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.NextWeekMenuItem.Tag = "Next Week"
        Me.NextWeekMenuItem.Text = "Next Week"
        '
        'MonthMenuItem
        '
        Me.MonthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastMonthMenuItem, Me.MonthToDateMenuItem, Me.ThisMonthMenuItem, Me.NextMonthMenuItem})
        Me.MonthMenuItem.Name = "MonthMenuItem"
        Me.MonthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.MonthMenuItem.Tag = "NA"
        Me.MonthMenuItem.Text = "Month"
        '
        'LastMonthMenuItem
        '
        Me.LastMonthMenuItem.Image = My.Resources.Resources.back3
        Me.LastMonthMenuItem.Name = "LastMonthMenuItem"
        Me.LastMonthMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.LastMonthMenuItem.Tag = "Last Month"
        Me.LastMonthMenuItem.Text = "Last Month"
        '
        'MonthToDateMenuItem
        '
        Me.MonthToDateMenuItem.Name = "MonthToDateMenuItem"
        Me.MonthToDateMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.MonthToDateMenuItem.Tag = "Month To Date"
        Me.MonthToDateMenuItem.Text = "Month To Date"
        '
        'ThisMonthMenuItem
        '
        Me.ThisMonthMenuItem.Name = "ThisMonthMenuItem"
        Me.ThisMonthMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ThisMonthMenuItem.Tag = "This Month"
        Me.ThisMonthMenuItem.Text = "This Month"
        '
        'NextMonthMenuItem
        '
        Me.NextMonthMenuItem.Image = My.Resources.Resources.forward3
        Me.NextMonthMenuItem.Name = "NextMonthMenuItem"
        Me.NextMonthMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NextMonthMenuItem.Tag = "Next Month"
        Me.NextMonthMenuItem.Text = "Next Month"
        '
        'YearMenuItem
        '
        Me.YearMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastYearMenuItem, Me.YearToDateMenuItem, Me.ThisYearMenuItem, Me.NextYearMenuItem})
        Me.YearMenuItem.Name = "YearMenuItem"
        Me.YearMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.YearMenuItem.Tag = "NA"
        Me.YearMenuItem.Text = "Year"
        '
        'LastYearMenuItem
        '
        Me.LastYearMenuItem.Image = My.Resources.Resources.back3
        Me.LastYearMenuItem.Name = "LastYearMenuItem"
        Me.LastYearMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.LastYearMenuItem.Tag = "Last Year"
        Me.LastYearMenuItem.Text = "Last Year"
        '
        'YearToDateMenuItem
        '
        Me.YearToDateMenuItem.Name = "YearToDateMenuItem"
        Me.YearToDateMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.YearToDateMenuItem.Tag = "Year To Date"
        Me.YearToDateMenuItem.Text = "Year To Date"
        '
        'ThisYearMenuItem
        '
        Me.ThisYearMenuItem.Name = "ThisYearMenuItem"
        Me.ThisYearMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ThisYearMenuItem.Tag = "This Year"
        Me.ThisYearMenuItem.Text = "This Year"
        '
        'NextYearMenuItem
        '
        Me.NextYearMenuItem.Image = My.Resources.Resources.forward3
        Me.NextYearMenuItem.Name = "NextYearMenuItem"
        Me.NextYearMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.NextYearMenuItem.Tag = "Next Year"
        Me.NextYearMenuItem.Text = "Next Year"
        '
        'PayPeriodMenuItem
        '
        Me.PayPeriodMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousPayPeroidMenuItem, Me.CurrentPayPeriodMenuItem, Me.NextPayPeriodMenuItem})
        Me.PayPeriodMenuItem.Name = "PayPeriodMenuItem"
        Me.PayPeriodMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.PayPeriodMenuItem.Tag = "NA"
        Me.PayPeriodMenuItem.Text = "Pay Period"
        '
        'PreviousPayPeroidMenuItem
        '
        Me.PreviousPayPeroidMenuItem.Image = My.Resources.Resources.back3
        Me.PreviousPayPeroidMenuItem.Name = "PreviousPayPeroidMenuItem"
        Me.PreviousPayPeroidMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PreviousPayPeroidMenuItem.Tag = "Last Pay Period"
        Me.PreviousPayPeroidMenuItem.Text = "Last Pay Period"
        '
        'CurrentPayPeriodMenuItem
        '
        Me.CurrentPayPeriodMenuItem.Name = "CurrentPayPeriodMenuItem"
        Me.CurrentPayPeriodMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CurrentPayPeriodMenuItem.Tag = "This Pay Period"
        Me.CurrentPayPeriodMenuItem.Text = "This Pay Period"
        '
        'NextPayPeriodMenuItem
        '
        Me.NextPayPeriodMenuItem.Image = My.Resources.Resources.forward3
        Me.NextPayPeriodMenuItem.Name = "NextPayPeriodMenuItem"
        Me.NextPayPeriodMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.NextPayPeriodMenuItem.Tag = "Next Pay Period"
        Me.NextPayPeriodMenuItem.Text = "Next Pay Period"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(192, 6)
        '
        'SpecifiedDayMenuItem
        '
        Me.SpecifiedDayMenuItem.Name = "SpecifiedDayMenuItem"
        Me.SpecifiedDayMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SpecifiedDayMenuItem.Tag = "Specified Day"
        Me.SpecifiedDayMenuItem.Text = "Specified Day"
        '
        'SpecifiedDateRangeMenuItem
        '
        Me.SpecifiedDateRangeMenuItem.Name = "SpecifiedDateRangeMenuItem"
        Me.SpecifiedDateRangeMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SpecifiedDateRangeMenuItem.Tag = "Specified Date Range"
        Me.SpecifiedDateRangeMenuItem.Text = "Specified Date Range"
        '
        'panEmployeePayData
        '
        Me.panEmployeePayData.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panEmployeePayData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panEmployeePayData.Controls.Add(Me.grdPayData)
        Me.panEmployeePayData.Controls.Add(Me.lblPayDataClickToClose)
        Me.panEmployeePayData.Location = New System.Drawing.Point(476, 88)
        Me.panEmployeePayData.Name = "panEmployeePayData"
        Me.panEmployeePayData.Padding = New System.Windows.Forms.Padding(10)
        Me.panEmployeePayData.Size = New System.Drawing.Size(386, 114)
        Me.panEmployeePayData.TabIndex = 108
        Me.panEmployeePayData.Visible = False
        '
        'grdPayData
        '
        Me.grdPayData.AllowUserToAddRows = False
        Me.grdPayData.AllowUserToDeleteRows = False
        Me.grdPayData.AllowUserToOrderColumns = True
        Me.grdPayData.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPayData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdPayData.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdPayData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPayData.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPayData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdPayData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPayData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPayData.GridColor = System.Drawing.Color.Gainsboro
        Me.grdPayData.Location = New System.Drawing.Point(10, 10)
        Me.grdPayData.Name = "grdPayData"
        Me.grdPayData.ReadOnly = True
        Me.grdPayData.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Open Sans", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.grdPayData.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdPayData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPayData.Size = New System.Drawing.Size(364, 74)
        Me.grdPayData.StandardTab = True
        Me.grdPayData.TabIndex = 1
        '
        'lblPayDataClickToClose
        '
        Me.lblPayDataClickToClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPayDataClickToClose.ForeColor = System.Drawing.Color.DarkGray
        Me.lblPayDataClickToClose.Location = New System.Drawing.Point(10, 84)
        Me.lblPayDataClickToClose.Name = "lblPayDataClickToClose"
        Me.lblPayDataClickToClose.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblPayDataClickToClose.Size = New System.Drawing.Size(364, 18)
        Me.lblPayDataClickToClose.TabIndex = 16
        Me.lblPayDataClickToClose.Text = "Click to close"
        Me.lblPayDataClickToClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkInvoicedOnly
        '
        Me.chkInvoicedOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkInvoicedOnly.AutoSize = True
        Me.chkInvoicedOnly.ForeColor = System.Drawing.Color.Gainsboro
        Me.chkInvoicedOnly.Location = New System.Drawing.Point(260, 140)
        Me.chkInvoicedOnly.Name = "chkInvoicedOnly"
        Me.chkInvoicedOnly.Size = New System.Drawing.Size(125, 21)
        Me.chkInvoicedOnly.TabIndex = 2
        Me.chkInvoicedOnly.Text = "Invoiced jobs only"
        Me.chkInvoicedOnly.UseVisualStyleBackColor = False
        Me.chkInvoicedOnly.Visible = False
        '
        'fPayrollPercentage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(993, 611)
        Me.Controls.Add(Me.panEmployeePayData)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.splitPayroll)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MinimumSize = New System.Drawing.Size(800, 650)
        Me.Name = "fPayrollPercentage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Payroll - Percentage"
        Me.splitPayroll.Panel1.ResumeLayout(False)
        Me.splitPayroll.Panel2.ResumeLayout(False)
        CType(Me.splitPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPayroll.ResumeLayout(False)
        Me.panEmployees.ResumeLayout(False)
        Me.panEmployees.PerformLayout()
        CType(Me.grdStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPayroll.ResumeLayout(False)
        Me.panPayroll.PerformLayout()
        Me.panPayrollEdit.ResumeLayout(False)
        Me.panPayrollEdit.PerformLayout()
        CType(Me.grdPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.popDateMenu.ResumeLayout(False)
        Me.panEmployeePayData.ResumeLayout(False)
        CType(Me.grdPayData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents splitPayroll As System.Windows.Forms.SplitContainer
    Friend WithEvents panEmployees As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents butPayrollAdd As System.Windows.Forms.Button
    Friend WithEvents grdStaff As System.Windows.Forms.DataGridView
    Friend WithEvents panPayroll As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSuperPercentage As System.Windows.Forms.TextBox
    Friend WithEvents txtPayEntitlement As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabourClaimed As System.Windows.Forms.TextBox
    Friend WithEvents butPayrollEdit As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents butPayrollDelete As System.Windows.Forms.Button
    Friend WithEvents grdPayroll As System.Windows.Forms.DataGridView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPayPercentage As System.Windows.Forms.TextBox
    Friend WithEvents butPayrollSave As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents butPayrollCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLabourProduced As System.Windows.Forms.TextBox
    Friend WithEvents lstAdjustmentNote As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents butDateRange As System.Windows.Forms.Button
    Friend WithEvents butNextDay As System.Windows.Forms.Button
    Friend WithEvents butPreviousDay As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lstDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstDateFrom As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents panPayrollEdit As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPaidSuper As System.Windows.Forms.TextBox
    Friend WithEvents txtAdjustmentInput As System.Windows.Forms.TextBox
    Friend WithEvents txtAdjustment As System.Windows.Forms.TextBox
    Friend WithEvents panEmployeePayData As System.Windows.Forms.Panel
    Friend WithEvents grdPayData As System.Windows.Forms.DataGridView
    Friend WithEvents lblPayDataClickToClose As System.Windows.Forms.Label
    Friend WithEvents lstFinaliseCriteria As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkInvoicedOnly As System.Windows.Forms.CheckBox
End Class
