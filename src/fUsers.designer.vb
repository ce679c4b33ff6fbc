<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fUsers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fUsers))
        Me.lstClass = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.butUserCancel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.butUserSave = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.butUserDelete = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butUserEdit = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butUserAdd = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtInitials = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.panUsers = New System.Windows.Forms.Panel()
        Me.panData = New System.Windows.Forms.Panel()
        Me.tblAccess = New System.Windows.Forms.TableLayoutPanel()
        Me.tblTitles = New System.Windows.Forms.TableLayoutPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tblUsers = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton49 = New System.Windows.Forms.RadioButton()
        Me.RadioButton51 = New System.Windows.Forms.RadioButton()
        Me.RadioButton52 = New System.Windows.Forms.RadioButton()
        Me.tblTimeLog = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton45 = New System.Windows.Forms.RadioButton()
        Me.RadioButton46 = New System.Windows.Forms.RadioButton()
        Me.RadioButton47 = New System.Windows.Forms.RadioButton()
        Me.RadioButton48 = New System.Windows.Forms.RadioButton()
        Me.tblSync = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton41 = New System.Windows.Forms.RadioButton()
        Me.RadioButton44 = New System.Windows.Forms.RadioButton()
        Me.tblSMS = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton40 = New System.Windows.Forms.RadioButton()
        Me.tblReports = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.tblPlanning = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.tblMessaging = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.tblManagement = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.tblLoanCars = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.tblJobs = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.tblForms = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.tblBudgetCalc = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.tblAttendance = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.chkLaunchBoard = New System.Windows.Forms.CheckBox()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panData.SuspendLayout()
        Me.tblAccess.SuspendLayout()
        Me.tblTitles.SuspendLayout()
        Me.tblUsers.SuspendLayout()
        Me.tblTimeLog.SuspendLayout()
        Me.tblSync.SuspendLayout()
        Me.tblSMS.SuspendLayout()
        Me.tblReports.SuspendLayout()
        Me.tblPlanning.SuspendLayout()
        Me.tblMessaging.SuspendLayout()
        Me.tblManagement.SuspendLayout()
        Me.tblLoanCars.SuspendLayout()
        Me.tblJobs.SuspendLayout()
        Me.tblForms.SuspendLayout()
        Me.tblBudgetCalc.SuspendLayout()
        Me.tblAttendance.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstClass
        '
        Me.lstClass.BackColor = System.Drawing.Color.White
        Me.lstClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstClass.ForeColor = System.Drawing.Color.Black
        Me.lstClass.FormattingEnabled = True
        Me.lstClass.Items.AddRange(New Object() {"O - Owner", "F - Foreman", "M - Manager", "U - User"})
        Me.lstClass.Location = New System.Drawing.Point(84, 84)
        Me.lstClass.Name = "lstClass"
        Me.lstClass.Size = New System.Drawing.Size(161, 25)
        Me.lstClass.TabIndex = 1
        Me.lstClass.Tag = "UserType"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 17)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "User Type"
        '
        'butUserCancel
        '
        Me.butUserCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butUserCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUserCancel.Image = My.Resources.Resources.cancel
        Me.butUserCancel.Location = New System.Drawing.Point(834, 435)
        Me.butUserCancel.Name = "butUserCancel"
        Me.butUserCancel.Size = New System.Drawing.Size(45, 25)
        Me.butUserCancel.TabIndex = 26
        Me.butUserCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butUserCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUserCancel.UseVisualStyleBackColor = False
        Me.butUserCancel.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 25)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "Job Details"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butUserSave
        '
        Me.butUserSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butUserSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUserSave.Image = My.Resources.Resources.save
        Me.butUserSave.Location = New System.Drawing.Point(783, 435)
        Me.butUserSave.Name = "butUserSave"
        Me.butUserSave.Size = New System.Drawing.Size(45, 25)
        Me.butUserSave.TabIndex = 25
        Me.butUserSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butUserSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUserSave.UseVisualStyleBackColor = False
        Me.butUserSave.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 275)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 25)
        Me.Label6.TabIndex = 121
        Me.Label6.Text = "Synchronise"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butUserDelete
        '
        Me.butUserDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butUserDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUserDelete.Image = My.Resources.Resources.delete
        Me.butUserDelete.Location = New System.Drawing.Point(227, 435)
        Me.butUserDelete.Name = "butUserDelete"
        Me.butUserDelete.Size = New System.Drawing.Size(45, 25)
        Me.butUserDelete.TabIndex = 3
        Me.butUserDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butUserDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUserDelete.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 25)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Budget Calc"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butUserEdit
        '
        Me.butUserEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butUserEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUserEdit.Image = My.Resources.Resources.edit
        Me.butUserEdit.Location = New System.Drawing.Point(176, 435)
        Me.butUserEdit.Name = "butUserEdit"
        Me.butUserEdit.Size = New System.Drawing.Size(45, 25)
        Me.butUserEdit.TabIndex = 2
        Me.butUserEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butUserEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUserEdit.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 25)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "Attendance"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butUserAdd
        '
        Me.butUserAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butUserAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butUserAdd.Image = My.Resources.Resources.add
        Me.butUserAdd.Location = New System.Drawing.Point(12, 435)
        Me.butUserAdd.Name = "butUserAdd"
        Me.butUserAdd.Size = New System.Drawing.Size(45, 25)
        Me.butUserAdd.TabIndex = 1
        Me.butUserAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butUserAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butUserAdd.UseVisualStyleBackColor = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(84, 145)
        Me.txtPassword.MaxLength = 25
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(161, 24)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.Tag = "Password"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 118)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(67, 17)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "Username"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 25)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "Management"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsername
        '
        Me.txtUsername.BackColor = System.Drawing.Color.White
        Me.txtUsername.ForeColor = System.Drawing.Color.Black
        Me.txtUsername.Location = New System.Drawing.Point(84, 115)
        Me.txtUsername.MaxLength = 25
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(161, 24)
        Me.txtUsername.TabIndex = 2
        Me.txtUsername.Tag = "Username"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(84, 59)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 21)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Tag = "IsActive"
        Me.CheckBox1.Text = "Active"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(809, 482)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 21
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(3, 225)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 25)
        Me.Label10.TabIndex = 131
        Me.Label10.Text = "Reports"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(3, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 25)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "Planning"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(3, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 25)
        Me.Label17.TabIndex = 143
        Me.Label17.Text = "Loan Cars"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(3, 175)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 25)
        Me.Label15.TabIndex = 141
        Me.Label15.Text = "Messaging"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(3, 250)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 25)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "SMS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(3, 300)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 25)
        Me.Label14.TabIndex = 137
        Me.Label14.Text = "Time Log"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(3, 325)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 25)
        Me.Label12.TabIndex = 135
        Me.Label12.Text = "User Accounts"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInitials
        '
        Me.txtInitials.Location = New System.Drawing.Point(84, 283)
        Me.txtInitials.MaxLength = 2
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(43, 24)
        Me.txtInitials.TabIndex = 6
        Me.txtInitials.Tag = "Initials"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 256)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 17)
        Me.Label19.TabIndex = 139
        Me.Label19.Text = "Name"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 286)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 17)
        Me.Label20.TabIndex = 140
        Me.Label20.Text = "Initials"
        '
        'txtFullName
        '
        Me.txtFullName.BackColor = System.Drawing.Color.White
        Me.txtFullName.ForeColor = System.Drawing.Color.Black
        Me.txtFullName.Location = New System.Drawing.Point(84, 253)
        Me.txtFullName.MaxLength = 50
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(161, 24)
        Me.txtFullName.TabIndex = 5
        Me.txtFullName.Tag = "FullName"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(84, 343)
        Me.txtMobile.MaxLength = 20
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(161, 24)
        Me.txtMobile.TabIndex = 8
        Me.txtMobile.Tag = "Mobile"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 376)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 17)
        Me.Label21.TabIndex = 143
        Me.Label21.Text = "Phone"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 346)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 17)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "Mobile"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.Color.White
        Me.txtPhone.ForeColor = System.Drawing.Color.Black
        Me.txtPhone.Location = New System.Drawing.Point(84, 373)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(161, 24)
        Me.txtPhone.TabIndex = 9
        Me.txtPhone.Tag = "Phone"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(84, 313)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(161, 24)
        Me.txtEmail.TabIndex = 7
        Me.txtEmail.Tag = "Email"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 316)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 17)
        Me.Label23.TabIndex = 146
        Me.Label23.Text = "Email"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOrange
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(270, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(321, 37)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Access"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(7, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(5)
        Me.Label9.Size = New System.Drawing.Size(238, 37)
        Me.Label9.TabIndex = 148
        Me.Label9.Text = "Profile"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkOrchid
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(7, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(5)
        Me.Label18.Size = New System.Drawing.Size(238, 37)
        Me.Label18.TabIndex = 149
        Me.Label18.Text = "Logon"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Location = New System.Drawing.Point(3, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(106, 25)
        Me.Label24.TabIndex = 145
        Me.Label24.Text = "eForms"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 406)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 17)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Colour"
        '
        'picColor
        '
        Me.picColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picColor.BackColor = System.Drawing.Color.White
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picColor.Enabled = False
        Me.picColor.Location = New System.Drawing.Point(197, 401)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(37, 25)
        Me.picColor.TabIndex = 153
        Me.picColor.TabStop = False
        Me.picColor.Tag = ""
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'panUsers
        '
        Me.panUsers.AutoScroll = True
        Me.panUsers.Location = New System.Drawing.Point(12, 12)
        Me.panUsers.Name = "panUsers"
        Me.panUsers.Size = New System.Drawing.Size(260, 417)
        Me.panUsers.TabIndex = 0
        '
        'panData
        '
        Me.panData.Controls.Add(Me.tblAccess)
        Me.panData.Controls.Add(Me.chkLaunchBoard)
        Me.panData.Controls.Add(Me.picColor)
        Me.panData.Controls.Add(Me.Label13)
        Me.panData.Controls.Add(Me.Label9)
        Me.panData.Controls.Add(Me.Label2)
        Me.panData.Controls.Add(Me.txtEmail)
        Me.panData.Controls.Add(Me.Label23)
        Me.panData.Controls.Add(Me.txtMobile)
        Me.panData.Controls.Add(Me.Label21)
        Me.panData.Controls.Add(Me.Label22)
        Me.panData.Controls.Add(Me.txtPhone)
        Me.panData.Controls.Add(Me.txtInitials)
        Me.panData.Controls.Add(Me.Label19)
        Me.panData.Controls.Add(Me.Label20)
        Me.panData.Controls.Add(Me.txtFullName)
        Me.panData.Controls.Add(Me.lstClass)
        Me.panData.Controls.Add(Me.Label8)
        Me.panData.Controls.Add(Me.txtPassword)
        Me.panData.Controls.Add(Me.Label40)
        Me.panData.Controls.Add(Me.Label1)
        Me.panData.Controls.Add(Me.txtUsername)
        Me.panData.Controls.Add(Me.CheckBox1)
        Me.panData.Controls.Add(Me.Label18)
        Me.panData.Location = New System.Drawing.Point(287, 0)
        Me.panData.Name = "panData"
        Me.panData.Size = New System.Drawing.Size(591, 429)
        Me.panData.TabIndex = 0
        '
        'tblAccess
        '
        Me.tblAccess.ColumnCount = 2
        Me.tblAccess.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tblAccess.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tblAccess.Controls.Add(Me.tblTitles, 1, 0)
        Me.tblAccess.Controls.Add(Me.tblUsers, 1, 13)
        Me.tblAccess.Controls.Add(Me.tblTimeLog, 1, 12)
        Me.tblAccess.Controls.Add(Me.tblSync, 1, 11)
        Me.tblAccess.Controls.Add(Me.tblSMS, 1, 10)
        Me.tblAccess.Controls.Add(Me.tblReports, 1, 9)
        Me.tblAccess.Controls.Add(Me.tblPlanning, 1, 8)
        Me.tblAccess.Controls.Add(Me.tblMessaging, 1, 7)
        Me.tblAccess.Controls.Add(Me.tblManagement, 1, 6)
        Me.tblAccess.Controls.Add(Me.tblLoanCars, 1, 5)
        Me.tblAccess.Controls.Add(Me.tblJobs, 1, 4)
        Me.tblAccess.Controls.Add(Me.tblForms, 1, 3)
        Me.tblAccess.Controls.Add(Me.tblBudgetCalc, 1, 2)
        Me.tblAccess.Controls.Add(Me.tblAttendance, 1, 1)
        Me.tblAccess.Controls.Add(Me.Label4, 0, 1)
        Me.tblAccess.Controls.Add(Me.Label5, 0, 2)
        Me.tblAccess.Controls.Add(Me.Label24, 0, 3)
        Me.tblAccess.Controls.Add(Me.Label16, 0, 10)
        Me.tblAccess.Controls.Add(Me.Label7, 0, 4)
        Me.tblAccess.Controls.Add(Me.Label17, 0, 5)
        Me.tblAccess.Controls.Add(Me.Label14, 0, 12)
        Me.tblAccess.Controls.Add(Me.Label12, 0, 13)
        Me.tblAccess.Controls.Add(Me.Label15, 0, 7)
        Me.tblAccess.Controls.Add(Me.Label3, 0, 6)
        Me.tblAccess.Controls.Add(Me.Label11, 0, 8)
        Me.tblAccess.Controls.Add(Me.Label10, 0, 9)
        Me.tblAccess.Controls.Add(Me.Label6, 0, 11)
        Me.tblAccess.Location = New System.Drawing.Point(270, 59)
        Me.tblAccess.Name = "tblAccess"
        Me.tblAccess.RowCount = 14
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblAccess.Size = New System.Drawing.Size(322, 350)
        Me.tblAccess.TabIndex = 149
        '
        'tblTitles
        '
        Me.tblTitles.ColumnCount = 4
        Me.tblTitles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTitles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTitles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTitles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTitles.Controls.Add(Me.Label28, 3, 0)
        Me.tblTitles.Controls.Add(Me.Label27, 2, 0)
        Me.tblTitles.Controls.Add(Me.Label26, 1, 0)
        Me.tblTitles.Controls.Add(Me.Label25, 0, 0)
        Me.tblTitles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblTitles.Location = New System.Drawing.Point(115, 3)
        Me.tblTitles.Name = "tblTitles"
        Me.tblTitles.RowCount = 1
        Me.tblTitles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblTitles.Size = New System.Drawing.Size(204, 19)
        Me.tblTitles.TabIndex = 147
        Me.tblTitles.Tag = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Location = New System.Drawing.Point(153, 0)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 19)
        Me.Label28.TabIndex = 127
        Me.Label28.Text = "None"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Location = New System.Drawing.Point(102, 0)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 19)
        Me.Label27.TabIndex = 126
        Me.Label27.Text = "Read"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Location = New System.Drawing.Point(51, 0)
        Me.Label26.Margin = New System.Windows.Forms.Padding(0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 19)
        Me.Label26.TabIndex = 125
        Me.Label26.Text = "Limited"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 19)
        Me.Label25.TabIndex = 124
        Me.Label25.Text = "Full"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tblUsers
        '
        Me.tblUsers.ColumnCount = 4
        Me.tblUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblUsers.Controls.Add(Me.RadioButton49, 3, 0)
        Me.tblUsers.Controls.Add(Me.RadioButton51, 1, 0)
        Me.tblUsers.Controls.Add(Me.RadioButton52, 0, 0)
        Me.tblUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblUsers.Location = New System.Drawing.Point(115, 328)
        Me.tblUsers.Name = "tblUsers"
        Me.tblUsers.RowCount = 1
        Me.tblUsers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblUsers.Size = New System.Drawing.Size(204, 19)
        Me.tblUsers.TabIndex = 158
        Me.tblUsers.Tag = "Users"
        '
        'RadioButton49
        '
        Me.RadioButton49.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton49.ForeColor = System.Drawing.Color.White
        Me.RadioButton49.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton49.TabIndex = 3
        Me.RadioButton49.TabStop = True
        Me.RadioButton49.Tag = "=N"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton51.ForeColor = System.Drawing.Color.White
        Me.RadioButton51.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton51.TabIndex = 1
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Tag = "=L"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton52.ForeColor = System.Drawing.Color.White
        Me.RadioButton52.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton52.TabIndex = 0
        Me.RadioButton52.TabStop = True
        Me.RadioButton52.Tag = "=F"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'tblTimeLog
        '
        Me.tblTimeLog.ColumnCount = 4
        Me.tblTimeLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTimeLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTimeLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTimeLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblTimeLog.Controls.Add(Me.RadioButton45, 3, 0)
        Me.tblTimeLog.Controls.Add(Me.RadioButton46, 2, 0)
        Me.tblTimeLog.Controls.Add(Me.RadioButton47, 1, 0)
        Me.tblTimeLog.Controls.Add(Me.RadioButton48, 0, 0)
        Me.tblTimeLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblTimeLog.Location = New System.Drawing.Point(115, 303)
        Me.tblTimeLog.Name = "tblTimeLog"
        Me.tblTimeLog.RowCount = 1
        Me.tblTimeLog.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblTimeLog.Size = New System.Drawing.Size(204, 19)
        Me.tblTimeLog.TabIndex = 157
        Me.tblTimeLog.Tag = "TimeLog"
        '
        'RadioButton45
        '
        Me.RadioButton45.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton45.ForeColor = System.Drawing.Color.White
        Me.RadioButton45.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton45.TabIndex = 3
        Me.RadioButton45.TabStop = True
        Me.RadioButton45.Tag = "=N"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton46.ForeColor = System.Drawing.Color.White
        Me.RadioButton46.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton46.TabIndex = 2
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Tag = "=R"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton47.ForeColor = System.Drawing.Color.White
        Me.RadioButton47.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton47.TabIndex = 1
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.Tag = "=L"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton48.ForeColor = System.Drawing.Color.White
        Me.RadioButton48.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton48.TabIndex = 0
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Tag = "=F"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'tblSync
        '
        Me.tblSync.ColumnCount = 4
        Me.tblSync.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSync.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSync.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSync.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSync.Controls.Add(Me.RadioButton41, 3, 0)
        Me.tblSync.Controls.Add(Me.RadioButton44, 0, 0)
        Me.tblSync.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSync.Location = New System.Drawing.Point(115, 278)
        Me.tblSync.Name = "tblSync"
        Me.tblSync.RowCount = 1
        Me.tblSync.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSync.Size = New System.Drawing.Size(204, 19)
        Me.tblSync.TabIndex = 156
        Me.tblSync.Tag = "Synchronise"
        '
        'RadioButton41
        '
        Me.RadioButton41.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton41.ForeColor = System.Drawing.Color.White
        Me.RadioButton41.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton41.TabIndex = 3
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.Tag = "=N"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton44.ForeColor = System.Drawing.Color.White
        Me.RadioButton44.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton44.TabIndex = 0
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Tag = "=F"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'tblSMS
        '
        Me.tblSMS.ColumnCount = 4
        Me.tblSMS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSMS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSMS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSMS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblSMS.Controls.Add(Me.RadioButton37, 3, 0)
        Me.tblSMS.Controls.Add(Me.RadioButton39, 1, 0)
        Me.tblSMS.Controls.Add(Me.RadioButton40, 0, 0)
        Me.tblSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSMS.Location = New System.Drawing.Point(115, 253)
        Me.tblSMS.Name = "tblSMS"
        Me.tblSMS.RowCount = 1
        Me.tblSMS.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSMS.Size = New System.Drawing.Size(204, 19)
        Me.tblSMS.TabIndex = 155
        Me.tblSMS.Tag = "SMS"
        '
        'RadioButton37
        '
        Me.RadioButton37.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton37.ForeColor = System.Drawing.Color.White
        Me.RadioButton37.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton37.TabIndex = 3
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Tag = "=N"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton39.ForeColor = System.Drawing.Color.White
        Me.RadioButton39.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton39.TabIndex = 1
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Tag = "=L"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton40.ForeColor = System.Drawing.Color.White
        Me.RadioButton40.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton40.TabIndex = 0
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Tag = "=F"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'tblReports
        '
        Me.tblReports.ColumnCount = 4
        Me.tblReports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblReports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblReports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblReports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblReports.Controls.Add(Me.RadioButton33, 3, 0)
        Me.tblReports.Controls.Add(Me.RadioButton35, 1, 0)
        Me.tblReports.Controls.Add(Me.RadioButton36, 0, 0)
        Me.tblReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblReports.Location = New System.Drawing.Point(115, 228)
        Me.tblReports.Name = "tblReports"
        Me.tblReports.RowCount = 1
        Me.tblReports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblReports.Size = New System.Drawing.Size(204, 19)
        Me.tblReports.TabIndex = 154
        Me.tblReports.Tag = "Reports"
        '
        'RadioButton33
        '
        Me.RadioButton33.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton33.ForeColor = System.Drawing.Color.White
        Me.RadioButton33.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton33.TabIndex = 3
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Tag = "=N"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton35
        '
        Me.RadioButton35.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton35.ForeColor = System.Drawing.Color.White
        Me.RadioButton35.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton35.TabIndex = 1
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Tag = "=L"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton36.ForeColor = System.Drawing.Color.White
        Me.RadioButton36.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton36.TabIndex = 0
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Tag = "=F"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'tblPlanning
        '
        Me.tblPlanning.ColumnCount = 4
        Me.tblPlanning.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblPlanning.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblPlanning.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblPlanning.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblPlanning.Controls.Add(Me.RadioButton29, 3, 0)
        Me.tblPlanning.Controls.Add(Me.RadioButton30, 2, 0)
        Me.tblPlanning.Controls.Add(Me.RadioButton31, 1, 0)
        Me.tblPlanning.Controls.Add(Me.RadioButton32, 0, 0)
        Me.tblPlanning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPlanning.Location = New System.Drawing.Point(115, 203)
        Me.tblPlanning.Name = "tblPlanning"
        Me.tblPlanning.RowCount = 1
        Me.tblPlanning.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblPlanning.Size = New System.Drawing.Size(204, 19)
        Me.tblPlanning.TabIndex = 153
        Me.tblPlanning.Tag = "Planning"
        '
        'RadioButton29
        '
        Me.RadioButton29.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton29.ForeColor = System.Drawing.Color.White
        Me.RadioButton29.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton29.TabIndex = 3
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Tag = "=N"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton30.ForeColor = System.Drawing.Color.White
        Me.RadioButton30.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton30.TabIndex = 2
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Tag = "=R"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton31.ForeColor = System.Drawing.Color.White
        Me.RadioButton31.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton31.TabIndex = 1
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Tag = "=L"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton32.ForeColor = System.Drawing.Color.White
        Me.RadioButton32.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton32.TabIndex = 0
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Tag = "=F"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'tblMessaging
        '
        Me.tblMessaging.ColumnCount = 4
        Me.tblMessaging.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMessaging.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMessaging.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMessaging.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMessaging.Controls.Add(Me.RadioButton25, 3, 0)
        Me.tblMessaging.Controls.Add(Me.RadioButton27, 1, 0)
        Me.tblMessaging.Controls.Add(Me.RadioButton28, 0, 0)
        Me.tblMessaging.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMessaging.Location = New System.Drawing.Point(115, 178)
        Me.tblMessaging.Name = "tblMessaging"
        Me.tblMessaging.RowCount = 1
        Me.tblMessaging.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMessaging.Size = New System.Drawing.Size(204, 19)
        Me.tblMessaging.TabIndex = 152
        Me.tblMessaging.Tag = "Messaging"
        '
        'RadioButton25
        '
        Me.RadioButton25.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton25.ForeColor = System.Drawing.Color.White
        Me.RadioButton25.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton25.TabIndex = 3
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "=N"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton27.ForeColor = System.Drawing.Color.White
        Me.RadioButton27.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton27.TabIndex = 1
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Tag = "=L"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton28.ForeColor = System.Drawing.Color.White
        Me.RadioButton28.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton28.TabIndex = 0
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Tag = "=F"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'tblManagement
        '
        Me.tblManagement.ColumnCount = 4
        Me.tblManagement.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblManagement.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblManagement.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblManagement.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblManagement.Controls.Add(Me.RadioButton21, 3, 0)
        Me.tblManagement.Controls.Add(Me.RadioButton22, 2, 0)
        Me.tblManagement.Controls.Add(Me.RadioButton23, 1, 0)
        Me.tblManagement.Controls.Add(Me.RadioButton24, 0, 0)
        Me.tblManagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblManagement.Location = New System.Drawing.Point(115, 153)
        Me.tblManagement.Name = "tblManagement"
        Me.tblManagement.RowCount = 1
        Me.tblManagement.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblManagement.Size = New System.Drawing.Size(204, 19)
        Me.tblManagement.TabIndex = 151
        Me.tblManagement.Tag = "Management"
        '
        'RadioButton21
        '
        Me.RadioButton21.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton21.ForeColor = System.Drawing.Color.White
        Me.RadioButton21.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton21.TabIndex = 3
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "=N"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton22.ForeColor = System.Drawing.Color.White
        Me.RadioButton22.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton22.TabIndex = 2
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "=R"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton23.ForeColor = System.Drawing.Color.White
        Me.RadioButton23.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "=L"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton24.ForeColor = System.Drawing.Color.White
        Me.RadioButton24.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton24.TabIndex = 0
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Tag = "=F"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'tblLoanCars
        '
        Me.tblLoanCars.ColumnCount = 4
        Me.tblLoanCars.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblLoanCars.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblLoanCars.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblLoanCars.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblLoanCars.Controls.Add(Me.RadioButton17, 3, 0)
        Me.tblLoanCars.Controls.Add(Me.RadioButton18, 2, 0)
        Me.tblLoanCars.Controls.Add(Me.RadioButton20, 0, 0)
        Me.tblLoanCars.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLoanCars.Location = New System.Drawing.Point(115, 128)
        Me.tblLoanCars.Name = "tblLoanCars"
        Me.tblLoanCars.RowCount = 1
        Me.tblLoanCars.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblLoanCars.Size = New System.Drawing.Size(204, 19)
        Me.tblLoanCars.TabIndex = 150
        Me.tblLoanCars.Tag = "LoanCars"
        '
        'RadioButton17
        '
        Me.RadioButton17.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton17.ForeColor = System.Drawing.Color.White
        Me.RadioButton17.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton17.TabIndex = 3
        Me.RadioButton17.Tag = "=N"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton18.ForeColor = System.Drawing.Color.White
        Me.RadioButton18.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton18.TabIndex = 2
        Me.RadioButton18.Tag = "=R"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton20.ForeColor = System.Drawing.Color.White
        Me.RadioButton20.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton20.TabIndex = 0
        Me.RadioButton20.Tag = "=F"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'tblJobs
        '
        Me.tblJobs.ColumnCount = 4
        Me.tblJobs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblJobs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblJobs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblJobs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblJobs.Controls.Add(Me.RadioButton13, 3, 0)
        Me.tblJobs.Controls.Add(Me.RadioButton15, 1, 0)
        Me.tblJobs.Controls.Add(Me.RadioButton16, 0, 0)
        Me.tblJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblJobs.Location = New System.Drawing.Point(115, 103)
        Me.tblJobs.Name = "tblJobs"
        Me.tblJobs.RowCount = 1
        Me.tblJobs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblJobs.Size = New System.Drawing.Size(204, 19)
        Me.tblJobs.TabIndex = 149
        Me.tblJobs.Tag = "Jobs"
        '
        'RadioButton13
        '
        Me.RadioButton13.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton13.ForeColor = System.Drawing.Color.White
        Me.RadioButton13.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton13.TabIndex = 3
        Me.RadioButton13.Tag = "=N"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton15.ForeColor = System.Drawing.Color.White
        Me.RadioButton15.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.Tag = "=L"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton16.ForeColor = System.Drawing.Color.White
        Me.RadioButton16.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton16.TabIndex = 0
        Me.RadioButton16.Tag = "=F"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'tblForms
        '
        Me.tblForms.ColumnCount = 4
        Me.tblForms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblForms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblForms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblForms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblForms.Controls.Add(Me.RadioButton2, 1, 0)
        Me.tblForms.Controls.Add(Me.RadioButton9, 3, 0)
        Me.tblForms.Controls.Add(Me.RadioButton11, 2, 0)
        Me.tblForms.Controls.Add(Me.RadioButton12, 0, 0)
        Me.tblForms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblForms.Location = New System.Drawing.Point(115, 78)
        Me.tblForms.Name = "tblForms"
        Me.tblForms.RowCount = 1
        Me.tblForms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblForms.Size = New System.Drawing.Size(204, 19)
        Me.tblForms.TabIndex = 148
        Me.tblForms.Tag = "Forms"
        '
        'RadioButton2
        '
        Me.RadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton2.TabIndex = 4
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "=L"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton9.ForeColor = System.Drawing.Color.White
        Me.RadioButton9.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "=N"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton11.ForeColor = System.Drawing.Color.White
        Me.RadioButton11.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Tag = "=R"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton12.ForeColor = System.Drawing.Color.White
        Me.RadioButton12.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = "=F"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'tblBudgetCalc
        '
        Me.tblBudgetCalc.ColumnCount = 4
        Me.tblBudgetCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblBudgetCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblBudgetCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblBudgetCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblBudgetCalc.Controls.Add(Me.RadioButton5, 3, 0)
        Me.tblBudgetCalc.Controls.Add(Me.RadioButton8, 0, 0)
        Me.tblBudgetCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBudgetCalc.Location = New System.Drawing.Point(115, 53)
        Me.tblBudgetCalc.Name = "tblBudgetCalc"
        Me.tblBudgetCalc.RowCount = 1
        Me.tblBudgetCalc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBudgetCalc.Size = New System.Drawing.Size(204, 19)
        Me.tblBudgetCalc.TabIndex = 147
        Me.tblBudgetCalc.Tag = "BudgetCalculator"
        '
        'RadioButton5
        '
        Me.RadioButton5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton5.ForeColor = System.Drawing.Color.White
        Me.RadioButton5.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "=N"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton8.ForeColor = System.Drawing.Color.White
        Me.RadioButton8.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "=F"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'tblAttendance
        '
        Me.tblAttendance.ColumnCount = 4
        Me.tblAttendance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblAttendance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblAttendance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblAttendance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblAttendance.Controls.Add(Me.RadioButton4, 3, 0)
        Me.tblAttendance.Controls.Add(Me.RadioButton3, 2, 0)
        Me.tblAttendance.Controls.Add(Me.RadioButton1, 0, 0)
        Me.tblAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblAttendance.Location = New System.Drawing.Point(115, 28)
        Me.tblAttendance.Name = "tblAttendance"
        Me.tblAttendance.RowCount = 1
        Me.tblAttendance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblAttendance.Size = New System.Drawing.Size(204, 19)
        Me.tblAttendance.TabIndex = 146
        Me.tblAttendance.Tag = "Attendance"
        '
        'RadioButton4
        '
        Me.RadioButton4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton4.ForeColor = System.Drawing.Color.White
        Me.RadioButton4.Location = New System.Drawing.Point(156, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "=N"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "=R"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(45, 13)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "=F"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'chkLaunchBoard
        '
        Me.chkLaunchBoard.AutoSize = True
        Me.chkLaunchBoard.Checked = True
        Me.chkLaunchBoard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLaunchBoard.Location = New System.Drawing.Point(84, 172)
        Me.chkLaunchBoard.Name = "chkLaunchBoard"
        Me.chkLaunchBoard.Size = New System.Drawing.Size(144, 21)
        Me.chkLaunchBoard.TabIndex = 4
        Me.chkLaunchBoard.Tag = "LaunchBoard"
        Me.chkLaunchBoard.Text = "Open Board on Login"
        Me.chkLaunchBoard.UseVisualStyleBackColor = True
        '
        'fUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(891, 519)
        Me.Controls.Add(Me.panData)
        Me.Controls.Add(Me.panUsers)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butUserCancel)
        Me.Controls.Add(Me.butUserSave)
        Me.Controls.Add(Me.butUserDelete)
        Me.Controls.Add(Me.butUserEdit)
        Me.Controls.Add(Me.butUserAdd)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Accounts"
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panData.ResumeLayout(False)
        Me.panData.PerformLayout()
        Me.tblAccess.ResumeLayout(False)
        Me.tblAccess.PerformLayout()
        Me.tblTitles.ResumeLayout(False)
        Me.tblTitles.PerformLayout()
        Me.tblUsers.ResumeLayout(False)
        Me.tblTimeLog.ResumeLayout(False)
        Me.tblSync.ResumeLayout(False)
        Me.tblSMS.ResumeLayout(False)
        Me.tblReports.ResumeLayout(False)
        Me.tblPlanning.ResumeLayout(False)
        Me.tblMessaging.ResumeLayout(False)
        Me.tblManagement.ResumeLayout(False)
        Me.tblLoanCars.ResumeLayout(False)
        Me.tblJobs.ResumeLayout(False)
        Me.tblForms.ResumeLayout(False)
        Me.tblBudgetCalc.ResumeLayout(False)
        Me.tblAttendance.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstClass As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents butUserCancel As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents butUserSave As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents butUserDelete As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents butUserEdit As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents butUserAdd As Button
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtUsername As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents butClose As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtInitials As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtFullName As TextBox
    Friend WithEvents txtMobile As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents picColor As PictureBox
    Friend WithEvents ColorDialog As ColorDialog
    Friend WithEvents panUsers As Panel
    Friend WithEvents panData As Panel
    Friend WithEvents chkLaunchBoard As CheckBox
    Friend WithEvents Label24 As Label
    Friend WithEvents tblAccess As TableLayoutPanel
    Friend WithEvents tblUsers As TableLayoutPanel
    Friend WithEvents RadioButton49 As RadioButton
    Friend WithEvents RadioButton51 As RadioButton
    Friend WithEvents RadioButton52 As RadioButton
    Friend WithEvents tblTimeLog As TableLayoutPanel
    Friend WithEvents RadioButton45 As RadioButton
    Friend WithEvents RadioButton46 As RadioButton
    Friend WithEvents RadioButton47 As RadioButton
    Friend WithEvents RadioButton48 As RadioButton
    Friend WithEvents tblSync As TableLayoutPanel
    Friend WithEvents RadioButton41 As RadioButton
    Friend WithEvents RadioButton44 As RadioButton
    Friend WithEvents tblSMS As TableLayoutPanel
    Friend WithEvents RadioButton37 As RadioButton
    Friend WithEvents RadioButton39 As RadioButton
    Friend WithEvents RadioButton40 As RadioButton
    Friend WithEvents tblReports As TableLayoutPanel
    Friend WithEvents RadioButton33 As RadioButton
    Friend WithEvents RadioButton35 As RadioButton
    Friend WithEvents RadioButton36 As RadioButton
    Friend WithEvents tblPlanning As TableLayoutPanel
    Friend WithEvents RadioButton29 As RadioButton
    Friend WithEvents RadioButton30 As RadioButton
    Friend WithEvents RadioButton31 As RadioButton
    Friend WithEvents RadioButton32 As RadioButton
    Friend WithEvents tblMessaging As TableLayoutPanel
    Friend WithEvents RadioButton25 As RadioButton
    Friend WithEvents RadioButton27 As RadioButton
    Friend WithEvents RadioButton28 As RadioButton
    Friend WithEvents tblManagement As TableLayoutPanel
    Friend WithEvents RadioButton21 As RadioButton
    Friend WithEvents RadioButton22 As RadioButton
    Friend WithEvents RadioButton23 As RadioButton
    Friend WithEvents RadioButton24 As RadioButton
    Friend WithEvents tblLoanCars As TableLayoutPanel
    Friend WithEvents RadioButton17 As RadioButton
    Friend WithEvents RadioButton18 As RadioButton
    Friend WithEvents RadioButton20 As RadioButton
    Friend WithEvents tblJobs As TableLayoutPanel
    Friend WithEvents RadioButton13 As RadioButton
    Friend WithEvents RadioButton15 As RadioButton
    Friend WithEvents RadioButton16 As RadioButton
    Friend WithEvents tblForms As TableLayoutPanel
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents tblBudgetCalc As TableLayoutPanel
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents tblAttendance As TableLayoutPanel
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents tblTitles As TableLayoutPanel
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents RadioButton2 As RadioButton
End Class
