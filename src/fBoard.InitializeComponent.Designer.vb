Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panButtonTable = New System.Windows.Forms.TableLayoutPanel()
        Me.butPanel = New PPControls.MetroButton()
        Me.butMore = New PPControls.MetroButton()
        Me.butCapacity = New PPControls.MetroButton()
        Me.butTimeClock = New PPControls.MetroButton()
        Me.butStatistics = New PPControls.MetroButton()
        Me.butInOut = New PPControls.MetroButton()
        Me.butLoanCars = New PPControls.MetroButton()
        Me.butSendMessage = New PPControls.MetroButton()
        Me.tblStats = New System.Windows.Forms.TableLayoutPanel()
        Me.lblStatsDate = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblStatsDeptName = New System.Windows.Forms.Label()
        Me.lblStatsTarget = New System.Windows.Forms.Label()
        Me.lblStatsPlanned = New System.Windows.Forms.Label()
        Me.lblStatsCompleted = New System.Windows.Forms.Label()
        Me.panDateNav = New System.Windows.Forms.Panel()
        Me.butBackPeriod = New PPControls.MetroButton()
        Me.butBackDay = New PPControls.MetroButton()
        Me.butToday = New PPControls.MetroButton()
        Me.butCalendarDropdown = New PPControls.MetroButton()
        Me.butNextDay = New PPControls.MetroButton()
        Me.butNextPeriod = New PPControls.MetroButton()
        Me.panView = New System.Windows.Forms.Panel()
        Me.butChangeView = New PPControls.MetroButton()
        Me.butSearch = New PPControls.MetroButton()
        Me.butSync = New PPControls.MetroButton()
        Me.butRefresh = New PPControls.MetroButton()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.Header = New PPControls.Header()
        Me.Legend = New PPControls.Legend()
        Me.Board = New PPControls.Board()
        Me.panPlannerTop = New System.Windows.Forms.Panel()
        Me.butClosePanel = New PPControls.MetroButton()
        Me.panPlannerTopTabs = New System.Windows.Forms.FlowLayoutPanel()
        Me.butTabJobs = New PPControls.MetroButton()
        Me.butTabTracker = New PPControls.MetroButton()
        Me.butTabForms = New PPControls.MetroButton()
        Me.butTabDock = New PPControls.MetroButton()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstFind = New System.Windows.Forms.ComboBox()
        Me.panFindContains = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.panFindDate = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstDTFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstDTTo = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lstJobStatus = New System.Windows.Forms.ComboBox()
        Me.chkInWorkshop = New System.Windows.Forms.CheckBox()
        Me.chkFastTrack = New System.Windows.Forms.CheckBox()
        Me.chkAuthorised = New System.Windows.Forms.CheckBox()
        Me.butFind = New System.Windows.Forms.Button()
        Me.butReset = New System.Windows.Forms.Button()
        Me.panPanel = New System.Windows.Forms.Panel()
        Me.panRight = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lstSearchField = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblSearchStatus = New System.Windows.Forms.Label()
        Me.panSearchResults = New System.Windows.Forms.Panel()
        Me.picJobInfoMask = New System.Windows.Forms.PictureBox()
        Me.panJobInfo = New System.Windows.Forms.Panel()
        Me.panJobInfoTop = New System.Windows.Forms.Panel()
        Me.butBackToSearch = New PPControls.MetroButton()
        Me.lblJobInfoJobNum = New System.Windows.Forms.Label()
        Me.picJobInfoAlert = New System.Windows.Forms.PictureBox()
        Me.picJobInfoLoanCar = New System.Windows.Forms.PictureBox()
        Me.lblJobInfoStatus = New System.Windows.Forms.Label()
        Me.lblJobInfoIsIn = New System.Windows.Forms.Label()
        Me.lblJobInfoCustomer = New System.Windows.Forms.Label()
        Me.lblJobInfoVehicle = New System.Windows.Forms.Label()
        Me.lblJobInfoRego = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblJobInfoDateIn = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblJobInfoDateOut = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblJobInfoDateOut2 = New System.Windows.Forms.Label()
        Me.panJobInfoButtons = New System.Windows.Forms.Panel()
        Me.butJobDetails = New PPControls.MetroButton()
        Me.butJobNotes = New PPControls.MetroButton()
        Me.butJobPhotos = New PPControls.MetroButton()
        Me.butJobFiles = New PPControls.MetroButton()
        Me.butJobStatusReport = New PPControls.MetroButton()
        Me.panJobInfoPhotos = New System.Windows.Forms.Panel()
        Me.picThumb1 = New System.Windows.Forms.PictureBox()
        Me.picThumb2 = New System.Windows.Forms.PictureBox()
        Me.picThumb3 = New System.Windows.Forms.PictureBox()
        Me.picThumb4 = New System.Windows.Forms.PictureBox()
        Me.picThumb5 = New System.Windows.Forms.PictureBox()
        Me.panJobInfoTabs = New System.Windows.Forms.Panel()
        Me.butTabJobInfoTasks = New PPControls.MetroButton()
        Me.lblTabJobInfoDivider = New System.Windows.Forms.Label()
        Me.butTabJobInfoForms = New PPControls.MetroButton()
        Me.panJobInfoTabContent = New System.Windows.Forms.Panel()
        Me.JobTasks = New PPControls.JobBoard()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.panTaskInfo = New System.Windows.Forms.Panel()
        Me.panInfoTop = New System.Windows.Forms.Panel()
        Me.lblInfoJobNum = New System.Windows.Forms.Label()
        Me.lblInfoIsIn = New System.Windows.Forms.Label()
        Me.picInfoLoanCar = New System.Windows.Forms.PictureBox()
        Me.lblInfoRego = New System.Windows.Forms.Label()
        Me.lblInfoInsurer = New System.Windows.Forms.Label()
        Me.panInfoMid = New System.Windows.Forms.Panel()
        Me.lblInfoCustomer = New System.Windows.Forms.Label()
        Me.lblInfoVehicle = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblInfoDateIn = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblInfoDateOut = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblInfoDateOut2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblInfoHours = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblInfoRecorded = New System.Windows.Forms.Label()
        Me.panFlagTop = New System.Windows.Forms.Panel()
        Me.picFlagTop = New System.Windows.Forms.PictureBox()
        Me.lblFlagTopLabel = New System.Windows.Forms.Label()
        Me.lblFlagTopDT = New System.Windows.Forms.Label()
        Me.panFlagBottom = New System.Windows.Forms.Panel()
        Me.picFlagBottom = New System.Windows.Forms.PictureBox()
        Me.lblFlagBottomLabel = New System.Windows.Forms.Label()
        Me.lblFlagBottomDT = New System.Windows.Forms.Label()
        Me.panTaskInfoForms = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblInfoNotes = New System.Windows.Forms.Label()
        Me.panPhotos = New System.Windows.Forms.Panel()
        Me.picVehicle1 = New System.Windows.Forms.PictureBox()
        Me.picVehicle2 = New System.Windows.Forms.PictureBox()
        Me.picArrow = New System.Windows.Forms.PictureBox()
        Me.panSelDate = New System.Windows.Forms.Panel()
        Me.lblSelDate = New System.Windows.Forms.Label()
        Me.lblSelDaysDiff = New System.Windows.Forms.Label()
        Me.calPicker = New PPControls.Calendar()
        Me.panStats = New System.Windows.Forms.Panel()
        Me.lblStatsClickToClose = New System.Windows.Forms.Label()
        Me.grdStats = New System.Windows.Forms.DataGridView()
        Me.lblNotifications = New System.Windows.Forms.Label()
        Me.TaskContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobOverviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobStatusReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobFormsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.eFormsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerDetails = New System.Windows.Forms.ToolStripSeparator()
        Me.ClockTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkAsCompletedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InWorkshopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadyForPickupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendTrackMyCarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagBottomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManageFlagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerSplit = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeSelectedTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerPush = New System.Windows.Forms.ToolStripSeparator()
        Me.PushAllTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PushForwardFromStartOfDayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PushForwardFromThisTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StackTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StackTasksBeforeThisTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StackTasksAfterThisTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DockMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DockThisTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DockAllTasksForThisDayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DockAllTasksForThisJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerRemove = New System.Windows.Forms.ToolStripSeparator()
        Me.HideTaskMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideSelectedTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideTasksForThisJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTaskMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerDelete1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteTasksForThisJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAdminTasksForThisJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteProductionTasksForThisJobMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerDelete2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteTasksForThisDayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EmployeeStatsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttendanceNotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockAttendanceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NCTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockoffNCTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeeMenuSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FilterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendSMSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowJobInfoPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTaskInfoPopupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPreviewPhotosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.View1DayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View2DaysMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View3DaysMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.View1WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View2WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View3WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewShrinkToFitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUnplannedTask = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SplitUnplannedTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReverseUnplannedTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupSubTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UngroupSubTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteUnplannedTaskMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteUnplannedAdminTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.tmrResetInfo = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClosePopup = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCloseTooltip = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefreshBoard = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefreshDailyStats = New System.Windows.Forms.Timer(Me.components)
        Me.TooltipControls = New System.Windows.Forms.ToolTip(Me.components)
        Me.panTop.SuspendLayout()
        Me.panButtonTable.SuspendLayout()
        Me.tblStats.SuspendLayout()
        Me.panDateNav.SuspendLayout()
        Me.panView.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.panPlannerTop.SuspendLayout()
        Me.panPlannerTopTabs.SuspendLayout()
        Me.panFind.SuspendLayout()
        Me.panFindContains.SuspendLayout()
        Me.panFindDate.SuspendLayout()
        Me.panRight.SuspendLayout()
        CType(Me.picJobInfoMask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panJobInfo.SuspendLayout()
        Me.panJobInfoTop.SuspendLayout()
        CType(Me.picJobInfoAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJobInfoLoanCar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panJobInfoButtons.SuspendLayout()
        Me.panJobInfoPhotos.SuspendLayout()
        CType(Me.picThumb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThumb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThumb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThumb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThumb5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panJobInfoTabs.SuspendLayout()
        Me.panJobInfoTabContent.SuspendLayout()
        Me.panTaskInfo.SuspendLayout()
        Me.panInfoTop.SuspendLayout()
        CType(Me.picInfoLoanCar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfoMid.SuspendLayout()
        Me.panFlagTop.SuspendLayout()
        CType(Me.picFlagTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFlagBottom.SuspendLayout()
        CType(Me.picFlagBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPhotos.SuspendLayout()
        CType(Me.picVehicle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVehicle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelDate.SuspendLayout()
        Me.panStats.SuspendLayout()
        CType(Me.grdStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TaskContextMenu.SuspendLayout()
        Me.EmployeeContextMenu.SuspendLayout()
        Me.MoreMenu.SuspendLayout()
        Me.ViewMenu.SuspendLayout()
        Me.MenuUnplannedTask.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.Controls.Add(Me.panView)
        Me.panTop.Controls.Add(Me.panDateNav)
        Me.panTop.Controls.Add(Me.tblStats)
        Me.panTop.Controls.Add(Me.panButtonTable)
        Me.panTop.BackColor = System.Drawing.Color.White
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(1280, 50)
        Me.panTop.TabIndex = 0
        '
        'panButtonTable
        '
        Me.panButtonTable.Controls.Add(Me.butPanel, 0, 0)
        Me.panButtonTable.Controls.Add(Me.butMore, 1, 0)
        Me.panButtonTable.Controls.Add(Me.butCapacity, 2, 0)
        Me.panButtonTable.Controls.Add(Me.butTimeClock, 3, 0)
        Me.panButtonTable.Controls.Add(Me.butStatistics, 4, 0)
        Me.panButtonTable.Controls.Add(Me.butInOut, 5, 0)
        Me.panButtonTable.Controls.Add(Me.butLoanCars, 6, 0)
        Me.panButtonTable.Controls.Add(Me.butSendMessage, 7, 0)
        Me.panButtonTable.AutoSize = True
        Me.panButtonTable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panButtonTable.ColumnCount = 8
        Me.panButtonTable.Location = New System.Drawing.Point(5, 5)
        Me.panButtonTable.Name = "panButtonTable"
        Me.panButtonTable.RowCount = 1
        Me.panButtonTable.Size = New System.Drawing.Size(528, 40)
        Me.panButtonTable.TabIndex = 0
        '
        'butPanel
        '
        Me.butPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.butPanel.Name = "butPanel"
        Me.butPanel.Size = New System.Drawing.Size(64, 34)
        Me.butPanel.TabIndex = 0
        Me.butPanel.Text = "Planner"
        '
        'butMore
        '
        Me.butMore.Margin = New System.Windows.Forms.Padding(1)
        Me.butMore.Name = "butMore"
        Me.butMore.Size = New System.Drawing.Size(64, 34)
        Me.butMore.TabIndex = 1
        Me.butMore.Text = "More"
        '
        'butCapacity
        '
        Me.butCapacity.Margin = New System.Windows.Forms.Padding(1)
        Me.butCapacity.Name = "butCapacity"
        Me.butCapacity.Size = New System.Drawing.Size(64, 34)
        Me.butCapacity.TabIndex = 2
        Me.butCapacity.Text = "Capacity"
        '
        'butTimeClock
        '
        Me.butTimeClock.Margin = New System.Windows.Forms.Padding(1)
        Me.butTimeClock.Name = "butTimeClock"
        Me.butTimeClock.Size = New System.Drawing.Size(64, 34)
        Me.butTimeClock.TabIndex = 3
        Me.butTimeClock.Text = "Time Clock"
        '
        'butStatistics
        '
        Me.butStatistics.Margin = New System.Windows.Forms.Padding(1)
        Me.butStatistics.Name = "butStatistics"
        Me.butStatistics.Size = New System.Drawing.Size(64, 34)
        Me.butStatistics.TabIndex = 4
        Me.butStatistics.Text = "Stats"
        '
        'butInOut
        '
        Me.butInOut.Margin = New System.Windows.Forms.Padding(1)
        Me.butInOut.Name = "butInOut"
        Me.butInOut.Size = New System.Drawing.Size(64, 34)
        Me.butInOut.TabIndex = 5
        Me.butInOut.Text = "In/Out"
        '
        'butLoanCars
        '
        Me.butLoanCars.Margin = New System.Windows.Forms.Padding(1)
        Me.butLoanCars.Name = "butLoanCars"
        Me.butLoanCars.Size = New System.Drawing.Size(64, 34)
        Me.butLoanCars.TabIndex = 6
        Me.butLoanCars.Text = "Loan Cars"
        '
        'butSendMessage
        '
        Me.butSendMessage.Margin = New System.Windows.Forms.Padding(1)
        Me.butSendMessage.Name = "butSendMessage"
        Me.butSendMessage.Size = New System.Drawing.Size(64, 34)
        Me.butSendMessage.TabIndex = 7
        Me.butSendMessage.Text = "Message"
        '
        'tblStats
        '
        Me.tblStats.Controls.Add(Me.lblStatsDate, 0, 0)
        Me.tblStats.Controls.Add(Me.Label12, 1, 0)
        Me.tblStats.Controls.Add(Me.Label14, 2, 0)
        Me.tblStats.Controls.Add(Me.Label16, 3, 0)
        Me.tblStats.Controls.Add(Me.lblStatsDeptName, 0, 1)
        Me.tblStats.Controls.Add(Me.lblStatsTarget, 1, 1)
        Me.tblStats.Controls.Add(Me.lblStatsPlanned, 2, 1)
        Me.tblStats.Controls.Add(Me.lblStatsCompleted, 3, 1)
        Me.tblStats.ColumnCount = 4
        Me.tblStats.Location = New System.Drawing.Point(545, 2)
        Me.tblStats.Name = "tblStats"
        Me.tblStats.RowCount = 2
        Me.tblStats.Size = New System.Drawing.Size(250, 46)
        Me.tblStats.TabIndex = 1
        Me.tblStats.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblStats.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblStats.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblStats.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        '
        'lblStatsDate
        '
        Me.lblStatsDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatsDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatsDate.Name = "lblStatsDate"
        Me.lblStatsDate.TabIndex = 0
        Me.lblStatsDate.Text = ""
        Me.lblStatsDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Target"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Planned"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Completed"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatsDeptName
        '
        Me.lblStatsDeptName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatsDeptName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatsDeptName.Name = "lblStatsDeptName"
        Me.lblStatsDeptName.TabIndex = 4
        Me.lblStatsDeptName.Text = "All"
        Me.lblStatsDeptName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatsTarget
        '
        Me.lblStatsTarget.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatsTarget.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatsTarget.Name = "lblStatsTarget"
        Me.lblStatsTarget.TabIndex = 5
        Me.lblStatsTarget.Text = "0"
        Me.lblStatsTarget.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatsPlanned
        '
        Me.lblStatsPlanned.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatsPlanned.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatsPlanned.Name = "lblStatsPlanned"
        Me.lblStatsPlanned.TabIndex = 6
        Me.lblStatsPlanned.Text = "0"
        Me.lblStatsPlanned.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatsCompleted
        '
        Me.lblStatsCompleted.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatsCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatsCompleted.Name = "lblStatsCompleted"
        Me.lblStatsCompleted.TabIndex = 7
        Me.lblStatsCompleted.Text = "0"
        Me.lblStatsCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDateNav
        '
        Me.panDateNav.Controls.Add(Me.butNextPeriod)
        Me.panDateNav.Controls.Add(Me.butNextDay)
        Me.panDateNav.Controls.Add(Me.butCalendarDropdown)
        Me.panDateNav.Controls.Add(Me.butToday)
        Me.panDateNav.Controls.Add(Me.butBackDay)
        Me.panDateNav.Controls.Add(Me.butBackPeriod)
        Me.panDateNav.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.panDateNav.Location = New System.Drawing.Point(805, 5)
        Me.panDateNav.Name = "panDateNav"
        Me.panDateNav.Size = New System.Drawing.Size(240, 40)
        Me.panDateNav.TabIndex = 2
        '
        'butBackPeriod
        '
        Me.butBackPeriod.Location = New System.Drawing.Point(0, 3)
        Me.butBackPeriod.Name = "butBackPeriod"
        Me.butBackPeriod.Size = New System.Drawing.Size(36, 34)
        Me.butBackPeriod.TabIndex = 0
        Me.butBackPeriod.Text = "<<"
        '
        'butBackDay
        '
        Me.butBackDay.Location = New System.Drawing.Point(38, 3)
        Me.butBackDay.Name = "butBackDay"
        Me.butBackDay.Size = New System.Drawing.Size(36, 34)
        Me.butBackDay.TabIndex = 1
        Me.butBackDay.Text = "<"
        '
        'butToday
        '
        Me.butToday.Location = New System.Drawing.Point(76, 3)
        Me.butToday.Name = "butToday"
        Me.butToday.Size = New System.Drawing.Size(60, 34)
        Me.butToday.TabIndex = 2
        Me.butToday.Text = "Today"
        '
        'butCalendarDropdown
        '
        Me.butCalendarDropdown.Location = New System.Drawing.Point(138, 3)
        Me.butCalendarDropdown.Name = "butCalendarDropdown"
        Me.butCalendarDropdown.Size = New System.Drawing.Size(24, 34)
        Me.butCalendarDropdown.TabIndex = 3
        Me.butCalendarDropdown.Text = "v"
        '
        'butNextDay
        '
        Me.butNextDay.Location = New System.Drawing.Point(164, 3)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(36, 34)
        Me.butNextDay.TabIndex = 4
        Me.butNextDay.Text = ">"
        '
        'butNextPeriod
        '
        Me.butNextPeriod.Location = New System.Drawing.Point(202, 3)
        Me.butNextPeriod.Name = "butNextPeriod"
        Me.butNextPeriod.Size = New System.Drawing.Size(36, 34)
        Me.butNextPeriod.TabIndex = 5
        Me.butNextPeriod.Text = ">>"
        '
        'panView
        '
        Me.panView.Controls.Add(Me.butRefresh)
        Me.panView.Controls.Add(Me.butSync)
        Me.panView.Controls.Add(Me.butSearch)
        Me.panView.Controls.Add(Me.butChangeView)
        Me.panView.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panView.Location = New System.Drawing.Point(1064, 5)
        Me.panView.Name = "panView"
        Me.panView.Size = New System.Drawing.Size(212, 40)
        Me.panView.TabIndex = 3
        '
        'butChangeView
        '
        Me.butChangeView.Location = New System.Drawing.Point(0, 3)
        Me.butChangeView.Name = "butChangeView"
        Me.butChangeView.Size = New System.Drawing.Size(51, 34)
        Me.butChangeView.TabIndex = 0
        Me.butChangeView.Text = "2d"
        '
        'butSearch
        '
        Me.butSearch.Location = New System.Drawing.Point(53, 3)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(51, 34)
        Me.butSearch.TabIndex = 1
        Me.butSearch.Text = "Search"
        '
        'butSync
        '
        Me.butSync.Location = New System.Drawing.Point(106, 3)
        Me.butSync.Name = "butSync"
        Me.butSync.Size = New System.Drawing.Size(51, 34)
        Me.butSync.TabIndex = 2
        Me.butSync.Text = "Sync"
        '
        'butRefresh
        '
        Me.butRefresh.Location = New System.Drawing.Point(159, 3)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(51, 34)
        Me.butRefresh.TabIndex = 3
        Me.butRefresh.Text = "Refresh"
        '
        'splitMain
        '
        Me.splitMain.Panel1.Controls.Add(Me.Board)
        Me.splitMain.Panel1.Controls.Add(Me.Legend)
        Me.splitMain.Panel1.Controls.Add(Me.Header)
        Me.splitMain.Panel2.Controls.Add(Me.panPanel)
        Me.splitMain.Panel2.Controls.Add(Me.panFind)
        Me.splitMain.Panel2.Controls.Add(Me.panPlannerTop)
        Me.splitMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.splitMain.Location = New System.Drawing.Point(0, 50)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Panel2Collapsed = True
        Me.splitMain.Size = New System.Drawing.Size(1280, 710)
        Me.splitMain.SplitterDistance = 760
        Me.splitMain.TabIndex = 1
        '
        'Header
        '
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(760, 40)
        Me.Header.TabIndex = 0
        '
        'Legend
        '
        Me.Legend.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Legend.Name = "Legend"
        Me.Legend.Size = New System.Drawing.Size(760, 40)
        Me.Legend.TabIndex = 1
        '
        'Board
        '
        Me.Board.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Board.Name = "Board"
        Me.Board.Size = New System.Drawing.Size(760, 630)
        Me.Board.TabIndex = 2
        '
        'panPlannerTop
        '
        Me.panPlannerTop.Controls.Add(Me.panPlannerTopTabs)
        Me.panPlannerTop.Controls.Add(Me.butClosePanel)
        Me.panPlannerTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPlannerTop.Name = "panPlannerTop"
        Me.panPlannerTop.Size = New System.Drawing.Size(516, 32)
        Me.panPlannerTop.TabIndex = 0
        '
        'butClosePanel
        '
        Me.butClosePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.butClosePanel.Name = "butClosePanel"
        Me.butClosePanel.Size = New System.Drawing.Size(32, 32)
        Me.butClosePanel.TabIndex = 0
        Me.butClosePanel.Text = "X"
        '
        'panPlannerTopTabs
        '
        Me.panPlannerTopTabs.Controls.Add(Me.butTabJobs)
        Me.panPlannerTopTabs.Controls.Add(Me.butTabTracker)
        Me.panPlannerTopTabs.Controls.Add(Me.butTabForms)
        Me.panPlannerTopTabs.Controls.Add(Me.butTabDock)
        Me.panPlannerTopTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPlannerTopTabs.Name = "panPlannerTopTabs"
        Me.panPlannerTopTabs.Size = New System.Drawing.Size(484, 32)
        Me.panPlannerTopTabs.TabIndex = 1
        '
        'butTabJobs
        '
        Me.butTabJobs.Margin = New System.Windows.Forms.Padding(2)
        Me.butTabJobs.Name = "butTabJobs"
        Me.butTabJobs.Size = New System.Drawing.Size(70, 28)
        Me.butTabJobs.TabIndex = 0
        Me.butTabJobs.Text = "Jobs"
        '
        'butTabTracker
        '
        Me.butTabTracker.Margin = New System.Windows.Forms.Padding(2)
        Me.butTabTracker.Name = "butTabTracker"
        Me.butTabTracker.Size = New System.Drawing.Size(70, 28)
        Me.butTabTracker.TabIndex = 1
        Me.butTabTracker.Text = "Tracker"
        '
        'butTabForms
        '
        Me.butTabForms.Margin = New System.Windows.Forms.Padding(2)
        Me.butTabForms.Name = "butTabForms"
        Me.butTabForms.Size = New System.Drawing.Size(70, 28)
        Me.butTabForms.TabIndex = 2
        Me.butTabForms.Text = "Forms"
        '
        'butTabDock
        '
        Me.butTabDock.Margin = New System.Windows.Forms.Padding(2)
        Me.butTabDock.Name = "butTabDock"
        Me.butTabDock.Size = New System.Drawing.Size(70, 28)
        Me.butTabDock.TabIndex = 3
        Me.butTabDock.Text = "Dock"
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.butReset)
        Me.panFind.Controls.Add(Me.butFind)
        Me.panFind.Controls.Add(Me.chkAuthorised)
        Me.panFind.Controls.Add(Me.chkFastTrack)
        Me.panFind.Controls.Add(Me.chkInWorkshop)
        Me.panFind.Controls.Add(Me.lstJobStatus)
        Me.panFind.Controls.Add(Me.Label19)
        Me.panFind.Controls.Add(Me.panFindDate)
        Me.panFind.Controls.Add(Me.panFindContains)
        Me.panFind.Controls.Add(Me.lstFind)
        Me.panFind.Controls.Add(Me.Label2)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(516, 62)
        Me.panFind.TabIndex = 1
        Me.panFind.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(516, 1)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Find"
        '
        'lstFind
        '
        Me.lstFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFind.Location = New System.Drawing.Point(40, 5)
        Me.lstFind.Name = "lstFind"
        Me.lstFind.Size = New System.Drawing.Size(120, 21)
        Me.lstFind.TabIndex = 2
        '
        'panFindContains
        '
        Me.panFindContains.Controls.Add(Me.txtFind)
        Me.panFindContains.Controls.Add(Me.Label5)
        Me.panFindContains.Location = New System.Drawing.Point(165, 3)
        Me.panFindContains.Name = "panFindContains"
        Me.panFindContains.Size = New System.Drawing.Size(220, 26)
        Me.panFindContains.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Contains"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(60, 2)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(155, 20)
        Me.txtFind.TabIndex = 1
        '
        'panFindDate
        '
        Me.panFindDate.Controls.Add(Me.lstDTTo)
        Me.panFindDate.Controls.Add(Me.Label4)
        Me.panFindDate.Controls.Add(Me.lstDTFrom)
        Me.panFindDate.Controls.Add(Me.Label3)
        Me.panFindDate.Location = New System.Drawing.Point(165, 3)
        Me.panFindDate.Name = "panFindDate"
        Me.panFindDate.Size = New System.Drawing.Size(260, 26)
        Me.panFindDate.TabIndex = 4
        Me.panFindDate.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "From"
        '
        'lstDTFrom
        '
        Me.lstDTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lstDTFrom.Location = New System.Drawing.Point(35, 2)
        Me.lstDTFrom.Name = "lstDTFrom"
        Me.lstDTFrom.Size = New System.Drawing.Size(95, 20)
        Me.lstDTFrom.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "To"
        '
        'lstDTTo
        '
        Me.lstDTTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lstDTTo.Location = New System.Drawing.Point(160, 2)
        Me.lstDTTo.Name = "lstDTTo"
        Me.lstDTTo.Size = New System.Drawing.Size(95, 20)
        Me.lstDTTo.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Status"
        '
        'lstJobStatus
        '
        Me.lstJobStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstJobStatus.Location = New System.Drawing.Point(45, 33)
        Me.lstJobStatus.Name = "lstJobStatus"
        Me.lstJobStatus.Size = New System.Drawing.Size(95, 21)
        Me.lstJobStatus.TabIndex = 6
        Me.lstJobStatus.Items.AddRange(New Object() {"All", "Open", "Completed", "On Hold", "Cancelled"})
        '
        'chkInWorkshop
        '
        Me.chkInWorkshop.AutoSize = True
        Me.chkInWorkshop.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkInWorkshop.Location = New System.Drawing.Point(145, 35)
        Me.chkInWorkshop.Name = "chkInWorkshop"
        Me.chkInWorkshop.TabIndex = 7
        Me.chkInWorkshop.Text = "In Workshop"
        Me.chkInWorkshop.ThreeState = True
        '
        'chkFastTrack
        '
        Me.chkFastTrack.AutoSize = True
        Me.chkFastTrack.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkFastTrack.Location = New System.Drawing.Point(240, 35)
        Me.chkFastTrack.Name = "chkFastTrack"
        Me.chkFastTrack.TabIndex = 8
        Me.chkFastTrack.Text = "Fast Track"
        Me.chkFastTrack.ThreeState = True
        '
        'chkAuthorised
        '
        Me.chkAuthorised.AutoSize = True
        Me.chkAuthorised.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkAuthorised.Location = New System.Drawing.Point(325, 35)
        Me.chkAuthorised.Name = "chkAuthorised"
        Me.chkAuthorised.TabIndex = 9
        Me.chkAuthorised.Text = "Authorised"
        Me.chkAuthorised.ThreeState = True
        '
        'butFind
        '
        Me.butFind.Location = New System.Drawing.Point(410, 32)
        Me.butFind.Name = "butFind"
        Me.butFind.Size = New System.Drawing.Size(60, 24)
        Me.butFind.TabIndex = 10
        Me.butFind.Text = "Find"
        '
        'butReset
        '
        Me.butReset.Location = New System.Drawing.Point(475, 32)
        Me.butReset.Name = "butReset"
        Me.butReset.Size = New System.Drawing.Size(60, 24)
        Me.butReset.TabIndex = 11
        Me.butReset.Text = "Reset"
        '
        'panPanel
        '
        Me.panPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPanel.Name = "panPanel"
        Me.panPanel.Size = New System.Drawing.Size(516, 616)
        Me.panPanel.TabIndex = 2
        '
        'panRight
        '
        Me.panRight.Controls.Add(Me.panJobInfo)
        Me.panRight.Controls.Add(Me.picJobInfoMask)
        Me.panRight.Controls.Add(Me.panSearchResults)
        Me.panRight.Controls.Add(Me.lblSearchStatus)
        Me.panRight.Controls.Add(Me.txtSearch)
        Me.panRight.Controls.Add(Me.lstSearchField)
        Me.panRight.Controls.Add(Me.Label10)
        Me.panRight.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panRight.BackColor = System.Drawing.Color.White
        Me.panRight.Location = New System.Drawing.Point(1280, 50)
        Me.panRight.Name = "panRight"
        Me.panRight.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.panRight.Size = New System.Drawing.Size(220, 670)
        Me.panRight.TabIndex = 2
        Me.panRight.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Search"
        '
        'lstSearchField
        '
        Me.lstSearchField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSearchField.Location = New System.Drawing.Point(5, 22)
        Me.lstSearchField.Name = "lstSearchField"
        Me.lstSearchField.Size = New System.Drawing.Size(205, 21)
        Me.lstSearchField.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(5, 48)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(205, 20)
        Me.txtSearch.TabIndex = 2
        '
        'lblSearchStatus
        '
        Me.lblSearchStatus.Location = New System.Drawing.Point(5, 74)
        Me.lblSearchStatus.Name = "lblSearchStatus"
        Me.lblSearchStatus.Size = New System.Drawing.Size(205, 18)
        Me.lblSearchStatus.TabIndex = 3
        Me.lblSearchStatus.Text = ""
        '
        'panSearchResults
        '
        Me.panSearchResults.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panSearchResults.AutoScroll = True
        Me.panSearchResults.Location = New System.Drawing.Point(5, 95)
        Me.panSearchResults.Name = "panSearchResults"
        Me.panSearchResults.Size = New System.Drawing.Size(210, 570)
        Me.panSearchResults.TabIndex = 4
        '
        'picJobInfoMask
        '
        Me.picJobInfoMask.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picJobInfoMask.Location = New System.Drawing.Point(5, 95)
        Me.picJobInfoMask.Name = "picJobInfoMask"
        Me.picJobInfoMask.Size = New System.Drawing.Size(210, 570)
        Me.picJobInfoMask.TabIndex = 5
        Me.picJobInfoMask.Visible = False
        '
        'panJobInfo
        '
        Me.panJobInfo.Controls.Add(Me.panJobInfoTabContent)
        Me.panJobInfo.Controls.Add(Me.panJobInfoTabs)
        Me.panJobInfo.Controls.Add(Me.panJobInfoPhotos)
        Me.panJobInfo.Controls.Add(Me.panJobInfoButtons)
        Me.panJobInfo.Controls.Add(Me.panJobInfoTop)
        Me.panJobInfo.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom, System.Windows.Forms.AnchorStyles)
        Me.panJobInfo.BackColor = System.Drawing.Color.White
        Me.panJobInfo.Location = New System.Drawing.Point(220, 0)
        Me.panJobInfo.Name = "panJobInfo"
        Me.panJobInfo.Size = New System.Drawing.Size(215, 670)
        Me.panJobInfo.TabIndex = 6
        '
        'panJobInfoTop
        '
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoDateOut2)
        Me.panJobInfoTop.Controls.Add(Me.Label9)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoDateOut)
        Me.panJobInfoTop.Controls.Add(Me.Label8)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoDateIn)
        Me.panJobInfoTop.Controls.Add(Me.Label6)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoRego)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoVehicle)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoCustomer)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoIsIn)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoStatus)
        Me.panJobInfoTop.Controls.Add(Me.picJobInfoLoanCar)
        Me.panJobInfoTop.Controls.Add(Me.picJobInfoAlert)
        Me.panJobInfoTop.Controls.Add(Me.lblJobInfoJobNum)
        Me.panJobInfoTop.Controls.Add(Me.butBackToSearch)
        Me.panJobInfoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panJobInfoTop.Name = "panJobInfoTop"
        Me.panJobInfoTop.Size = New System.Drawing.Size(215, 150)
        Me.panJobInfoTop.TabIndex = 0
        '
        'butBackToSearch
        '
        Me.butBackToSearch.Location = New System.Drawing.Point(0, 0)
        Me.butBackToSearch.Name = "butBackToSearch"
        Me.butBackToSearch.Size = New System.Drawing.Size(60, 24)
        Me.butBackToSearch.TabIndex = 0
        Me.butBackToSearch.Text = "< Back"
        '
        'lblJobInfoJobNum
        '
        Me.lblJobInfoJobNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobInfoJobNum.Location = New System.Drawing.Point(65, 3)
        Me.lblJobInfoJobNum.Name = "lblJobInfoJobNum"
        Me.lblJobInfoJobNum.Size = New System.Drawing.Size(100, 20)
        Me.lblJobInfoJobNum.TabIndex = 1
        Me.lblJobInfoJobNum.Text = ""
        '
        'picJobInfoAlert
        '
        Me.picJobInfoAlert.Location = New System.Drawing.Point(170, 3)
        Me.picJobInfoAlert.Name = "picJobInfoAlert"
        Me.picJobInfoAlert.Size = New System.Drawing.Size(16, 16)
        Me.picJobInfoAlert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picJobInfoAlert.TabIndex = 2
        Me.picJobInfoAlert.Visible = False
        '
        'picJobInfoLoanCar
        '
        Me.picJobInfoLoanCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picJobInfoLoanCar.Location = New System.Drawing.Point(190, 3)
        Me.picJobInfoLoanCar.Name = "picJobInfoLoanCar"
        Me.picJobInfoLoanCar.Size = New System.Drawing.Size(16, 16)
        Me.picJobInfoLoanCar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picJobInfoLoanCar.TabIndex = 3
        Me.picJobInfoLoanCar.Visible = False
        '
        'lblJobInfoStatus
        '
        Me.lblJobInfoStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobInfoStatus.Location = New System.Drawing.Point(0, 28)
        Me.lblJobInfoStatus.Name = "lblJobInfoStatus"
        Me.lblJobInfoStatus.Size = New System.Drawing.Size(120, 18)
        Me.lblJobInfoStatus.TabIndex = 4
        Me.lblJobInfoStatus.Text = ""
        '
        'lblJobInfoIsIn
        '
        Me.lblJobInfoIsIn.Location = New System.Drawing.Point(130, 28)
        Me.lblJobInfoIsIn.Name = "lblJobInfoIsIn"
        Me.lblJobInfoIsIn.Size = New System.Drawing.Size(30, 18)
        Me.lblJobInfoIsIn.TabIndex = 5
        Me.lblJobInfoIsIn.Text = "IN"
        Me.lblJobInfoIsIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJobInfoCustomer
        '
        Me.lblJobInfoCustomer.Location = New System.Drawing.Point(0, 50)
        Me.lblJobInfoCustomer.Name = "lblJobInfoCustomer"
        Me.lblJobInfoCustomer.Size = New System.Drawing.Size(210, 18)
        Me.lblJobInfoCustomer.TabIndex = 6
        Me.lblJobInfoCustomer.Text = ""
        '
        'lblJobInfoVehicle
        '
        Me.lblJobInfoVehicle.Location = New System.Drawing.Point(0, 70)
        Me.lblJobInfoVehicle.Name = "lblJobInfoVehicle"
        Me.lblJobInfoVehicle.Size = New System.Drawing.Size(210, 18)
        Me.lblJobInfoVehicle.TabIndex = 7
        Me.lblJobInfoVehicle.Text = ""
        '
        'lblJobInfoRego
        '
        Me.lblJobInfoRego.Location = New System.Drawing.Point(0, 90)
        Me.lblJobInfoRego.Name = "lblJobInfoRego"
        Me.lblJobInfoRego.Size = New System.Drawing.Size(210, 18)
        Me.lblJobInfoRego.TabIndex = 8
        Me.lblJobInfoRego.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "In:"
        '
        'lblJobInfoDateIn
        '
        Me.lblJobInfoDateIn.Location = New System.Drawing.Point(30, 112)
        Me.lblJobInfoDateIn.Name = "lblJobInfoDateIn"
        Me.lblJobInfoDateIn.Size = New System.Drawing.Size(70, 18)
        Me.lblJobInfoDateIn.TabIndex = 10
        Me.lblJobInfoDateIn.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(105, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Out:"
        '
        'lblJobInfoDateOut
        '
        Me.lblJobInfoDateOut.Location = New System.Drawing.Point(140, 112)
        Me.lblJobInfoDateOut.Name = "lblJobInfoDateOut"
        Me.lblJobInfoDateOut.Size = New System.Drawing.Size(70, 18)
        Me.lblJobInfoDateOut.TabIndex = 12
        Me.lblJobInfoDateOut.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Target:"
        '
        'lblJobInfoDateOut2
        '
        Me.lblJobInfoDateOut2.Location = New System.Drawing.Point(50, 130)
        Me.lblJobInfoDateOut2.Name = "lblJobInfoDateOut2"
        Me.lblJobInfoDateOut2.Size = New System.Drawing.Size(100, 18)
        Me.lblJobInfoDateOut2.TabIndex = 14
        Me.lblJobInfoDateOut2.Text = ""
        '
        'panJobInfoButtons
        '
        Me.panJobInfoButtons.Controls.Add(Me.butJobStatusReport)
        Me.panJobInfoButtons.Controls.Add(Me.butJobFiles)
        Me.panJobInfoButtons.Controls.Add(Me.butJobPhotos)
        Me.panJobInfoButtons.Controls.Add(Me.butJobNotes)
        Me.panJobInfoButtons.Controls.Add(Me.butJobDetails)
        Me.panJobInfoButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.panJobInfoButtons.Name = "panJobInfoButtons"
        Me.panJobInfoButtons.Size = New System.Drawing.Size(215, 36)
        Me.panJobInfoButtons.TabIndex = 1
        '
        'butJobDetails
        '
        Me.butJobDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butJobDetails.Location = New System.Drawing.Point(0, 3)
        Me.butJobDetails.Name = "butJobDetails"
        Me.butJobDetails.Size = New System.Drawing.Size(40, 30)
        Me.butJobDetails.TabIndex = 0
        Me.butJobDetails.Text = "Details"
        '
        'butJobNotes
        '
        Me.butJobNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butJobNotes.Location = New System.Drawing.Point(42, 3)
        Me.butJobNotes.Name = "butJobNotes"
        Me.butJobNotes.Size = New System.Drawing.Size(40, 30)
        Me.butJobNotes.TabIndex = 1
        Me.butJobNotes.Text = "Notes"
        '
        'butJobPhotos
        '
        Me.butJobPhotos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butJobPhotos.Location = New System.Drawing.Point(84, 3)
        Me.butJobPhotos.Name = "butJobPhotos"
        Me.butJobPhotos.Size = New System.Drawing.Size(40, 30)
        Me.butJobPhotos.TabIndex = 2
        Me.butJobPhotos.Text = "Photos"
        '
        'butJobFiles
        '
        Me.butJobFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butJobFiles.Location = New System.Drawing.Point(126, 3)
        Me.butJobFiles.Name = "butJobFiles"
        Me.butJobFiles.Size = New System.Drawing.Size(40, 30)
        Me.butJobFiles.TabIndex = 3
        Me.butJobFiles.Text = "Files"
        '
        'butJobStatusReport
        '
        Me.butJobStatusReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butJobStatusReport.Location = New System.Drawing.Point(168, 3)
        Me.butJobStatusReport.Name = "butJobStatusReport"
        Me.butJobStatusReport.Size = New System.Drawing.Size(40, 30)
        Me.butJobStatusReport.TabIndex = 4
        Me.butJobStatusReport.Text = "Report"
        '
        'panJobInfoPhotos
        '
        Me.panJobInfoPhotos.Controls.Add(Me.picThumb5)
        Me.panJobInfoPhotos.Controls.Add(Me.picThumb4)
        Me.panJobInfoPhotos.Controls.Add(Me.picThumb3)
        Me.panJobInfoPhotos.Controls.Add(Me.picThumb2)
        Me.panJobInfoPhotos.Controls.Add(Me.picThumb1)
        Me.panJobInfoPhotos.Dock = System.Windows.Forms.DockStyle.Top
        Me.panJobInfoPhotos.Name = "panJobInfoPhotos"
        Me.panJobInfoPhotos.Size = New System.Drawing.Size(215, 44)
        Me.panJobInfoPhotos.TabIndex = 2
        '
        'picThumb1
        '
        Me.picThumb1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumb1.Location = New System.Drawing.Point(0, 2)
        Me.picThumb1.Name = "picThumb1"
        Me.picThumb1.Size = New System.Drawing.Size(40, 40)
        Me.picThumb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumb1.TabIndex = 0
        Me.picThumb1.Tag = "1"
        '
        'picThumb2
        '
        Me.picThumb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumb2.Location = New System.Drawing.Point(42, 2)
        Me.picThumb2.Name = "picThumb2"
        Me.picThumb2.Size = New System.Drawing.Size(40, 40)
        Me.picThumb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumb2.TabIndex = 1
        Me.picThumb2.Tag = "2"
        '
        'picThumb3
        '
        Me.picThumb3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumb3.Location = New System.Drawing.Point(84, 2)
        Me.picThumb3.Name = "picThumb3"
        Me.picThumb3.Size = New System.Drawing.Size(40, 40)
        Me.picThumb3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumb3.TabIndex = 2
        Me.picThumb3.Tag = "3"
        '
        'picThumb4
        '
        Me.picThumb4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumb4.Location = New System.Drawing.Point(126, 2)
        Me.picThumb4.Name = "picThumb4"
        Me.picThumb4.Size = New System.Drawing.Size(40, 40)
        Me.picThumb4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumb4.TabIndex = 3
        Me.picThumb4.Tag = "4"
        '
        'picThumb5
        '
        Me.picThumb5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumb5.Location = New System.Drawing.Point(168, 2)
        Me.picThumb5.Name = "picThumb5"
        Me.picThumb5.Size = New System.Drawing.Size(40, 40)
        Me.picThumb5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumb5.TabIndex = 4
        Me.picThumb5.Tag = "5"
        '
        'panJobInfoTabs
        '
        Me.panJobInfoTabs.Controls.Add(Me.butTabJobInfoForms)
        Me.panJobInfoTabs.Controls.Add(Me.lblTabJobInfoDivider)
        Me.panJobInfoTabs.Controls.Add(Me.butTabJobInfoTasks)
        Me.panJobInfoTabs.Dock = System.Windows.Forms.DockStyle.Top
        Me.panJobInfoTabs.Name = "panJobInfoTabs"
        Me.panJobInfoTabs.Size = New System.Drawing.Size(215, 30)
        Me.panJobInfoTabs.TabIndex = 3
        '
        'butTabJobInfoTasks
        '
        Me.butTabJobInfoTasks.Location = New System.Drawing.Point(0, 2)
        Me.butTabJobInfoTasks.Name = "butTabJobInfoTasks"
        Me.butTabJobInfoTasks.Size = New System.Drawing.Size(80, 26)
        Me.butTabJobInfoTasks.TabIndex = 0
        Me.butTabJobInfoTasks.Text = "Tasks"
        '
        'lblTabJobInfoDivider
        '
        Me.lblTabJobInfoDivider.BackColor = System.Drawing.Color.LightGray
        Me.lblTabJobInfoDivider.Location = New System.Drawing.Point(82, 4)
        Me.lblTabJobInfoDivider.Name = "lblTabJobInfoDivider"
        Me.lblTabJobInfoDivider.Size = New System.Drawing.Size(1, 22)
        Me.lblTabJobInfoDivider.TabIndex = 1
        Me.lblTabJobInfoDivider.Text = ""
        '
        'butTabJobInfoForms
        '
        Me.butTabJobInfoForms.Location = New System.Drawing.Point(86, 2)
        Me.butTabJobInfoForms.Name = "butTabJobInfoForms"
        Me.butTabJobInfoForms.Size = New System.Drawing.Size(80, 26)
        Me.butTabJobInfoForms.TabIndex = 2
        Me.butTabJobInfoForms.Text = "Forms"
        '
        'panJobInfoTabContent
        '
        Me.panJobInfoTabContent.Controls.Add(Me.lblLoading)
        Me.panJobInfoTabContent.Controls.Add(Me.JobTasks)
        Me.panJobInfoTabContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panJobInfoTabContent.Name = "panJobInfoTabContent"
        Me.panJobInfoTabContent.Size = New System.Drawing.Size(215, 410)
        Me.panJobInfoTabContent.TabIndex = 4
        '
        'JobTasks
        '
        Me.JobTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JobTasks.Name = "JobTasks"
        Me.JobTasks.Size = New System.Drawing.Size(215, 410)
        Me.JobTasks.TabIndex = 0
        '
        'lblLoading
        '
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(5, 5)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.TabIndex = 1
        Me.lblLoading.Text = "Loading..."
        Me.lblLoading.Visible = False
        '
        'panTaskInfo
        '
        Me.panTaskInfo.Controls.Add(Me.lblInfoNotes)
        Me.panTaskInfo.Controls.Add(Me.panTaskInfoForms)
        Me.panTaskInfo.Controls.Add(Me.panFlagBottom)
        Me.panTaskInfo.Controls.Add(Me.panFlagTop)
        Me.panTaskInfo.Controls.Add(Me.panInfoMid)
        Me.panTaskInfo.Controls.Add(Me.panInfoTop)
        Me.panTaskInfo.BackColor = System.Drawing.Color.White
        Me.panTaskInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTaskInfo.Location = New System.Drawing.Point(300, 200)
        Me.panTaskInfo.Name = "panTaskInfo"
        Me.panTaskInfo.Size = New System.Drawing.Size(280, 240)
        Me.panTaskInfo.TabIndex = 3
        Me.panTaskInfo.Visible = False
        '
        'panInfoTop
        '
        Me.panInfoTop.Controls.Add(Me.lblInfoInsurer)
        Me.panInfoTop.Controls.Add(Me.lblInfoRego)
        Me.panInfoTop.Controls.Add(Me.picInfoLoanCar)
        Me.panInfoTop.Controls.Add(Me.lblInfoIsIn)
        Me.panInfoTop.Controls.Add(Me.lblInfoJobNum)
        Me.panInfoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panInfoTop.Name = "panInfoTop"
        Me.panInfoTop.Size = New System.Drawing.Size(278, 44)
        Me.panInfoTop.TabIndex = 0
        '
        'lblInfoJobNum
        '
        Me.lblInfoJobNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoJobNum.Location = New System.Drawing.Point(5, 3)
        Me.lblInfoJobNum.Name = "lblInfoJobNum"
        Me.lblInfoJobNum.Size = New System.Drawing.Size(150, 18)
        Me.lblInfoJobNum.TabIndex = 0
        Me.lblInfoJobNum.Text = ""
        '
        'lblInfoIsIn
        '
        Me.lblInfoIsIn.Location = New System.Drawing.Point(160, 3)
        Me.lblInfoIsIn.Name = "lblInfoIsIn"
        Me.lblInfoIsIn.Size = New System.Drawing.Size(28, 18)
        Me.lblInfoIsIn.TabIndex = 1
        Me.lblInfoIsIn.Text = "IN"
        Me.lblInfoIsIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picInfoLoanCar
        '
        Me.picInfoLoanCar.Location = New System.Drawing.Point(195, 3)
        Me.picInfoLoanCar.Name = "picInfoLoanCar"
        Me.picInfoLoanCar.Size = New System.Drawing.Size(16, 16)
        Me.picInfoLoanCar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInfoLoanCar.TabIndex = 2
        Me.picInfoLoanCar.Visible = False
        '
        'lblInfoRego
        '
        Me.lblInfoRego.Location = New System.Drawing.Point(5, 22)
        Me.lblInfoRego.Name = "lblInfoRego"
        Me.lblInfoRego.Size = New System.Drawing.Size(150, 18)
        Me.lblInfoRego.TabIndex = 3
        Me.lblInfoRego.Text = ""
        '
        'lblInfoInsurer
        '
        Me.lblInfoInsurer.Location = New System.Drawing.Point(160, 22)
        Me.lblInfoInsurer.Name = "lblInfoInsurer"
        Me.lblInfoInsurer.Size = New System.Drawing.Size(113, 18)
        Me.lblInfoInsurer.TabIndex = 4
        Me.lblInfoInsurer.Text = ""
        Me.lblInfoInsurer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panInfoMid
        '
        Me.panInfoMid.Controls.Add(Me.lblInfoRecorded)
        Me.panInfoMid.Controls.Add(Me.Label13)
        Me.panInfoMid.Controls.Add(Me.lblInfoHours)
        Me.panInfoMid.Controls.Add(Me.Label11)
        Me.panInfoMid.Controls.Add(Me.lblInfoDateOut2)
        Me.panInfoMid.Controls.Add(Me.Label7)
        Me.panInfoMid.Controls.Add(Me.lblInfoDateOut)
        Me.panInfoMid.Controls.Add(Me.Label18)
        Me.panInfoMid.Controls.Add(Me.lblInfoDateIn)
        Me.panInfoMid.Controls.Add(Me.Label15)
        Me.panInfoMid.Controls.Add(Me.lblInfoVehicle)
        Me.panInfoMid.Controls.Add(Me.lblInfoCustomer)
        Me.panInfoMid.Dock = System.Windows.Forms.DockStyle.Top
        Me.panInfoMid.Name = "panInfoMid"
        Me.panInfoMid.Size = New System.Drawing.Size(278, 134)
        Me.panInfoMid.TabIndex = 1
        '
        'lblInfoCustomer
        '
        Me.lblInfoCustomer.Location = New System.Drawing.Point(5, 2)
        Me.lblInfoCustomer.Name = "lblInfoCustomer"
        Me.lblInfoCustomer.Size = New System.Drawing.Size(268, 18)
        Me.lblInfoCustomer.TabIndex = 0
        Me.lblInfoCustomer.Text = ""
        '
        'lblInfoVehicle
        '
        Me.lblInfoVehicle.Location = New System.Drawing.Point(5, 20)
        Me.lblInfoVehicle.Name = "lblInfoVehicle"
        Me.lblInfoVehicle.Size = New System.Drawing.Size(268, 18)
        Me.lblInfoVehicle.TabIndex = 1
        Me.lblInfoVehicle.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Date In:"
        '
        'lblInfoDateIn
        '
        Me.lblInfoDateIn.Location = New System.Drawing.Point(85, 42)
        Me.lblInfoDateIn.Name = "lblInfoDateIn"
        Me.lblInfoDateIn.Size = New System.Drawing.Size(188, 18)
        Me.lblInfoDateIn.TabIndex = 3
        Me.lblInfoDateIn.Text = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Date Out:"
        '
        'lblInfoDateOut
        '
        Me.lblInfoDateOut.Location = New System.Drawing.Point(85, 60)
        Me.lblInfoDateOut.Name = "lblInfoDateOut"
        Me.lblInfoDateOut.Size = New System.Drawing.Size(188, 18)
        Me.lblInfoDateOut.TabIndex = 5
        Me.lblInfoDateOut.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Target Out:"
        '
        'lblInfoDateOut2
        '
        Me.lblInfoDateOut2.Location = New System.Drawing.Point(85, 78)
        Me.lblInfoDateOut2.Name = "lblInfoDateOut2"
        Me.lblInfoDateOut2.Size = New System.Drawing.Size(188, 18)
        Me.lblInfoDateOut2.TabIndex = 7
        Me.lblInfoDateOut2.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Hours:"
        '
        'lblInfoHours
        '
        Me.lblInfoHours.Location = New System.Drawing.Point(85, 96)
        Me.lblInfoHours.Name = "lblInfoHours"
        Me.lblInfoHours.Size = New System.Drawing.Size(188, 18)
        Me.lblInfoHours.TabIndex = 9
        Me.lblInfoHours.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Recorded:"
        '
        'lblInfoRecorded
        '
        Me.lblInfoRecorded.Location = New System.Drawing.Point(85, 114)
        Me.lblInfoRecorded.Name = "lblInfoRecorded"
        Me.lblInfoRecorded.Size = New System.Drawing.Size(188, 18)
        Me.lblInfoRecorded.TabIndex = 11
        Me.lblInfoRecorded.Text = ""
        '
        'panFlagTop
        '
        Me.panFlagTop.Controls.Add(Me.lblFlagTopDT)
        Me.panFlagTop.Controls.Add(Me.lblFlagTopLabel)
        Me.panFlagTop.Controls.Add(Me.picFlagTop)
        Me.panFlagTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFlagTop.Name = "panFlagTop"
        Me.panFlagTop.Size = New System.Drawing.Size(278, 21)
        Me.panFlagTop.TabIndex = 2
        '
        'picFlagTop
        '
        Me.picFlagTop.Location = New System.Drawing.Point(5, 3)
        Me.picFlagTop.Name = "picFlagTop"
        Me.picFlagTop.Size = New System.Drawing.Size(14, 14)
        Me.picFlagTop.TabIndex = 0
        '
        'lblFlagTopLabel
        '
        Me.lblFlagTopLabel.Location = New System.Drawing.Point(22, 3)
        Me.lblFlagTopLabel.Name = "lblFlagTopLabel"
        Me.lblFlagTopLabel.Size = New System.Drawing.Size(150, 16)
        Me.lblFlagTopLabel.TabIndex = 1
        Me.lblFlagTopLabel.Text = ""
        '
        'lblFlagTopDT
        '
        Me.lblFlagTopDT.Location = New System.Drawing.Point(175, 3)
        Me.lblFlagTopDT.Name = "lblFlagTopDT"
        Me.lblFlagTopDT.Size = New System.Drawing.Size(100, 16)
        Me.lblFlagTopDT.TabIndex = 2
        Me.lblFlagTopDT.Text = ""
        '
        'panFlagBottom
        '
        Me.panFlagBottom.Controls.Add(Me.lblFlagBottomDT)
        Me.panFlagBottom.Controls.Add(Me.lblFlagBottomLabel)
        Me.panFlagBottom.Controls.Add(Me.picFlagBottom)
        Me.panFlagBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFlagBottom.Name = "panFlagBottom"
        Me.panFlagBottom.Size = New System.Drawing.Size(278, 21)
        Me.panFlagBottom.TabIndex = 3
        '
        'picFlagBottom
        '
        Me.picFlagBottom.Location = New System.Drawing.Point(5, 3)
        Me.picFlagBottom.Name = "picFlagBottom"
        Me.picFlagBottom.Size = New System.Drawing.Size(14, 14)
        Me.picFlagBottom.TabIndex = 0
        '
        'lblFlagBottomLabel
        '
        Me.lblFlagBottomLabel.Location = New System.Drawing.Point(22, 3)
        Me.lblFlagBottomLabel.Name = "lblFlagBottomLabel"
        Me.lblFlagBottomLabel.Size = New System.Drawing.Size(150, 16)
        Me.lblFlagBottomLabel.TabIndex = 1
        Me.lblFlagBottomLabel.Text = ""
        '
        'lblFlagBottomDT
        '
        Me.lblFlagBottomDT.Location = New System.Drawing.Point(175, 3)
        Me.lblFlagBottomDT.Name = "lblFlagBottomDT"
        Me.lblFlagBottomDT.Size = New System.Drawing.Size(100, 16)
        Me.lblFlagBottomDT.TabIndex = 2
        Me.lblFlagBottomDT.Text = ""
        '
        'panTaskInfoForms
        '
        Me.panTaskInfoForms.AutoSize = True
        Me.panTaskInfoForms.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTaskInfoForms.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.panTaskInfoForms.Name = "panTaskInfoForms"
        Me.panTaskInfoForms.Size = New System.Drawing.Size(278, 0)
        Me.panTaskInfoForms.TabIndex = 4
        '
        'lblInfoNotes
        '
        Me.lblInfoNotes.AutoSize = True
        Me.lblInfoNotes.Location = New System.Drawing.Point(5, 224)
        Me.lblInfoNotes.MaximumSize = New System.Drawing.Size(268, 0)
        Me.lblInfoNotes.Name = "lblInfoNotes"
        Me.lblInfoNotes.TabIndex = 5
        Me.lblInfoNotes.Text = ""
        '
        'panPhotos
        '
        Me.panPhotos.Controls.Add(Me.picVehicle2)
        Me.panPhotos.Controls.Add(Me.picVehicle1)
        Me.panPhotos.BackColor = System.Drawing.Color.White
        Me.panPhotos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPhotos.Location = New System.Drawing.Point(300, 200)
        Me.panPhotos.Name = "panPhotos"
        Me.panPhotos.Size = New System.Drawing.Size(330, 130)
        Me.panPhotos.TabIndex = 4
        Me.panPhotos.Visible = False
        '
        'picVehicle1
        '
        Me.picVehicle1.AllowDrop = True
        Me.picVehicle1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVehicle1.Location = New System.Drawing.Point(5, 5)
        Me.picVehicle1.Name = "picVehicle1"
        Me.picVehicle1.Size = New System.Drawing.Size(155, 118)
        Me.picVehicle1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picVehicle1.TabIndex = 0
        '
        'picVehicle2
        '
        Me.picVehicle2.AllowDrop = True
        Me.picVehicle2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVehicle2.Location = New System.Drawing.Point(168, 5)
        Me.picVehicle2.Name = "picVehicle2"
        Me.picVehicle2.Size = New System.Drawing.Size(155, 118)
        Me.picVehicle2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picVehicle2.TabIndex = 1
        '
        'picArrow
        '
        Me.picArrow.BackColor = System.Drawing.Color.White
        Me.picArrow.Image = New System.Drawing.Bitmap(20, 10)
        Me.picArrow.Location = New System.Drawing.Point(300, 330)
        Me.picArrow.Name = "picArrow"
        Me.picArrow.Size = New System.Drawing.Size(20, 10)
        Me.picArrow.TabIndex = 5
        Me.picArrow.Visible = False
        '
        'panSelDate
        '
        Me.panSelDate.Controls.Add(Me.lblSelDaysDiff)
        Me.panSelDate.Controls.Add(Me.lblSelDate)
        Me.panSelDate.BackColor = System.Drawing.Color.LightYellow
        Me.panSelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSelDate.Location = New System.Drawing.Point(540, 50)
        Me.panSelDate.Name = "panSelDate"
        Me.panSelDate.Size = New System.Drawing.Size(200, 50)
        Me.panSelDate.TabIndex = 6
        Me.panSelDate.Visible = False
        '
        'lblSelDate
        '
        Me.lblSelDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDate.Name = "lblSelDate"
        Me.lblSelDate.Size = New System.Drawing.Size(198, 24)
        Me.lblSelDate.TabIndex = 0
        Me.lblSelDate.Text = ""
        Me.lblSelDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelDaysDiff
        '
        Me.lblSelDaysDiff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelDaysDiff.Name = "lblSelDaysDiff"
        Me.lblSelDaysDiff.Size = New System.Drawing.Size(198, 24)
        Me.lblSelDaysDiff.TabIndex = 1
        Me.lblSelDaysDiff.Text = ""
        Me.lblSelDaysDiff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'calPicker
        '
        Me.calPicker.Location = New System.Drawing.Point(540, 90)
        Me.calPicker.Name = "calPicker"
        Me.calPicker.Size = New System.Drawing.Size(230, 200)
        Me.calPicker.TabIndex = 7
        Me.calPicker.Visible = False
        '
        'panStats
        '
        Me.panStats.Controls.Add(Me.grdStats)
        Me.panStats.Controls.Add(Me.lblStatsClickToClose)
        Me.panStats.BackColor = System.Drawing.Color.White
        Me.panStats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panStats.Location = New System.Drawing.Point(5, 10)
        Me.panStats.Name = "panStats"
        Me.panStats.Padding = New System.Windows.Forms.Padding(3)
        Me.panStats.Size = New System.Drawing.Size(600, 220)
        Me.panStats.TabIndex = 8
        Me.panStats.Visible = False
        '
        'lblStatsClickToClose
        '
        Me.lblStatsClickToClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatsClickToClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatsClickToClose.Name = "lblStatsClickToClose"
        Me.lblStatsClickToClose.Size = New System.Drawing.Size(592, 18)
        Me.lblStatsClickToClose.TabIndex = 0
        Me.lblStatsClickToClose.Text = "Click here to close"
        Me.lblStatsClickToClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdStats
        '
        Me.grdStats.AllowUserToAddRows = False
        Me.grdStats.AllowUserToDeleteRows = False
        Me.grdStats.BackgroundColor = System.Drawing.Color.White
        Me.grdStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStats.Name = "grdStats"
        Me.grdStats.ReadOnly = True
        Me.grdStats.RowHeadersVisible = False
        Me.grdStats.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdStats.Size = New System.Drawing.Size(592, 194)
        Me.grdStats.TabIndex = 1
        '
        'lblNotifications
        '
        Me.lblNotifications.AutoSize = True
        Me.lblNotifications.BackColor = System.Drawing.Color.Red
        Me.lblNotifications.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNotifications.ForeColor = System.Drawing.Color.White
        Me.lblNotifications.Location = New System.Drawing.Point(0, 2)
        Me.lblNotifications.Name = "lblNotifications"
        Me.lblNotifications.TabIndex = 9
        Me.lblNotifications.Text = "0"
        Me.lblNotifications.Visible = False
        '
        'TaskContextMenu
        '
        Me.TaskContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailsMenuItem, Me.PhotosMenuItem, Me.JobNotesMenuItem, Me.JobMenuItem, Me.eFormsMenuItem, Me.TaskMenuDividerDetails, Me.ClockTaskMenuItem, Me.MarkAsCompletedMenuItem, Me.InWorkshopMenuItem, Me.ReadyForPickupMenuItem, Me.SendTrackMyCarMenuItem, Me.FlagMenuItem, Me.TaskMenuDividerSplit, Me.SplitMenuItem, Me.MergeSelectedTasksMenuItem, Me.TaskMenuDividerPush, Me.PushAllTasksMenuItem, Me.StackTasksMenuItem, Me.DockMenuItem, Me.TaskMenuDividerRemove, Me.HideTaskMenu, Me.DeleteTaskMenu})
        Me.TaskContextMenu.Name = "TaskContextMenu"
        Me.TaskContextMenu.Size = New System.Drawing.Size(240, 400)
        '
        'DetailsMenuItem
        '
        Me.DetailsMenuItem.Name = "DetailsMenuItem"
        Me.DetailsMenuItem.Text = "Task Details"
        '
        'PhotosMenuItem
        '
        Me.PhotosMenuItem.Name = "PhotosMenuItem"
        Me.PhotosMenuItem.Text = "Photos"
        '
        'JobNotesMenuItem
        '
        Me.JobNotesMenuItem.Name = "JobNotesMenuItem"
        Me.JobNotesMenuItem.Text = "Job Notes"
        '
        'JobMenuItem
        '
        Me.JobMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobDetailsMenuItem, Me.JobOverviewMenuItem, Me.JobStatusReportMenuItem, Me.JobFormsMenuItem})
        Me.JobMenuItem.Name = "JobMenuItem"
        Me.JobMenuItem.Text = "Job"
        '
        'JobDetailsMenuItem
        '
        Me.JobDetailsMenuItem.Name = "JobDetailsMenuItem"
        Me.JobDetailsMenuItem.Text = "Job Details"
        '
        'JobOverviewMenuItem
        '
        Me.JobOverviewMenuItem.Name = "JobOverviewMenuItem"
        Me.JobOverviewMenuItem.Text = "Job Overview"
        '
        'JobStatusReportMenuItem
        '
        Me.JobStatusReportMenuItem.Name = "JobStatusReportMenuItem"
        Me.JobStatusReportMenuItem.Text = "Job Status Report"
        '
        'JobFormsMenuItem
        '
        Me.JobFormsMenuItem.Name = "JobFormsMenuItem"
        Me.JobFormsMenuItem.Text = "Job Forms"
        '
        'eFormsMenuItem
        '
        Me.eFormsMenuItem.Name = "eFormsMenuItem"
        Me.eFormsMenuItem.Text = "Forms"
        '
        'TaskMenuDividerDetails
        '
        Me.TaskMenuDividerDetails.Name = "TaskMenuDividerDetails"
        '
        'ClockTaskMenuItem
        '
        Me.ClockTaskMenuItem.Name = "ClockTaskMenuItem"
        Me.ClockTaskMenuItem.Tag = "ON"
        Me.ClockTaskMenuItem.Text = "Clock-On"
        '
        'MarkAsCompletedMenuItem
        '
        Me.MarkAsCompletedMenuItem.Name = "MarkAsCompletedMenuItem"
        Me.MarkAsCompletedMenuItem.Text = "Mark as Completed"
        '
        'InWorkshopMenuItem
        '
        Me.InWorkshopMenuItem.Name = "InWorkshopMenuItem"
        Me.InWorkshopMenuItem.Text = "In Workshop"
        '
        'ReadyForPickupMenuItem
        '
        Me.ReadyForPickupMenuItem.Name = "ReadyForPickupMenuItem"
        Me.ReadyForPickupMenuItem.Text = "Ready for Pickup"
        '
        'SendTrackMyCarMenuItem
        '
        Me.SendTrackMyCarMenuItem.Name = "SendTrackMyCarMenuItem"
        Me.SendTrackMyCarMenuItem.Text = "Send Track My Car"
        '
        'FlagMenuItem
        '
        Me.FlagMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlagTopMenuItem, Me.FlagBottomMenuItem, Me.ToolStripMenuItem4, Me.ManageFlagsMenuItem})
        Me.FlagMenuItem.Name = "FlagMenuItem"
        Me.FlagMenuItem.Text = "Flag"
        '
        'FlagTopMenuItem
        '
        Me.FlagTopMenuItem.Name = "FlagTopMenuItem"
        Me.FlagTopMenuItem.Text = "Top Flag"
        '
        'FlagBottomMenuItem
        '
        Me.FlagBottomMenuItem.Name = "FlagBottomMenuItem"
        Me.FlagBottomMenuItem.Text = "Bottom Flag"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ManageFlagsMenuItem
        '
        Me.ManageFlagsMenuItem.Name = "ManageFlagsMenuItem"
        Me.ManageFlagsMenuItem.Text = "Manage Flags"
        '
        'TaskMenuDividerSplit
        '
        Me.TaskMenuDividerSplit.Name = "TaskMenuDividerSplit"
        '
        'SplitMenuItem
        '
        Me.SplitMenuItem.Name = "SplitMenuItem"
        Me.SplitMenuItem.Text = "Split"
        '
        'MergeSelectedTasksMenuItem
        '
        Me.MergeSelectedTasksMenuItem.Name = "MergeSelectedTasksMenuItem"
        Me.MergeSelectedTasksMenuItem.Text = "Merge Selected Tasks"
        '
        'TaskMenuDividerPush
        '
        Me.TaskMenuDividerPush.Name = "TaskMenuDividerPush"
        '
        'PushAllTasksMenuItem
        '
        Me.PushAllTasksMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PushForwardFromStartOfDayMenuItem, Me.PushForwardFromThisTaskMenuItem})
        Me.PushAllTasksMenuItem.Name = "PushAllTasksMenuItem"
        Me.PushAllTasksMenuItem.Text = "Push Tasks Forward"
        '
        'PushForwardFromStartOfDayMenuItem
        '
        Me.PushForwardFromStartOfDayMenuItem.Name = "PushForwardFromStartOfDayMenuItem"
        Me.PushForwardFromStartOfDayMenuItem.Text = "From Start of Day"
        '
        'PushForwardFromThisTaskMenuItem
        '
        Me.PushForwardFromThisTaskMenuItem.Name = "PushForwardFromThisTaskMenuItem"
        Me.PushForwardFromThisTaskMenuItem.Text = "From This Task"
        '
        'StackTasksMenuItem
        '
        Me.StackTasksMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StackTasksBeforeThisTaskMenuItem, Me.StackTasksAfterThisTaskMenuItem})
        Me.StackTasksMenuItem.Name = "StackTasksMenuItem"
        Me.StackTasksMenuItem.Text = "Stack Tasks"
        '
        'StackTasksBeforeThisTaskMenuItem
        '
        Me.StackTasksBeforeThisTaskMenuItem.Name = "StackTasksBeforeThisTaskMenuItem"
        Me.StackTasksBeforeThisTaskMenuItem.Text = "Before This Task"
        '
        'StackTasksAfterThisTaskMenuItem
        '
        Me.StackTasksAfterThisTaskMenuItem.Name = "StackTasksAfterThisTaskMenuItem"
        Me.StackTasksAfterThisTaskMenuItem.Text = "After This Task"
        '
        'DockMenuItem
        '
        Me.DockMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DockThisTaskMenuItem, Me.DockAllTasksForThisDayMenuItem, Me.DockAllTasksForThisJobMenuItem})
        Me.DockMenuItem.Name = "DockMenuItem"
        Me.DockMenuItem.Text = "Dock"
        '
        'DockThisTaskMenuItem
        '
        Me.DockThisTaskMenuItem.Name = "DockThisTaskMenuItem"
        Me.DockThisTaskMenuItem.Text = "This Task"
        '
        'DockAllTasksForThisDayMenuItem
        '
        Me.DockAllTasksForThisDayMenuItem.Name = "DockAllTasksForThisDayMenuItem"
        Me.DockAllTasksForThisDayMenuItem.Text = "All Tasks for This Day"
        '
        'DockAllTasksForThisJobMenuItem
        '
        Me.DockAllTasksForThisJobMenuItem.Name = "DockAllTasksForThisJobMenuItem"
        Me.DockAllTasksForThisJobMenuItem.Text = "All Tasks for This Job"
        '
        'TaskMenuDividerRemove
        '
        Me.TaskMenuDividerRemove.Name = "TaskMenuDividerRemove"
        '
        'HideTaskMenu
        '
        Me.HideTaskMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideTaskMenuItem, Me.HideSelectedTasksMenuItem, Me.HideTasksForThisJobMenuItem})
        Me.HideTaskMenu.Name = "HideTaskMenu"
        Me.HideTaskMenu.Text = "Hide"
        '
        'HideTaskMenuItem
        '
        Me.HideTaskMenuItem.Name = "HideTaskMenuItem"
        Me.HideTaskMenuItem.Text = "This Task"
        '
        'HideSelectedTasksMenuItem
        '
        Me.HideSelectedTasksMenuItem.Name = "HideSelectedTasksMenuItem"
        Me.HideSelectedTasksMenuItem.Text = "Selected Tasks"
        '
        'HideTasksForThisJobMenuItem
        '
        Me.HideTasksForThisJobMenuItem.Name = "HideTasksForThisJobMenuItem"
        Me.HideTasksForThisJobMenuItem.Text = "All Tasks for This Job"
        '
        'DeleteTaskMenu
        '
        Me.DeleteTaskMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteTaskMenuItem, Me.DeleteSelectedTasksMenuItem, Me.TaskMenuDividerDelete1, Me.DeleteTasksForThisJobMenuItem, Me.DeleteAdminTasksForThisJobMenuItem, Me.DeleteProductionTasksForThisJobMenuItem, Me.TaskMenuDividerDelete2, Me.DeleteTasksForThisDayMenuItem})
        Me.DeleteTaskMenu.Name = "DeleteTaskMenu"
        Me.DeleteTaskMenu.Text = "Delete"
        '
        'DeleteTaskMenuItem
        '
        Me.DeleteTaskMenuItem.Name = "DeleteTaskMenuItem"
        Me.DeleteTaskMenuItem.Text = "This Task"
        '
        'DeleteSelectedTasksMenuItem
        '
        Me.DeleteSelectedTasksMenuItem.Name = "DeleteSelectedTasksMenuItem"
        Me.DeleteSelectedTasksMenuItem.Text = "Selected Tasks"
        '
        'TaskMenuDividerDelete1
        '
        Me.TaskMenuDividerDelete1.Name = "TaskMenuDividerDelete1"
        '
        'DeleteTasksForThisJobMenuItem
        '
        Me.DeleteTasksForThisJobMenuItem.Name = "DeleteTasksForThisJobMenuItem"
        Me.DeleteTasksForThisJobMenuItem.Text = "All Tasks for This Job"
        '
        'DeleteAdminTasksForThisJobMenuItem
        '
        Me.DeleteAdminTasksForThisJobMenuItem.Name = "DeleteAdminTasksForThisJobMenuItem"
        Me.DeleteAdminTasksForThisJobMenuItem.Text = "Admin Tasks for This Job"
        '
        'DeleteProductionTasksForThisJobMenuItem
        '
        Me.DeleteProductionTasksForThisJobMenuItem.Name = "DeleteProductionTasksForThisJobMenuItem"
        Me.DeleteProductionTasksForThisJobMenuItem.Text = "Production Tasks for This Job"
        '
        'TaskMenuDividerDelete2
        '
        Me.TaskMenuDividerDelete2.Name = "TaskMenuDividerDelete2"
        '
        'DeleteTasksForThisDayMenuItem
        '
        Me.DeleteTasksForThisDayMenuItem.Name = "DeleteTasksForThisDayMenuItem"
        Me.DeleteTasksForThisDayMenuItem.Text = "All Tasks for This Day"
        '
        'EmployeeContextMenu
        '
        Me.EmployeeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeStatsMenuItem, Me.AttendanceNotesMenuItem, Me.ClockAttendanceMenuItem, Me.NCTaskMenuItem, Me.ClockoffNCTaskMenuItem, Me.EmployeeMenuSeperator, Me.PropertiesToolStripMenuItem})
        Me.EmployeeContextMenu.Name = "EmployeeContextMenu"
        Me.EmployeeContextMenu.Size = New System.Drawing.Size(220, 160)
        '
        'EmployeeStatsMenuItem
        '
        Me.EmployeeStatsMenuItem.Name = "EmployeeStatsMenuItem"
        Me.EmployeeStatsMenuItem.Text = "Employee Statistics"
        '
        'AttendanceNotesMenuItem
        '
        Me.AttendanceNotesMenuItem.Name = "AttendanceNotesMenuItem"
        Me.AttendanceNotesMenuItem.Text = "Attendance Notes"
        '
        'ClockAttendanceMenuItem
        '
        Me.ClockAttendanceMenuItem.Name = "ClockAttendanceMenuItem"
        Me.ClockAttendanceMenuItem.Tag = "ON"
        Me.ClockAttendanceMenuItem.Text = "Clock-On Attendance"
        '
        'NCTaskMenuItem
        '
        Me.NCTaskMenuItem.Name = "NCTaskMenuItem"
        Me.NCTaskMenuItem.Text = "Clock-On Non-Chargeable Task"
        '
        'ClockoffNCTaskMenuItem
        '
        Me.ClockoffNCTaskMenuItem.Name = "ClockoffNCTaskMenuItem"
        Me.ClockoffNCTaskMenuItem.Text = "Clock-Off Non-Chargeable Task"
        '
        'EmployeeMenuSeperator
        '
        Me.EmployeeMenuSeperator.Name = "EmployeeMenuSeperator"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'MoreMenu
        '
        Me.MoreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilterMenuItem, Me.SettingsMenuItem, Me.ReportsToolStripMenuItem, Me.SendSMSMenuItem, Me.ToolStripMenuItem2, Me.ShowJobInfoPanelMenuItem, Me.ShowTaskInfoPopupMenuItem, Me.ShowPreviewPhotosMenuItem})
        Me.MoreMenu.Name = "MoreMenu"
        Me.MoreMenu.Size = New System.Drawing.Size(220, 180)
        '
        'FilterMenuItem
        '
        Me.FilterMenuItem.Name = "FilterMenuItem"
        Me.FilterMenuItem.Text = "Filter Employees"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.SettingsMenuItem.Text = "Board Settings"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'SendSMSMenuItem
        '
        Me.SendSMSMenuItem.Name = "SendSMSMenuItem"
        Me.SendSMSMenuItem.Text = "Send SMS"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ShowJobInfoPanelMenuItem
        '
        Me.ShowJobInfoPanelMenuItem.Name = "ShowJobInfoPanelMenuItem"
        Me.ShowJobInfoPanelMenuItem.Text = "Show Job Info Panel"
        '
        'ShowTaskInfoPopupMenuItem
        '
        Me.ShowTaskInfoPopupMenuItem.Name = "ShowTaskInfoPopupMenuItem"
        Me.ShowTaskInfoPopupMenuItem.Text = "Show Task Info Popup"
        '
        'ShowPreviewPhotosMenuItem
        '
        Me.ShowPreviewPhotosMenuItem.Name = "ShowPreviewPhotosMenuItem"
        Me.ShowPreviewPhotosMenuItem.Text = "Show Preview Photos"
        '
        'ViewMenu
        '
        Me.ViewMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.View1DayMenuItem, Me.View2DaysMenuItem, Me.View3DaysMenuItem, Me.ToolStripSeparator3, Me.View1WMenuItem, Me.View2WMenuItem, Me.View3WMenuItem, Me.ToolStripSeparator4, Me.ViewShrinkToFitMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(160, 170)
        '
        'View1DayMenuItem
        '
        Me.View1DayMenuItem.Name = "View1DayMenuItem"
        Me.View1DayMenuItem.Tag = "1"
        Me.View1DayMenuItem.Text = "1 Day"
        '
        'View2DaysMenuItem
        '
        Me.View2DaysMenuItem.Name = "View2DaysMenuItem"
        Me.View2DaysMenuItem.Tag = "2"
        Me.View2DaysMenuItem.Text = "2 Days"
        '
        'View3DaysMenuItem
        '
        Me.View3DaysMenuItem.Name = "View3DaysMenuItem"
        Me.View3DaysMenuItem.Tag = "3"
        Me.View3DaysMenuItem.Text = "3 Days"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'View1WMenuItem
        '
        Me.View1WMenuItem.Name = "View1WMenuItem"
        Me.View1WMenuItem.Tag = "7"
        Me.View1WMenuItem.Text = "1 Week"
        '
        'View2WMenuItem
        '
        Me.View2WMenuItem.Name = "View2WMenuItem"
        Me.View2WMenuItem.Tag = "14"
        Me.View2WMenuItem.Text = "2 Weeks"
        '
        'View3WMenuItem
        '
        Me.View3WMenuItem.Name = "View3WMenuItem"
        Me.View3WMenuItem.Tag = "21"
        Me.View3WMenuItem.Text = "3 Weeks"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ViewShrinkToFitMenuItem
        '
        Me.ViewShrinkToFitMenuItem.Checked = True
        Me.ViewShrinkToFitMenuItem.Enabled = False
        Me.ViewShrinkToFitMenuItem.Name = "ViewShrinkToFitMenuItem"
        Me.ViewShrinkToFitMenuItem.Text = "Shrink to Fit"
        '
        'MenuUnplannedTask
        '
        Me.MenuUnplannedTask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SplitUnplannedTaskMenuItem, Me.ReverseUnplannedTaskMenuItem, Me.GroupSubTasksMenuItem, Me.UngroupSubTasksMenuItem, Me.ToolStripSeparator5, Me.DeleteUnplannedTaskMenuItem, Me.DeleteUnplannedAdminTasksMenuItem})
        Me.MenuUnplannedTask.Name = "MenuUnplannedTask"
        Me.MenuUnplannedTask.Size = New System.Drawing.Size(220, 140)
        '
        'SplitUnplannedTaskMenuItem
        '
        Me.SplitUnplannedTaskMenuItem.Name = "SplitUnplannedTaskMenuItem"
        Me.SplitUnplannedTaskMenuItem.Text = "Split Task"
        '
        'ReverseUnplannedTaskMenuItem
        '
        Me.ReverseUnplannedTaskMenuItem.Name = "ReverseUnplannedTaskMenuItem"
        Me.ReverseUnplannedTaskMenuItem.Text = "Reverse Split"
        '
        'GroupSubTasksMenuItem
        '
        Me.GroupSubTasksMenuItem.Name = "GroupSubTasksMenuItem"
        Me.GroupSubTasksMenuItem.Text = "Group Sub Tasks"
        '
        'UngroupSubTasksMenuItem
        '
        Me.UngroupSubTasksMenuItem.Name = "UngroupSubTasksMenuItem"
        Me.UngroupSubTasksMenuItem.Text = "Ungroup Sub Tasks"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'DeleteUnplannedTaskMenuItem
        '
        Me.DeleteUnplannedTaskMenuItem.Name = "DeleteUnplannedTaskMenuItem"
        Me.DeleteUnplannedTaskMenuItem.Text = "Delete This Task"
        '
        'DeleteUnplannedAdminTasksMenuItem
        '
        Me.DeleteUnplannedAdminTasksMenuItem.Name = "DeleteUnplannedAdminTasksMenuItem"
        Me.DeleteUnplannedAdminTasksMenuItem.Text = "Delete All Admin Tasks"
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 300000
        '
        'tmrResetInfo
        '
        Me.tmrResetInfo.Interval = 500
        '
        'tmrClosePopup
        '
        Me.tmrClosePopup.Interval = 5000
        '
        'tmrCloseTooltip
        '
        Me.tmrCloseTooltip.Interval = 10000
        '
        'tmrRefreshBoard
        '
        Me.tmrRefreshBoard.Interval = 600
        '
        'tmrRefreshDailyStats
        '
        Me.tmrRefreshDailyStats.Interval = 2000
        '
        'TooltipControls
        '
        '
        'fBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.lblNotifications)
        Me.Controls.Add(Me.panStats)
        Me.Controls.Add(Me.calPicker)
        Me.Controls.Add(Me.panSelDate)
        Me.Controls.Add(Me.picArrow)
        Me.Controls.Add(Me.panPhotos)
        Me.Controls.Add(Me.panTaskInfo)
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.splitMain)
        Me.Controls.Add(Me.panTop)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 600)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "fBoard"
        Me.Text = "Planning Board"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.panButtonTable.ResumeLayout(False)
        Me.panButtonTable.PerformLayout()
        Me.tblStats.ResumeLayout(False)
        Me.tblStats.PerformLayout()
        Me.panDateNav.ResumeLayout(False)
        Me.panDateNav.PerformLayout()
        Me.panView.ResumeLayout(False)
        Me.panView.PerformLayout()
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.panPlannerTop.ResumeLayout(False)
        Me.panPlannerTop.PerformLayout()
        Me.panPlannerTopTabs.ResumeLayout(False)
        Me.panPlannerTopTabs.PerformLayout()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.panFindContains.ResumeLayout(False)
        Me.panFindContains.PerformLayout()
        Me.panFindDate.ResumeLayout(False)
        Me.panFindDate.PerformLayout()
        Me.panRight.ResumeLayout(False)
        Me.panRight.PerformLayout()
        CType(Me.picJobInfoMask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panJobInfo.ResumeLayout(False)
        Me.panJobInfo.PerformLayout()
        Me.panJobInfoTop.ResumeLayout(False)
        Me.panJobInfoTop.PerformLayout()
        CType(Me.picJobInfoAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJobInfoLoanCar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panJobInfoButtons.ResumeLayout(False)
        Me.panJobInfoButtons.PerformLayout()
        Me.panJobInfoPhotos.ResumeLayout(False)
        Me.panJobInfoPhotos.PerformLayout()
        CType(Me.picThumb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThumb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThumb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThumb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThumb5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panJobInfoTabs.ResumeLayout(False)
        Me.panJobInfoTabs.PerformLayout()
        Me.panJobInfoTabContent.ResumeLayout(False)
        Me.panJobInfoTabContent.PerformLayout()
        Me.panTaskInfo.ResumeLayout(False)
        Me.panTaskInfo.PerformLayout()
        Me.panInfoTop.ResumeLayout(False)
        Me.panInfoTop.PerformLayout()
        CType(Me.picInfoLoanCar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfoMid.ResumeLayout(False)
        Me.panInfoMid.PerformLayout()
        Me.panFlagTop.ResumeLayout(False)
        Me.panFlagTop.PerformLayout()
        CType(Me.picFlagTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFlagBottom.ResumeLayout(False)
        Me.panFlagBottom.PerformLayout()
        CType(Me.picFlagBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPhotos.ResumeLayout(False)
        Me.panPhotos.PerformLayout()
        CType(Me.picVehicle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVehicle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelDate.ResumeLayout(False)
        Me.panSelDate.PerformLayout()
        Me.panStats.ResumeLayout(False)
        Me.panStats.PerformLayout()
        CType(Me.grdStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TaskContextMenu.ResumeLayout(False)
        Me.EmployeeContextMenu.ResumeLayout(False)
        Me.MoreMenu.ResumeLayout(False)
        Me.ViewMenu.ResumeLayout(False)
        Me.MenuUnplannedTask.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
