<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fManageSublets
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fManageSublets))
        Me.TabsManage = New System.Windows.Forms.TabControl()
        Me.tabSublets = New System.Windows.Forms.TabPage()
        Me.lstFlagTopBottom = New System.Windows.Forms.ComboBox()
        Me.rbFlagSubTask = New System.Windows.Forms.RadioButton()
        Me.lstFlagTasks = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rbFlagTask = New System.Windows.Forms.RadioButton()
        Me.rbFlagAllTasks = New System.Windows.Forms.RadioButton()
        Me.picFlagColor = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFlagLabel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.butSubletCancel = New System.Windows.Forms.Button()
        Me.butSubletSave = New System.Windows.Forms.Button()
        Me.butSubletDown = New System.Windows.Forms.Button()
        Me.butSubletUp = New System.Windows.Forms.Button()
        Me.grdSublets = New System.Windows.Forms.DataGridView()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.butSubletDelete = New System.Windows.Forms.Button()
        Me.butSubletEdit = New System.Windows.Forms.Button()
        Me.butSubletAdd = New System.Windows.Forms.Button()
        Me.tabSuppliers = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkReceiveEmails = New System.Windows.Forms.CheckBox()
        Me.chkReceiveSMS = New System.Windows.Forms.CheckBox()
        Me.lstDebtors = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.grdSuppliers = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.butDepartmentCancel = New System.Windows.Forms.Button()
        Me.butDepartmentSave = New System.Windows.Forms.Button()
        Me.butDepartmentDelete = New System.Windows.Forms.Button()
        Me.butDepartmentEdit = New System.Windows.Forms.Button()
        Me.butDepartmentAdd = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabsManage.SuspendLayout()
        Me.tabSublets.SuspendLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSublets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSuppliers.SuspendLayout()
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabsManage
        '
        Me.TabsManage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabsManage.Controls.Add(Me.tabSublets)
        Me.TabsManage.Controls.Add(Me.tabSuppliers)
        Me.TabsManage.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabsManage.Location = New System.Drawing.Point(10, 10)
        Me.TabsManage.Name = "TabsManage"
        Me.TabsManage.SelectedIndex = 0
        Me.TabsManage.Size = New System.Drawing.Size(769, 509)
        Me.TabsManage.TabIndex = 0
        '
        'tabSublets
        '
        Me.tabSublets.BackColor = System.Drawing.SystemColors.Window
        Me.tabSublets.Controls.Add(Me.Label1)
        Me.tabSublets.Controls.Add(Me.Label7)
        Me.tabSublets.Controls.Add(Me.lstFlagTopBottom)
        Me.tabSublets.Controls.Add(Me.rbFlagSubTask)
        Me.tabSublets.Controls.Add(Me.lstFlagTasks)
        Me.tabSublets.Controls.Add(Me.Label11)
        Me.tabSublets.Controls.Add(Me.rbFlagTask)
        Me.tabSublets.Controls.Add(Me.rbFlagAllTasks)
        Me.tabSublets.Controls.Add(Me.picFlagColor)
        Me.tabSublets.Controls.Add(Me.Label9)
        Me.tabSublets.Controls.Add(Me.txtFlagLabel)
        Me.tabSublets.Controls.Add(Me.Label10)
        Me.tabSublets.Controls.Add(Me.butSubletCancel)
        Me.tabSublets.Controls.Add(Me.butSubletSave)
        Me.tabSublets.Controls.Add(Me.butSubletDown)
        Me.tabSublets.Controls.Add(Me.butSubletUp)
        Me.tabSublets.Controls.Add(Me.grdSublets)
        Me.tabSublets.Controls.Add(Me.Label41)
        Me.tabSublets.Controls.Add(Me.butSubletDelete)
        Me.tabSublets.Controls.Add(Me.butSubletEdit)
        Me.tabSublets.Controls.Add(Me.butSubletAdd)
        Me.tabSublets.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabSublets.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tabSublets.Location = New System.Drawing.Point(4, 27)
        Me.tabSublets.Name = "tabSublets"
        Me.tabSublets.Size = New System.Drawing.Size(761, 478)
        Me.tabSublets.TabIndex = 5
        Me.tabSublets.Text = "Sublets"
        '
        'lstFlagTopBottom
        '
        Me.lstFlagTopBottom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFlagTopBottom.Enabled = False
        Me.lstFlagTopBottom.FormattingEnabled = True
        Me.lstFlagTopBottom.Items.AddRange(New Object() {"Top or Bottom", "Top Only", "Bottom Only"})
        Me.lstFlagTopBottom.Location = New System.Drawing.Point(521, 178)
        Me.lstFlagTopBottom.Name = "lstFlagTopBottom"
        Me.lstFlagTopBottom.Size = New System.Drawing.Size(224, 25)
        Me.lstFlagTopBottom.TabIndex = 104
        Me.lstFlagTopBottom.Tag = "TopBottom"
        '
        'rbFlagSubTask
        '
        Me.rbFlagSubTask.AutoSize = True
        Me.rbFlagSubTask.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagSubTask.Location = New System.Drawing.Point(669, 123)
        Me.rbFlagSubTask.Name = "rbFlagSubTask"
        Me.rbFlagSubTask.Size = New System.Drawing.Size(76, 21)
        Me.rbFlagSubTask.TabIndex = 102
        Me.rbFlagSubTask.TabStop = True
        Me.rbFlagSubTask.Text = "Sub Task"
        Me.rbFlagSubTask.UseVisualStyleBackColor = True
        '
        'lstFlagTasks
        '
        Me.lstFlagTasks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFlagTasks.Enabled = False
        Me.lstFlagTasks.FormattingEnabled = True
        Me.lstFlagTasks.Location = New System.Drawing.Point(521, 150)
        Me.lstFlagTasks.Name = "lstFlagTasks"
        Me.lstFlagTasks.Size = New System.Drawing.Size(224, 25)
        Me.lstFlagTasks.TabIndex = 103
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(428, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 17)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "Allocate To"
        '
        'rbFlagTask
        '
        Me.rbFlagTask.AutoSize = True
        Me.rbFlagTask.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagTask.Location = New System.Drawing.Point(605, 123)
        Me.rbFlagTask.Name = "rbFlagTask"
        Me.rbFlagTask.Size = New System.Drawing.Size(52, 21)
        Me.rbFlagTask.TabIndex = 101
        Me.rbFlagTask.TabStop = True
        Me.rbFlagTask.Text = "Task"
        Me.rbFlagTask.UseVisualStyleBackColor = True
        '
        'rbFlagAllTasks
        '
        Me.rbFlagAllTasks.AutoSize = True
        Me.rbFlagAllTasks.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlagAllTasks.Location = New System.Drawing.Point(521, 123)
        Me.rbFlagAllTasks.Name = "rbFlagAllTasks"
        Me.rbFlagAllTasks.Size = New System.Drawing.Size(75, 21)
        Me.rbFlagAllTasks.TabIndex = 100
        Me.rbFlagAllTasks.TabStop = True
        Me.rbFlagAllTasks.Text = "All Tasks"
        Me.rbFlagAllTasks.UseVisualStyleBackColor = True
        '
        'picFlagColor
        '
        Me.picFlagColor.BackColor = System.Drawing.Color.White
        Me.picFlagColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlagColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFlagColor.Enabled = False
        Me.picFlagColor.Location = New System.Drawing.Point(521, 209)
        Me.picFlagColor.Name = "picFlagColor"
        Me.picFlagColor.Size = New System.Drawing.Size(37, 25)
        Me.picFlagColor.TabIndex = 109
        Me.picFlagColor.TabStop = False
        Me.picFlagColor.Tag = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(454, 214)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 17)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Colour"
        '
        'txtFlagLabel
        '
        Me.txtFlagLabel.Enabled = False
        Me.txtFlagLabel.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlagLabel.Location = New System.Drawing.Point(521, 90)
        Me.txtFlagLabel.Name = "txtFlagLabel"
        Me.txtFlagLabel.Size = New System.Drawing.Size(224, 24)
        Me.txtFlagLabel.TabIndex = 99
        Me.txtFlagLabel.Tag = "Label"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(431, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 17)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "Label"
        '
        'butSubletCancel
        '
        Me.butSubletCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletCancel.Image = My.Resources.Resources.cancel
        Me.butSubletCancel.Location = New System.Drawing.Point(710, 440)
        Me.butSubletCancel.Name = "butSubletCancel"
        Me.butSubletCancel.Size = New System.Drawing.Size(45, 25)
        Me.butSubletCancel.TabIndex = 106
        Me.butSubletCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletCancel.UseVisualStyleBackColor = True
        Me.butSubletCancel.Visible = False
        '
        'butSubletSave
        '
        Me.butSubletSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletSave.Image = My.Resources.Resources.save
        Me.butSubletSave.Location = New System.Drawing.Point(659, 440)
        Me.butSubletSave.Name = "butSubletSave"
        Me.butSubletSave.Size = New System.Drawing.Size(45, 25)
        Me.butSubletSave.TabIndex = 105
        Me.butSubletSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletSave.UseVisualStyleBackColor = True
        Me.butSubletSave.Visible = False
        '
        'butSubletDown
        '
        Me.butSubletDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletDown.Image = My.Resources.Resources.down
        Me.butSubletDown.Location = New System.Drawing.Point(339, 237)
        Me.butSubletDown.Name = "butSubletDown"
        Me.butSubletDown.Size = New System.Drawing.Size(45, 25)
        Me.butSubletDown.TabIndex = 53
        Me.butSubletDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletDown.UseVisualStyleBackColor = True
        '
        'butSubletUp
        '
        Me.butSubletUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletUp.Image = My.Resources.Resources.up
        Me.butSubletUp.Location = New System.Drawing.Point(339, 206)
        Me.butSubletUp.Name = "butSubletUp"
        Me.butSubletUp.Size = New System.Drawing.Size(45, 25)
        Me.butSubletUp.TabIndex = 52
        Me.butSubletUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletUp.UseVisualStyleBackColor = True
        '
        'grdSublets
        '
        Me.grdSublets.AllowUserToAddRows = False
        Me.grdSublets.AllowUserToDeleteRows = False
        Me.grdSublets.AllowUserToOrderColumns = True
        Me.grdSublets.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSublets.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSublets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSublets.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSublets.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSublets.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdSublets.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdSublets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSublets.GridColor = System.Drawing.Color.Gainsboro
        Me.grdSublets.Location = New System.Drawing.Point(10, 41)
        Me.grdSublets.Name = "grdSublets"
        Me.grdSublets.ReadOnly = True
        Me.grdSublets.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.grdSublets.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdSublets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSublets.Size = New System.Drawing.Size(323, 424)
        Me.grdSublets.StandardTab = True
        Me.grdSublets.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(10, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(82, 18)
        Me.Label41.TabIndex = 51
        Me.Label41.Text = "Sublets List"
        '
        'butSubletDelete
        '
        Me.butSubletDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletDelete.Image = My.Resources.Resources.delete
        Me.butSubletDelete.Location = New System.Drawing.Point(339, 103)
        Me.butSubletDelete.Name = "butSubletDelete"
        Me.butSubletDelete.Size = New System.Drawing.Size(45, 25)
        Me.butSubletDelete.TabIndex = 3
        Me.butSubletDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletDelete.UseVisualStyleBackColor = True
        '
        'butSubletEdit
        '
        Me.butSubletEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletEdit.Image = My.Resources.Resources.edit
        Me.butSubletEdit.Location = New System.Drawing.Point(339, 72)
        Me.butSubletEdit.Name = "butSubletEdit"
        Me.butSubletEdit.Size = New System.Drawing.Size(45, 25)
        Me.butSubletEdit.TabIndex = 2
        Me.butSubletEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletEdit.UseVisualStyleBackColor = True
        '
        'butSubletAdd
        '
        Me.butSubletAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSubletAdd.Image = My.Resources.Resources.add
        Me.butSubletAdd.Location = New System.Drawing.Point(339, 41)
        Me.butSubletAdd.Name = "butSubletAdd"
        Me.butSubletAdd.Size = New System.Drawing.Size(45, 25)
        Me.butSubletAdd.TabIndex = 1
        Me.butSubletAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSubletAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butSubletAdd.UseVisualStyleBackColor = True
        '
        'tabSuppliers
        '
        Me.tabSuppliers.BackColor = System.Drawing.SystemColors.Window
        Me.tabSuppliers.Controls.Add(Me.Label6)
        Me.tabSuppliers.Controls.Add(Me.chkReceiveEmails)
        Me.tabSuppliers.Controls.Add(Me.chkReceiveSMS)
        Me.tabSuppliers.Controls.Add(Me.lstDebtors)
        Me.tabSuppliers.Controls.Add(Me.Label5)
        Me.tabSuppliers.Controls.Add(Me.TextBox2)
        Me.tabSuppliers.Controls.Add(Me.Label4)
        Me.tabSuppliers.Controls.Add(Me.Label3)
        Me.tabSuppliers.Controls.Add(Me.TextBox1)
        Me.tabSuppliers.Controls.Add(Me.Label2)
        Me.tabSuppliers.Controls.Add(Me.txtEmail)
        Me.tabSuppliers.Controls.Add(Me.Label23)
        Me.tabSuppliers.Controls.Add(Me.txtMobile)
        Me.tabSuppliers.Controls.Add(Me.Label21)
        Me.tabSuppliers.Controls.Add(Me.Label22)
        Me.tabSuppliers.Controls.Add(Me.txtPhone)
        Me.tabSuppliers.Controls.Add(Me.Label19)
        Me.tabSuppliers.Controls.Add(Me.txtFullName)
        Me.tabSuppliers.Controls.Add(Me.grdSuppliers)
        Me.tabSuppliers.Controls.Add(Me.Label17)
        Me.tabSuppliers.Controls.Add(Me.butDepartmentCancel)
        Me.tabSuppliers.Controls.Add(Me.butDepartmentSave)
        Me.tabSuppliers.Controls.Add(Me.butDepartmentDelete)
        Me.tabSuppliers.Controls.Add(Me.butDepartmentEdit)
        Me.tabSuppliers.Controls.Add(Me.butDepartmentAdd)
        Me.tabSuppliers.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabSuppliers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tabSuppliers.Location = New System.Drawing.Point(4, 27)
        Me.tabSuppliers.Name = "tabSuppliers"
        Me.tabSuppliers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSuppliers.Size = New System.Drawing.Size(761, 478)
        Me.tabSuppliers.TabIndex = 1
        Me.tabSuppliers.Text = "Suppliers"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 416)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 17)
        Me.Label6.TabIndex = 168
        Me.Label6.Text = "Receive"
        '
        'chkReceiveEmails
        '
        Me.chkReceiveEmails.AutoSize = True
        Me.chkReceiveEmails.Location = New System.Drawing.Point(151, 415)
        Me.chkReceiveEmails.Name = "chkReceiveEmails"
        Me.chkReceiveEmails.Size = New System.Drawing.Size(64, 21)
        Me.chkReceiveEmails.TabIndex = 167
        Me.chkReceiveEmails.Tag = "ReceiveEmails"
        Me.chkReceiveEmails.Text = "Emails"
        Me.chkReceiveEmails.UseVisualStyleBackColor = True
        '
        'chkReceiveSMS
        '
        Me.chkReceiveSMS.AutoSize = True
        Me.chkReceiveSMS.Location = New System.Drawing.Point(86, 415)
        Me.chkReceiveSMS.Name = "chkReceiveSMS"
        Me.chkReceiveSMS.Size = New System.Drawing.Size(52, 21)
        Me.chkReceiveSMS.TabIndex = 166
        Me.chkReceiveSMS.Tag = "ReceiveSMS"
        Me.chkReceiveSMS.Text = "SMS"
        Me.chkReceiveSMS.UseVisualStyleBackColor = True
        '
        'lstDebtors
        '
        Me.lstDebtors.BackColor = System.Drawing.Color.White
        Me.lstDebtors.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDebtors.CheckOnClick = True
        Me.lstDebtors.ForeColor = System.Drawing.Color.Black
        Me.lstDebtors.FormattingEnabled = True
        Me.lstDebtors.Location = New System.Drawing.Point(270, 227)
        Me.lstDebtors.Name = "lstDebtors"
        Me.lstDebtors.Size = New System.Drawing.Size(240, 209)
        Me.lstDebtors.TabIndex = 165
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkOrange
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(270, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5)
        Me.Label5.Size = New System.Drawing.Size(240, 37)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "Insurer Alignment"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(86, 383)
        Me.TextBox2.MaxLength = 32767
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(161, 24)
        Me.TextBox2.TabIndex = 162
        Me.TextBox2.Tag = "Website"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 386)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = "Website"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 266)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 17)
        Me.Label3.TabIndex = 161
        Me.Label3.Text = "Contact"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(86, 263)
        Me.TextBox1.MaxLength = 25
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(161, 24)
        Me.TextBox1.TabIndex = 160
        Me.TextBox1.Tag = "Contact"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(9, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(238, 37)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Details"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(86, 353)
        Me.txtEmail.MaxLength = 32767
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(161, 24)
        Me.txtEmail.TabIndex = 151
        Me.txtEmail.Tag = "Email"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 356)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 17)
        Me.Label23.TabIndex = 158
        Me.Label23.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(86, 293)
        Me.txtMobile.MaxLength = 10
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(161, 24)
        Me.txtMobile.TabIndex = 152
        Me.txtMobile.Tag = "Mobile"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 326)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 17)
        Me.Label21.TabIndex = 156
        Me.Label21.Text = "Phone"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 296)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 17)
        Me.Label22.TabIndex = 157
        Me.Label22.Text = "Mobile"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.Color.White
        Me.txtPhone.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.ForeColor = System.Drawing.Color.Black
        Me.txtPhone.Location = New System.Drawing.Point(86, 323)
        Me.txtPhone.MaxLength = 25
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(161, 24)
        Me.txtPhone.TabIndex = 153
        Me.txtPhone.Tag = "Phone"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 236)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 17)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Company"
        '
        'txtFullName
        '
        Me.txtFullName.BackColor = System.Drawing.Color.White
        Me.txtFullName.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullName.ForeColor = System.Drawing.Color.Black
        Me.txtFullName.Location = New System.Drawing.Point(86, 233)
        Me.txtFullName.MaxLength = 25
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(161, 24)
        Me.txtFullName.TabIndex = 149
        Me.txtFullName.Tag = "Company"
        '
        'grdSuppliers
        '
        Me.grdSuppliers.AllowUserToAddRows = False
        Me.grdSuppliers.AllowUserToDeleteRows = False
        Me.grdSuppliers.AllowUserToOrderColumns = True
        Me.grdSuppliers.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSuppliers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdSuppliers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSuppliers.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSuppliers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSuppliers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdSuppliers.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdSuppliers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSuppliers.GridColor = System.Drawing.Color.Gainsboro
        Me.grdSuppliers.Location = New System.Drawing.Point(10, 41)
        Me.grdSuppliers.Name = "grdSuppliers"
        Me.grdSuppliers.ReadOnly = True
        Me.grdSuppliers.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.grdSuppliers.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdSuppliers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSuppliers.Size = New System.Drawing.Size(738, 134)
        Me.grdSuppliers.StandardTab = True
        Me.grdSuppliers.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 18)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Suppliers / Contacts"
        '
        'butDepartmentCancel
        '
        Me.butDepartmentCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentCancel.Image = My.Resources.Resources.cancel
        Me.butDepartmentCancel.Location = New System.Drawing.Point(703, 447)
        Me.butDepartmentCancel.Name = "butDepartmentCancel"
        Me.butDepartmentCancel.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentCancel.TabIndex = 8
        Me.butDepartmentCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentCancel.UseVisualStyleBackColor = True
        Me.butDepartmentCancel.Visible = False
        '
        'butDepartmentSave
        '
        Me.butDepartmentSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentSave.Image = My.Resources.Resources.save
        Me.butDepartmentSave.Location = New System.Drawing.Point(652, 447)
        Me.butDepartmentSave.Name = "butDepartmentSave"
        Me.butDepartmentSave.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentSave.TabIndex = 7
        Me.butDepartmentSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentSave.UseVisualStyleBackColor = True
        Me.butDepartmentSave.Visible = False
        '
        'butDepartmentDelete
        '
        Me.butDepartmentDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentDelete.Image = My.Resources.Resources.delete
        Me.butDepartmentDelete.Location = New System.Drawing.Point(451, 447)
        Me.butDepartmentDelete.Name = "butDepartmentDelete"
        Me.butDepartmentDelete.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentDelete.TabIndex = 3
        Me.butDepartmentDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentDelete.UseVisualStyleBackColor = True
        '
        'butDepartmentEdit
        '
        Me.butDepartmentEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentEdit.Image = My.Resources.Resources.edit
        Me.butDepartmentEdit.Location = New System.Drawing.Point(400, 447)
        Me.butDepartmentEdit.Name = "butDepartmentEdit"
        Me.butDepartmentEdit.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentEdit.TabIndex = 2
        Me.butDepartmentEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentEdit.UseVisualStyleBackColor = True
        '
        'butDepartmentAdd
        '
        Me.butDepartmentAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDepartmentAdd.Image = My.Resources.Resources.add
        Me.butDepartmentAdd.Location = New System.Drawing.Point(10, 447)
        Me.butDepartmentAdd.Name = "butDepartmentAdd"
        Me.butDepartmentAdd.Size = New System.Drawing.Size(45, 25)
        Me.butDepartmentAdd.TabIndex = 1
        Me.butDepartmentAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butDepartmentAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butDepartmentAdd.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.Location = New System.Drawing.Point(709, 525)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 2
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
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
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOrange
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(430, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(315, 37)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "Insurer Alignment"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(430, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(5)
        Me.Label7.Size = New System.Drawing.Size(315, 37)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "Details"
        '
        'fManageSublets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(791, 561)
        Me.Controls.Add(Me.TabsManage)
        Me.Controls.Add(Me.butClose)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(760, 400)
        Me.Name = "fManageSublets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Sublets & Suppliers"
        Me.TabsManage.ResumeLayout(False)
        Me.tabSublets.ResumeLayout(False)
        Me.tabSublets.PerformLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSublets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSuppliers.ResumeLayout(False)
        Me.tabSuppliers.PerformLayout()
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabsManage As TabControl
    Friend WithEvents tabSuppliers As TabPage
    Friend WithEvents grdSuppliers As DataGridView
    Friend WithEvents Label17 As Label
    Friend WithEvents butDepartmentCancel As Button
    Friend WithEvents butDepartmentSave As Button
    Friend WithEvents butDepartmentDelete As Button
    Friend WithEvents butDepartmentEdit As Button
    Friend WithEvents tabSublets As TabPage
    Friend WithEvents grdSublets As DataGridView
    Friend WithEvents Label41 As Label
    Friend WithEvents butSubletDelete As Button
    Friend WithEvents butSubletEdit As Button
    Friend WithEvents butSubletAdd As Button
    Friend WithEvents butClose As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents ColorDialog As ColorDialog
    Friend WithEvents butSubletDown As Button
    Friend WithEvents butSubletUp As Button
    Friend WithEvents lstFlagTopBottom As ComboBox
    Friend WithEvents rbFlagSubTask As RadioButton
    Friend WithEvents lstFlagTasks As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents rbFlagTask As RadioButton
    Friend WithEvents rbFlagAllTasks As RadioButton
    Friend WithEvents picFlagColor As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtFlagLabel As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents butSubletCancel As Button
    Friend WithEvents butSubletSave As Button
    Friend WithEvents butDepartmentAdd As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtMobile As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtFullName As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lstDebtors As CheckedListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkReceiveEmails As CheckBox
    Friend WithEvents chkReceiveSMS As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
End Class
