<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fManageEmployees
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fManageEmployees))
        Me.TabsManage = New System.Windows.Forms.TabControl()
        Me.tabEmployees = New System.Windows.Forms.TabPage()
        Me.rbEmployeesInactive = New System.Windows.Forms.RadioButton()
        Me.rbEmployeesActive = New System.Windows.Forms.RadioButton()
        Me.butEmployeeDown = New System.Windows.Forms.Button()
        Me.butEmployeeUp = New System.Windows.Forms.Button()
        Me.grdEmployees = New System.Windows.Forms.DataGridView()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.butEmployeeDelete = New System.Windows.Forms.Button()
        Me.butEmployeeEdit = New System.Windows.Forms.Button()
        Me.butEmployeeAdd = New System.Windows.Forms.Button()
        Me.tabDepartments = New System.Windows.Forms.TabPage()
        Me.chkDepartmentIsAdministrative = New System.Windows.Forms.CheckBox()
        Me.grdDepartments = New System.Windows.Forms.DataGridView()
        Me.txtDepartmentMaterialRate = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDepartmentLabourRate = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDepartmentName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.butDepartmentCancel = New System.Windows.Forms.Button()
        Me.butDepartmentSave = New System.Windows.Forms.Button()
        Me.butDepartmentDelete = New System.Windows.Forms.Button()
        Me.butDepartmentEdit = New System.Windows.Forms.Button()
        Me.butDepartmentAdd = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.TabsManage.SuspendLayout()
        Me.tabEmployees.SuspendLayout()
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDepartments.SuspendLayout()
        CType(Me.grdDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabsManage
        '
        Me.TabsManage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabsManage.Controls.Add(Me.tabEmployees)
        Me.TabsManage.Controls.Add(Me.tabDepartments)
        Me.TabsManage.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.TabsManage.Location = New System.Drawing.Point(10, 10)
        Me.TabsManage.Name = "TabsManage"
        Me.TabsManage.SelectedIndex = 0
        Me.TabsManage.Size = New System.Drawing.Size(962, 509)
        Me.TabsManage.TabIndex = 0
        '
        'tabEmployees
        '
        Me.tabEmployees.BackColor = System.Drawing.SystemColors.Window
        Me.tabEmployees.Controls.Add(Me.rbEmployeesInactive)
        Me.tabEmployees.Controls.Add(Me.rbEmployeesActive)
        Me.tabEmployees.Controls.Add(Me.butEmployeeDown)
        Me.tabEmployees.Controls.Add(Me.butEmployeeUp)
        Me.tabEmployees.Controls.Add(Me.grdEmployees)
        Me.tabEmployees.Controls.Add(Me.Label41)
        Me.tabEmployees.Controls.Add(Me.butEmployeeDelete)
        Me.tabEmployees.Controls.Add(Me.butEmployeeEdit)
        Me.tabEmployees.Controls.Add(Me.butEmployeeAdd)
        Me.tabEmployees.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabEmployees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tabEmployees.Location = New System.Drawing.Point(4, 26)
        Me.tabEmployees.Name = "tabEmployees"
        Me.tabEmployees.Size = New System.Drawing.Size(954, 479)
        Me.tabEmployees.TabIndex = 5
        Me.tabEmployees.Text = "  Employees  "
        '
        'rbEmployeesInactive
        '
        Me.rbEmployeesInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbEmployeesInactive.AutoSize = True
        Me.rbEmployeesInactive.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEmployeesInactive.Location = New System.Drawing.Point(824, 13)
        Me.rbEmployeesInactive.Name = "rbEmployeesInactive"
        Me.rbEmployeesInactive.Size = New System.Drawing.Size(73, 22)
        Me.rbEmployeesInactive.TabIndex = 55
        Me.rbEmployeesInactive.Text = "Inactive"
        Me.rbEmployeesInactive.UseVisualStyleBackColor = True
        '
        'rbEmployeesActive
        '
        Me.rbEmployeesActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbEmployeesActive.AutoSize = True
        Me.rbEmployeesActive.Checked = True
        Me.rbEmployeesActive.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEmployeesActive.Location = New System.Drawing.Point(741, 13)
        Me.rbEmployeesActive.Name = "rbEmployeesActive"
        Me.rbEmployeesActive.Size = New System.Drawing.Size(62, 22)
        Me.rbEmployeesActive.TabIndex = 54
        Me.rbEmployeesActive.TabStop = True
        Me.rbEmployeesActive.Text = "Active"
        Me.rbEmployeesActive.UseVisualStyleBackColor = True
        '
        'butEmployeeDown
        '
        Me.butEmployeeDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butEmployeeDown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmployeeDown.Image = My.Resources.Resources.down
        Me.butEmployeeDown.Location = New System.Drawing.Point(903, 239)
        Me.butEmployeeDown.Name = "butEmployeeDown"
        Me.butEmployeeDown.Size = New System.Drawing.Size(45, 25)
        Me.butEmployeeDown.TabIndex = 53
        Me.butEmployeeDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEmployeeDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butEmployeeDown.UseVisualStyleBackColor = False
        '
        'butEmployeeUp
        '
        Me.butEmployeeUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butEmployeeUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmployeeUp.Image = My.Resources.Resources.up
        Me.butEmployeeUp.Location = New System.Drawing.Point(903, 208)
        Me.butEmployeeUp.Name = "butEmployeeUp"
        Me.butEmployeeUp.Size = New System.Drawing.Size(45, 25)
        Me.butEmployeeUp.TabIndex = 52
        Me.butEmployeeUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEmployeeUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butEmployeeUp.UseVisualStyleBackColor = False
        '
        'grdEmployees
        '
        Me.grdEmployees.AllowUserToAddRows = False
        Me.grdEmployees.AllowUserToDeleteRows = False
        Me.grdEmployees.AllowUserToOrderColumns = True
        Me.grdEmployees.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdEmployees.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdEmployees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmployees.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdEmployees.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEmployees.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdEmployees.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdEmployees.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployees.GridColor = System.Drawing.Color.Gainsboro
        Me.grdEmployees.Location = New System.Drawing.Point(10, 41)
        Me.grdEmployees.Name = "grdEmployees"
        Me.grdEmployees.ReadOnly = True
        Me.grdEmployees.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        Me.grdEmployees.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdEmployees.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployees.Size = New System.Drawing.Size(887, 423)
        Me.grdEmployees.StandardTab = True
        Me.grdEmployees.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(10, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(178, 18)
        Me.Label41.TabIndex = 51
        Me.Label41.Text = "Employees and Dock Lines"
        '
        'butEmployeeDelete
        '
        Me.butEmployeeDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butEmployeeDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmployeeDelete.Image = My.Resources.Resources.delete
        Me.butEmployeeDelete.Location = New System.Drawing.Point(903, 103)
        Me.butEmployeeDelete.Name = "butEmployeeDelete"
        Me.butEmployeeDelete.Size = New System.Drawing.Size(45, 25)
        Me.butEmployeeDelete.TabIndex = 3
        Me.butEmployeeDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEmployeeDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butEmployeeDelete.UseVisualStyleBackColor = False
        '
        'butEmployeeEdit
        '
        Me.butEmployeeEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butEmployeeEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmployeeEdit.Image = My.Resources.Resources.edit
        Me.butEmployeeEdit.Location = New System.Drawing.Point(903, 72)
        Me.butEmployeeEdit.Name = "butEmployeeEdit"
        Me.butEmployeeEdit.Size = New System.Drawing.Size(45, 25)
        Me.butEmployeeEdit.TabIndex = 2
        Me.butEmployeeEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEmployeeEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butEmployeeEdit.UseVisualStyleBackColor = False
        '
        'butEmployeeAdd
        '
        Me.butEmployeeAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butEmployeeAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmployeeAdd.Image = My.Resources.Resources.add
        Me.butEmployeeAdd.Location = New System.Drawing.Point(903, 41)
        Me.butEmployeeAdd.Name = "butEmployeeAdd"
        Me.butEmployeeAdd.Size = New System.Drawing.Size(45, 25)
        Me.butEmployeeAdd.TabIndex = 1
        Me.butEmployeeAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEmployeeAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butEmployeeAdd.UseVisualStyleBackColor = False
        '
        'tabDepartments
        '
        Me.tabDepartments.BackColor = System.Drawing.SystemColors.Window
        Me.tabDepartments.Controls.Add(Me.chkDepartmentIsAdministrative)
        Me.tabDepartments.Controls.Add(Me.grdDepartments)
        Me.tabDepartments.Controls.Add(Me.txtDepartmentMaterialRate)
        Me.tabDepartments.Controls.Add(Me.Label20)
        Me.tabDepartments.Controls.Add(Me.txtDepartmentLabourRate)
        Me.tabDepartments.Controls.Add(Me.Label19)
        Me.tabDepartments.Controls.Add(Me.txtDepartmentName)
        Me.tabDepartments.Controls.Add(Me.Label18)
        Me.tabDepartments.Controls.Add(Me.Label17)
        Me.tabDepartments.Controls.Add(Me.butDepartmentCancel)
        Me.tabDepartments.Controls.Add(Me.butDepartmentSave)
        Me.tabDepartments.Controls.Add(Me.butDepartmentDelete)
        Me.tabDepartments.Controls.Add(Me.butDepartmentEdit)
        Me.tabDepartments.Controls.Add(Me.butDepartmentAdd)
        Me.tabDepartments.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabDepartments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tabDepartments.Location = New System.Drawing.Point(4, 26)
        Me.tabDepartments.Name = "tabDepartments"
        Me.tabDepartments.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDepartments.Size = New System.Drawing.Size(954, 479)
        Me.tabDepartments.TabIndex = 1
        Me.tabDepartments.Text = "  Departments  "
        '
        'chkDepartmentIsAdministrative
        '
        Me.chkDepartmentIsAdministrative.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDepartmentIsAdministrative.AutoSize = True
        Me.chkDepartmentIsAdministrative.Location = New System.Drawing.Point(104, 445)
        Me.chkDepartmentIsAdministrative.Name = "chkDepartmentIsAdministrative"
        Me.chkDepartmentIsAdministrative.Size = New System.Drawing.Size(198, 21)
        Me.chkDepartmentIsAdministrative.TabIndex = 5
        Me.chkDepartmentIsAdministrative.Tag = "IsAdministrative"
        Me.chkDepartmentIsAdministrative.Text = "Administrative (non-profitable)"
        Me.chkDepartmentIsAdministrative.UseVisualStyleBackColor = True
        '
        'grdDepartments
        '
        Me.grdDepartments.AllowUserToAddRows = False
        Me.grdDepartments.AllowUserToDeleteRows = False
        Me.grdDepartments.AllowUserToOrderColumns = True
        Me.grdDepartments.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdDepartments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdDepartments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDepartments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdDepartments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDepartments.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdDepartments.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdDepartments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDepartments.GridColor = System.Drawing.Color.Gainsboro
        Me.grdDepartments.Location = New System.Drawing.Point(10, 41)
        Me.grdDepartments.Name = "grdDepartments"
        Me.grdDepartments.ReadOnly = True
        Me.grdDepartments.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.grdDepartments.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdDepartments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDepartments.Size = New System.Drawing.Size(887, 366)
        Me.grdDepartments.StandardTab = True
        Me.grdDepartments.TabIndex = 0
        '
        'txtDepartmentMaterialRate
        '
        Me.txtDepartmentMaterialRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartmentMaterialRate.Enabled = False
        Me.txtDepartmentMaterialRate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepartmentMaterialRate.Location = New System.Drawing.Point(788, 440)
        Me.txtDepartmentMaterialRate.Name = "txtDepartmentMaterialRate"
        Me.txtDepartmentMaterialRate.Size = New System.Drawing.Size(109, 24)
        Me.txtDepartmentMaterialRate.TabIndex = 7
        Me.txtDepartmentMaterialRate.Tag = "MaterialRate"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(652, 443)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 17)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Material Hourly Rate $"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDepartmentLabourRate
        '
        Me.txtDepartmentLabourRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartmentLabourRate.Enabled = False
        Me.txtDepartmentLabourRate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepartmentLabourRate.Location = New System.Drawing.Point(788, 413)
        Me.txtDepartmentLabourRate.Name = "txtDepartmentLabourRate"
        Me.txtDepartmentLabourRate.Size = New System.Drawing.Size(109, 24)
        Me.txtDepartmentLabourRate.TabIndex = 6
        Me.txtDepartmentLabourRate.Tag = "LabourRate"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(652, 416)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 17)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Labour Hourly Rate $"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDepartmentName
        '
        Me.txtDepartmentName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartmentName.Enabled = False
        Me.txtDepartmentName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepartmentName.Location = New System.Drawing.Point(104, 413)
        Me.txtDepartmentName.Name = "txtDepartmentName"
        Me.txtDepartmentName.Size = New System.Drawing.Size(529, 24)
        Me.txtDepartmentName.TabIndex = 4
        Me.txtDepartmentName.Tag = "Label"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(46, 416)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 17)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(122, 18)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Departments List"
        '
        'butDepartmentCancel
        '
        Me.butDepartmentCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDepartmentCancel.Image = My.Resources.Resources.cancel
        Me.butDepartmentCancel.Location = New System.Drawing.Point(903, 442)
        Me.butDepartmentCancel.Name = "butDepartmentCancel"
        Me.butDepartmentCancel.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentCancel.TabIndex = 8
        Me.butDepartmentCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentCancel.UseVisualStyleBackColor = False
        Me.butDepartmentCancel.Visible = False
        '
        'butDepartmentSave
        '
        Me.butDepartmentSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDepartmentSave.Image = My.Resources.Resources.save
        Me.butDepartmentSave.Location = New System.Drawing.Point(903, 412)
        Me.butDepartmentSave.Name = "butDepartmentSave"
        Me.butDepartmentSave.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentSave.TabIndex = 7
        Me.butDepartmentSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentSave.UseVisualStyleBackColor = False
        Me.butDepartmentSave.Visible = False
        '
        'butDepartmentDelete
        '
        Me.butDepartmentDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDepartmentDelete.Image = My.Resources.Resources.delete
        Me.butDepartmentDelete.Location = New System.Drawing.Point(903, 103)
        Me.butDepartmentDelete.Name = "butDepartmentDelete"
        Me.butDepartmentDelete.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentDelete.TabIndex = 3
        Me.butDepartmentDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentDelete.UseVisualStyleBackColor = False
        '
        'butDepartmentEdit
        '
        Me.butDepartmentEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDepartmentEdit.Image = My.Resources.Resources.edit
        Me.butDepartmentEdit.Location = New System.Drawing.Point(903, 72)
        Me.butDepartmentEdit.Name = "butDepartmentEdit"
        Me.butDepartmentEdit.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentEdit.TabIndex = 2
        Me.butDepartmentEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentEdit.UseVisualStyleBackColor = False
        '
        'butDepartmentAdd
        '
        Me.butDepartmentAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDepartmentAdd.Image = My.Resources.Resources.add
        Me.butDepartmentAdd.Location = New System.Drawing.Point(903, 41)
        Me.butDepartmentAdd.Name = "butDepartmentAdd"
        Me.butDepartmentAdd.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentAdd.TabIndex = 1
        Me.butDepartmentAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentAdd.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.Location = New System.Drawing.Point(902, 525)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 2
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'fManageEmployees
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.TabsManage)
        Me.Controls.Add(Me.butClose)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(760, 400)
        Me.Name = "fManageEmployees"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Employees & Departments"
        Me.TabsManage.ResumeLayout(False)
        Me.tabEmployees.ResumeLayout(False)
        Me.tabEmployees.PerformLayout()
        CType(Me.grdEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDepartments.ResumeLayout(False)
        Me.tabDepartments.PerformLayout()
        CType(Me.grdDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabsManage As TabControl
    Friend WithEvents tabDepartments As TabPage
    Friend WithEvents grdDepartments As DataGridView
    Friend WithEvents txtDepartmentMaterialRate As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtDepartmentLabourRate As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtDepartmentName As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents butDepartmentCancel As Button
    Friend WithEvents butDepartmentSave As Button
    Friend WithEvents butDepartmentDelete As Button
    Friend WithEvents butDepartmentEdit As Button
    Friend WithEvents butDepartmentAdd As Button
    Friend WithEvents tabEmployees As TabPage
    Friend WithEvents grdEmployees As DataGridView
    Friend WithEvents Label41 As Label
    Friend WithEvents butEmployeeDelete As Button
    Friend WithEvents butEmployeeEdit As Button
    Friend WithEvents butEmployeeAdd As Button
    Friend WithEvents butClose As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents ColorDialog As ColorDialog
    Friend WithEvents butEmployeeDown As Button
    Friend WithEvents butEmployeeUp As Button
    Friend WithEvents rbEmployeesInactive As RadioButton
    Friend WithEvents rbEmployeesActive As RadioButton
    Friend WithEvents chkDepartmentIsAdministrative As CheckBox
End Class
