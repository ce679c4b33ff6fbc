Partial Class fMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.lblCount = New System.Windows.Forms.Label()
        Me.grdJobs = New System.Windows.Forms.DataGridView()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetActiveUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PushAllDataToCloudMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeesDepartmentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TasksFlagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormsManageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActiveUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MessagingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoTutorialsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SynchroniseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncOpenJobsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncAllJobsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateAvailableMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificationsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butReset = New PPControls.MetroButton()
        Me.butFind = New PPControls.MetroButton()
        Me.lstFind = New System.Windows.Forms.ComboBox()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrSync = New System.Windows.Forms.Timer(Me.components)
        Me.barStatus = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelAppVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDBVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelLastSync = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelActiveUsers = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panLogin = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butLogin = New PPControls.MetroButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstUsername = New System.Windows.Forms.ComboBox()
        Me.popMenuJob = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.JobDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobPhotosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobFormsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobStatusReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendSMSMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SendSMSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendTrackMyCarSMSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateJobSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DuplicateJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateJobOnlyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateJobNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateJobFiguresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateJobNotesFiguresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteJobSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrChecker = New System.Windows.Forms.Timer(Me.components)
        Me.panTabs = New System.Windows.Forms.Panel()
        Me.panBanner = New System.Windows.Forms.Panel()
        Me.butTabCancelled = New PPControls.MetroButton()
        Me.panInvalid = New System.Windows.Forms.FlowLayoutPanel()
        Me.lnkInvalidAttendanceLogs = New System.Windows.Forms.LinkLabel()
        Me.lnkInvalidTaskLogs = New System.Windows.Forms.LinkLabel()
        Me.butTabAll = New PPControls.MetroButton()
        Me.butTabCompleted = New PPControls.MetroButton()
        Me.butTabOpen = New PPControls.MetroButton()
        Me.butTabOnHold = New PPControls.MetroButton()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.butJobStatusReport = New PPControls.MetroButton()
        Me.butJobEdit = New PPControls.MetroButton()
        Me.butJobDelete = New PPControls.MetroButton()
        Me.butJobAdd = New PPControls.MetroButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrStatusChecker = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefreshSettings = New System.Windows.Forms.Timer(Me.components)
        Me.FlowMenuTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.butBoard = New PPControls.MetroButton()
        Me.butLoanCars = New PPControls.MetroButton()
        Me.butTimeClock = New PPControls.MetroButton()
        Me.butTimeLog = New PPControls.MetroButton()
        Me.butAttendance = New PPControls.MetroButton()
        Me.butBudgetCalc = New PPControls.MetroButton()
        Me.butInOut = New PPControls.MetroButton()
        Me.butReports = New PPControls.MetroButton()
        Me.butSendSMS = New PPControls.MetroButton()
        Me.butMessenger = New PPControls.MetroButton()
        Me.butTrackPlus = New PPControls.MetroButton()
        Me.popMenuPayroll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AttendanceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentagePayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        Me.panFind.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barStatus.SuspendLayout()
        Me.panLogin.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.popMenuJob.SuspendLayout()
        Me.panTabs.SuspendLayout()
        Me.panInvalid.SuspendLayout()
        Me.panBottom.SuspendLayout()
        Me.FlowMenuTop.SuspendLayout()
        Me.popMenuPayroll.SuspendLayout()
        Me.SuspendLayout()
        'lblCount
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCount.Location = New System.Drawing.Point(886, 19)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(214, 25)
        Me.lblCount.TabIndex = 14
        Me.lblCount.Text = "Items: 0    Selected: 0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grdJobs
        Me.grdJobs.AllowUserToAddRows = False
        Me.grdJobs.AllowUserToDeleteRows = False
        Me.grdJobs.AllowUserToOrderColumns = True
        Me.grdJobs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdJobs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdJobs.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdJobs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdJobs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobs.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJobs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobs.EnableHeadersVisualStyles = False
        Me.grdJobs.GridColor = System.Drawing.Color.Gainsboro
        Me.grdJobs.Location = New System.Drawing.Point(0, 260)
        Me.grdJobs.Name = "grdJobs"
        Me.grdJobs.ReadOnly = True
        Me.grdJobs.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(210, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdJobs.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdJobs.RowTemplate.Height = 32
        Me.grdJobs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobs.Size = New System.Drawing.Size(1112, 380)
        Me.grdJobs.StandardTab = True
        Me.grdJobs.TabIndex = 1
        'MenuStrip
        Me.MenuStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.MenuStrip.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.SynchroniseMenuItem, Me.LogoutToolStripMenuItem, Me.UpdateAvailableMenuItem, Me.NotificationsMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1112, 25)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip1"
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetActiveUsersToolStripMenuItem, Me.PushAllDataToCloudMenuItem, Me.DeleteAllDataToolStripMenuItem, Me.ToolStripMenuItem1, Me.BackupDatabaseMenuItem, Me.RestoreDatabaseMenuItem, Me.ToolStripMenuItem5, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(43, 21)
        Me.FileToolStripMenuItem.Text = "File"
        'ResetActiveUsersToolStripMenuItem
        Me.ResetActiveUsersToolStripMenuItem.Name = "ResetActiveUsersToolStripMenuItem"
        Me.ResetActiveUsersToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ResetActiveUsersToolStripMenuItem.Text = "Reset Active Users"
        'PushAllDataToCloudMenuItem
        Me.PushAllDataToCloudMenuItem.Name = "PushAllDataToCloudMenuItem"
        Me.PushAllDataToCloudMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.PushAllDataToCloudMenuItem.Text = "Push All Data To Cloud"
        Me.PushAllDataToCloudMenuItem.Visible = False
        'DeleteAllDataToolStripMenuItem
        Me.DeleteAllDataToolStripMenuItem.Name = "DeleteAllDataToolStripMenuItem"
        Me.DeleteAllDataToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.DeleteAllDataToolStripMenuItem.Text = "Delete All Data"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(199, 6)
        'BackupDatabaseMenuItem
        Me.BackupDatabaseMenuItem.Name = "BackupDatabaseMenuItem"
        Me.BackupDatabaseMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.BackupDatabaseMenuItem.Text = "Backup Database"
        'RestoreDatabaseMenuItem
        Me.RestoreDatabaseMenuItem.Name = "RestoreDatabaseMenuItem"
        Me.RestoreDatabaseMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.RestoreDatabaseMenuItem.Text = "Restore Database"
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(199, 6)
        'ExitToolStripMenuItem
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        'ToolsToolStripMenuItem
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeesDepartmentsMenuItem, Me.TasksFlagsMenuItem, Me.FormsManageMenuItem, Me.ToolStripMenuItem3, Me.ActiveUsersToolStripMenuItem, Me.UsersToolStripMenuItem, Me.ToolStripMenuItem4, Me.MessagingToolStripMenuItem, Me.SettingsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(70, 21)
        Me.ToolsToolStripMenuItem.Text = "&Manage"
        'EmployeesDepartmentsMenuItem
        Me.EmployeesDepartmentsMenuItem.Image = My.Resources.Resources.person
        Me.EmployeesDepartmentsMenuItem.Name = "EmployeesDepartmentsMenuItem"
        Me.EmployeesDepartmentsMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.EmployeesDepartmentsMenuItem.Text = "Employees / Departments"
        'TasksFlagsMenuItem
        Me.TasksFlagsMenuItem.Image = My.Resources.Resources.flag
        Me.TasksFlagsMenuItem.Name = "TasksFlagsMenuItem"
        Me.TasksFlagsMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.TasksFlagsMenuItem.Text = "Tasks / Flags"
        'FormsManageMenuItem
        Me.FormsManageMenuItem.Image = My.Resources.Resources.reports
        Me.FormsManageMenuItem.Name = "FormsManageMenuItem"
        Me.FormsManageMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.FormsManageMenuItem.Text = "eForms"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(218, 6)
        'ActiveUsersToolStripMenuItem
        Me.ActiveUsersToolStripMenuItem.Image = My.Resources.Resources.users2
        Me.ActiveUsersToolStripMenuItem.Name = "ActiveUsersToolStripMenuItem"
        Me.ActiveUsersToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ActiveUsersToolStripMenuItem.Text = "Active Users"
        'UsersToolStripMenuItem
        Me.UsersToolStripMenuItem.Image = My.Resources.Resources.users
        Me.UsersToolStripMenuItem.Name = "UsersToolStripMenuItem"
        Me.UsersToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.UsersToolStripMenuItem.Text = "Users"
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(218, 6)
        'MessagingToolStripMenuItem
        Me.MessagingToolStripMenuItem.Image = My.Resources.Resources.messaging
        Me.MessagingToolStripMenuItem.Name = "MessagingToolStripMenuItem"
        Me.MessagingToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MessagingToolStripMenuItem.Text = "Messaging"
        'SettingsToolStripMenuItem
        Me.SettingsToolStripMenuItem.Image = My.Resources.Resources.settings
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VideoTutorialsMenuItem, Me.ToolStripMenuItem6, Me.ChangeLogToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(50, 21)
        Me.HelpToolStripMenuItem.Text = "&Help"
        'VideoTutorialsMenuItem
        Me.VideoTutorialsMenuItem.Name = "VideoTutorialsMenuItem"
        Me.VideoTutorialsMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.VideoTutorialsMenuItem.Text = "Video Tutorials"
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(156, 6)
        'ChangeLogToolStripMenuItem
        Me.ChangeLogToolStripMenuItem.Name = "ChangeLogToolStripMenuItem"
        Me.ChangeLogToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ChangeLogToolStripMenuItem.Text = "Change Log"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        'SynchroniseMenuItem
        Me.SynchroniseMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SynchroniseMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SyncOpenJobsMenuItem, Me.SyncAllJobsMenuItem})
        Me.SynchroniseMenuItem.Image = My.Resources.Resources.sync
        Me.SynchroniseMenuItem.Name = "SynchroniseMenuItem"
        Me.SynchroniseMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.SynchroniseMenuItem.Size = New System.Drawing.Size(108, 21)
        Me.SynchroniseMenuItem.Text = "&Synchronise"
        'SyncOpenJobsMenuItem
        Me.SyncOpenJobsMenuItem.Name = "SyncOpenJobsMenuItem"
        Me.SyncOpenJobsMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SyncOpenJobsMenuItem.Text = "Active Jobs"
        'SyncAllJobsMenuItem
        Me.SyncAllJobsMenuItem.Name = "SyncAllJobsMenuItem"
        Me.SyncAllJobsMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SyncAllJobsMenuItem.Text = "All Jobs"
        'LogoutToolStripMenuItem
        Me.LogoutToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.LogoutToolStripMenuItem.Image = My.Resources.Resources.logout
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(78, 21)
        Me.LogoutToolStripMenuItem.Text = "&Logout"
        'UpdateAvailableMenuItem
        Me.UpdateAvailableMenuItem.ForeColor = System.Drawing.Color.Crimson
        Me.UpdateAvailableMenuItem.Name = "UpdateAvailableMenuItem"
        Me.UpdateAvailableMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.UpdateAvailableMenuItem.Size = New System.Drawing.Size(119, 21)
        Me.UpdateAvailableMenuItem.Text = "Update Available"
        Me.UpdateAvailableMenuItem.Visible = False
        'NotificationsMenuItem
        Me.NotificationsMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotificationsMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotificationsMenuItem.ForeColor = System.Drawing.Color.Crimson
        Me.NotificationsMenuItem.Name = "NotificationsMenuItem"
        Me.NotificationsMenuItem.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.NotificationsMenuItem.Size = New System.Drawing.Size(128, 21)
        Me.NotificationsMenuItem.Text = "0 New &Notifications"
        Me.NotificationsMenuItem.Visible = False
        'panFind
        Me.panFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.panFind.Controls.Add(Me.butReset)
        Me.panFind.Controls.Add(Me.butFind)
        Me.panFind.Controls.Add(Me.lstFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Controls.Add(Me.lblCount)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.Color.White
        Me.panFind.Location = New System.Drawing.Point(0, 195)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(1112, 65)
        Me.panFind.TabIndex = 0
        'butReset
        Me.butReset.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butReset.AlignmentOffsetX = 8
        Me.butReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butReset.BaseColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butReset.BorderColor = System.Drawing.Color.Empty
        Me.butReset.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butReset.BorderSize = 2.0!
        Me.butReset.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butReset.ClickBorderColor = System.Drawing.Color.Empty
        Me.butReset.ClickForeColor = System.Drawing.Color.Empty
        Me.butReset.DisabledBackColor = System.Drawing.Color.Empty
        Me.butReset.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butReset.DisabledForeColor = System.Drawing.Color.Empty
        Me.butReset.DisabledOpacity = 35.0!
        Me.butReset.FocusBackColor = System.Drawing.Color.Empty
        Me.butReset.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butReset.FocusForeColor = System.Drawing.Color.Empty
        Me.butReset.ForeColor = System.Drawing.Color.White
        Me.butReset.HoverBackColor = System.Drawing.Color.Empty
        Me.butReset.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butReset.HoverForeColor = System.Drawing.Color.Empty
        Me.butReset.Icon = My.Resources.Resources.reset2
        Me.butReset.IconScaling = 100
        Me.butReset.InvertIconColours = False
        Me.butReset.Location = New System.Drawing.Point(531, 12)
        Me.butReset.Margin = New System.Windows.Forms.Padding(4)
        Me.butReset.Name = "butReset"
        Me.butReset.Selected = False
        Me.butReset.Size = New System.Drawing.Size(38, 38)
        Me.butReset.TabIndex = 2
        Me.butReset.Text = Nothing
        'butFind
        Me.butFind.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butFind.AlignmentOffsetX = 8
        Me.butFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butFind.BaseColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butFind.BorderColor = System.Drawing.Color.Empty
        Me.butFind.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butFind.BorderSize = 2.0!
        Me.butFind.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butFind.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFind.ClickForeColor = System.Drawing.Color.Empty
        Me.butFind.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFind.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFind.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFind.DisabledOpacity = 35.0!
        Me.butFind.FocusBackColor = System.Drawing.Color.Empty
        Me.butFind.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butFind.FocusForeColor = System.Drawing.Color.Empty
        Me.butFind.ForeColor = System.Drawing.Color.White
        Me.butFind.HoverBackColor = System.Drawing.Color.Empty
        Me.butFind.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butFind.HoverForeColor = System.Drawing.Color.Empty
        Me.butFind.Icon = My.Resources.Resources.search2
        Me.butFind.IconScaling = 100
        Me.butFind.InvertIconColours = False
        Me.butFind.Location = New System.Drawing.Point(490, 12)
        Me.butFind.Margin = New System.Windows.Forms.Padding(4)
        Me.butFind.Name = "butFind"
        Me.butFind.Selected = False
        Me.butFind.Size = New System.Drawing.Size(38, 38)
        Me.butFind.TabIndex = 1
        Me.butFind.Text = Nothing
        'lstFind
        Me.lstFind.BackColor = System.Drawing.Color.White
        Me.lstFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstFind.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFind.ForeColor = System.Drawing.Color.Black
        Me.lstFind.FormattingEnabled = True
        Me.lstFind.Location = New System.Drawing.Point(65, 16)
        Me.lstFind.Name = "lstFind"
        Me.lstFind.Size = New System.Drawing.Size(125, 28)
        Me.lstFind.TabIndex = 3
        'txtFind
        Me.txtFind.BackColor = System.Drawing.Color.White
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFind.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(198, 20)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(281, 21)
        Me.txtFind.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Search"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(195, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(288, 28)
        Me.Label4.TabIndex = 0
        'PictureBox1
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Resources.logo_splash
        Me.PictureBox1.Location = New System.Drawing.Point(844, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 117)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        'tmrSync
        Me.tmrSync.Interval = 1800000
        'barStatus
        Me.barStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.barStatus.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.StatusLabelAppVersion, Me.ToolStripStatusLabel3, Me.StatusLabelDBVersion, Me.ToolStripStatusLabel2, Me.StatusLabelLastSync, Me.ToolStripStatusLabel5, Me.StatusLabelActiveUsers, Me.ToolStripStatusLabel4, Me.StatusLabelUsername})
        Me.barStatus.Location = New System.Drawing.Point(0, 700)
        Me.barStatus.Name = "barStatus"
        Me.barStatus.Size = New System.Drawing.Size(1112, 29)
        Me.barStatus.TabIndex = 23
        Me.barStatus.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(130, 24)
        Me.ToolStripStatusLabel1.Text = "BririFen Version:"
        'StatusLabelAppVersion
        Me.StatusLabelAppVersion.AutoSize = False
        Me.StatusLabelAppVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelAppVersion.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabelAppVersion.ForeColor = System.Drawing.Color.Gray
        Me.StatusLabelAppVersion.Name = "StatusLabelAppVersion"
        Me.StatusLabelAppVersion.Size = New System.Drawing.Size(45, 24)
        Me.StatusLabelAppVersion.Text = "0.00"
        Me.StatusLabelAppVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripStatusLabel3
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(110, 24)
        Me.ToolStripStatusLabel3.Text = "Database Version:"
        'StatusLabelDBVersion
        Me.StatusLabelDBVersion.AutoSize = False
        Me.StatusLabelDBVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelDBVersion.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabelDBVersion.ForeColor = System.Drawing.Color.Gray
        Me.StatusLabelDBVersion.Name = "StatusLabelDBVersion"
        Me.StatusLabelDBVersion.Size = New System.Drawing.Size(40, 24)
        Me.StatusLabelDBVersion.Text = "0.00"
        Me.StatusLabelDBVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(63, 24)
        Me.ToolStripStatusLabel2.Text = "Last Sync:"
        'StatusLabelLastSync
        Me.StatusLabelLastSync.AutoSize = False
        Me.StatusLabelLastSync.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelLastSync.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabelLastSync.ForeColor = System.Drawing.Color.Gray
        Me.StatusLabelLastSync.Name = "StatusLabelLastSync"
        Me.StatusLabelLastSync.Size = New System.Drawing.Size(150, 24)
        Me.StatusLabelLastSync.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripStatusLabel5
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(81, 24)
        Me.ToolStripStatusLabel5.Text = "Active Users:"
        'StatusLabelActiveUsers
        Me.StatusLabelActiveUsers.AutoSize = False
        Me.StatusLabelActiveUsers.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelActiveUsers.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabelActiveUsers.ForeColor = System.Drawing.Color.Gray
        Me.StatusLabelActiveUsers.Name = "StatusLabelActiveUsers"
        Me.StatusLabelActiveUsers.Size = New System.Drawing.Size(35, 24)
        Me.StatusLabelActiveUsers.Text = "0/0"
        Me.StatusLabelActiveUsers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripStatusLabel4
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(65, 24)
        Me.ToolStripStatusLabel4.Text = "Logged In:"
        'StatusLabelUsername
        Me.StatusLabelUsername.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelUsername.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabelUsername.ForeColor = System.Drawing.Color.Gray
        Me.StatusLabelUsername.Name = "StatusLabelUsername"
        Me.StatusLabelUsername.Size = New System.Drawing.Size(378, 24)
        Me.StatusLabelUsername.Spring = True
        Me.StatusLabelUsername.Text = "..."
        Me.StatusLabelUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'panLogin
        Me.panLogin.BackColor = System.Drawing.Color.White
        Me.panLogin.Controls.Add(Me.Panel1)
        Me.panLogin.ForeColor = System.Drawing.Color.Black
        Me.panLogin.Location = New System.Drawing.Point(240, 265)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(356, 284)
        Me.panLogin.TabIndex = 24
        Me.panLogin.Visible = False
        'Panel1
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.butLogin)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtPassword)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lstUsername)
        Me.Panel1.Location = New System.Drawing.Point(0, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 250)
        Me.Panel1.TabIndex = 0
        'butLogin
        Me.butLogin.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butLogin.AlignmentOffsetX = 8
        Me.butLogin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.butLogin.BackColor = System.Drawing.Color.DimGray
        Me.butLogin.BaseColor = System.Drawing.Color.DimGray
        Me.butLogin.BorderColor = System.Drawing.Color.Empty
        Me.butLogin.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butLogin.BorderSize = 2.0!
        Me.butLogin.ClickBackColor = System.Drawing.Color.Empty
        Me.butLogin.ClickBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butLogin.ClickForeColor = System.Drawing.Color.Empty
        Me.butLogin.DisabledBackColor = System.Drawing.Color.Empty
        Me.butLogin.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butLogin.DisabledForeColor = System.Drawing.Color.Empty
        Me.butLogin.DisabledOpacity = 35.0!
        Me.butLogin.FocusBackColor = System.Drawing.Color.Empty
        Me.butLogin.FocusBorderColor = System.Drawing.Color.Empty
        Me.butLogin.FocusForeColor = System.Drawing.Color.Empty
        Me.butLogin.ForeColor = System.Drawing.Color.White
        Me.butLogin.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.butLogin.HoverBorderColor = System.Drawing.Color.Empty
        Me.butLogin.HoverForeColor = System.Drawing.Color.Empty
        Me.butLogin.Icon = Nothing
        Me.butLogin.IconScaling = 100
        Me.butLogin.InvertIconColours = False
        Me.butLogin.Location = New System.Drawing.Point(78, 180)
        Me.butLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.butLogin.Name = "butLogin"
        Me.butLogin.Selected = False
        Me.butLogin.Size = New System.Drawing.Size(205, 38)
        Me.butLogin.TabIndex = 2
        Me.butLogin.Text = "Login"
        'Label2
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(74, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 22)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Password"
        'txtPassword
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.DimGray
        Me.txtPassword.Location = New System.Drawing.Point(79, 126)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(204, 33)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Tag = ""
        'Label3
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(74, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 22)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Username"
        'lstUsername
        Me.lstUsername.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lstUsername.BackColor = System.Drawing.Color.White
        Me.lstUsername.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUsername.ForeColor = System.Drawing.Color.DimGray
        Me.lstUsername.FormattingEnabled = True
        Me.lstUsername.Items.AddRange(New Object() {"T", "A1", "A2", "A3", "A4"})
        Me.lstUsername.Location = New System.Drawing.Point(79, 57)
        Me.lstUsername.Name = "lstUsername"
        Me.lstUsername.Size = New System.Drawing.Size(204, 34)
        Me.lstUsername.TabIndex = 0
        Me.lstUsername.Tag = ""
        'popMenuJob
        Me.popMenuJob.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popMenuJob.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobDetailsMenuItem, Me.JobNotesMenuItem, Me.JobPhotosMenuItem, Me.JobFilesMenuItem, Me.JobFormsMenuItem, Me.JobStatusReportMenuItem, Me.SendSMSMenuSeparator, Me.SendSMSMenuItem, Me.SendTrackMyCarSMSMenuItem, Me.DuplicateJobSeparator, Me.DuplicateJobMenuItem, Me.DeleteJobSeparator, Me.DeleteJobMenuItem})
        Me.popMenuJob.Name = "ContextMenuStrip"
        Me.popMenuJob.Size = New System.Drawing.Size(216, 242)
        'JobDetailsMenuItem
        Me.JobDetailsMenuItem.Name = "JobDetailsMenuItem"
        Me.JobDetailsMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobDetailsMenuItem.Text = "Details"
        'JobNotesMenuItem
        Me.JobNotesMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.JobNotesMenuItem.Name = "JobNotesMenuItem"
        Me.JobNotesMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobNotesMenuItem.Text = "Notes"
        'JobPhotosMenuItem
        Me.JobPhotosMenuItem.Name = "JobPhotosMenuItem"
        Me.JobPhotosMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobPhotosMenuItem.Text = "Photos"
        'JobFilesMenuItem
        Me.JobFilesMenuItem.Name = "JobFilesMenuItem"
        Me.JobFilesMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobFilesMenuItem.Text = "Files"
        'JobFormsMenuItem
        Me.JobFormsMenuItem.Name = "JobFormsMenuItem"
        Me.JobFormsMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobFormsMenuItem.Text = "eForms"
        'JobStatusReportMenuItem
        Me.JobStatusReportMenuItem.Name = "JobStatusReportMenuItem"
        Me.JobStatusReportMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JobStatusReportMenuItem.Text = "Status Report"
        'SendSMSMenuSeparator
        Me.SendSMSMenuSeparator.Name = "SendSMSMenuSeparator"
        Me.SendSMSMenuSeparator.Size = New System.Drawing.Size(212, 6)
        'SendSMSMenuItem
        Me.SendSMSMenuItem.Name = "SendSMSMenuItem"
        Me.SendSMSMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SendSMSMenuItem.Text = "Send SMS"
        'SendTrackMyCarSMSMenuItem
        Me.SendTrackMyCarSMSMenuItem.Name = "SendTrackMyCarSMSMenuItem"
        Me.SendTrackMyCarSMSMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SendTrackMyCarSMSMenuItem.Text = "Send Track My Car SMS"
        'DuplicateJobSeparator
        Me.DuplicateJobSeparator.Name = "DuplicateJobSeparator"
        Me.DuplicateJobSeparator.Size = New System.Drawing.Size(212, 6)
        'DuplicateJobMenuItem
        Me.DuplicateJobMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DuplicateJobOnlyMenuItem, Me.DuplicateJobNotesMenuItem, Me.DuplicateJobFiguresMenuItem, Me.DuplicateJobNotesFiguresMenuItem})
        Me.DuplicateJobMenuItem.Name = "DuplicateJobMenuItem"
        Me.DuplicateJobMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DuplicateJobMenuItem.Text = "Duplicate"
        Me.DuplicateJobMenuItem.Visible = False
        'DuplicateJobOnlyMenuItem
        Me.DuplicateJobOnlyMenuItem.Name = "DuplicateJobOnlyMenuItem"
        Me.DuplicateJobOnlyMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DuplicateJobOnlyMenuItem.Text = "Job Only"
        'DuplicateJobNotesMenuItem
        Me.DuplicateJobNotesMenuItem.Name = "DuplicateJobNotesMenuItem"
        Me.DuplicateJobNotesMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DuplicateJobNotesMenuItem.Text = "Job + Notes"
        'DuplicateJobFiguresMenuItem
        Me.DuplicateJobFiguresMenuItem.Name = "DuplicateJobFiguresMenuItem"
        Me.DuplicateJobFiguresMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DuplicateJobFiguresMenuItem.Text = "Job + Figures"
        'DuplicateJobNotesFiguresMenuItem
        Me.DuplicateJobNotesFiguresMenuItem.Name = "DuplicateJobNotesFiguresMenuItem"
        Me.DuplicateJobNotesFiguresMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DuplicateJobNotesFiguresMenuItem.Text = "Job + Notes + Figures"
        'DeleteJobSeparator
        Me.DeleteJobSeparator.Name = "DeleteJobSeparator"
        Me.DeleteJobSeparator.Size = New System.Drawing.Size(212, 6)
        'DeleteJobMenuItem
        Me.DeleteJobMenuItem.Name = "DeleteJobMenuItem"
        Me.DeleteJobMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DeleteJobMenuItem.Text = "Delete"
        'tmrChecker
        Me.tmrChecker.Enabled = True
        Me.tmrChecker.Interval = 5000
        'panTabs
        Me.panTabs.Controls.Add(Me.panBanner)
        Me.panTabs.Controls.Add(Me.butTabCancelled)
        Me.panTabs.Controls.Add(Me.panInvalid)
        Me.panTabs.Controls.Add(Me.PictureBox1)
        Me.panTabs.Controls.Add(Me.butTabAll)
        Me.panTabs.Controls.Add(Me.butTabCompleted)
        Me.panTabs.Controls.Add(Me.butTabOpen)
        Me.panTabs.Controls.Add(Me.butTabOnHold)
        Me.panTabs.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTabs.Location = New System.Drawing.Point(0, 69)
        Me.panTabs.Name = "panTabs"
        Me.panTabs.Size = New System.Drawing.Size(1112, 126)
        Me.panTabs.TabIndex = 4
        'panBanner
        Me.panBanner.BackColor = System.Drawing.Color.White
        Me.panBanner.Location = New System.Drawing.Point(224, 6)
        Me.panBanner.Name = "panBanner"
        Me.panBanner.Size = New System.Drawing.Size(510, 79)
        Me.panBanner.TabIndex = 19
        'butTabCancelled
        Me.butTabCancelled.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTabCancelled.AlignmentOffsetX = 8
        Me.butTabCancelled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTabCancelled.BackColor = System.Drawing.Color.DimGray
        Me.butTabCancelled.BaseColor = System.Drawing.Color.DimGray
        Me.butTabCancelled.BorderColor = System.Drawing.Color.Empty
        Me.butTabCancelled.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTabCancelled.BorderSize = 2.0!
        Me.butTabCancelled.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabCancelled.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabCancelled.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabCancelled.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabCancelled.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabCancelled.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabCancelled.DisabledOpacity = 35.0!
        Me.butTabCancelled.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabCancelled.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabCancelled.FocusForeColor = System.Drawing.Color.White
        Me.butTabCancelled.ForeColor = System.Drawing.Color.Silver
        Me.butTabCancelled.HoverBackColor = System.Drawing.Color.Gray
        Me.butTabCancelled.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabCancelled.HoverForeColor = System.Drawing.Color.White
        Me.butTabCancelled.Icon = Nothing
        Me.butTabCancelled.IconScaling = 100
        Me.butTabCancelled.InvertIconColours = False
        Me.butTabCancelled.Location = New System.Drawing.Point(272, 92)
        Me.butTabCancelled.Margin = New System.Windows.Forms.Padding(4)
        Me.butTabCancelled.Name = "butTabCancelled"
        Me.butTabCancelled.Selected = False
        Me.butTabCancelled.Size = New System.Drawing.Size(91, 34)
        Me.butTabCancelled.TabIndex = 3
        Me.butTabCancelled.Tag = "Cancelled"
        Me.butTabCancelled.Text = "Cancelled"
        'panInvalid
        Me.panInvalid.Controls.Add(Me.lnkInvalidAttendanceLogs)
        Me.panInvalid.Controls.Add(Me.lnkInvalidTaskLogs)
        Me.panInvalid.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.panInvalid.Location = New System.Drawing.Point(10, 6)
        Me.panInvalid.Name = "panInvalid"
        Me.panInvalid.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.panInvalid.Size = New System.Drawing.Size(208, 79)
        Me.panInvalid.TabIndex = 18
        'lnkInvalidAttendanceLogs
        Me.lnkInvalidAttendanceLogs.AutoSize = True
        Me.lnkInvalidAttendanceLogs.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInvalidAttendanceLogs.LinkColor = System.Drawing.Color.IndianRed
        Me.lnkInvalidAttendanceLogs.Location = New System.Drawing.Point(2, 17)
        Me.lnkInvalidAttendanceLogs.Margin = New System.Windows.Forms.Padding(2)
        Me.lnkInvalidAttendanceLogs.Name = "lnkInvalidAttendanceLogs"
        Me.lnkInvalidAttendanceLogs.Size = New System.Drawing.Size(152, 17)
        Me.lnkInvalidAttendanceLogs.TabIndex = 19
        Me.lnkInvalidAttendanceLogs.TabStop = True
        Me.lnkInvalidAttendanceLogs.Text = "Invalid Attendance Logs"
        'lnkInvalidTaskLogs
        Me.lnkInvalidTaskLogs.AutoSize = True
        Me.lnkInvalidTaskLogs.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInvalidTaskLogs.LinkColor = System.Drawing.Color.IndianRed
        Me.lnkInvalidTaskLogs.Location = New System.Drawing.Point(2, 38)
        Me.lnkInvalidTaskLogs.Margin = New System.Windows.Forms.Padding(2)
        Me.lnkInvalidTaskLogs.Name = "lnkInvalidTaskLogs"
        Me.lnkInvalidTaskLogs.Size = New System.Drawing.Size(110, 17)
        Me.lnkInvalidTaskLogs.TabIndex = 20
        Me.lnkInvalidTaskLogs.TabStop = True
        Me.lnkInvalidTaskLogs.Text = "Invalid Task Logs"
        'butTabAll
        Me.butTabAll.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTabAll.AlignmentOffsetX = 8
        Me.butTabAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTabAll.BackColor = System.Drawing.Color.DimGray
        Me.butTabAll.BaseColor = System.Drawing.Color.DimGray
        Me.butTabAll.BorderColor = System.Drawing.Color.Empty
        Me.butTabAll.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTabAll.BorderSize = 2.0!
        Me.butTabAll.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabAll.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabAll.DisabledOpacity = 35.0!
        Me.butTabAll.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabAll.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.FocusForeColor = System.Drawing.Color.White
        Me.butTabAll.ForeColor = System.Drawing.Color.Silver
        Me.butTabAll.HoverBackColor = System.Drawing.Color.Gray
        Me.butTabAll.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabAll.HoverForeColor = System.Drawing.Color.White
        Me.butTabAll.Icon = Nothing
        Me.butTabAll.IconScaling = 100
        Me.butTabAll.InvertIconColours = False
        Me.butTabAll.Location = New System.Drawing.Point(378, 92)
        Me.butTabAll.Margin = New System.Windows.Forms.Padding(4)
        Me.butTabAll.Name = "butTabAll"
        Me.butTabAll.Selected = False
        Me.butTabAll.Size = New System.Drawing.Size(57, 34)
        Me.butTabAll.TabIndex = 4
        Me.butTabAll.Tag = "All"
        Me.butTabAll.Text = "All"
        'butTabCompleted
        Me.butTabCompleted.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTabCompleted.AlignmentOffsetX = 8
        Me.butTabCompleted.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTabCompleted.BackColor = System.Drawing.Color.DimGray
        Me.butTabCompleted.BaseColor = System.Drawing.Color.DimGray
        Me.butTabCompleted.BorderColor = System.Drawing.Color.Empty
        Me.butTabCompleted.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTabCompleted.BorderSize = 2.0!
        Me.butTabCompleted.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabCompleted.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabCompleted.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabCompleted.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabCompleted.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabCompleted.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabCompleted.DisabledOpacity = 35.0!
        Me.butTabCompleted.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabCompleted.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabCompleted.FocusForeColor = System.Drawing.Color.White
        Me.butTabCompleted.ForeColor = System.Drawing.Color.Silver
        Me.butTabCompleted.HoverBackColor = System.Drawing.Color.Gray
        Me.butTabCompleted.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabCompleted.HoverForeColor = System.Drawing.Color.White
        Me.butTabCompleted.Icon = Nothing
        Me.butTabCompleted.IconScaling = 100
        Me.butTabCompleted.InvertIconColours = False
        Me.butTabCompleted.Location = New System.Drawing.Point(164, 92)
        Me.butTabCompleted.Margin = New System.Windows.Forms.Padding(4)
        Me.butTabCompleted.Name = "butTabCompleted"
        Me.butTabCompleted.Selected = False
        Me.butTabCompleted.Size = New System.Drawing.Size(106, 34)
        Me.butTabCompleted.TabIndex = 2
        Me.butTabCompleted.Tag = "Completed"
        Me.butTabCompleted.Text = "Completed"
        'butTabOpen
        Me.butTabOpen.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTabOpen.AlignmentOffsetX = 8
        Me.butTabOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTabOpen.BackColor = System.Drawing.Color.DimGray
        Me.butTabOpen.BaseColor = System.Drawing.Color.DimGray
        Me.butTabOpen.BorderColor = System.Drawing.Color.Empty
        Me.butTabOpen.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTabOpen.BorderSize = 2.0!
        Me.butTabOpen.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabOpen.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabOpen.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabOpen.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabOpen.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabOpen.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabOpen.DisabledOpacity = 35.0!
        Me.butTabOpen.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabOpen.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabOpen.FocusForeColor = System.Drawing.Color.White
        Me.butTabOpen.ForeColor = System.Drawing.Color.Silver
        Me.butTabOpen.HoverBackColor = System.Drawing.Color.Gray
        Me.butTabOpen.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabOpen.HoverForeColor = System.Drawing.Color.White
        Me.butTabOpen.Icon = Nothing
        Me.butTabOpen.IconScaling = 100
        Me.butTabOpen.InvertIconColours = False
        Me.butTabOpen.Location = New System.Drawing.Point(10, 92)
        Me.butTabOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.butTabOpen.Name = "butTabOpen"
        Me.butTabOpen.Selected = True
        Me.butTabOpen.Size = New System.Drawing.Size(65, 34)
        Me.butTabOpen.TabIndex = 0
        Me.butTabOpen.Tag = "Open"
        Me.butTabOpen.Text = "Open"
        'butTabOnHold
        Me.butTabOnHold.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTabOnHold.AlignmentOffsetX = 8
        Me.butTabOnHold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTabOnHold.BackColor = System.Drawing.Color.DimGray
        Me.butTabOnHold.BaseColor = System.Drawing.Color.DimGray
        Me.butTabOnHold.BorderColor = System.Drawing.Color.Empty
        Me.butTabOnHold.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTabOnHold.BorderSize = 2.0!
        Me.butTabOnHold.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTabOnHold.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabOnHold.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabOnHold.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabOnHold.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabOnHold.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabOnHold.DisabledOpacity = 35.0!
        Me.butTabOnHold.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabOnHold.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabOnHold.FocusForeColor = System.Drawing.Color.White
        Me.butTabOnHold.ForeColor = System.Drawing.Color.Silver
        Me.butTabOnHold.HoverBackColor = System.Drawing.Color.Gray
        Me.butTabOnHold.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabOnHold.HoverForeColor = System.Drawing.Color.White
        Me.butTabOnHold.Icon = Nothing
        Me.butTabOnHold.IconScaling = 100
        Me.butTabOnHold.InvertIconColours = False
        Me.butTabOnHold.Location = New System.Drawing.Point(77, 92)
        Me.butTabOnHold.Margin = New System.Windows.Forms.Padding(4)
        Me.butTabOnHold.Name = "butTabOnHold"
        Me.butTabOnHold.Selected = False
        Me.butTabOnHold.Size = New System.Drawing.Size(85, 34)
        Me.butTabOnHold.TabIndex = 1
        Me.butTabOnHold.Tag = "On Hold"
        Me.butTabOnHold.Text = "On Hold"
        'panBottom
        Me.panBottom.BackColor = System.Drawing.Color.DimGray
        Me.panBottom.Controls.Add(Me.butJobStatusReport)
        Me.panBottom.Controls.Add(Me.butJobEdit)
        Me.panBottom.Controls.Add(Me.butJobDelete)
        Me.panBottom.Controls.Add(Me.butJobAdd)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 640)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(1112, 60)
        Me.panBottom.TabIndex = 2
        'butJobStatusReport
        Me.butJobStatusReport.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butJobStatusReport.AlignmentOffsetX = 8
        Me.butJobStatusReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butJobStatusReport.BackColor = System.Drawing.Color.DimGray
        Me.butJobStatusReport.BaseColor = System.Drawing.Color.DimGray
        Me.butJobStatusReport.BorderColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butJobStatusReport.BorderSize = 2.0!
        Me.butJobStatusReport.ClickBackColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.ClickBorderColor = System.Drawing.Color.DimGray
        Me.butJobStatusReport.ClickForeColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.DisabledBackColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.DisabledForeColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.DisabledOpacity = 35.0!
        Me.butJobStatusReport.FocusBackColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.FocusBorderColor = System.Drawing.Color.Gray
        Me.butJobStatusReport.FocusForeColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.ForeColor = System.Drawing.Color.White
        Me.butJobStatusReport.HoverBackColor = System.Drawing.Color.Gray
        Me.butJobStatusReport.HoverBorderColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.HoverForeColor = System.Drawing.Color.Empty
        Me.butJobStatusReport.Icon = My.Resources.Resources.report2
        Me.butJobStatusReport.IconScaling = 100
        Me.butJobStatusReport.InvertIconColours = False
        Me.butJobStatusReport.Location = New System.Drawing.Point(945, 9)
        Me.butJobStatusReport.Margin = New System.Windows.Forms.Padding(4)
        Me.butJobStatusReport.Name = "butJobStatusReport"
        Me.butJobStatusReport.Selected = False
        Me.butJobStatusReport.Size = New System.Drawing.Size(155, 42)
        Me.butJobStatusReport.TabIndex = 3
        Me.butJobStatusReport.Text = "Status Report"
        'butJobEdit
        Me.butJobEdit.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butJobEdit.AlignmentOffsetX = 8
        Me.butJobEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butJobEdit.BackColor = System.Drawing.Color.DimGray
        Me.butJobEdit.BaseColor = System.Drawing.Color.DimGray
        Me.butJobEdit.BorderColor = System.Drawing.Color.Empty
        Me.butJobEdit.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butJobEdit.BorderSize = 2.0!
        Me.butJobEdit.ClickBackColor = System.Drawing.Color.Empty
        Me.butJobEdit.ClickBorderColor = System.Drawing.Color.DimGray
        Me.butJobEdit.ClickForeColor = System.Drawing.Color.Empty
        Me.butJobEdit.DisabledBackColor = System.Drawing.Color.Empty
        Me.butJobEdit.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butJobEdit.DisabledForeColor = System.Drawing.Color.Empty
        Me.butJobEdit.DisabledOpacity = 35.0!
        Me.butJobEdit.FocusBackColor = System.Drawing.Color.Empty
        Me.butJobEdit.FocusBorderColor = System.Drawing.Color.Gray
        Me.butJobEdit.FocusForeColor = System.Drawing.Color.Empty
        Me.butJobEdit.ForeColor = System.Drawing.Color.White
        Me.butJobEdit.HoverBackColor = System.Drawing.Color.Gray
        Me.butJobEdit.HoverBorderColor = System.Drawing.Color.Empty
        Me.butJobEdit.HoverForeColor = System.Drawing.Color.Empty
        Me.butJobEdit.Icon = My.Resources.Resources.edit2
        Me.butJobEdit.IconScaling = 100
        Me.butJobEdit.InvertIconColours = False
        Me.butJobEdit.Location = New System.Drawing.Point(844, 9)
        Me.butJobEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.butJobEdit.Name = "butJobEdit"
        Me.butJobEdit.Selected = False
        Me.butJobEdit.Size = New System.Drawing.Size(95, 42)
        Me.butJobEdit.TabIndex = 2
        Me.butJobEdit.Text = "Open"
        'butJobDelete
        Me.butJobDelete.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butJobDelete.AlignmentOffsetX = 8
        Me.butJobDelete.BackColor = System.Drawing.Color.DimGray
        Me.butJobDelete.BaseColor = System.Drawing.Color.DimGray
        Me.butJobDelete.BorderColor = System.Drawing.Color.Empty
        Me.butJobDelete.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butJobDelete.BorderSize = 2.0!
        Me.butJobDelete.ClickBackColor = System.Drawing.Color.Empty
        Me.butJobDelete.ClickBorderColor = System.Drawing.Color.DimGray
        Me.butJobDelete.ClickForeColor = System.Drawing.Color.Empty
        Me.butJobDelete.DisabledBackColor = System.Drawing.Color.Empty
        Me.butJobDelete.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butJobDelete.DisabledForeColor = System.Drawing.Color.Empty
        Me.butJobDelete.DisabledOpacity = 35.0!
        Me.butJobDelete.FocusBackColor = System.Drawing.Color.Empty
        Me.butJobDelete.FocusBorderColor = System.Drawing.Color.Gray
        Me.butJobDelete.FocusForeColor = System.Drawing.Color.Empty
        Me.butJobDelete.ForeColor = System.Drawing.Color.White
        Me.butJobDelete.HoverBackColor = System.Drawing.Color.Gray
        Me.butJobDelete.HoverBorderColor = System.Drawing.Color.Empty
        Me.butJobDelete.HoverForeColor = System.Drawing.Color.Empty
        Me.butJobDelete.Icon = My.Resources.Resources.delete2
        Me.butJobDelete.IconScaling = 100
        Me.butJobDelete.InvertIconColours = False
        Me.butJobDelete.Location = New System.Drawing.Point(105, 9)
        Me.butJobDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.butJobDelete.Name = "butJobDelete"
        Me.butJobDelete.Selected = False
        Me.butJobDelete.Size = New System.Drawing.Size(98, 42)
        Me.butJobDelete.TabIndex = 1
        Me.butJobDelete.Text = "Delete"
        'butJobAdd
        Me.butJobAdd.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butJobAdd.AlignmentOffsetX = 8
        Me.butJobAdd.BackColor = System.Drawing.Color.DimGray
        Me.butJobAdd.BaseColor = System.Drawing.Color.DimGray
        Me.butJobAdd.BorderColor = System.Drawing.Color.Empty
        Me.butJobAdd.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butJobAdd.BorderSize = 2.0!
        Me.butJobAdd.ClickBackColor = System.Drawing.Color.Empty
        Me.butJobAdd.ClickBorderColor = System.Drawing.Color.DimGray
        Me.butJobAdd.ClickForeColor = System.Drawing.Color.Empty
        Me.butJobAdd.DisabledBackColor = System.Drawing.Color.Empty
        Me.butJobAdd.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butJobAdd.DisabledForeColor = System.Drawing.Color.Empty
        Me.butJobAdd.DisabledOpacity = 35.0!
        Me.butJobAdd.FocusBackColor = System.Drawing.Color.Empty
        Me.butJobAdd.FocusBorderColor = System.Drawing.Color.Gray
        Me.butJobAdd.FocusForeColor = System.Drawing.Color.Empty
        Me.butJobAdd.ForeColor = System.Drawing.Color.White
        Me.butJobAdd.HoverBackColor = System.Drawing.Color.Gray
        Me.butJobAdd.HoverBorderColor = System.Drawing.Color.Empty
        Me.butJobAdd.HoverForeColor = System.Drawing.Color.Empty
        Me.butJobAdd.Icon = My.Resources.Resources.add2
        Me.butJobAdd.IconScaling = 100
        Me.butJobAdd.InvertIconColours = False
        Me.butJobAdd.Location = New System.Drawing.Point(10, 9)
        Me.butJobAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.butJobAdd.Name = "butJobAdd"
        Me.butJobAdd.Selected = False
        Me.butJobAdd.Size = New System.Drawing.Size(89, 42)
        Me.butJobAdd.TabIndex = 0
        Me.butJobAdd.Text = "New"
        'ToolTip1
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolTip1.IsBalloon = True
        'tmrStatusChecker
        Me.tmrStatusChecker.Enabled = True
        Me.tmrStatusChecker.Interval = 3600000
        Me.tmrStatusChecker.Tag = "check subscription every 12 hours"
        'tmrRefreshSettings
        Me.tmrRefreshSettings.Enabled = True
        Me.tmrRefreshSettings.Interval = 30000
        'FlowMenuTop
        Me.FlowMenuTop.AutoSize = True
        Me.FlowMenuTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowMenuTop.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlowMenuTop.Controls.Add(Me.butBoard)
        Me.FlowMenuTop.Controls.Add(Me.butLoanCars)
        Me.FlowMenuTop.Controls.Add(Me.butTimeClock)
        Me.FlowMenuTop.Controls.Add(Me.butTimeLog)
        Me.FlowMenuTop.Controls.Add(Me.butAttendance)
        Me.FlowMenuTop.Controls.Add(Me.butBudgetCalc)
        Me.FlowMenuTop.Controls.Add(Me.butInOut)
        Me.FlowMenuTop.Controls.Add(Me.butReports)
        Me.FlowMenuTop.Controls.Add(Me.butSendSMS)
        Me.FlowMenuTop.Controls.Add(Me.butMessenger)
        Me.FlowMenuTop.Controls.Add(Me.butTrackPlus)
        Me.FlowMenuTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowMenuTop.Location = New System.Drawing.Point(0, 25)
        Me.FlowMenuTop.Name = "FlowMenuTop"
        Me.FlowMenuTop.Size = New System.Drawing.Size(1112, 44)
        Me.FlowMenuTop.TabIndex = 3
        'butBoard
        Me.butBoard.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butBoard.AlignmentOffsetX = 8
        Me.butBoard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butBoard.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butBoard.BorderColor = System.Drawing.Color.Empty
        Me.butBoard.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butBoard.BorderSize = 2.0!
        Me.butBoard.ClickBackColor = System.Drawing.Color.Empty
        Me.butBoard.ClickBorderColor = System.Drawing.Color.Empty
        Me.butBoard.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butBoard.DisabledBackColor = System.Drawing.Color.Empty
        Me.butBoard.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butBoard.DisabledForeColor = System.Drawing.Color.Empty
        Me.butBoard.DisabledOpacity = 35.0!
        Me.butBoard.FocusBackColor = System.Drawing.Color.Empty
        Me.butBoard.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butBoard.FocusForeColor = System.Drawing.Color.Empty
        Me.butBoard.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBoard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butBoard.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butBoard.HoverBorderColor = System.Drawing.Color.Empty
        Me.butBoard.HoverForeColor = System.Drawing.Color.Black
        Me.butBoard.Icon = My.Resources.Resources.board1
        Me.butBoard.IconScaling = 100
        Me.butBoard.InvertIconColours = True
        Me.butBoard.Location = New System.Drawing.Point(3, 3)
        Me.butBoard.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butBoard.Name = "butBoard"
        Me.butBoard.Selected = False
        Me.butBoard.Size = New System.Drawing.Size(95, 38)
        Me.butBoard.TabIndex = 0
        Me.butBoard.Text = "Planner"
        'butLoanCars
        Me.butLoanCars.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butLoanCars.AlignmentOffsetX = 8
        Me.butLoanCars.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCars.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butLoanCars.BorderColor = System.Drawing.Color.Empty
        Me.butLoanCars.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butLoanCars.BorderSize = 2.0!
        Me.butLoanCars.ClickBackColor = System.Drawing.Color.Empty
        Me.butLoanCars.ClickBorderColor = System.Drawing.Color.Empty
        Me.butLoanCars.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butLoanCars.DisabledBackColor = System.Drawing.Color.Empty
        Me.butLoanCars.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butLoanCars.DisabledForeColor = System.Drawing.Color.Empty
        Me.butLoanCars.DisabledOpacity = 35.0!
        Me.butLoanCars.FocusBackColor = System.Drawing.Color.Empty
        Me.butLoanCars.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butLoanCars.FocusForeColor = System.Drawing.Color.Empty
        Me.butLoanCars.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLoanCars.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butLoanCars.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butLoanCars.HoverBorderColor = System.Drawing.Color.Empty
        Me.butLoanCars.HoverForeColor = System.Drawing.Color.Black
        Me.butLoanCars.Icon = My.Resources.Resources.car
        Me.butLoanCars.IconScaling = 100
        Me.butLoanCars.InvertIconColours = True
        Me.butLoanCars.Location = New System.Drawing.Point(101, 3)
        Me.butLoanCars.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butLoanCars.Name = "butLoanCars"
        Me.butLoanCars.Selected = False
        Me.butLoanCars.Size = New System.Drawing.Size(102, 38)
        Me.butLoanCars.TabIndex = 1
        Me.butLoanCars.Tag = "LoanCars"
        Me.butLoanCars.Text = "Loan Cars"
        'butTimeClock
        Me.butTimeClock.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTimeClock.AlignmentOffsetX = 8
        Me.butTimeClock.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeClock.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeClock.BorderColor = System.Drawing.Color.Empty
        Me.butTimeClock.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTimeClock.BorderSize = 2.0!
        Me.butTimeClock.ClickBackColor = System.Drawing.Color.Empty
        Me.butTimeClock.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTimeClock.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTimeClock.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTimeClock.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTimeClock.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTimeClock.DisabledOpacity = 35.0!
        Me.butTimeClock.FocusBackColor = System.Drawing.Color.Empty
        Me.butTimeClock.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butTimeClock.FocusForeColor = System.Drawing.Color.Empty
        Me.butTimeClock.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTimeClock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butTimeClock.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butTimeClock.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTimeClock.HoverForeColor = System.Drawing.Color.Black
        Me.butTimeClock.Icon = My.Resources.Resources.clock1
        Me.butTimeClock.IconScaling = 100
        Me.butTimeClock.InvertIconColours = True
        Me.butTimeClock.Location = New System.Drawing.Point(206, 3)
        Me.butTimeClock.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butTimeClock.Name = "butTimeClock"
        Me.butTimeClock.Selected = False
        Me.butTimeClock.Size = New System.Drawing.Size(103, 38)
        Me.butTimeClock.TabIndex = 2
        Me.butTimeClock.Tag = "Planning"
        Me.butTimeClock.Text = "Time Clock"
        'butTimeLog
        Me.butTimeLog.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTimeLog.AlignmentOffsetX = 8
        Me.butTimeLog.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeLog.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butTimeLog.BorderColor = System.Drawing.Color.Empty
        Me.butTimeLog.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTimeLog.BorderSize = 2.0!
        Me.butTimeLog.ClickBackColor = System.Drawing.Color.Empty
        Me.butTimeLog.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTimeLog.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTimeLog.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTimeLog.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTimeLog.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTimeLog.DisabledOpacity = 35.0!
        Me.butTimeLog.FocusBackColor = System.Drawing.Color.Empty
        Me.butTimeLog.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butTimeLog.FocusForeColor = System.Drawing.Color.Empty
        Me.butTimeLog.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTimeLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butTimeLog.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butTimeLog.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTimeLog.HoverForeColor = System.Drawing.Color.Black
        Me.butTimeLog.Icon = My.Resources.Resources.log
        Me.butTimeLog.IconScaling = 100
        Me.butTimeLog.InvertIconColours = True
        Me.butTimeLog.Location = New System.Drawing.Point(312, 3)
        Me.butTimeLog.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butTimeLog.Name = "butTimeLog"
        Me.butTimeLog.Selected = False
        Me.butTimeLog.Size = New System.Drawing.Size(100, 38)
        Me.butTimeLog.TabIndex = 4
        Me.butTimeLog.Tag = "TimeLog"
        Me.butTimeLog.Text = "Time Logs"
        'butAttendance
        Me.butAttendance.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butAttendance.AlignmentOffsetX = 8
        Me.butAttendance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendance.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butAttendance.BorderColor = System.Drawing.Color.Empty
        Me.butAttendance.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butAttendance.BorderSize = 2.0!
        Me.butAttendance.ClickBackColor = System.Drawing.Color.Empty
        Me.butAttendance.ClickBorderColor = System.Drawing.Color.Empty
        Me.butAttendance.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butAttendance.DisabledBackColor = System.Drawing.Color.Empty
        Me.butAttendance.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butAttendance.DisabledForeColor = System.Drawing.Color.Empty
        Me.butAttendance.DisabledOpacity = 35.0!
        Me.butAttendance.FocusBackColor = System.Drawing.Color.Empty
        Me.butAttendance.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butAttendance.FocusForeColor = System.Drawing.Color.Empty
        Me.butAttendance.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAttendance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butAttendance.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butAttendance.HoverBorderColor = System.Drawing.Color.Empty
        Me.butAttendance.HoverForeColor = System.Drawing.Color.Black
        Me.butAttendance.Icon = My.Resources.Resources.calendar1
        Me.butAttendance.IconScaling = 100
        Me.butAttendance.InvertIconColours = True
        Me.butAttendance.Location = New System.Drawing.Point(415, 3)
        Me.butAttendance.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butAttendance.Name = "butAttendance"
        Me.butAttendance.Selected = False
        Me.butAttendance.Size = New System.Drawing.Size(114, 38)
        Me.butAttendance.TabIndex = 3
        Me.butAttendance.Tag = "Attendance"
        Me.butAttendance.Text = "Attendance"
        'butBudgetCalc
        Me.butBudgetCalc.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butBudgetCalc.AlignmentOffsetX = 8
        Me.butBudgetCalc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butBudgetCalc.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butBudgetCalc.BorderColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butBudgetCalc.BorderSize = 2.0!
        Me.butBudgetCalc.ClickBackColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.ClickBorderColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butBudgetCalc.DisabledBackColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.DisabledForeColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.DisabledOpacity = 35.0!
        Me.butBudgetCalc.FocusBackColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butBudgetCalc.FocusForeColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBudgetCalc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butBudgetCalc.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butBudgetCalc.HoverBorderColor = System.Drawing.Color.Empty
        Me.butBudgetCalc.HoverForeColor = System.Drawing.Color.Black
        Me.butBudgetCalc.Icon = My.Resources.Resources.calculator1
        Me.butBudgetCalc.IconScaling = 100
        Me.butBudgetCalc.InvertIconColours = True
        Me.butBudgetCalc.Location = New System.Drawing.Point(532, 3)
        Me.butBudgetCalc.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butBudgetCalc.Name = "butBudgetCalc"
        Me.butBudgetCalc.Selected = False
        Me.butBudgetCalc.Size = New System.Drawing.Size(85, 38)
        Me.butBudgetCalc.TabIndex = 5
        Me.butBudgetCalc.Tag = "BudgetCalculator"
        Me.butBudgetCalc.Text = "Budget"
        'butInOut
        Me.butInOut.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butInOut.AlignmentOffsetX = 8
        Me.butInOut.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butInOut.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butInOut.BorderColor = System.Drawing.Color.Empty
        Me.butInOut.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butInOut.BorderSize = 2.0!
        Me.butInOut.ClickBackColor = System.Drawing.Color.Empty
        Me.butInOut.ClickBorderColor = System.Drawing.Color.Empty
        Me.butInOut.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butInOut.DisabledBackColor = System.Drawing.Color.Empty
        Me.butInOut.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butInOut.DisabledForeColor = System.Drawing.Color.Empty
        Me.butInOut.DisabledOpacity = 35.0!
        Me.butInOut.FocusBackColor = System.Drawing.Color.Empty
        Me.butInOut.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butInOut.FocusForeColor = System.Drawing.Color.Empty
        Me.butInOut.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butInOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butInOut.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butInOut.HoverBorderColor = System.Drawing.Color.Empty
        Me.butInOut.HoverForeColor = System.Drawing.Color.Black
        Me.butInOut.Icon = My.Resources.Resources.inout2
        Me.butInOut.IconScaling = 100
        Me.butInOut.InvertIconColours = True
        Me.butInOut.Location = New System.Drawing.Point(620, 3)
        Me.butInOut.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butInOut.Name = "butInOut"
        Me.butInOut.Selected = False
        Me.butInOut.Size = New System.Drawing.Size(80, 38)
        Me.butInOut.TabIndex = 6
        Me.butInOut.Text = "In/Out"
        'butReports
        Me.butReports.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butReports.AlignmentOffsetX = 8
        Me.butReports.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butReports.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butReports.BorderColor = System.Drawing.Color.Empty
        Me.butReports.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butReports.BorderSize = 2.0!
        Me.butReports.ClickBackColor = System.Drawing.Color.Empty
        Me.butReports.ClickBorderColor = System.Drawing.Color.Empty
        Me.butReports.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butReports.DisabledBackColor = System.Drawing.Color.Empty
        Me.butReports.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butReports.DisabledForeColor = System.Drawing.Color.Empty
        Me.butReports.DisabledOpacity = 35.0!
        Me.butReports.FocusBackColor = System.Drawing.Color.Empty
        Me.butReports.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butReports.FocusForeColor = System.Drawing.Color.Empty
        Me.butReports.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butReports.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butReports.HoverBorderColor = System.Drawing.Color.Empty
        Me.butReports.HoverForeColor = System.Drawing.Color.Black
        Me.butReports.Icon = My.Resources.Resources.report2
        Me.butReports.IconScaling = 100
        Me.butReports.InvertIconColours = True
        Me.butReports.Location = New System.Drawing.Point(703, 3)
        Me.butReports.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butReports.Name = "butReports"
        Me.butReports.Selected = False
        Me.butReports.Size = New System.Drawing.Size(87, 38)
        Me.butReports.TabIndex = 7
        Me.butReports.Tag = "Reports"
        Me.butReports.Text = "Reports"
        'butSendSMS
        Me.butSendSMS.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butSendSMS.AlignmentOffsetX = 8
        Me.butSendSMS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSendSMS.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butSendSMS.BorderColor = System.Drawing.Color.Empty
        Me.butSendSMS.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butSendSMS.BorderSize = 2.0!
        Me.butSendSMS.ClickBackColor = System.Drawing.Color.Empty
        Me.butSendSMS.ClickBorderColor = System.Drawing.Color.Empty
        Me.butSendSMS.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butSendSMS.DisabledBackColor = System.Drawing.Color.Empty
        Me.butSendSMS.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butSendSMS.DisabledForeColor = System.Drawing.Color.Empty
        Me.butSendSMS.DisabledOpacity = 35.0!
        Me.butSendSMS.FocusBackColor = System.Drawing.Color.Empty
        Me.butSendSMS.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butSendSMS.FocusForeColor = System.Drawing.Color.Empty
        Me.butSendSMS.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSendSMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSendSMS.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butSendSMS.HoverBorderColor = System.Drawing.Color.Empty
        Me.butSendSMS.HoverForeColor = System.Drawing.Color.Black
        Me.butSendSMS.Icon = My.Resources.Resources.phone
        Me.butSendSMS.IconScaling = 100
        Me.butSendSMS.InvertIconColours = True
        Me.butSendSMS.Location = New System.Drawing.Point(793, 3)
        Me.butSendSMS.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butSendSMS.Name = "butSendSMS"
        Me.butSendSMS.Selected = False
        Me.butSendSMS.Size = New System.Drawing.Size(66, 38)
        Me.butSendSMS.TabIndex = 9
        Me.butSendSMS.Tag = "SMS"
        Me.butSendSMS.Text = "SMS"
        'butMessenger
        Me.butMessenger.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butMessenger.AlignmentOffsetX = 8
        Me.butMessenger.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessenger.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butMessenger.BorderColor = System.Drawing.Color.Empty
        Me.butMessenger.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butMessenger.BorderSize = 2.0!
        Me.butMessenger.ClickBackColor = System.Drawing.Color.Empty
        Me.butMessenger.ClickBorderColor = System.Drawing.Color.Empty
        Me.butMessenger.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butMessenger.DisabledBackColor = System.Drawing.Color.Empty
        Me.butMessenger.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butMessenger.DisabledForeColor = System.Drawing.Color.Empty
        Me.butMessenger.DisabledOpacity = 35.0!
        Me.butMessenger.FocusBackColor = System.Drawing.Color.Empty
        Me.butMessenger.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butMessenger.FocusForeColor = System.Drawing.Color.Empty
        Me.butMessenger.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butMessenger.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butMessenger.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butMessenger.HoverBorderColor = System.Drawing.Color.Empty
        Me.butMessenger.HoverForeColor = System.Drawing.Color.Black
        Me.butMessenger.Icon = CType(resources.GetObject("butMessenger.Icon"), System.Drawing.Image)
        Me.butMessenger.IconScaling = 100
        Me.butMessenger.InvertIconColours = True
        Me.butMessenger.Location = New System.Drawing.Point(862, 3)
        Me.butMessenger.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butMessenger.Name = "butMessenger"
        Me.butMessenger.Selected = False
        Me.butMessenger.Size = New System.Drawing.Size(109, 38)
        Me.butMessenger.TabIndex = 10
        Me.butMessenger.Tag = "Messaging"
        Me.butMessenger.Text = "Messenger"
        'butTrackPlus
        Me.butTrackPlus.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butTrackPlus.AlignmentOffsetX = 8
        Me.butTrackPlus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTrackPlus.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.butTrackPlus.BorderColor = System.Drawing.Color.Empty
        Me.butTrackPlus.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTrackPlus.BorderSize = 2.0!
        Me.butTrackPlus.ClickBackColor = System.Drawing.Color.Empty
        Me.butTrackPlus.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTrackPlus.ClickForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTrackPlus.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTrackPlus.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTrackPlus.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTrackPlus.DisabledOpacity = 35.0!
        Me.butTrackPlus.FocusBackColor = System.Drawing.Color.Empty
        Me.butTrackPlus.FocusBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butTrackPlus.FocusForeColor = System.Drawing.Color.Empty
        Me.butTrackPlus.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTrackPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butTrackPlus.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butTrackPlus.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTrackPlus.HoverForeColor = System.Drawing.Color.Black
        Me.butTrackPlus.Icon = CType(resources.GetObject("butTrackPlus.Icon"), System.Drawing.Image)
        Me.butTrackPlus.IconScaling = 100
        Me.butTrackPlus.InvertIconColours = True
        Me.butTrackPlus.Location = New System.Drawing.Point(974, 3)
        Me.butTrackPlus.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.butTrackPlus.Name = "butTrackPlus"
        Me.butTrackPlus.Selected = False
        Me.butTrackPlus.Size = New System.Drawing.Size(109, 38)
        Me.butTrackPlus.TabIndex = 11
        Me.butTrackPlus.Tag = ""
        Me.butTrackPlus.Text = "Track Plus"
        'popMenuPayroll
        Me.popMenuPayroll.Font = New System.Drawing.Font("Open Sans", 9.75!)
        Me.popMenuPayroll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttendanceMenuItem, Me.PercentagePayMenuItem})
        Me.popMenuPayroll.Name = "popMenuPayroll"
        Me.popMenuPayroll.Size = New System.Drawing.Size(146, 48)
        'AttendanceMenuItem
        Me.AttendanceMenuItem.Name = "AttendanceMenuItem"
        Me.AttendanceMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.AttendanceMenuItem.Text = "Attendance"
        'PercentagePayMenuItem
        Me.PercentagePayMenuItem.Name = "PercentagePayMenuItem"
        Me.PercentagePayMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.PercentagePayMenuItem.Text = "Percentage"
        'fMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1112, 729)
        Me.Controls.Add(Me.panLogin)
        Me.Controls.Add(Me.grdJobs)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.panTabs)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.barStatus)
        Me.Controls.Add(Me.FlowMenuTop)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(1024, 500)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BririFen 2"
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barStatus.ResumeLayout(False)
        Me.barStatus.PerformLayout()
        Me.panLogin.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.popMenuJob.ResumeLayout(False)
        Me.panTabs.ResumeLayout(False)
        Me.panInvalid.ResumeLayout(False)
        Me.panInvalid.PerformLayout()
        Me.panBottom.ResumeLayout(False)
        Me.FlowMenuTop.ResumeLayout(False)
        Me.popMenuPayroll.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
