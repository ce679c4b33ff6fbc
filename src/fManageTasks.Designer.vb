Partial Class fManageTasks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fManageTasks))
        Me.TabsManage = New System.Windows.Forms.TabControl()
        Me.tabTasks = New System.Windows.Forms.TabPage()
        Me.chkHidden = New System.Windows.Forms.CheckBox()
        Me.txtTaskDefaultValue = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTaskCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTaskName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butTaskDelete = New System.Windows.Forms.Button()
        Me.butTaskAdd = New System.Windows.Forms.Button()
        Me.grdTasks = New System.Windows.Forms.DataGridView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lstTaskDepartment = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.butTaskDown = New System.Windows.Forms.Button()
        Me.butTaskUp = New System.Windows.Forms.Button()
        Me.butTaskCancel = New System.Windows.Forms.Button()
        Me.butTaskSave = New System.Windows.Forms.Button()
        Me.butTaskEdit = New System.Windows.Forms.Button()
        Me.tabSubTasks = New System.Windows.Forms.TabPage()
        Me.panGroupTask = New System.Windows.Forms.Panel()
        Me.butGroupTaskDelete = New System.Windows.Forms.Button()
        Me.butGroupTaskSave = New System.Windows.Forms.Button()
        Me.picGroupTaskColor = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numGroupTaskPercentage = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGroupedTaskName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numGroupLabourValue = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkSubTaskPlannable = New System.Windows.Forms.CheckBox()
        Me.picSubTaskColor = New System.Windows.Forms.PictureBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.numSubTaskPercentage = New System.Windows.Forms.NumericUpDown()
        Me.chkGroupTask = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSubTaskName = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.grdSubTasks = New System.Windows.Forms.DataGridView()
        Me.grdTasks2 = New System.Windows.Forms.DataGridView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.butSubTaskCancel = New System.Windows.Forms.Button()
        Me.butSubTaskSave = New System.Windows.Forms.Button()
        Me.butSubTaskDelete = New System.Windows.Forms.Button()
        Me.butSubTaskEdit = New System.Windows.Forms.Button()
        Me.butSubTaskAdd = New System.Windows.Forms.Button()
        Me.tabTasksOrder = New System.Windows.Forms.TabPage()
        Me.grdOrder = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butOrderDown = New System.Windows.Forms.Button()
        Me.butOrderUp = New System.Windows.Forms.Button()
        Me.tabNCTasks = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picNCTaskColor = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNCTaskName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdNCTasks = New System.Windows.Forms.DataGridView()
        Me.butNCTaskCancel = New System.Windows.Forms.Button()
        Me.butNCTaskSave = New System.Windows.Forms.Button()
        Me.butNCTaskDelete = New System.Windows.Forms.Button()
        Me.butNCTaskEdit = New System.Windows.Forms.Button()
        Me.butNCTaskAdd = New System.Windows.Forms.Button()
        Me.tabFlags = New System.Windows.Forms.TabPage()
        Me.lstFlagTopBottom = New System.Windows.Forms.ComboBox()
        Me.rbFlagSubTask = New System.Windows.Forms.RadioButton()
        Me.lstFlagTasks = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rbFlagTask = New System.Windows.Forms.RadioButton()
        Me.rbFlagAllTasks = New System.Windows.Forms.RadioButton()
        Me.butFlagDown = New System.Windows.Forms.Button()
        Me.butFlagUp = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picFlagColor = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFlagLabel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grdFlags = New System.Windows.Forms.DataGridView()
        Me.butFlagCancel = New System.Windows.Forms.Button()
        Me.butFlagSave = New System.Windows.Forms.Button()
        Me.butFlagDelete = New System.Windows.Forms.Button()
        Me.butFlagEdit = New System.Windows.Forms.Button()
        Me.butFlagAdd = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.TabsManage.SuspendLayout()
        Me.tabTasks.SuspendLayout()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSubTasks.SuspendLayout()
        Me.panGroupTask.SuspendLayout()
        CType(Me.picGroupTaskColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGroupTaskPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGroupLabourValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubTaskColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSubTaskPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSubTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTasks2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTasksOrder.SuspendLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNCTasks.SuspendLayout()
        CType(Me.picNCTaskColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNCTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFlags.SuspendLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFlags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabsManage
        '
        Me.TabsManage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabsManage.Controls.Add(Me.tabTasks)
        Me.TabsManage.Controls.Add(Me.tabSubTasks)
        Me.TabsManage.Controls.Add(Me.tabTasksOrder)
        Me.TabsManage.Controls.Add(Me.tabNCTasks)
        Me.TabsManage.Controls.Add(Me.tabFlags)
        Me.TabsManage.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.TabsManage.Location = New System.Drawing.Point(10, 10)
        Me.TabsManage.Name = "TabsManage"
        Me.TabsManage.SelectedIndex = 0
        Me.TabsManage.Size = New System.Drawing.Size(749, 510)
        Me.TabsManage.TabIndex = 0
        '
        'tabTasks
        '
        Me.tabTasks.BackColor = System.Drawing.Color.White
        Me.tabTasks.Controls.Add(Me.chkHidden)
        Me.tabTasks.Controls.Add(Me.txtTaskDefaultValue)
        Me.tabTasks.Controls.Add(Me.Label12)
        Me.tabTasks.Controls.Add(Me.txtTaskCode)
        Me.tabTasks.Controls.Add(Me.Label4)
        Me.tabTasks.Controls.Add(Me.txtTaskName)
        Me.tabTasks.Controls.Add(Me.Label3)
        Me.tabTasks.Controls.Add(Me.butTaskDelete)
        Me.tabTasks.Controls.Add(Me.butTaskAdd)
        Me.tabTasks.Controls.Add(Me.grdTasks)
        Me.tabTasks.Controls.Add(Me.Label32)
        Me.tabTasks.Controls.Add(Me.lstTaskDepartment)
        Me.tabTasks.Controls.Add(Me.Label21)
        Me.tabTasks.Controls.Add(Me.butTaskDown)
        Me.tabTasks.Controls.Add(Me.butTaskUp)
        Me.tabTasks.Controls.Add(Me.butTaskCancel)
        Me.tabTasks.Controls.Add(Me.butTaskSave)
        Me.tabTasks.Controls.Add(Me.butTaskEdit)
        Me.tabTasks.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabTasks.ForeColor = System.Drawing.Color.Black
        Me.tabTasks.Location = New System.Drawing.Point(4, 26)
        Me.tabTasks.Name = "tabTasks"
        Me.tabTasks.Size = New System.Drawing.Size(741, 480)
        Me.tabTasks.TabIndex = 2
        Me.tabTasks.Text = "Task Categories"
        '
        'chkHidden
        '
        Me.chkHidden.AutoSize = True
        Me.chkHidden.Location = New System.Drawing.Point(430, 442)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(67, 21)
        Me.chkHidden.TabIndex = 10
        Me.chkHidden.Tag = "IsHidden"
        Me.chkHidden.Text = "Hidden"
        Me.chkHidden.UseVisualStyleBackColor = True
        '
        'txtTaskDefaultValue
        '
        Me.txtTaskDefaultValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaskDefaultValue.Enabled = False
        Me.txtTaskDefaultValue.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskDefaultValue.Location = New System.Drawing.Point(526, 414)
        Me.txtTaskDefaultValue.MaxLength = 10
        Me.txtTaskDefaultValue.Name = "txtTaskDefaultValue"
        Me.txtTaskDefaultValue.Size = New System.Drawing.Size(58, 24)
        Me.txtTaskDefaultValue.TabIndex = 8
        Me.txtTaskDefaultValue.Tag = "DefaultValue"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(427, 417)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 17)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Default Value $"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTaskCode
        '
        Me.txtTaskCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaskCode.Enabled = False
        Me.txtTaskCode.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskCode.Location = New System.Drawing.Point(363, 414)
        Me.txtTaskCode.MaxLength = 10
        Me.txtTaskCode.Name = "txtTaskCode"
        Me.txtTaskCode.Size = New System.Drawing.Size(58, 24)
        Me.txtTaskCode.TabIndex = 7
        Me.txtTaskCode.Tag = "Code"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(288, 418)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Short Code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTaskName
        '
        Me.txtTaskName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaskName.Enabled = False
        Me.txtTaskName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskName.Location = New System.Drawing.Point(112, 414)
        Me.txtTaskName.MaxLength = 255
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(170, 24)
        Me.txtTaskName.TabIndex = 6
        Me.txtTaskName.Tag = "Label"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 418)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 17)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Category Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butTaskDelete
        '
        Me.butTaskDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskDelete.ForeColor = System.Drawing.Color.Black
        Me.butTaskDelete.Image = My.Resources.Resources.delete
        Me.butTaskDelete.Location = New System.Drawing.Point(690, 103)
        Me.butTaskDelete.Name = "butTaskDelete"
        Me.butTaskDelete.Size = New System.Drawing.Size(45, 25)
        Me.butTaskDelete.TabIndex = 3
        Me.butTaskDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskDelete.UseVisualStyleBackColor = False
        '
        'butTaskAdd
        '
        Me.butTaskAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskAdd.ForeColor = System.Drawing.Color.Black
        Me.butTaskAdd.Image = My.Resources.Resources.add
        Me.butTaskAdd.Location = New System.Drawing.Point(690, 41)
        Me.butTaskAdd.Name = "butTaskAdd"
        Me.butTaskAdd.Size = New System.Drawing.Size(45, 25)
        Me.butTaskAdd.TabIndex = 1
        Me.butTaskAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskAdd.UseVisualStyleBackColor = False
        '
        'grdTasks
        '
        Me.grdTasks.AllowUserToAddRows = False
        Me.grdTasks.AllowUserToDeleteRows = False
        Me.grdTasks.AllowUserToOrderColumns = True
        Me.grdTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTasks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTasks.Location = New System.Drawing.Point(10, 41)
        Me.grdTasks.MultiSelect = False
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.ReadOnly = True
        Me.grdTasks.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        Me.grdTasks.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTasks.Size = New System.Drawing.Size(674, 367)
        Me.grdTasks.StandardTab = True
        Me.grdTasks.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 444)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 17)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "Department"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstTaskDepartment
        '
        Me.lstTaskDepartment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTaskDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTaskDepartment.Enabled = False
        Me.lstTaskDepartment.FormattingEnabled = True
        Me.lstTaskDepartment.Location = New System.Drawing.Point(112, 441)
        Me.lstTaskDepartment.Name = "lstTaskDepartment"
        Me.lstTaskDepartment.Size = New System.Drawing.Size(309, 25)
        Me.lstTaskDepartment.TabIndex = 9
        Me.lstTaskDepartment.Tag = "DeptID"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(10, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 18)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Task Categories List"
        '
        'butTaskDown
        '
        Me.butTaskDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskDown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskDown.ForeColor = System.Drawing.Color.Black
        Me.butTaskDown.Image = My.Resources.Resources.down
        Me.butTaskDown.Location = New System.Drawing.Point(690, 239)
        Me.butTaskDown.Name = "butTaskDown"
        Me.butTaskDown.Size = New System.Drawing.Size(45, 25)
        Me.butTaskDown.TabIndex = 5
        Me.butTaskDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskDown.UseVisualStyleBackColor = False
        '
        'butTaskUp
        '
        Me.butTaskUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskUp.ForeColor = System.Drawing.Color.Black
        Me.butTaskUp.Image = My.Resources.Resources.up
        Me.butTaskUp.Location = New System.Drawing.Point(690, 208)
        Me.butTaskUp.Name = "butTaskUp"
        Me.butTaskUp.Size = New System.Drawing.Size(45, 25)
        Me.butTaskUp.TabIndex = 4
        Me.butTaskUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskUp.UseVisualStyleBackColor = False
        '
        'butTaskCancel
        '
        Me.butTaskCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskCancel.ForeColor = System.Drawing.Color.Black
        Me.butTaskCancel.Image = My.Resources.Resources.cancel
        Me.butTaskCancel.Location = New System.Drawing.Point(690, 443)
        Me.butTaskCancel.Name = "butTaskCancel"
        Me.butTaskCancel.Size = New System.Drawing.Size(45, 25)
        Me.butTaskCancel.TabIndex = 12
        Me.butTaskCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskCancel.UseVisualStyleBackColor = False
        Me.butTaskCancel.Visible = False
        '
        'butTaskSave
        '
        Me.butTaskSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskSave.ForeColor = System.Drawing.Color.Black
        Me.butTaskSave.Image = My.Resources.Resources.save
        Me.butTaskSave.Location = New System.Drawing.Point(690, 413)
        Me.butTaskSave.Name = "butTaskSave"
        Me.butTaskSave.Size = New System.Drawing.Size(45, 25)
        Me.butTaskSave.TabIndex = 11
        Me.butTaskSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskSave.UseVisualStyleBackColor = False
        Me.butTaskSave.Visible = False
        '
        'butTaskEdit
        '
        Me.butTaskEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTaskEdit.ForeColor = System.Drawing.Color.Black
        Me.butTaskEdit.Image = My.Resources.Resources.edit
        Me.butTaskEdit.Location = New System.Drawing.Point(690, 72)
        Me.butTaskEdit.Name = "butTaskEdit"
        Me.butTaskEdit.Size = New System.Drawing.Size(45, 25)
        Me.butTaskEdit.TabIndex = 2
        Me.butTaskEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTaskEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTaskEdit.UseVisualStyleBackColor = False
        '
        'tabSubTasks
        '
        Me.tabSubTasks.BackColor = System.Drawing.Color.White
        Me.tabSubTasks.Controls.Add(Me.panGroupTask)
        Me.tabSubTasks.Controls.Add(Me.Label2)
        Me.tabSubTasks.Controls.Add(Me.chkSubTaskPlannable)
        Me.tabSubTasks.Controls.Add(Me.picSubTaskColor)
        Me.tabSubTasks.Controls.Add(Me.Label39)
        Me.tabSubTasks.Controls.Add(Me.numSubTaskPercentage)
        Me.tabSubTasks.Controls.Add(Me.chkGroupTask)
        Me.tabSubTasks.Controls.Add(Me.Label37)
        Me.tabSubTasks.Controls.Add(Me.txtSubTaskName)
        Me.tabSubTasks.Controls.Add(Me.Label38)
        Me.tabSubTasks.Controls.Add(Me.grdSubTasks)
        Me.tabSubTasks.Controls.Add(Me.grdTasks2)
        Me.tabSubTasks.Controls.Add(Me.Label22)
        Me.tabSubTasks.Controls.Add(Me.butSubTaskCancel)
        Me.tabSubTasks.Controls.Add(Me.butSubTaskSave)
        Me.tabSubTasks.Controls.Add(Me.butSubTaskDelete)
        Me.tabSubTasks.Controls.Add(Me.butSubTaskEdit)
        Me.tabSubTasks.Controls.Add(Me.butSubTaskAdd)
        Me.tabSubTasks.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabSubTasks.ForeColor = System.Drawing.Color.Black
        Me.tabSubTasks.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTasks.Name = "tabSubTasks"
        Me.tabSubTasks.Size = New System.Drawing.Size(741, 480)
        Me.tabSubTasks.TabIndex = 3
        Me.tabSubTasks.Text = "Task Breakdown"
        '
        'panGroupTask
        '
        Me.panGroupTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGroupTask.Controls.Add(Me.butGroupTaskDelete)
        Me.panGroupTask.Controls.Add(Me.butGroupTaskSave)
        Me.panGroupTask.Controls.Add(Me.picGroupTaskColor)
        Me.panGroupTask.Controls.Add(Me.Label15)
        Me.panGroupTask.Controls.Add(Me.numGroupTaskPercentage)
        Me.panGroupTask.Controls.Add(Me.Label16)
        Me.panGroupTask.Controls.Add(Me.txtGroupedTaskName)
        Me.panGroupTask.Controls.Add(Me.Label17)
        Me.panGroupTask.Controls.Add(Me.numGroupLabourValue)
        Me.panGroupTask.Controls.Add(Me.Label14)
        Me.panGroupTask.Location = New System.Drawing.Point(220, 355)
        Me.panGroupTask.Name = "panGroupTask"
        Me.panGroupTask.Size = New System.Drawing.Size(518, 110)
        Me.panGroupTask.TabIndex = 80
        '
        'butGroupTaskDelete
        '
        Me.butGroupTaskDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butGroupTaskDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butGroupTaskDelete.ForeColor = System.Drawing.Color.Black
        Me.butGroupTaskDelete.Image = My.Resources.Resources.delete
        Me.butGroupTaskDelete.Location = New System.Drawing.Point(470, 72)
        Me.butGroupTaskDelete.Name = "butGroupTaskDelete"
        Me.butGroupTaskDelete.Size = New System.Drawing.Size(45, 25)
        Me.butGroupTaskDelete.TabIndex = 81
        Me.butGroupTaskDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butGroupTaskDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butGroupTaskDelete.UseVisualStyleBackColor = False
        '
        'butGroupTaskSave
        '
        Me.butGroupTaskSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butGroupTaskSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butGroupTaskSave.ForeColor = System.Drawing.Color.Black
        Me.butGroupTaskSave.Image = My.Resources.Resources.save
        Me.butGroupTaskSave.Location = New System.Drawing.Point(470, 41)
        Me.butGroupTaskSave.Name = "butGroupTaskSave"
        Me.butGroupTaskSave.Size = New System.Drawing.Size(45, 25)
        Me.butGroupTaskSave.TabIndex = 80
        Me.butGroupTaskSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butGroupTaskSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butGroupTaskSave.UseVisualStyleBackColor = False
        '
        'picGroupTaskColor
        '
        Me.picGroupTaskColor.BackColor = System.Drawing.Color.White
        Me.picGroupTaskColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGroupTaskColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picGroupTaskColor.Location = New System.Drawing.Point(241, 70)
        Me.picGroupTaskColor.Name = "picGroupTaskColor"
        Me.picGroupTaskColor.Size = New System.Drawing.Size(37, 25)
        Me.picGroupTaskColor.TabIndex = 79
        Me.picGroupTaskColor.TabStop = False
        Me.picGroupTaskColor.Tag = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(188, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 17)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "Colour"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numGroupTaskPercentage
        '
        Me.numGroupTaskPercentage.Location = New System.Drawing.Point(116, 71)
        Me.numGroupTaskPercentage.Name = "numGroupTaskPercentage"
        Me.numGroupTaskPercentage.Size = New System.Drawing.Size(55, 24)
        Me.numGroupTaskPercentage.TabIndex = 75
        Me.numGroupTaskPercentage.Tag = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 17)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "Percentage (%)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGroupedTaskName
        '
        Me.txtGroupedTaskName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupedTaskName.Location = New System.Drawing.Point(116, 44)
        Me.txtGroupedTaskName.Name = "txtGroupedTaskName"
        Me.txtGroupedTaskName.Size = New System.Drawing.Size(272, 24)
        Me.txtGroupedTaskName.TabIndex = 74
        Me.txtGroupedTaskName.Tag = "Label"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(37, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 17)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Task Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numGroupLabourValue
        '
        Me.numGroupLabourValue.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numGroupLabourValue.Location = New System.Drawing.Point(341, 4)
        Me.numGroupLabourValue.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numGroupLabourValue.Name = "numGroupLabourValue"
        Me.numGroupLabourValue.Size = New System.Drawing.Size(65, 24)
        Me.numGroupLabourValue.TabIndex = 71
        Me.numGroupLabourValue.Tag = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(320, 17)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Auto group sub tasks when labour value is less than $"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(221, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 18)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Sub Tasks"
        '
        'chkSubTaskPlannable
        '
        Me.chkSubTaskPlannable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSubTaskPlannable.AutoSize = True
        Me.chkSubTaskPlannable.Location = New System.Drawing.Point(526, 278)
        Me.chkSubTaskPlannable.Name = "chkSubTaskPlannable"
        Me.chkSubTaskPlannable.Size = New System.Drawing.Size(82, 21)
        Me.chkSubTaskPlannable.TabIndex = 67
        Me.chkSubTaskPlannable.Tag = ""
        Me.chkSubTaskPlannable.Text = "Plannable"
        Me.chkSubTaskPlannable.UseVisualStyleBackColor = True
        '
        'picSubTaskColor
        '
        Me.picSubTaskColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSubTaskColor.BackColor = System.Drawing.Color.White
        Me.picSubTaskColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSubTaskColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSubTaskColor.Enabled = False
        Me.picSubTaskColor.Location = New System.Drawing.Point(461, 274)
        Me.picSubTaskColor.Name = "picSubTaskColor"
        Me.picSubTaskColor.Size = New System.Drawing.Size(37, 25)
        Me.picSubTaskColor.TabIndex = 66
        Me.picSubTaskColor.TabStop = False
        Me.picSubTaskColor.Tag = ""
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(408, 278)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 17)
        Me.Label39.TabIndex = 65
        Me.Label39.Text = "Colour"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numSubTaskPercentage
        '
        Me.numSubTaskPercentage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numSubTaskPercentage.Location = New System.Drawing.Point(336, 275)
        Me.numSubTaskPercentage.Name = "numSubTaskPercentage"
        Me.numSubTaskPercentage.Size = New System.Drawing.Size(55, 24)
        Me.numSubTaskPercentage.TabIndex = 8
        Me.numSubTaskPercentage.Tag = ""
        '
        'chkGroupTask
        '
        Me.chkGroupTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkGroupTask.AutoSize = True
        Me.chkGroupTask.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkGroupTask.Location = New System.Drawing.Point(233, 327)
        Me.chkGroupTask.Name = "chkGroupTask"
        Me.chkGroupTask.Size = New System.Drawing.Size(163, 22)
        Me.chkGroupTask.TabIndex = 73
        Me.chkGroupTask.Tag = ""
        Me.chkGroupTask.Text = "Create Grouped Task"
        Me.chkGroupTask.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(235, 278)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(93, 17)
        Me.Label37.TabIndex = 64
        Me.Label37.Text = "Percentage (%)"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubTaskName
        '
        Me.txtSubTaskName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubTaskName.Enabled = False
        Me.txtSubTaskName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTaskName.Location = New System.Drawing.Point(336, 248)
        Me.txtSubTaskName.Name = "txtSubTaskName"
        Me.txtSubTaskName.Size = New System.Drawing.Size(272, 24)
        Me.txtSubTaskName.TabIndex = 7
        Me.txtSubTaskName.Tag = ""
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(235, 251)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(95, 17)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Sub Task Name"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdSubTasks
        '
        Me.grdSubTasks.AllowUserToAddRows = False
        Me.grdSubTasks.AllowUserToDeleteRows = False
        Me.grdSubTasks.AllowUserToOrderColumns = True
        Me.grdSubTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSubTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdSubTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSubTasks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSubTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSubTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdSubTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdSubTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSubTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdSubTasks.Location = New System.Drawing.Point(220, 41)
        Me.grdSubTasks.MultiSelect = False
        Me.grdSubTasks.Name = "grdSubTasks"
        Me.grdSubTasks.ReadOnly = True
        Me.grdSubTasks.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.grdSubTasks.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdSubTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSubTasks.Size = New System.Drawing.Size(464, 200)
        Me.grdSubTasks.StandardTab = True
        Me.grdSubTasks.TabIndex = 1
        '
        'grdTasks2
        '
        Me.grdTasks2.AllowUserToAddRows = False
        Me.grdTasks2.AllowUserToDeleteRows = False
        Me.grdTasks2.AllowUserToOrderColumns = True
        Me.grdTasks2.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTasks2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdTasks2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdTasks2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTasks2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTasks2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTasks2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTasks2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTasks2.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTasks2.Location = New System.Drawing.Point(10, 41)
        Me.grdTasks2.MultiSelect = False
        Me.grdTasks2.Name = "grdTasks2"
        Me.grdTasks2.ReadOnly = True
        Me.grdTasks2.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.grdTasks2.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdTasks2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTasks2.Size = New System.Drawing.Size(204, 427)
        Me.grdTasks2.StandardTab = True
        Me.grdTasks2.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 18)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "Task Categories"
        '
        'butSubTaskCancel
        '
        Me.butSubTaskCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubTaskCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSubTaskCancel.ForeColor = System.Drawing.Color.Black
        Me.butSubTaskCancel.Image = My.Resources.Resources.cancel
        Me.butSubTaskCancel.Location = New System.Drawing.Point(690, 278)
        Me.butSubTaskCancel.Name = "butSubTaskCancel"
        Me.butSubTaskCancel.Size = New System.Drawing.Size(45, 25)
        Me.butSubTaskCancel.TabIndex = 10
        Me.butSubTaskCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubTaskCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubTaskCancel.UseVisualStyleBackColor = False
        Me.butSubTaskCancel.Visible = False
        '
        'butSubTaskSave
        '
        Me.butSubTaskSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubTaskSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSubTaskSave.ForeColor = System.Drawing.Color.Black
        Me.butSubTaskSave.Image = My.Resources.Resources.save
        Me.butSubTaskSave.Location = New System.Drawing.Point(690, 248)
        Me.butSubTaskSave.Name = "butSubTaskSave"
        Me.butSubTaskSave.Size = New System.Drawing.Size(45, 25)
        Me.butSubTaskSave.TabIndex = 9
        Me.butSubTaskSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubTaskSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubTaskSave.UseVisualStyleBackColor = False
        Me.butSubTaskSave.Visible = False
        '
        'butSubTaskDelete
        '
        Me.butSubTaskDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubTaskDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSubTaskDelete.ForeColor = System.Drawing.Color.Black
        Me.butSubTaskDelete.Image = My.Resources.Resources.delete
        Me.butSubTaskDelete.Location = New System.Drawing.Point(690, 103)
        Me.butSubTaskDelete.Name = "butSubTaskDelete"
        Me.butSubTaskDelete.Size = New System.Drawing.Size(45, 25)
        Me.butSubTaskDelete.TabIndex = 4
        Me.butSubTaskDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubTaskDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubTaskDelete.UseVisualStyleBackColor = False
        '
        'butSubTaskEdit
        '
        Me.butSubTaskEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubTaskEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSubTaskEdit.ForeColor = System.Drawing.Color.Black
        Me.butSubTaskEdit.Image = My.Resources.Resources.edit
        Me.butSubTaskEdit.Location = New System.Drawing.Point(690, 72)
        Me.butSubTaskEdit.Name = "butSubTaskEdit"
        Me.butSubTaskEdit.Size = New System.Drawing.Size(45, 25)
        Me.butSubTaskEdit.TabIndex = 3
        Me.butSubTaskEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubTaskEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubTaskEdit.UseVisualStyleBackColor = False
        '
        'butSubTaskAdd
        '
        Me.butSubTaskAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubTaskAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSubTaskAdd.ForeColor = System.Drawing.Color.Black
        Me.butSubTaskAdd.Image = My.Resources.Resources.add
        Me.butSubTaskAdd.Location = New System.Drawing.Point(690, 41)
        Me.butSubTaskAdd.Name = "butSubTaskAdd"
        Me.butSubTaskAdd.Size = New System.Drawing.Size(45, 25)
        Me.butSubTaskAdd.TabIndex = 2
        Me.butSubTaskAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubTaskAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubTaskAdd.UseVisualStyleBackColor = False
        '
        'tabTasksOrder
        '
        Me.tabTasksOrder.BackColor = System.Drawing.Color.White
        Me.tabTasksOrder.Controls.Add(Me.grdOrder)
        Me.tabTasksOrder.Controls.Add(Me.Label1)
        Me.tabTasksOrder.Controls.Add(Me.butOrderDown)
        Me.tabTasksOrder.Controls.Add(Me.butOrderUp)
        Me.tabTasksOrder.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabTasksOrder.Location = New System.Drawing.Point(4, 26)
        Me.tabTasksOrder.Name = "tabTasksOrder"
        Me.tabTasksOrder.Size = New System.Drawing.Size(741, 480)
        Me.tabTasksOrder.TabIndex = 6
        Me.tabTasksOrder.Text = "Task Order"
        '
        'grdOrder
        '
        Me.grdOrder.AllowUserToAddRows = False
        Me.grdOrder.AllowUserToDeleteRows = False
        Me.grdOrder.AllowUserToOrderColumns = True
        Me.grdOrder.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdOrder.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdOrder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOrder.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOrder.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdOrder.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdOrder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOrder.GridColor = System.Drawing.Color.Gainsboro
        Me.grdOrder.Location = New System.Drawing.Point(10, 41)
        Me.grdOrder.MultiSelect = False
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.ReadOnly = True
        Me.grdOrder.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.grdOrder.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdOrder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrder.Size = New System.Drawing.Size(674, 425)
        Me.grdOrder.StandardTab = True
        Me.grdOrder.TabIndex = 38
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 18)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Order of Sub Tasks"
        '
        'butOrderDown
        '
        Me.butOrderDown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butOrderDown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOrderDown.ForeColor = System.Drawing.Color.Black
        Me.butOrderDown.Image = My.Resources.Resources.down
        Me.butOrderDown.Location = New System.Drawing.Point(690, 240)
        Me.butOrderDown.Name = "butOrderDown"
        Me.butOrderDown.Size = New System.Drawing.Size(45, 25)
        Me.butOrderDown.TabIndex = 41
        Me.butOrderDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butOrderDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butOrderDown.UseVisualStyleBackColor = False
        '
        'butOrderUp
        '
        Me.butOrderUp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butOrderUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOrderUp.ForeColor = System.Drawing.Color.Black
        Me.butOrderUp.Image = My.Resources.Resources.up
        Me.butOrderUp.Location = New System.Drawing.Point(690, 209)
        Me.butOrderUp.Name = "butOrderUp"
        Me.butOrderUp.Size = New System.Drawing.Size(45, 25)
        Me.butOrderUp.TabIndex = 40
        Me.butOrderUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butOrderUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butOrderUp.UseVisualStyleBackColor = False
        '
        'tabNCTasks
        '
        Me.tabNCTasks.BackColor = System.Drawing.Color.White
        Me.tabNCTasks.Controls.Add(Me.Label5)
        Me.tabNCTasks.Controls.Add(Me.picNCTaskColor)
        Me.tabNCTasks.Controls.Add(Me.Label6)
        Me.tabNCTasks.Controls.Add(Me.txtNCTaskName)
        Me.tabNCTasks.Controls.Add(Me.Label8)
        Me.tabNCTasks.Controls.Add(Me.grdNCTasks)
        Me.tabNCTasks.Controls.Add(Me.butNCTaskCancel)
        Me.tabNCTasks.Controls.Add(Me.butNCTaskSave)
        Me.tabNCTasks.Controls.Add(Me.butNCTaskDelete)
        Me.tabNCTasks.Controls.Add(Me.butNCTaskEdit)
        Me.tabNCTasks.Controls.Add(Me.butNCTaskAdd)
        Me.tabNCTasks.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabNCTasks.Location = New System.Drawing.Point(4, 26)
        Me.tabNCTasks.Name = "tabNCTasks"
        Me.tabNCTasks.Size = New System.Drawing.Size(741, 480)
        Me.tabNCTasks.TabIndex = 7
        Me.tabNCTasks.Text = "Non Chargeable Tasks"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 18)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Non-chargeable Tasks"
        '
        'picNCTaskColor
        '
        Me.picNCTaskColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNCTaskColor.BackColor = System.Drawing.Color.White
        Me.picNCTaskColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picNCTaskColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNCTaskColor.Enabled = False
        Me.picNCTaskColor.Location = New System.Drawing.Point(647, 443)
        Me.picNCTaskColor.Name = "picNCTaskColor"
        Me.picNCTaskColor.Size = New System.Drawing.Size(37, 25)
        Me.picNCTaskColor.TabIndex = 80
        Me.picNCTaskColor.TabStop = False
        Me.picNCTaskColor.Tag = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(594, 448)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 17)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "Colour"
        '
        'txtNCTaskName
        '
        Me.txtNCTaskName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCTaskName.Enabled = False
        Me.txtNCTaskName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCTaskName.Location = New System.Drawing.Point(304, 445)
        Me.txtNCTaskName.Name = "txtNCTaskName"
        Me.txtNCTaskName.Size = New System.Drawing.Size(272, 24)
        Me.txtNCTaskName.TabIndex = 73
        Me.txtNCTaskName.Tag = "Label"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(225, 448)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Task Name"
        '
        'grdNCTasks
        '
        Me.grdNCTasks.AllowUserToAddRows = False
        Me.grdNCTasks.AllowUserToDeleteRows = False
        Me.grdNCTasks.AllowUserToOrderColumns = True
        Me.grdNCTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdNCTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNCTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdNCTasks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdNCTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNCTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdNCTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdNCTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNCTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdNCTasks.Location = New System.Drawing.Point(10, 41)
        Me.grdNCTasks.MultiSelect = False
        Me.grdNCTasks.Name = "grdNCTasks"
        Me.grdNCTasks.ReadOnly = True
        Me.grdNCTasks.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.grdNCTasks.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdNCTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNCTasks.Size = New System.Drawing.Size(674, 396)
        Me.grdNCTasks.StandardTab = True
        Me.grdNCTasks.TabIndex = 69
        '
        'butNCTaskCancel
        '
        Me.butNCTaskCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNCTaskCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNCTaskCancel.ForeColor = System.Drawing.Color.Black
        Me.butNCTaskCancel.Image = My.Resources.Resources.cancel
        Me.butNCTaskCancel.Location = New System.Drawing.Point(690, 443)
        Me.butNCTaskCancel.Name = "butNCTaskCancel"
        Me.butNCTaskCancel.Size = New System.Drawing.Size(45, 25)
        Me.butNCTaskCancel.TabIndex = 76
        Me.butNCTaskCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNCTaskCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butNCTaskCancel.UseVisualStyleBackColor = False
        Me.butNCTaskCancel.Visible = False
        '
        'butNCTaskSave
        '
        Me.butNCTaskSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNCTaskSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNCTaskSave.ForeColor = System.Drawing.Color.Black
        Me.butNCTaskSave.Image = My.Resources.Resources.save
        Me.butNCTaskSave.Location = New System.Drawing.Point(690, 413)
        Me.butNCTaskSave.Name = "butNCTaskSave"
        Me.butNCTaskSave.Size = New System.Drawing.Size(45, 25)
        Me.butNCTaskSave.TabIndex = 75
        Me.butNCTaskSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNCTaskSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butNCTaskSave.UseVisualStyleBackColor = False
        Me.butNCTaskSave.Visible = False
        '
        'butNCTaskDelete
        '
        Me.butNCTaskDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNCTaskDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNCTaskDelete.ForeColor = System.Drawing.Color.Black
        Me.butNCTaskDelete.Image = My.Resources.Resources.delete
        Me.butNCTaskDelete.Location = New System.Drawing.Point(690, 103)
        Me.butNCTaskDelete.Name = "butNCTaskDelete"
        Me.butNCTaskDelete.Size = New System.Drawing.Size(45, 25)
        Me.butNCTaskDelete.TabIndex = 72
        Me.butNCTaskDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNCTaskDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butNCTaskDelete.UseVisualStyleBackColor = False
        '
        'butNCTaskEdit
        '
        Me.butNCTaskEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNCTaskEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNCTaskEdit.ForeColor = System.Drawing.Color.Black
        Me.butNCTaskEdit.Image = My.Resources.Resources.edit
        Me.butNCTaskEdit.Location = New System.Drawing.Point(690, 72)
        Me.butNCTaskEdit.Name = "butNCTaskEdit"
        Me.butNCTaskEdit.Size = New System.Drawing.Size(45, 25)
        Me.butNCTaskEdit.TabIndex = 71
        Me.butNCTaskEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNCTaskEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butNCTaskEdit.UseVisualStyleBackColor = False
        '
        'butNCTaskAdd
        '
        Me.butNCTaskAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNCTaskAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNCTaskAdd.ForeColor = System.Drawing.Color.Black
        Me.butNCTaskAdd.Image = My.Resources.Resources.add
        Me.butNCTaskAdd.Location = New System.Drawing.Point(690, 41)
        Me.butNCTaskAdd.Name = "butNCTaskAdd"
        Me.butNCTaskAdd.Size = New System.Drawing.Size(45, 25)
        Me.butNCTaskAdd.TabIndex = 70
        Me.butNCTaskAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNCTaskAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butNCTaskAdd.UseVisualStyleBackColor = False
        '
        'tabFlags
        '
        Me.tabFlags.BackColor = System.Drawing.Color.White
        Me.tabFlags.Controls.Add(Me.lstFlagTopBottom)
        Me.tabFlags.Controls.Add(Me.rbFlagSubTask)
        Me.tabFlags.Controls.Add(Me.lstFlagTasks)
        Me.tabFlags.Controls.Add(Me.Label11)
        Me.tabFlags.Controls.Add(Me.rbFlagTask)
        Me.tabFlags.Controls.Add(Me.rbFlagAllTasks)
        Me.tabFlags.Controls.Add(Me.butFlagDown)
        Me.tabFlags.Controls.Add(Me.butFlagUp)
        Me.tabFlags.Controls.Add(Me.Label7)
        Me.tabFlags.Controls.Add(Me.picFlagColor)
        Me.tabFlags.Controls.Add(Me.Label9)
        Me.tabFlags.Controls.Add(Me.txtFlagLabel)
        Me.tabFlags.Controls.Add(Me.Label10)
        Me.tabFlags.Controls.Add(Me.grdFlags)
        Me.tabFlags.Controls.Add(Me.butFlagCancel)
        Me.tabFlags.Controls.Add(Me.butFlagSave)
        Me.tabFlags.Controls.Add(Me.butFlagDelete)
        Me.tabFlags.Controls.Add(Me.butFlagEdit)
        Me.tabFlags.Controls.Add(Me.butFlagAdd)
        Me.tabFlags.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabFlags.Location = New System.Drawing.Point(4, 26)
        Me.tabFlags.Name = "tabFlags"
        Me.tabFlags.Size = New System.Drawing.Size(741, 480)
        Me.tabFlags.TabIndex = 8
        Me.tabFlags.Text = "Flags"
        '
        'lstFlagTopBottom
        '
        Me.lstFlagTopBottom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFlagTopBottom.Enabled = False
        Me.lstFlagTopBottom.FormattingEnabled = True
        Me.lstFlagTopBottom.Items.AddRange(New Object() {"Top or Bottom", "Top Only", "Bottom Only"})
        Me.lstFlagTopBottom.Location = New System.Drawing.Point(538, 443)
        Me.lstFlagTopBottom.Name = "lstFlagTopBottom"
        Me.lstFlagTopBottom.Size = New System.Drawing.Size(146, 25)
        Me.lstFlagTopBottom.TabIndex = 11
        Me.lstFlagTopBottom.Tag = "TopBottom"
        '
        'rbFlagSubTask
        '
        Me.rbFlagSubTask.AutoSize = True
        Me.rbFlagSubTask.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagSubTask.Location = New System.Drawing.Point(238, 445)
        Me.rbFlagSubTask.Name = "rbFlagSubTask"
        Me.rbFlagSubTask.Size = New System.Drawing.Size(76, 21)
        Me.rbFlagSubTask.TabIndex = 9
        Me.rbFlagSubTask.TabStop = True
        Me.rbFlagSubTask.Text = "Sub Task"
        Me.rbFlagSubTask.UseVisualStyleBackColor = True
        '
        'lstFlagTasks
        '
        Me.lstFlagTasks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFlagTasks.Enabled = False
        Me.lstFlagTasks.FormattingEnabled = True
        Me.lstFlagTasks.Location = New System.Drawing.Point(320, 443)
        Me.lstFlagTasks.Name = "lstFlagTasks"
        Me.lstFlagTasks.Size = New System.Drawing.Size(212, 25)
        Me.lstFlagTasks.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 448)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 17)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "Allocate To"
        '
        'rbFlagTask
        '
        Me.rbFlagTask.AutoSize = True
        Me.rbFlagTask.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagTask.Location = New System.Drawing.Point(174, 445)
        Me.rbFlagTask.Name = "rbFlagTask"
        Me.rbFlagTask.Size = New System.Drawing.Size(52, 21)
        Me.rbFlagTask.TabIndex = 8
        Me.rbFlagTask.TabStop = True
        Me.rbFlagTask.Text = "Task"
        Me.rbFlagTask.UseVisualStyleBackColor = True
        '
        'rbFlagAllTasks
        '
        Me.rbFlagAllTasks.AutoSize = True
        Me.rbFlagAllTasks.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagAllTasks.Location = New System.Drawing.Point(87, 445)
        Me.rbFlagAllTasks.Name = "rbFlagAllTasks"
        Me.rbFlagAllTasks.Size = New System.Drawing.Size(75, 21)
        Me.rbFlagAllTasks.TabIndex = 7
        Me.rbFlagAllTasks.TabStop = True
        Me.rbFlagAllTasks.Text = "All Tasks"
        Me.rbFlagAllTasks.UseVisualStyleBackColor = True
        '
        'butFlagDown
        '
        Me.butFlagDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagDown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagDown.ForeColor = System.Drawing.Color.Black
        Me.butFlagDown.Image = My.Resources.Resources.down
        Me.butFlagDown.Location = New System.Drawing.Point(690, 239)
        Me.butFlagDown.Name = "butFlagDown"
        Me.butFlagDown.Size = New System.Drawing.Size(45, 25)
        Me.butFlagDown.TabIndex = 5
        Me.butFlagDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagDown.UseVisualStyleBackColor = False
        '
        'butFlagUp
        '
        Me.butFlagUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagUp.ForeColor = System.Drawing.Color.Black
        Me.butFlagUp.Image = My.Resources.Resources.up
        Me.butFlagUp.Location = New System.Drawing.Point(690, 208)
        Me.butFlagUp.Name = "butFlagUp"
        Me.butFlagUp.Size = New System.Drawing.Size(45, 25)
        Me.butFlagUp.TabIndex = 4
        Me.butFlagUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagUp.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 18)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Flags"
        '
        'picFlagColor
        '
        Me.picFlagColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFlagColor.BackColor = System.Drawing.Color.White
        Me.picFlagColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlagColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFlagColor.Enabled = False
        Me.picFlagColor.Location = New System.Drawing.Point(430, 416)
        Me.picFlagColor.Name = "picFlagColor"
        Me.picFlagColor.Size = New System.Drawing.Size(37, 25)
        Me.picFlagColor.TabIndex = 92
        Me.picFlagColor.TabStop = False
        Me.picFlagColor.Tag = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(377, 421)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 17)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Colour"
        '
        'txtFlagLabel
        '
        Me.txtFlagLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFlagLabel.Enabled = False
        Me.txtFlagLabel.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlagLabel.Location = New System.Drawing.Point(87, 418)
        Me.txtFlagLabel.Name = "txtFlagLabel"
        Me.txtFlagLabel.Size = New System.Drawing.Size(272, 24)
        Me.txtFlagLabel.TabIndex = 6
        Me.txtFlagLabel.Tag = "Label"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 421)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 17)
        Me.Label10.TabIndex = 90
        Me.Label10.Text = "Flag Label"
        '
        'grdFlags
        '
        Me.grdFlags.AllowUserToAddRows = False
        Me.grdFlags.AllowUserToDeleteRows = False
        Me.grdFlags.AllowUserToOrderColumns = True
        Me.grdFlags.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFlags.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFlags.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFlags.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFlags.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFlags.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdFlags.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdFlags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFlags.GridColor = System.Drawing.Color.Gainsboro
        Me.grdFlags.Location = New System.Drawing.Point(10, 41)
        Me.grdFlags.MultiSelect = False
        Me.grdFlags.Name = "grdFlags"
        Me.grdFlags.ReadOnly = True
        Me.grdFlags.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdFlags.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdFlags.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFlags.Size = New System.Drawing.Size(674, 369)
        Me.grdFlags.StandardTab = True
        Me.grdFlags.TabIndex = 0
        '
        'butFlagCancel
        '
        Me.butFlagCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagCancel.ForeColor = System.Drawing.Color.Black
        Me.butFlagCancel.Image = My.Resources.Resources.cancel
        Me.butFlagCancel.Location = New System.Drawing.Point(690, 443)
        Me.butFlagCancel.Name = "butFlagCancel"
        Me.butFlagCancel.Size = New System.Drawing.Size(45, 25)
        Me.butFlagCancel.TabIndex = 13
        Me.butFlagCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagCancel.UseVisualStyleBackColor = False
        Me.butFlagCancel.Visible = False
        '
        'butFlagSave
        '
        Me.butFlagSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagSave.ForeColor = System.Drawing.Color.Black
        Me.butFlagSave.Image = My.Resources.Resources.save
        Me.butFlagSave.Location = New System.Drawing.Point(690, 413)
        Me.butFlagSave.Name = "butFlagSave"
        Me.butFlagSave.Size = New System.Drawing.Size(45, 25)
        Me.butFlagSave.TabIndex = 12
        Me.butFlagSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagSave.UseVisualStyleBackColor = False
        Me.butFlagSave.Visible = False
        '
        'butFlagDelete
        '
        Me.butFlagDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagDelete.ForeColor = System.Drawing.Color.Black
        Me.butFlagDelete.Image = My.Resources.Resources.delete
        Me.butFlagDelete.Location = New System.Drawing.Point(690, 103)
        Me.butFlagDelete.Name = "butFlagDelete"
        Me.butFlagDelete.Size = New System.Drawing.Size(45, 25)
        Me.butFlagDelete.TabIndex = 3
        Me.butFlagDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagDelete.UseVisualStyleBackColor = False
        '
        'butFlagEdit
        '
        Me.butFlagEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagEdit.ForeColor = System.Drawing.Color.Black
        Me.butFlagEdit.Image = My.Resources.Resources.edit
        Me.butFlagEdit.Location = New System.Drawing.Point(690, 72)
        Me.butFlagEdit.Name = "butFlagEdit"
        Me.butFlagEdit.Size = New System.Drawing.Size(45, 25)
        Me.butFlagEdit.TabIndex = 2
        Me.butFlagEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagEdit.UseVisualStyleBackColor = False
        '
        'butFlagAdd
        '
        Me.butFlagAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagAdd.ForeColor = System.Drawing.Color.Black
        Me.butFlagAdd.Image = My.Resources.Resources.add
        Me.butFlagAdd.Location = New System.Drawing.Point(690, 41)
        Me.butFlagAdd.Name = "butFlagAdd"
        Me.butFlagAdd.Size = New System.Drawing.Size(45, 25)
        Me.butFlagAdd.TabIndex = 1
        Me.butFlagAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagAdd.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 330)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 18)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Overview"
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(689, 526)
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
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(24, 330)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(122, 18)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "Departments List"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(24, 330)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 18)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Departments List"
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'fManageTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(771, 562)
        Me.Controls.Add(Me.TabsManage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label27)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(760, 600)
        Me.Name = "fManageTasks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Application Management"
        Me.TabsManage.ResumeLayout(False)
        Me.tabTasks.ResumeLayout(False)
        Me.tabTasks.PerformLayout()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSubTasks.ResumeLayout(False)
        Me.tabSubTasks.PerformLayout()
        Me.panGroupTask.ResumeLayout(False)
        Me.panGroupTask.PerformLayout()
        CType(Me.picGroupTaskColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGroupTaskPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGroupLabourValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubTaskColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSubTaskPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSubTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTasks2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTasksOrder.ResumeLayout(False)
        Me.tabTasksOrder.PerformLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNCTasks.ResumeLayout(False)
        Me.tabNCTasks.PerformLayout()
        CType(Me.picNCTaskColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNCTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFlags.ResumeLayout(False)
        Me.tabFlags.PerformLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFlags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
