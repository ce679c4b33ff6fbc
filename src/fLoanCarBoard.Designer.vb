<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLoanCarBoard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fLoanCarBoard))
        Me.panTop = New System.Windows.Forms.Panel()
        Me.butChangeView = New PPControls.MetroButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butRefresh = New PPControls.MetroButton()
        Me.butSchedule = New PPControls.MetroButton()
        Me.butManageLoanCars = New PPControls.MetroButton()
        Me.butSearch = New PPControls.MetroButton()
        Me.panDateNav = New System.Windows.Forms.Panel()
        Me.butToday = New PPControls.MetroButton()
        Me.butNextDay = New PPControls.MetroButton()
        Me.butNextPeriod = New PPControls.MetroButton()
        Me.butBackPeriod = New PPControls.MetroButton()
        Me.butBackDay = New PPControls.MetroButton()
        Me.panSelDate = New System.Windows.Forms.Panel()
        Me.lblSelDaysDiff = New System.Windows.Forms.Label()
        Me.lblSelDate = New System.Windows.Forms.Label()
        Me.tmrRefreshBoard = New System.Windows.Forms.Timer(Me.components)
        Me.panTaskInfo = New System.Windows.Forms.Panel()
        Me.panFlagBottom = New System.Windows.Forms.Panel()
        Me.lblFlagBottomDT = New System.Windows.Forms.Label()
        Me.picFlagBottom = New System.Windows.Forms.PictureBox()
        Me.lblFlagBottomLabel = New System.Windows.Forms.Label()
        Me.panFlagTop = New System.Windows.Forms.Panel()
        Me.lblFlagTopDT = New System.Windows.Forms.Label()
        Me.picFlagTop = New System.Windows.Forms.PictureBox()
        Me.lblFlagTopLabel = New System.Windows.Forms.Label()
        Me.lblInfoNotes = New System.Windows.Forms.Label()
        Me.panInfoMid = New System.Windows.Forms.Panel()
        Me.lblInfoCharge = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblInfoJobNum = New System.Windows.Forms.Label()
        Me.lblInfoCustomer = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblInfoVehicle = New System.Windows.Forms.Label()
        Me.lblInfoRego = New System.Windows.Forms.Label()
        Me.panInfoTop = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblInfoReturn = New System.Windows.Forms.Label()
        Me.lblInfoIsIn = New System.Windows.Forms.Label()
        Me.lblInfoPickup = New System.Windows.Forms.Label()
        Me.tmrClosePopupInfo = New System.Windows.Forms.Timer(Me.components)
        Me.TooltipControls = New System.Windows.Forms.ToolTip(Me.components)
        Me.panRight = New System.Windows.Forms.Panel()
        Me.lblSearchStatus = New System.Windows.Forms.Label()
        Me.panSearchResults = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.MenuSchedule = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ScheduleItemLoaned = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScheduleItemDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScheduleItemService = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScheduleItemUnavailable = New System.Windows.Forms.ToolStripMenuItem()
        Me.Board = New PPControls.Board()
        Me.Legend = New PPControls.Legend()
        Me.Header = New PPControls.Header()
        Me.TaskContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarkAsCompletedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlagBottomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManageFlagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuDividerRemove = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrResetInfo = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCloseTooltip = New System.Windows.Forms.Timer(Me.components)
        Me.ViewMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.View1WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View2WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View3WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.View4WMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panTop.SuspendLayout()
        Me.panDateNav.SuspendLayout()
        Me.panSelDate.SuspendLayout()
        Me.panTaskInfo.SuspendLayout()
        Me.panFlagBottom.SuspendLayout()
        CType(Me.picFlagBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFlagTop.SuspendLayout()
        CType(Me.picFlagTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfoMid.SuspendLayout()
        Me.panInfoTop.SuspendLayout()
        Me.panRight.SuspendLayout()
        Me.MenuSchedule.SuspendLayout()
        Me.TaskContextMenu.SuspendLayout()
        Me.ViewMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.DarkOrchid
        Me.panTop.Controls.Add(Me.butChangeView)
        Me.panTop.Controls.Add(Me.Label2)
        Me.panTop.Controls.Add(Me.butRefresh)
        Me.panTop.Controls.Add(Me.butSchedule)
        Me.panTop.Controls.Add(Me.butManageLoanCars)
        Me.panTop.Controls.Add(Me.butSearch)
        Me.panTop.Controls.Add(Me.panDateNav)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(844, 55)
        Me.panTop.TabIndex = 0
        '
        'butChangeView
        '
        Me.butChangeView.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butChangeView.AlignmentOffsetX = 8
        Me.butChangeView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butChangeView.BackColor = System.Drawing.Color.DarkOrchid
        Me.butChangeView.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butChangeView.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butChangeView.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butChangeView.BorderSize = 2.0!
        Me.butChangeView.ClickBackColor = System.Drawing.Color.Empty
        Me.butChangeView.ClickBorderColor = System.Drawing.Color.White
        Me.butChangeView.ClickForeColor = System.Drawing.Color.Empty
        Me.butChangeView.DisabledBackColor = System.Drawing.Color.Empty
        Me.butChangeView.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butChangeView.DisabledForeColor = System.Drawing.Color.Empty
        Me.butChangeView.DisabledOpacity = 35.0!
        Me.butChangeView.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butChangeView.FocusBorderColor = System.Drawing.Color.Empty
        Me.butChangeView.FocusForeColor = System.Drawing.Color.Empty
        Me.butChangeView.Font = New System.Drawing.Font("Open Sans", 18.0!, System.Drawing.FontStyle.Bold)
        Me.butChangeView.ForeColor = System.Drawing.Color.White
        Me.butChangeView.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butChangeView.HoverBorderColor = System.Drawing.Color.Empty
        Me.butChangeView.HoverForeColor = System.Drawing.Color.Empty
        Me.butChangeView.Icon = Nothing
        Me.butChangeView.IconScaling = 100
        Me.butChangeView.InvertIconColours = False
        Me.butChangeView.Location = New System.Drawing.Point(661, 5)
        Me.butChangeView.Margin = New System.Windows.Forms.Padding(4)
        Me.butChangeView.Name = "butChangeView"
        Me.butChangeView.Selected = False
        Me.butChangeView.Size = New System.Drawing.Size(70, 42)
        Me.butChangeView.TabIndex = 7
        Me.butChangeView.Text = "2w"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Plum
        Me.Label2.Location = New System.Drawing.Point(618, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "View"
        '
        'butRefresh
        '
        Me.butRefresh.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butRefresh.AlignmentOffsetX = 8
        Me.butRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefresh.BackColor = System.Drawing.Color.DarkOrchid
        Me.butRefresh.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butRefresh.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butRefresh.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butRefresh.BorderSize = 2.0!
        Me.butRefresh.ClickBackColor = System.Drawing.Color.Empty
        Me.butRefresh.ClickBorderColor = System.Drawing.Color.White
        Me.butRefresh.ClickForeColor = System.Drawing.Color.Empty
        Me.butRefresh.DisabledBackColor = System.Drawing.Color.Empty
        Me.butRefresh.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butRefresh.DisabledForeColor = System.Drawing.Color.Empty
        Me.butRefresh.DisabledOpacity = 35.0!
        Me.butRefresh.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butRefresh.FocusBorderColor = System.Drawing.Color.Empty
        Me.butRefresh.FocusForeColor = System.Drawing.Color.Empty
        Me.butRefresh.Font = New System.Drawing.Font("Open Sans", 18.0!, System.Drawing.FontStyle.Bold)
        Me.butRefresh.ForeColor = System.Drawing.Color.White
        Me.butRefresh.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butRefresh.HoverBorderColor = System.Drawing.Color.Empty
        Me.butRefresh.HoverForeColor = System.Drawing.Color.Empty
        Me.butRefresh.Icon = Nothing
        Me.butRefresh.IconScaling = 100
        Me.butRefresh.InvertIconColours = False
        Me.butRefresh.Location = New System.Drawing.Point(739, 5)
        Me.butRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Selected = False
        Me.butRefresh.Size = New System.Drawing.Size(42, 42)
        Me.butRefresh.TabIndex = 4
        Me.butRefresh.Text = "R"
        '
        'butSchedule
        '
        Me.butSchedule.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butSchedule.AlignmentOffsetX = 8
        Me.butSchedule.BackColor = System.Drawing.Color.DarkOrchid
        Me.butSchedule.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butSchedule.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butSchedule.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butSchedule.BorderSize = 2.0!
        Me.butSchedule.ClickBackColor = System.Drawing.Color.Empty
        Me.butSchedule.ClickBorderColor = System.Drawing.Color.White
        Me.butSchedule.ClickForeColor = System.Drawing.Color.Empty
        Me.butSchedule.DisabledBackColor = System.Drawing.Color.Empty
        Me.butSchedule.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butSchedule.DisabledForeColor = System.Drawing.Color.Empty
        Me.butSchedule.DisabledOpacity = 35.0!
        Me.butSchedule.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butSchedule.FocusBorderColor = System.Drawing.Color.Empty
        Me.butSchedule.FocusForeColor = System.Drawing.Color.Empty
        Me.butSchedule.ForeColor = System.Drawing.Color.White
        Me.butSchedule.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butSchedule.HoverBorderColor = System.Drawing.Color.Empty
        Me.butSchedule.HoverForeColor = System.Drawing.Color.Empty
        Me.butSchedule.Icon = My.Resources.Resources.add2
        Me.butSchedule.IconScaling = 100
        Me.butSchedule.InvertIconColours = False
        Me.butSchedule.Location = New System.Drawing.Point(13, 5)
        Me.butSchedule.Margin = New System.Windows.Forms.Padding(4)
        Me.butSchedule.Name = "butSchedule"
        Me.butSchedule.Selected = False
        Me.butSchedule.Size = New System.Drawing.Size(106, 42)
        Me.butSchedule.TabIndex = 0
        Me.butSchedule.Text = "Schedule"
        '
        'butManageLoanCars
        '
        Me.butManageLoanCars.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butManageLoanCars.AlignmentOffsetX = 8
        Me.butManageLoanCars.BackColor = System.Drawing.Color.DarkOrchid
        Me.butManageLoanCars.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butManageLoanCars.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butManageLoanCars.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butManageLoanCars.BorderSize = 2.0!
        Me.butManageLoanCars.ClickBackColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.ClickBorderColor = System.Drawing.Color.White
        Me.butManageLoanCars.ClickForeColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.DisabledBackColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.DisabledForeColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.DisabledOpacity = 35.0!
        Me.butManageLoanCars.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butManageLoanCars.FocusBorderColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.FocusForeColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.ForeColor = System.Drawing.Color.White
        Me.butManageLoanCars.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butManageLoanCars.HoverBorderColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.HoverForeColor = System.Drawing.Color.Empty
        Me.butManageLoanCars.Icon = My.Resources.Resources.car
        Me.butManageLoanCars.IconScaling = 100
        Me.butManageLoanCars.InvertIconColours = False
        Me.butManageLoanCars.Location = New System.Drawing.Point(127, 5)
        Me.butManageLoanCars.Margin = New System.Windows.Forms.Padding(4)
        Me.butManageLoanCars.Name = "butManageLoanCars"
        Me.butManageLoanCars.Selected = False
        Me.butManageLoanCars.Size = New System.Drawing.Size(103, 42)
        Me.butManageLoanCars.TabIndex = 2
        Me.butManageLoanCars.Text = "Manage"
        '
        'butSearch
        '
        Me.butSearch.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butSearch.AlignmentOffsetX = 8
        Me.butSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSearch.BackColor = System.Drawing.Color.DarkOrchid
        Me.butSearch.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butSearch.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butSearch.BorderShape = PPControls.MetroButton.BorderShapeValues.Square
        Me.butSearch.BorderSize = 2.0!
        Me.butSearch.ClickBackColor = System.Drawing.Color.Empty
        Me.butSearch.ClickBorderColor = System.Drawing.Color.White
        Me.butSearch.ClickForeColor = System.Drawing.Color.Empty
        Me.butSearch.DisabledBackColor = System.Drawing.Color.Empty
        Me.butSearch.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butSearch.DisabledForeColor = System.Drawing.Color.Empty
        Me.butSearch.DisabledOpacity = 35.0!
        Me.butSearch.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butSearch.FocusBorderColor = System.Drawing.Color.Empty
        Me.butSearch.FocusForeColor = System.Drawing.Color.Empty
        Me.butSearch.ForeColor = System.Drawing.Color.White
        Me.butSearch.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butSearch.HoverBorderColor = System.Drawing.Color.Empty
        Me.butSearch.HoverForeColor = System.Drawing.Color.Empty
        Me.butSearch.Icon = My.Resources.Resources.search
        Me.butSearch.IconScaling = 100
        Me.butSearch.InvertIconColours = False
        Me.butSearch.Location = New System.Drawing.Point(789, 5)
        Me.butSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Selected = False
        Me.butSearch.Size = New System.Drawing.Size(42, 42)
        Me.butSearch.TabIndex = 3
        Me.butSearch.Text = Nothing
        '
        'panDateNav
        '
        Me.panDateNav.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.panDateNav.Controls.Add(Me.butToday)
        Me.panDateNav.Controls.Add(Me.butNextDay)
        Me.panDateNav.Controls.Add(Me.butNextPeriod)
        Me.panDateNav.Controls.Add(Me.butBackPeriod)
        Me.panDateNav.Controls.Add(Me.butBackDay)
        Me.panDateNav.Location = New System.Drawing.Point(305, 0)
        Me.panDateNav.Name = "panDateNav"
        Me.panDateNav.Size = New System.Drawing.Size(232, 55)
        Me.panDateNav.TabIndex = 1
        '
        'butToday
        '
        Me.butToday.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butToday.AlignmentOffsetX = 8
        Me.butToday.BackColor = System.Drawing.Color.DarkOrchid
        Me.butToday.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butToday.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butToday.BorderShape = PPControls.MetroButton.BorderShapeValues.None
        Me.butToday.BorderSize = 2.0!
        Me.butToday.ClickBackColor = System.Drawing.Color.Empty
        Me.butToday.ClickBorderColor = System.Drawing.Color.White
        Me.butToday.ClickForeColor = System.Drawing.Color.Empty
        Me.butToday.DisabledBackColor = System.Drawing.Color.Empty
        Me.butToday.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butToday.DisabledForeColor = System.Drawing.Color.Empty
        Me.butToday.DisabledOpacity = 35.0!
        Me.butToday.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butToday.FocusBorderColor = System.Drawing.Color.Empty
        Me.butToday.FocusForeColor = System.Drawing.Color.Empty
        Me.butToday.Font = New System.Drawing.Font("Open Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butToday.ForeColor = System.Drawing.Color.White
        Me.butToday.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butToday.HoverBorderColor = System.Drawing.Color.Empty
        Me.butToday.HoverForeColor = System.Drawing.Color.Empty
        Me.butToday.Icon = Nothing
        Me.butToday.IconScaling = 100
        Me.butToday.InvertIconColours = False
        Me.butToday.Location = New System.Drawing.Point(92, 5)
        Me.butToday.Margin = New System.Windows.Forms.Padding(4)
        Me.butToday.Name = "butToday"
        Me.butToday.Selected = False
        Me.butToday.Size = New System.Drawing.Size(42, 42)
        Me.butToday.TabIndex = 2
        Me.butToday.Text = "T"
        '
        'butNextDay
        '
        Me.butNextDay.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butNextDay.AlignmentOffsetX = 8
        Me.butNextDay.BackColor = System.Drawing.Color.DarkOrchid
        Me.butNextDay.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butNextDay.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butNextDay.BorderShape = PPControls.MetroButton.BorderShapeValues.None
        Me.butNextDay.BorderSize = 2.0!
        Me.butNextDay.ClickBackColor = System.Drawing.Color.Empty
        Me.butNextDay.ClickBorderColor = System.Drawing.Color.White
        Me.butNextDay.ClickForeColor = System.Drawing.Color.Empty
        Me.butNextDay.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNextDay.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNextDay.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNextDay.DisabledOpacity = 35.0!
        Me.butNextDay.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butNextDay.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNextDay.FocusForeColor = System.Drawing.Color.Empty
        Me.butNextDay.ForeColor = System.Drawing.Color.White
        Me.butNextDay.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butNextDay.HoverBorderColor = System.Drawing.Color.Empty
        Me.butNextDay.HoverForeColor = System.Drawing.Color.Empty
        Me.butNextDay.Icon = My.Resources.Resources.arrow_next
        Me.butNextDay.IconScaling = 100
        Me.butNextDay.InvertIconColours = False
        Me.butNextDay.Location = New System.Drawing.Point(138, 5)
        Me.butNextDay.Margin = New System.Windows.Forms.Padding(4)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Selected = False
        Me.butNextDay.Size = New System.Drawing.Size(42, 42)
        Me.butNextDay.TabIndex = 3
        Me.butNextDay.Text = Nothing
        '
        'butNextPeriod
        '
        Me.butNextPeriod.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butNextPeriod.AlignmentOffsetX = 8
        Me.butNextPeriod.BackColor = System.Drawing.Color.DarkOrchid
        Me.butNextPeriod.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butNextPeriod.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butNextPeriod.BorderShape = PPControls.MetroButton.BorderShapeValues.None
        Me.butNextPeriod.BorderSize = 2.0!
        Me.butNextPeriod.ClickBackColor = System.Drawing.Color.Empty
        Me.butNextPeriod.ClickBorderColor = System.Drawing.Color.White
        Me.butNextPeriod.ClickForeColor = System.Drawing.Color.Empty
        Me.butNextPeriod.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNextPeriod.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNextPeriod.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNextPeriod.DisabledOpacity = 35.0!
        Me.butNextPeriod.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butNextPeriod.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNextPeriod.FocusForeColor = System.Drawing.Color.Empty
        Me.butNextPeriod.ForeColor = System.Drawing.Color.White
        Me.butNextPeriod.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butNextPeriod.HoverBorderColor = System.Drawing.Color.Empty
        Me.butNextPeriod.HoverForeColor = System.Drawing.Color.Empty
        Me.butNextPeriod.Icon = My.Resources.Resources.arrow_next2
        Me.butNextPeriod.IconScaling = 100
        Me.butNextPeriod.InvertIconColours = False
        Me.butNextPeriod.Location = New System.Drawing.Point(184, 5)
        Me.butNextPeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.butNextPeriod.Name = "butNextPeriod"
        Me.butNextPeriod.Selected = False
        Me.butNextPeriod.Size = New System.Drawing.Size(42, 42)
        Me.butNextPeriod.TabIndex = 4
        Me.butNextPeriod.Text = Nothing
        '
        'butBackPeriod
        '
        Me.butBackPeriod.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butBackPeriod.AlignmentOffsetX = 8
        Me.butBackPeriod.BackColor = System.Drawing.Color.DarkOrchid
        Me.butBackPeriod.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butBackPeriod.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butBackPeriod.BorderShape = PPControls.MetroButton.BorderShapeValues.None
        Me.butBackPeriod.BorderSize = 2.0!
        Me.butBackPeriod.ClickBackColor = System.Drawing.Color.Empty
        Me.butBackPeriod.ClickBorderColor = System.Drawing.Color.White
        Me.butBackPeriod.ClickForeColor = System.Drawing.Color.Empty
        Me.butBackPeriod.DisabledBackColor = System.Drawing.Color.Empty
        Me.butBackPeriod.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butBackPeriod.DisabledForeColor = System.Drawing.Color.Empty
        Me.butBackPeriod.DisabledOpacity = 35.0!
        Me.butBackPeriod.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butBackPeriod.FocusBorderColor = System.Drawing.Color.Empty
        Me.butBackPeriod.FocusForeColor = System.Drawing.Color.Empty
        Me.butBackPeriod.ForeColor = System.Drawing.Color.White
        Me.butBackPeriod.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butBackPeriod.HoverBorderColor = System.Drawing.Color.Empty
        Me.butBackPeriod.HoverForeColor = System.Drawing.Color.Empty
        Me.butBackPeriod.Icon = My.Resources.Resources.arrow_back2
        Me.butBackPeriod.IconScaling = 100
        Me.butBackPeriod.InvertIconColours = False
        Me.butBackPeriod.Location = New System.Drawing.Point(0, 5)
        Me.butBackPeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.butBackPeriod.Name = "butBackPeriod"
        Me.butBackPeriod.Selected = False
        Me.butBackPeriod.Size = New System.Drawing.Size(42, 42)
        Me.butBackPeriod.TabIndex = 0
        Me.butBackPeriod.Text = Nothing
        '
        'butBackDay
        '
        Me.butBackDay.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butBackDay.AlignmentOffsetX = 8
        Me.butBackDay.BackColor = System.Drawing.Color.DarkOrchid
        Me.butBackDay.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butBackDay.BorderColor = System.Drawing.Color.MediumOrchid
        Me.butBackDay.BorderShape = PPControls.MetroButton.BorderShapeValues.None
        Me.butBackDay.BorderSize = 2.0!
        Me.butBackDay.ClickBackColor = System.Drawing.Color.Empty
        Me.butBackDay.ClickBorderColor = System.Drawing.Color.White
        Me.butBackDay.ClickForeColor = System.Drawing.Color.Empty
        Me.butBackDay.DisabledBackColor = System.Drawing.Color.Empty
        Me.butBackDay.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butBackDay.DisabledForeColor = System.Drawing.Color.Empty
        Me.butBackDay.DisabledOpacity = 35.0!
        Me.butBackDay.FocusBackColor = System.Drawing.Color.MediumOrchid
        Me.butBackDay.FocusBorderColor = System.Drawing.Color.Empty
        Me.butBackDay.FocusForeColor = System.Drawing.Color.Empty
        Me.butBackDay.ForeColor = System.Drawing.Color.White
        Me.butBackDay.HoverBackColor = System.Drawing.Color.MediumOrchid
        Me.butBackDay.HoverBorderColor = System.Drawing.Color.Empty
        Me.butBackDay.HoverForeColor = System.Drawing.Color.Empty
        Me.butBackDay.Icon = My.Resources.Resources.arrow_back
        Me.butBackDay.IconScaling = 100
        Me.butBackDay.InvertIconColours = False
        Me.butBackDay.Location = New System.Drawing.Point(46, 5)
        Me.butBackDay.Margin = New System.Windows.Forms.Padding(4)
        Me.butBackDay.Name = "butBackDay"
        Me.butBackDay.Selected = False
        Me.butBackDay.Size = New System.Drawing.Size(42, 42)
        Me.butBackDay.TabIndex = 1
        Me.butBackDay.Text = Nothing
        '
        'panSelDate
        '
        Me.panSelDate.AllowDrop = True
        Me.panSelDate.BackColor = System.Drawing.Color.DimGray
        Me.panSelDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSelDate.Controls.Add(Me.lblSelDaysDiff)
        Me.panSelDate.Controls.Add(Me.lblSelDate)
        Me.panSelDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panSelDate.ForeColor = System.Drawing.Color.White
        Me.panSelDate.Location = New System.Drawing.Point(33, 488)
        Me.panSelDate.Name = "panSelDate"
        Me.panSelDate.Size = New System.Drawing.Size(259, 49)
        Me.panSelDate.TabIndex = 20
        Me.panSelDate.Visible = False
        '
        'lblSelDaysDiff
        '
        Me.lblSelDaysDiff.AutoSize = True
        Me.lblSelDaysDiff.BackColor = System.Drawing.Color.Transparent
        Me.lblSelDaysDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDaysDiff.Location = New System.Drawing.Point(10, 16)
        Me.lblSelDaysDiff.Name = "lblSelDaysDiff"
        Me.lblSelDaysDiff.Size = New System.Drawing.Size(58, 16)
        Me.lblSelDaysDiff.TabIndex = 1
        Me.lblSelDaysDiff.Text = "+ 3 days"
        '
        'lblSelDate
        '
        Me.lblSelDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSelDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelDate.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDate.Location = New System.Drawing.Point(0, 0)
        Me.lblSelDate.Name = "lblSelDate"
        Me.lblSelDate.Size = New System.Drawing.Size(259, 49)
        Me.lblSelDate.TabIndex = 0
        Me.lblSelDate.Text = "Fri, 9 Dec 2011"
        Me.lblSelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrRefreshBoard
        '
        Me.tmrRefreshBoard.Interval = 1000
        '
        'panTaskInfo
        '
        Me.panTaskInfo.BackColor = System.Drawing.Color.White
        Me.panTaskInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTaskInfo.Controls.Add(Me.panFlagBottom)
        Me.panTaskInfo.Controls.Add(Me.panFlagTop)
        Me.panTaskInfo.Controls.Add(Me.lblInfoNotes)
        Me.panTaskInfo.Controls.Add(Me.panInfoMid)
        Me.panTaskInfo.Controls.Add(Me.panInfoTop)
        Me.panTaskInfo.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panTaskInfo.ForeColor = System.Drawing.Color.White
        Me.panTaskInfo.Location = New System.Drawing.Point(46, 300)
        Me.panTaskInfo.Name = "panTaskInfo"
        Me.panTaskInfo.Size = New System.Drawing.Size(263, 178)
        Me.panTaskInfo.TabIndex = 28
        '
        'panFlagBottom
        '
        Me.panFlagBottom.BackColor = System.Drawing.Color.White
        Me.panFlagBottom.Controls.Add(Me.lblFlagBottomDT)
        Me.panFlagBottom.Controls.Add(Me.picFlagBottom)
        Me.panFlagBottom.Controls.Add(Me.lblFlagBottomLabel)
        Me.panFlagBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFlagBottom.Location = New System.Drawing.Point(0, 134)
        Me.panFlagBottom.Name = "panFlagBottom"
        Me.panFlagBottom.Size = New System.Drawing.Size(261, 21)
        Me.panFlagBottom.TabIndex = 20
        '
        'lblFlagBottomDT
        '
        Me.lblFlagBottomDT.ForeColor = System.Drawing.Color.DimGray
        Me.lblFlagBottomDT.Location = New System.Drawing.Point(156, 2)
        Me.lblFlagBottomDT.Name = "lblFlagBottomDT"
        Me.lblFlagBottomDT.Size = New System.Drawing.Size(104, 16)
        Me.lblFlagBottomDT.TabIndex = 3
        Me.lblFlagBottomDT.Text = "..."
        Me.lblFlagBottomDT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picFlagBottom
        '
        Me.picFlagBottom.BackColor = System.Drawing.Color.LightCoral
        Me.picFlagBottom.Image = CType(resources.GetObject("picFlagBottom.Image"), System.Drawing.Image)
        Me.picFlagBottom.Location = New System.Drawing.Point(2, 2)
        Me.picFlagBottom.Name = "picFlagBottom"
        Me.picFlagBottom.Size = New System.Drawing.Size(16, 16)
        Me.picFlagBottom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFlagBottom.TabIndex = 2
        Me.picFlagBottom.TabStop = False
        '
        'lblFlagBottomLabel
        '
        Me.lblFlagBottomLabel.AutoSize = True
        Me.lblFlagBottomLabel.ForeColor = System.Drawing.Color.Black
        Me.lblFlagBottomLabel.Location = New System.Drawing.Point(20, 3)
        Me.lblFlagBottomLabel.Name = "lblFlagBottomLabel"
        Me.lblFlagBottomLabel.Size = New System.Drawing.Size(16, 15)
        Me.lblFlagBottomLabel.TabIndex = 1
        Me.lblFlagBottomLabel.Text = "..."
        '
        'panFlagTop
        '
        Me.panFlagTop.BackColor = System.Drawing.Color.White
        Me.panFlagTop.Controls.Add(Me.lblFlagTopDT)
        Me.panFlagTop.Controls.Add(Me.picFlagTop)
        Me.panFlagTop.Controls.Add(Me.lblFlagTopLabel)
        Me.panFlagTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFlagTop.Location = New System.Drawing.Point(0, 113)
        Me.panFlagTop.Name = "panFlagTop"
        Me.panFlagTop.Size = New System.Drawing.Size(261, 21)
        Me.panFlagTop.TabIndex = 19
        '
        'lblFlagTopDT
        '
        Me.lblFlagTopDT.ForeColor = System.Drawing.Color.DimGray
        Me.lblFlagTopDT.Location = New System.Drawing.Point(153, 2)
        Me.lblFlagTopDT.Name = "lblFlagTopDT"
        Me.lblFlagTopDT.Size = New System.Drawing.Size(107, 16)
        Me.lblFlagTopDT.TabIndex = 3
        Me.lblFlagTopDT.Text = "..."
        Me.lblFlagTopDT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picFlagTop
        '
        Me.picFlagTop.BackColor = System.Drawing.Color.LightCoral
        Me.picFlagTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlagTop.Image = CType(resources.GetObject("picFlagTop.Image"), System.Drawing.Image)
        Me.picFlagTop.Location = New System.Drawing.Point(2, 2)
        Me.picFlagTop.Name = "picFlagTop"
        Me.picFlagTop.Size = New System.Drawing.Size(16, 16)
        Me.picFlagTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFlagTop.TabIndex = 2
        Me.picFlagTop.TabStop = False
        '
        'lblFlagTopLabel
        '
        Me.lblFlagTopLabel.AutoSize = True
        Me.lblFlagTopLabel.ForeColor = System.Drawing.Color.Black
        Me.lblFlagTopLabel.Location = New System.Drawing.Point(20, 3)
        Me.lblFlagTopLabel.Name = "lblFlagTopLabel"
        Me.lblFlagTopLabel.Size = New System.Drawing.Size(16, 15)
        Me.lblFlagTopLabel.TabIndex = 1
        Me.lblFlagTopLabel.Text = "..."
        '
        'lblInfoNotes
        '
        Me.lblInfoNotes.AutoSize = True
        Me.lblInfoNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblInfoNotes.Location = New System.Drawing.Point(0, 158)
        Me.lblInfoNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfoNotes.MaximumSize = New System.Drawing.Size(262, 0)
        Me.lblInfoNotes.Name = "lblInfoNotes"
        Me.lblInfoNotes.Size = New System.Drawing.Size(37, 15)
        Me.lblInfoNotes.TabIndex = 17
        Me.lblInfoNotes.Text = "Notes"
        '
        'panInfoMid
        '
        Me.panInfoMid.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.panInfoMid.Controls.Add(Me.lblInfoCharge)
        Me.panInfoMid.Controls.Add(Me.Label1)
        Me.panInfoMid.Controls.Add(Me.Label11)
        Me.panInfoMid.Controls.Add(Me.lblInfoJobNum)
        Me.panInfoMid.Controls.Add(Me.lblInfoCustomer)
        Me.panInfoMid.Controls.Add(Me.Label15)
        Me.panInfoMid.Controls.Add(Me.lblInfoVehicle)
        Me.panInfoMid.Controls.Add(Me.lblInfoRego)
        Me.panInfoMid.Dock = System.Windows.Forms.DockStyle.Top
        Me.panInfoMid.Location = New System.Drawing.Point(0, 43)
        Me.panInfoMid.Name = "panInfoMid"
        Me.panInfoMid.Size = New System.Drawing.Size(261, 70)
        Me.panInfoMid.TabIndex = 18
        '
        'lblInfoCharge
        '
        Me.lblInfoCharge.AutoSize = True
        Me.lblInfoCharge.ForeColor = System.Drawing.Color.Black
        Me.lblInfoCharge.Location = New System.Drawing.Point(174, 20)
        Me.lblInfoCharge.Name = "lblInfoCharge"
        Me.lblInfoCharge.Size = New System.Drawing.Size(19, 15)
        Me.lblInfoCharge.TabIndex = 16
        Me.lblInfoCharge.Text = "---"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(125, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Charge"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(3, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Job #"
        '
        'lblInfoJobNum
        '
        Me.lblInfoJobNum.AutoSize = True
        Me.lblInfoJobNum.ForeColor = System.Drawing.Color.Black
        Me.lblInfoJobNum.Location = New System.Drawing.Point(42, 3)
        Me.lblInfoJobNum.Name = "lblInfoJobNum"
        Me.lblInfoJobNum.Size = New System.Drawing.Size(19, 15)
        Me.lblInfoJobNum.TabIndex = 5
        Me.lblInfoJobNum.Text = "---"
        '
        'lblInfoCustomer
        '
        Me.lblInfoCustomer.AutoSize = True
        Me.lblInfoCustomer.ForeColor = System.Drawing.Color.Black
        Me.lblInfoCustomer.Location = New System.Drawing.Point(3, 34)
        Me.lblInfoCustomer.Name = "lblInfoCustomer"
        Me.lblInfoCustomer.Size = New System.Drawing.Size(66, 15)
        Me.lblInfoCustomer.TabIndex = 14
        Me.lblInfoCustomer.Text = "CUSTOMER"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(125, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Rego"
        '
        'lblInfoVehicle
        '
        Me.lblInfoVehicle.AutoSize = True
        Me.lblInfoVehicle.ForeColor = System.Drawing.Color.Black
        Me.lblInfoVehicle.Location = New System.Drawing.Point(3, 49)
        Me.lblInfoVehicle.Name = "lblInfoVehicle"
        Me.lblInfoVehicle.Size = New System.Drawing.Size(50, 15)
        Me.lblInfoVehicle.TabIndex = 12
        Me.lblInfoVehicle.Text = "VEHICLE"
        '
        'lblInfoRego
        '
        Me.lblInfoRego.AutoSize = True
        Me.lblInfoRego.ForeColor = System.Drawing.Color.Black
        Me.lblInfoRego.Location = New System.Drawing.Point(174, 3)
        Me.lblInfoRego.Name = "lblInfoRego"
        Me.lblInfoRego.Size = New System.Drawing.Size(19, 15)
        Me.lblInfoRego.TabIndex = 9
        Me.lblInfoRego.Text = "---"
        '
        'panInfoTop
        '
        Me.panInfoTop.BackColor = System.Drawing.Color.DarkOrchid
        Me.panInfoTop.Controls.Add(Me.Label7)
        Me.panInfoTop.Controls.Add(Me.lblInfoReturn)
        Me.panInfoTop.Controls.Add(Me.lblInfoIsIn)
        Me.panInfoTop.Controls.Add(Me.lblInfoPickup)
        Me.panInfoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panInfoTop.Location = New System.Drawing.Point(0, 0)
        Me.panInfoTop.Name = "panInfoTop"
        Me.panInfoTop.Size = New System.Drawing.Size(261, 43)
        Me.panInfoTop.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "To"
        '
        'lblInfoReturn
        '
        Me.lblInfoReturn.AutoSize = True
        Me.lblInfoReturn.ForeColor = System.Drawing.Color.White
        Me.lblInfoReturn.Location = New System.Drawing.Point(42, 21)
        Me.lblInfoReturn.Name = "lblInfoReturn"
        Me.lblInfoReturn.Size = New System.Drawing.Size(19, 15)
        Me.lblInfoReturn.TabIndex = 3
        Me.lblInfoReturn.Text = "---"
        '
        'lblInfoIsIn
        '
        Me.lblInfoIsIn.AutoSize = True
        Me.lblInfoIsIn.ForeColor = System.Drawing.Color.White
        Me.lblInfoIsIn.Location = New System.Drawing.Point(3, 4)
        Me.lblInfoIsIn.Name = "lblInfoIsIn"
        Me.lblInfoIsIn.Size = New System.Drawing.Size(34, 15)
        Me.lblInfoIsIn.TabIndex = 0
        Me.lblInfoIsIn.Text = "From"
        '
        'lblInfoPickup
        '
        Me.lblInfoPickup.AutoSize = True
        Me.lblInfoPickup.ForeColor = System.Drawing.Color.White
        Me.lblInfoPickup.Location = New System.Drawing.Point(42, 4)
        Me.lblInfoPickup.Name = "lblInfoPickup"
        Me.lblInfoPickup.Size = New System.Drawing.Size(19, 15)
        Me.lblInfoPickup.TabIndex = 1
        Me.lblInfoPickup.Text = "---"
        '
        'tmrClosePopupInfo
        '
        Me.tmrClosePopupInfo.Interval = 10000
        '
        'TooltipControls
        '
        Me.TooltipControls.BackColor = System.Drawing.Color.White
        Me.TooltipControls.ForeColor = System.Drawing.Color.Black
        Me.TooltipControls.IsBalloon = True
        '
        'panRight
        '
        Me.panRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panRight.BackColor = System.Drawing.Color.Gainsboro
        Me.panRight.Controls.Add(Me.lblSearchStatus)
        Me.panRight.Controls.Add(Me.panSearchResults)
        Me.panRight.Controls.Add(Me.txtSearch)
        Me.panRight.Location = New System.Drawing.Point(611, 186)
        Me.panRight.Name = "panRight"
        Me.panRight.Padding = New System.Windows.Forms.Padding(5)
        Me.panRight.Size = New System.Drawing.Size(220, 362)
        Me.panRight.TabIndex = 32
        Me.panRight.Visible = False
        '
        'lblSearchStatus
        '
        Me.lblSearchStatus.AutoSize = True
        Me.lblSearchStatus.Location = New System.Drawing.Point(5, 42)
        Me.lblSearchStatus.Name = "lblSearchStatus"
        Me.lblSearchStatus.Size = New System.Drawing.Size(111, 18)
        Me.lblSearchStatus.TabIndex = 16
        Me.lblSearchStatus.Text = "No search results"
        Me.lblSearchStatus.Visible = False
        '
        'panSearchResults
        '
        Me.panSearchResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panSearchResults.AutoScroll = True
        Me.panSearchResults.BackColor = System.Drawing.Color.White
        Me.panSearchResults.ForeColor = System.Drawing.Color.Black
        Me.panSearchResults.Location = New System.Drawing.Point(5, 62)
        Me.panSearchResults.Name = "panSearchResults"
        Me.panSearchResults.Size = New System.Drawing.Size(210, 295)
        Me.panSearchResults.TabIndex = 31
        Me.panSearchResults.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(5, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(210, 29)
        Me.txtSearch.TabIndex = 0
        '
        'MenuSchedule
        '
        Me.MenuSchedule.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuSchedule.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScheduleItemLoaned, Me.ScheduleItemDetail, Me.ScheduleItemService, Me.ScheduleItemUnavailable})
        Me.MenuSchedule.Name = "MenuSchedule"
        Me.MenuSchedule.Size = New System.Drawing.Size(160, 100)
        '
        'ScheduleItemLoaned
        '
        Me.ScheduleItemLoaned.BackColor = System.Drawing.Color.Transparent
        Me.ScheduleItemLoaned.ForeColor = System.Drawing.Color.Black
        Me.ScheduleItemLoaned.Name = "ScheduleItemLoaned"
        Me.ScheduleItemLoaned.Size = New System.Drawing.Size(159, 24)
        Me.ScheduleItemLoaned.Tag = "1"
        Me.ScheduleItemLoaned.Text = "Loaned"
        '
        'ScheduleItemDetail
        '
        Me.ScheduleItemDetail.BackColor = System.Drawing.Color.Transparent
        Me.ScheduleItemDetail.ForeColor = System.Drawing.Color.Black
        Me.ScheduleItemDetail.Name = "ScheduleItemDetail"
        Me.ScheduleItemDetail.Size = New System.Drawing.Size(159, 24)
        Me.ScheduleItemDetail.Tag = "2"
        Me.ScheduleItemDetail.Text = "Detail"
        '
        'ScheduleItemService
        '
        Me.ScheduleItemService.BackColor = System.Drawing.Color.Transparent
        Me.ScheduleItemService.ForeColor = System.Drawing.Color.Black
        Me.ScheduleItemService.Name = "ScheduleItemService"
        Me.ScheduleItemService.Size = New System.Drawing.Size(159, 24)
        Me.ScheduleItemService.Tag = "3"
        Me.ScheduleItemService.Text = "Service"
        '
        'ScheduleItemUnavailable
        '
        Me.ScheduleItemUnavailable.BackColor = System.Drawing.Color.Transparent
        Me.ScheduleItemUnavailable.ForeColor = System.Drawing.Color.Black
        Me.ScheduleItemUnavailable.Name = "ScheduleItemUnavailable"
        Me.ScheduleItemUnavailable.Size = New System.Drawing.Size(159, 24)
        Me.ScheduleItemUnavailable.Tag = "4"
        Me.ScheduleItemUnavailable.Text = "Unavailable"
        '
        'Board
        '
        Me.Board.AutoSizeRows = True
        Me.Board.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Board.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Board.ColumnColor1 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Board.ColumnColor2 = System.Drawing.Color.White
        Me.Board.DefaultRowHeight = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Board.DragDropHourly = False
        Me.Board.DraggablePartsPerHour = 4
        Me.Board.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Board.Location = New System.Drawing.Point(0, 130)
        Me.Board.Name = "Board"
        Me.Board.ParentHeader = Nothing
        Me.Board.RowDragDropDisabled = False
        Me.Board.ShowTimeline = False
        Me.Board.ShrinkToFit = True
        Me.Board.Size = New System.Drawing.Size(779, 189)
        Me.Board.SmallMode = False
        Me.Board.TabIndex = 1
        '
        'Legend
        '
        Me.Legend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Legend.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Legend.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Legend.Location = New System.Drawing.Point(0, 543)
        Me.Legend.MaximumSize = New System.Drawing.Size(0, 50)
        Me.Legend.Name = "Legend"
        Me.Legend.OffsetX = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Legend.Size = New System.Drawing.Size(844, 50)
        Me.Legend.SmallMode = False
        Me.Legend.TabIndex = 9
        Me.Legend.ToggleValue = "P"
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Header.ColumnColor1 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Header.ColumnColor2 = System.Drawing.Color.White
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Location = New System.Drawing.Point(0, 55)
        Me.Header.Name = "Header"
        Me.Header.ShortcutHours = False
        Me.Header.ShowColumns = False
        Me.Header.ShrinkToFit = True
        Me.Header.Size = New System.Drawing.Size(844, 56)
        Me.Header.SmallMode = False
        Me.Header.TabIndex = 8
        '
        'TaskContextMenu
        '
        Me.TaskContextMenu.BackColor = System.Drawing.Color.White
        Me.TaskContextMenu.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailsToolStripMenuItem, Me.JobDetailsMenuItem, Me.ToolStripMenuItem3, Me.MarkAsCompletedMenuItem, Me.FlagMenuItem, Me.TaskMenuDividerRemove, Me.RemoveToolStripMenuItem})
        Me.TaskContextMenu.Name = "TaskContextMenu"
        Me.TaskContextMenu.Size = New System.Drawing.Size(143, 126)
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.DetailsToolStripMenuItem.Image = My.Resources.Resources.edit
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'JobDetailsMenuItem
        '
        Me.JobDetailsMenuItem.Image = My.Resources.Resources.edit
        Me.JobDetailsMenuItem.Name = "JobDetailsMenuItem"
        Me.JobDetailsMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.JobDetailsMenuItem.Text = "Job Details"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(139, 6)
        '
        'MarkAsCompletedMenuItem
        '
        Me.MarkAsCompletedMenuItem.Name = "MarkAsCompletedMenuItem"
        Me.MarkAsCompletedMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.MarkAsCompletedMenuItem.Text = "Completed"
        '
        'FlagMenuItem
        '
        Me.FlagMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlagTopMenuItem, Me.FlagBottomMenuItem, Me.ToolStripMenuItem4, Me.ManageFlagsMenuItem})
        Me.FlagMenuItem.Name = "FlagMenuItem"
        Me.FlagMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.FlagMenuItem.Text = "Flag"
        '
        'FlagTopMenuItem
        '
        Me.FlagTopMenuItem.Name = "FlagTopMenuItem"
        Me.FlagTopMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.FlagTopMenuItem.Text = "Top"
        '
        'FlagBottomMenuItem
        '
        Me.FlagBottomMenuItem.Name = "FlagBottomMenuItem"
        Me.FlagBottomMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.FlagBottomMenuItem.Text = "Bottom"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(154, 6)
        '
        'ManageFlagsMenuItem
        '
        Me.ManageFlagsMenuItem.Name = "ManageFlagsMenuItem"
        Me.ManageFlagsMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ManageFlagsMenuItem.Text = "Manage Flags"
        '
        'TaskMenuDividerRemove
        '
        Me.TaskMenuDividerRemove.Name = "TaskMenuDividerRemove"
        Me.TaskMenuDividerRemove.Size = New System.Drawing.Size(139, 6)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RemoveToolStripMenuItem.Text = "&Remove"
        '
        'tmrResetInfo
        '
        Me.tmrResetInfo.Interval = 200
        '
        'tmrCloseTooltip
        '
        Me.tmrCloseTooltip.Interval = 10000
        '
        'ViewMenu
        '
        Me.ViewMenu.Font = New System.Drawing.Font("Open Sans", 9.75!)
        Me.ViewMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.View1WMenuItem, Me.View2WMenuItem, Me.View3WMenuItem, Me.View4WMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(126, 92)
        '
        'View1WMenuItem
        '
        Me.View1WMenuItem.Name = "View1WMenuItem"
        Me.View1WMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.View1WMenuItem.Tag = "7"
        Me.View1WMenuItem.Text = "1 Week"
        '
        'View2WMenuItem
        '
        Me.View2WMenuItem.Name = "View2WMenuItem"
        Me.View2WMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.View2WMenuItem.Tag = "14"
        Me.View2WMenuItem.Text = "2 Weeks"
        '
        'View3WMenuItem
        '
        Me.View3WMenuItem.Name = "View3WMenuItem"
        Me.View3WMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.View3WMenuItem.Tag = "21"
        Me.View3WMenuItem.Text = "3 Weeks"
        '
        'View4WMenuItem
        '
        Me.View4WMenuItem.Name = "View4WMenuItem"
        Me.View4WMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.View4WMenuItem.Tag = "28"
        Me.View4WMenuItem.Text = "4 Weeks"
        '
        'fLoanCarBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(844, 593)
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.panTaskInfo)
        Me.Controls.Add(Me.panSelDate)
        Me.Controls.Add(Me.Board)
        Me.Controls.Add(Me.Legend)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.panTop)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "fLoanCarBoard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Loan Car Scheduler"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.panDateNav.ResumeLayout(False)
        Me.panSelDate.ResumeLayout(False)
        Me.panSelDate.PerformLayout()
        Me.panTaskInfo.ResumeLayout(False)
        Me.panTaskInfo.PerformLayout()
        Me.panFlagBottom.ResumeLayout(False)
        Me.panFlagBottom.PerformLayout()
        CType(Me.picFlagBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFlagTop.ResumeLayout(False)
        Me.panFlagTop.PerformLayout()
        CType(Me.picFlagTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfoMid.ResumeLayout(False)
        Me.panInfoMid.PerformLayout()
        Me.panInfoTop.ResumeLayout(False)
        Me.panInfoTop.PerformLayout()
        Me.panRight.ResumeLayout(False)
        Me.panRight.PerformLayout()
        Me.MenuSchedule.ResumeLayout(False)
        Me.TaskContextMenu.ResumeLayout(False)
        Me.ViewMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Board As PPControls.Board
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panDateNav As System.Windows.Forms.Panel
    Friend WithEvents butToday As PPControls.MetroButton
    Friend WithEvents butNextDay As PPControls.MetroButton
    Friend WithEvents butNextPeriod As PPControls.MetroButton
    Friend WithEvents butBackPeriod As PPControls.MetroButton
    Friend WithEvents butBackDay As PPControls.MetroButton
    Friend WithEvents butSearch As PPControls.MetroButton
    Friend WithEvents Header As PPControls.Header
    Friend WithEvents Legend As PPControls.Legend
    Friend WithEvents panSelDate As System.Windows.Forms.Panel
    Friend WithEvents lblSelDaysDiff As System.Windows.Forms.Label
    Friend WithEvents lblSelDate As System.Windows.Forms.Label
    Friend WithEvents tmrRefreshBoard As System.Windows.Forms.Timer
    Friend WithEvents panTaskInfo As System.Windows.Forms.Panel
    Friend WithEvents panFlagBottom As System.Windows.Forms.Panel
    Friend WithEvents lblFlagBottomDT As System.Windows.Forms.Label
    Friend WithEvents picFlagBottom As System.Windows.Forms.PictureBox
    Friend WithEvents lblFlagBottomLabel As System.Windows.Forms.Label
    Friend WithEvents panFlagTop As System.Windows.Forms.Panel
    Friend WithEvents lblFlagTopDT As System.Windows.Forms.Label
    Friend WithEvents picFlagTop As System.Windows.Forms.PictureBox
    Friend WithEvents lblFlagTopLabel As System.Windows.Forms.Label
    Friend WithEvents lblInfoNotes As System.Windows.Forms.Label
    Friend WithEvents panInfoMid As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblInfoJobNum As System.Windows.Forms.Label
    Friend WithEvents lblInfoCustomer As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblInfoVehicle As System.Windows.Forms.Label
    Friend WithEvents lblInfoRego As System.Windows.Forms.Label
    Friend WithEvents panInfoTop As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblInfoReturn As System.Windows.Forms.Label
    Friend WithEvents lblInfoIsIn As System.Windows.Forms.Label
    Friend WithEvents lblInfoPickup As System.Windows.Forms.Label
    Friend WithEvents tmrClosePopupInfo As System.Windows.Forms.Timer
    Friend WithEvents TooltipControls As System.Windows.Forms.ToolTip
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents lblSearchStatus As System.Windows.Forms.Label
    Friend WithEvents panSearchResults As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents butManageLoanCars As PPControls.MetroButton
    Friend WithEvents butSchedule As PPControls.MetroButton
    Friend WithEvents MenuSchedule As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ScheduleItemLoaned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScheduleItemService As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScheduleItemDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScheduleItemUnavailable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents butRefresh As PPControls.MetroButton
    Friend WithEvents TaskContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarkAsCompletedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlagMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlagTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlagBottomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManageFlagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskMenuDividerRemove As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrResetInfo As System.Windows.Forms.Timer
    Friend WithEvents tmrCloseTooltip As System.Windows.Forms.Timer
    Friend WithEvents lblInfoCharge As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butChangeView As PPControls.MetroButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ViewMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents View1WMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View2WMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View4WMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View3WMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
