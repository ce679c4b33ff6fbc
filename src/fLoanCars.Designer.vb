<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLoanCars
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.butLoanCarCancel = New System.Windows.Forms.Button()
        Me.butLoanCarSave = New System.Windows.Forms.Button()
        Me.butLoanCarDelete = New System.Windows.Forms.Button()
        Me.butLoanCarEdit = New System.Windows.Forms.Button()
        Me.butLoanCarAdd = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMakeModel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grdLoanCars = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBuildYear = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtColour = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRego = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBoardNotes = New System.Windows.Forms.TextBox()
        Me.chkIsInactive = New System.Windows.Forms.CheckBox()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstTrans = New System.Windows.Forms.ComboBox()
        Me.TabsMain = New System.Windows.Forms.TabControl()
        Me.tabLoanCars = New System.Windows.Forms.TabPage()
        Me.tabFlags = New System.Windows.Forms.TabPage()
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
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        CType(Me.grdLoanCars, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabsMain.SuspendLayout()
        Me.tabLoanCars.SuspendLayout()
        Me.tabFlags.SuspendLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFlags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butLoanCarCancel
        '
        Me.butLoanCarCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCarCancel.Image = My.Resources.Resources.cancel
        Me.butLoanCarCancel.Location = New System.Drawing.Point(647, 324)
        Me.butLoanCarCancel.Name = "butLoanCarCancel"
        Me.butLoanCarCancel.Size = New System.Drawing.Size(45, 25)
        Me.butLoanCarCancel.TabIndex = 12
        Me.butLoanCarCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butLoanCarCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butLoanCarCancel.UseVisualStyleBackColor = False
        Me.butLoanCarCancel.Visible = False
        '
        'butLoanCarSave
        '
        Me.butLoanCarSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCarSave.Image = My.Resources.Resources.save
        Me.butLoanCarSave.Location = New System.Drawing.Point(596, 324)
        Me.butLoanCarSave.Name = "butLoanCarSave"
        Me.butLoanCarSave.Size = New System.Drawing.Size(45, 25)
        Me.butLoanCarSave.TabIndex = 11
        Me.butLoanCarSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butLoanCarSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butLoanCarSave.UseVisualStyleBackColor = False
        Me.butLoanCarSave.Visible = False
        '
        'butLoanCarDelete
        '
        Me.butLoanCarDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCarDelete.Image = My.Resources.Resources.delete
        Me.butLoanCarDelete.Location = New System.Drawing.Point(294, 369)
        Me.butLoanCarDelete.Name = "butLoanCarDelete"
        Me.butLoanCarDelete.Size = New System.Drawing.Size(45, 25)
        Me.butLoanCarDelete.TabIndex = 3
        Me.butLoanCarDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butLoanCarDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butLoanCarDelete.UseVisualStyleBackColor = False
        '
        'butLoanCarEdit
        '
        Me.butLoanCarEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCarEdit.Image = My.Resources.Resources.edit
        Me.butLoanCarEdit.Location = New System.Drawing.Point(243, 369)
        Me.butLoanCarEdit.Name = "butLoanCarEdit"
        Me.butLoanCarEdit.Size = New System.Drawing.Size(45, 25)
        Me.butLoanCarEdit.TabIndex = 2
        Me.butLoanCarEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butLoanCarEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butLoanCarEdit.UseVisualStyleBackColor = False
        '
        'butLoanCarAdd
        '
        Me.butLoanCarAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCarAdd.Image = My.Resources.Resources.add
        Me.butLoanCarAdd.Location = New System.Drawing.Point(6, 369)
        Me.butLoanCarAdd.Name = "butLoanCarAdd"
        Me.butLoanCarAdd.Size = New System.Drawing.Size(45, 25)
        Me.butLoanCarAdd.TabIndex = 1
        Me.butLoanCarAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butLoanCarAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butLoanCarAdd.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.Location = New System.Drawing.Point(649, 452)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 13
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(358, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 135
        Me.Label4.Text = "Make / Model"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMakeModel
        '
        Me.txtMakeModel.BackColor = System.Drawing.Color.White
        Me.txtMakeModel.ForeColor = System.Drawing.Color.Black
        Me.txtMakeModel.Location = New System.Drawing.Point(451, 58)
        Me.txtMakeModel.Name = "txtMakeModel"
        Me.txtMakeModel.Size = New System.Drawing.Size(238, 24)
        Me.txtMakeModel.TabIndex = 4
        Me.txtMakeModel.Tag = "MakeModel"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOrchid
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(361, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(328, 37)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "Details"
        '
        'grdLoanCars
        '
        Me.grdLoanCars.AllowDrop = True
        Me.grdLoanCars.AllowUserToAddRows = False
        Me.grdLoanCars.AllowUserToDeleteRows = False
        Me.grdLoanCars.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdLoanCars.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLoanCars.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdLoanCars.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdLoanCars.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdLoanCars.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Open Sans", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLoanCars.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLoanCars.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLoanCars.EnableHeadersVisualStyles = False
        Me.grdLoanCars.GridColor = System.Drawing.Color.Gainsboro
        Me.grdLoanCars.Location = New System.Drawing.Point(6, 6)
        Me.grdLoanCars.Name = "grdLoanCars"
        Me.grdLoanCars.ReadOnly = True
        Me.grdLoanCars.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLoanCars.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLoanCars.RowTemplate.Height = 35
        Me.grdLoanCars.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLoanCars.Size = New System.Drawing.Size(333, 357)
        Me.grdLoanCars.StandardTab = True
        Me.grdLoanCars.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(358, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "Build Year"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBuildYear
        '
        Me.txtBuildYear.BackColor = System.Drawing.Color.White
        Me.txtBuildYear.ForeColor = System.Drawing.Color.Black
        Me.txtBuildYear.Location = New System.Drawing.Point(451, 88)
        Me.txtBuildYear.Name = "txtBuildYear"
        Me.txtBuildYear.Size = New System.Drawing.Size(238, 24)
        Me.txtBuildYear.TabIndex = 5
        Me.txtBuildYear.Tag = "BuildYear"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(358, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 17)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "Colour"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtColour
        '
        Me.txtColour.BackColor = System.Drawing.Color.White
        Me.txtColour.ForeColor = System.Drawing.Color.Black
        Me.txtColour.Location = New System.Drawing.Point(451, 118)
        Me.txtColour.Name = "txtColour"
        Me.txtColour.Size = New System.Drawing.Size(238, 24)
        Me.txtColour.TabIndex = 6
        Me.txtColour.Tag = "Colour"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(358, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "Rego"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRego
        '
        Me.txtRego.BackColor = System.Drawing.Color.White
        Me.txtRego.ForeColor = System.Drawing.Color.Black
        Me.txtRego.Location = New System.Drawing.Point(451, 148)
        Me.txtRego.Name = "txtRego"
        Me.txtRego.Size = New System.Drawing.Size(238, 24)
        Me.txtRego.TabIndex = 7
        Me.txtRego.Tag = "Rego"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(358, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 144
        Me.Label6.Text = "Notes"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBoardNotes
        '
        Me.txtBoardNotes.BackColor = System.Drawing.Color.White
        Me.txtBoardNotes.ForeColor = System.Drawing.Color.Black
        Me.txtBoardNotes.Location = New System.Drawing.Point(451, 208)
        Me.txtBoardNotes.Multiline = True
        Me.txtBoardNotes.Name = "txtBoardNotes"
        Me.txtBoardNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBoardNotes.Size = New System.Drawing.Size(238, 78)
        Me.txtBoardNotes.TabIndex = 9
        Me.txtBoardNotes.Tag = "Notes"
        '
        'chkIsInactive
        '
        Me.chkIsInactive.AutoSize = True
        Me.chkIsInactive.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsInactive.Location = New System.Drawing.Point(361, 295)
        Me.chkIsInactive.Name = "chkIsInactive"
        Me.chkIsInactive.Size = New System.Drawing.Size(112, 19)
        Me.chkIsInactive.TabIndex = 10
        Me.chkIsInactive.Tag = "IsInactive"
        Me.chkIsInactive.Text = "Hide from board"
        Me.chkIsInactive.UseVisualStyleBackColor = True
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.ForeColor = System.Drawing.Color.Gray
        Me.lblEdit.Location = New System.Drawing.Point(358, 324)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(37, 17)
        Me.lblEdit.TabIndex = 145
        Me.lblEdit.Text = "..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(358, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 17)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Transmission"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstTrans
        '
        Me.lstTrans.FormattingEnabled = True
        Me.lstTrans.Items.AddRange(New Object() {"Auto", "Manual"})
        Me.lstTrans.Location = New System.Drawing.Point(451, 178)
        Me.lstTrans.Name = "lstTrans"
        Me.lstTrans.Size = New System.Drawing.Size(238, 25)
        Me.lstTrans.TabIndex = 8
        Me.lstTrans.Tag = "Transmission"
        '
        'TabsMain
        '
        Me.TabsMain.Controls.Add(Me.tabLoanCars)
        Me.TabsMain.Controls.Add(Me.tabFlags)
        Me.TabsMain.Location = New System.Drawing.Point(12, 12)
        Me.TabsMain.Name = "TabsMain"
        Me.TabsMain.SelectedIndex = 0
        Me.TabsMain.Size = New System.Drawing.Size(707, 430)
        Me.TabsMain.TabIndex = 148
        '
        'tabLoanCars
        '
        Me.tabLoanCars.Controls.Add(Me.grdLoanCars)
        Me.tabLoanCars.Controls.Add(Me.lstTrans)
        Me.tabLoanCars.Controls.Add(Me.butLoanCarAdd)
        Me.tabLoanCars.Controls.Add(Me.Label5)
        Me.tabLoanCars.Controls.Add(Me.butLoanCarEdit)
        Me.tabLoanCars.Controls.Add(Me.lblEdit)
        Me.tabLoanCars.Controls.Add(Me.butLoanCarDelete)
        Me.tabLoanCars.Controls.Add(Me.chkIsInactive)
        Me.tabLoanCars.Controls.Add(Me.butLoanCarSave)
        Me.tabLoanCars.Controls.Add(Me.txtBoardNotes)
        Me.tabLoanCars.Controls.Add(Me.butLoanCarCancel)
        Me.tabLoanCars.Controls.Add(Me.Label6)
        Me.tabLoanCars.Controls.Add(Me.Label12)
        Me.tabLoanCars.Controls.Add(Me.Label3)
        Me.tabLoanCars.Controls.Add(Me.txtMakeModel)
        Me.tabLoanCars.Controls.Add(Me.txtRego)
        Me.tabLoanCars.Controls.Add(Me.Label4)
        Me.tabLoanCars.Controls.Add(Me.Label2)
        Me.tabLoanCars.Controls.Add(Me.txtBuildYear)
        Me.tabLoanCars.Controls.Add(Me.txtColour)
        Me.tabLoanCars.Controls.Add(Me.Label1)
        Me.tabLoanCars.Location = New System.Drawing.Point(4, 26)
        Me.tabLoanCars.Name = "tabLoanCars"
        Me.tabLoanCars.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLoanCars.Size = New System.Drawing.Size(699, 400)
        Me.tabLoanCars.TabIndex = 0
        Me.tabLoanCars.Text = "Loan Cars"
        Me.tabLoanCars.UseVisualStyleBackColor = True
        '
        'tabFlags
        '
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
        Me.tabFlags.Location = New System.Drawing.Point(4, 26)
        Me.tabFlags.Name = "tabFlags"
        Me.tabFlags.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFlags.Size = New System.Drawing.Size(699, 400)
        Me.tabFlags.TabIndex = 1
        Me.tabFlags.Text = "Flags"
        Me.tabFlags.UseVisualStyleBackColor = True
        '
        'butFlagDown
        '
        Me.butFlagDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagDown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagDown.Image = My.Resources.Resources.down
        Me.butFlagDown.Location = New System.Drawing.Point(648, 204)
        Me.butFlagDown.Name = "butFlagDown"
        Me.butFlagDown.Size = New System.Drawing.Size(45, 25)
        Me.butFlagDown.TabIndex = 104
        Me.butFlagDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagDown.UseVisualStyleBackColor = False
        '
        'butFlagUp
        '
        Me.butFlagUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagUp.Image = My.Resources.Resources.up
        Me.butFlagUp.Location = New System.Drawing.Point(648, 173)
        Me.butFlagUp.Name = "butFlagUp"
        Me.butFlagUp.Size = New System.Drawing.Size(45, 25)
        Me.butFlagUp.TabIndex = 103
        Me.butFlagUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagUp.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(-13, -43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 18)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Flags"
        '
        'picFlagColor
        '
        Me.picFlagColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFlagColor.BackColor = System.Drawing.Color.White
        Me.picFlagColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlagColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFlagColor.Enabled = False
        Me.picFlagColor.Location = New System.Drawing.Point(422, 356)
        Me.picFlagColor.Name = "picFlagColor"
        Me.picFlagColor.Size = New System.Drawing.Size(37, 25)
        Me.picFlagColor.TabIndex = 115
        Me.picFlagColor.TabStop = False
        Me.picFlagColor.Tag = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(369, 361)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 17)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "Colour"
        '
        'txtFlagLabel
        '
        Me.txtFlagLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFlagLabel.Enabled = False
        Me.txtFlagLabel.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlagLabel.Location = New System.Drawing.Point(79, 358)
        Me.txtFlagLabel.Name = "txtFlagLabel"
        Me.txtFlagLabel.Size = New System.Drawing.Size(272, 24)
        Me.txtFlagLabel.TabIndex = 105
        Me.txtFlagLabel.Tag = "Label"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 361)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 17)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "Flag Label"
        '
        'grdFlags
        '
        Me.grdFlags.AllowUserToAddRows = False
        Me.grdFlags.AllowUserToDeleteRows = False
        Me.grdFlags.AllowUserToOrderColumns = True
        Me.grdFlags.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFlags.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFlags.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdFlags.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFlags.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFlags.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdFlags.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdFlags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFlags.GridColor = System.Drawing.Color.Gainsboro
        Me.grdFlags.Location = New System.Drawing.Point(6, 6)
        Me.grdFlags.MultiSelect = False
        Me.grdFlags.Name = "grdFlags"
        Me.grdFlags.ReadOnly = True
        Me.grdFlags.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.grdFlags.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFlags.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFlags.Size = New System.Drawing.Size(636, 333)
        Me.grdFlags.StandardTab = True
        Me.grdFlags.TabIndex = 99
        '
        'butFlagCancel
        '
        Me.butFlagCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagCancel.Image = My.Resources.Resources.cancel
        Me.butFlagCancel.Location = New System.Drawing.Point(648, 372)
        Me.butFlagCancel.Name = "butFlagCancel"
        Me.butFlagCancel.Size = New System.Drawing.Size(45, 25)
        Me.butFlagCancel.TabIndex = 112
        Me.butFlagCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagCancel.UseVisualStyleBackColor = False
        Me.butFlagCancel.Visible = False
        '
        'butFlagSave
        '
        Me.butFlagSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagSave.Image = My.Resources.Resources.save
        Me.butFlagSave.Location = New System.Drawing.Point(648, 342)
        Me.butFlagSave.Name = "butFlagSave"
        Me.butFlagSave.Size = New System.Drawing.Size(45, 25)
        Me.butFlagSave.TabIndex = 111
        Me.butFlagSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagSave.UseVisualStyleBackColor = False
        Me.butFlagSave.Visible = False
        '
        'butFlagDelete
        '
        Me.butFlagDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagDelete.Image = My.Resources.Resources.delete
        Me.butFlagDelete.Location = New System.Drawing.Point(648, 68)
        Me.butFlagDelete.Name = "butFlagDelete"
        Me.butFlagDelete.Size = New System.Drawing.Size(45, 25)
        Me.butFlagDelete.TabIndex = 102
        Me.butFlagDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagDelete.UseVisualStyleBackColor = False
        '
        'butFlagEdit
        '
        Me.butFlagEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagEdit.Image = My.Resources.Resources.edit
        Me.butFlagEdit.Location = New System.Drawing.Point(648, 37)
        Me.butFlagEdit.Name = "butFlagEdit"
        Me.butFlagEdit.Size = New System.Drawing.Size(45, 25)
        Me.butFlagEdit.TabIndex = 101
        Me.butFlagEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagEdit.UseVisualStyleBackColor = False
        '
        'butFlagAdd
        '
        Me.butFlagAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFlagAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFlagAdd.Image = My.Resources.Resources.add
        Me.butFlagAdd.Location = New System.Drawing.Point(648, 6)
        Me.butFlagAdd.Name = "butFlagAdd"
        Me.butFlagAdd.Size = New System.Drawing.Size(45, 25)
        Me.butFlagAdd.TabIndex = 100
        Me.butFlagAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFlagAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butFlagAdd.UseVisualStyleBackColor = False
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'fLoanCars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(731, 489)
        Me.Controls.Add(Me.TabsMain)
        Me.Controls.Add(Me.butClose)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fLoanCars"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Loan Cars"
        CType(Me.grdLoanCars, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabsMain.ResumeLayout(False)
        Me.tabLoanCars.ResumeLayout(False)
        Me.tabLoanCars.PerformLayout()
        Me.tabFlags.ResumeLayout(False)
        Me.tabFlags.PerformLayout()
        CType(Me.picFlagColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFlags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butLoanCarCancel As Button
    Friend WithEvents butLoanCarSave As Button
    Friend WithEvents butLoanCarDelete As Button
    Friend WithEvents butLoanCarEdit As Button
    Friend WithEvents butLoanCarAdd As Button
    Friend WithEvents butClose As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMakeModel As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents grdLoanCars As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBuildYear As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtColour As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRego As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtBoardNotes As TextBox
    Friend WithEvents chkIsInactive As CheckBox
    Friend WithEvents lblEdit As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lstTrans As ComboBox
    Friend WithEvents TabsMain As TabControl
    Friend WithEvents tabLoanCars As TabPage
    Friend WithEvents tabFlags As TabPage
    Friend WithEvents butFlagDown As Button
    Friend WithEvents butFlagUp As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents picFlagColor As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtFlagLabel As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents grdFlags As DataGridView
    Friend WithEvents butFlagCancel As Button
    Friend WithEvents butFlagSave As Button
    Friend WithEvents butFlagDelete As Button
    Friend WithEvents butFlagEdit As Button
    Friend WithEvents butFlagAdd As Button
    Friend WithEvents ColorDialog As ColorDialog
End Class
