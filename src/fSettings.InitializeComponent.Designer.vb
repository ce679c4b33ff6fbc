Partial Class fSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabsSetup = New System.Windows.Forms.TabControl()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.tabDetails = New System.Windows.Forms.TabPage()
        Me.tabSubscription = New System.Windows.Forms.TabPage()
        Me.tabWorkHours = New System.Windows.Forms.TabPage()
        Me.tabSync = New System.Windows.Forms.TabPage()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.tabFiles = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBN = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lstLanguage = New System.Windows.Forms.ComboBox()
        Me.lblLanguageLastUpdated = New System.Windows.Forms.Label()
        Me.lnkUpdateTranslation = New System.Windows.Forms.LinkLabel()
        Me.chkAutoUpdates = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblDBStatus = New System.Windows.Forms.Label()
        Me.butSQLSettings = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lnkUpdateData = New System.Windows.Forms.LinkLabel()
        Me.lnkRestoreData = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtClientCode = New System.Windows.Forms.TextBox()
        Me.lnkApplyClientCode = New System.Windows.Forms.LinkLabel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSubscriptionKey = New System.Windows.Forms.TextBox()
        Me.butValidateSubscription = New System.Windows.Forms.Button()
        Me.butRefreshSubscription = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtClientName = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtClientBN = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtClientCountry = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSubscriptionPlan = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtClientWorkstations = New System.Windows.Forms.TextBox()
        Me.panSubscriptionDetails = New System.Windows.Forms.Panel()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtDisplaySubscriptionKey = New System.Windows.Forms.TextBox()
        Me.txtDisplayClientHash = New System.Windows.Forms.TextBox()
        Me.txtDisplayFeatures = New System.Windows.Forms.TextBox()
        Me.panProductionHours = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkSun = New System.Windows.Forms.CheckBox()
        Me.dtSunFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtSunTo = New System.Windows.Forms.DateTimePicker()
        Me.chkMon = New System.Windows.Forms.CheckBox()
        Me.dtMonFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtMonTo = New System.Windows.Forms.DateTimePicker()
        Me.chkTue = New System.Windows.Forms.CheckBox()
        Me.dtTueFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtTueTo = New System.Windows.Forms.DateTimePicker()
        Me.chkWed = New System.Windows.Forms.CheckBox()
        Me.dtWedFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtWedTo = New System.Windows.Forms.DateTimePicker()
        Me.chkThu = New System.Windows.Forms.CheckBox()
        Me.dtThuFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtThuTo = New System.Windows.Forms.DateTimePicker()
        Me.chkFri = New System.Windows.Forms.CheckBox()
        Me.dtFriFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtFriTo = New System.Windows.Forms.DateTimePicker()
        Me.chkSat = New System.Windows.Forms.CheckBox()
        Me.dtSatFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtSatTo = New System.Windows.Forms.DateTimePicker()
        Me.panOfficeHours = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.chkSun2 = New System.Windows.Forms.CheckBox()
        Me.dtSunFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtSunTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkMon2 = New System.Windows.Forms.CheckBox()
        Me.dtMonFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtMonTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkTue2 = New System.Windows.Forms.CheckBox()
        Me.dtTueFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtTueTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkWed2 = New System.Windows.Forms.CheckBox()
        Me.dtWedFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtWedTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkThu2 = New System.Windows.Forms.CheckBox()
        Me.dtThuFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtThuTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkFri2 = New System.Windows.Forms.CheckBox()
        Me.dtFriFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtFriTo2 = New System.Windows.Forms.DateTimePicker()
        Me.chkSat2 = New System.Windows.Forms.CheckBox()
        Me.dtSatFrom2 = New System.Windows.Forms.DateTimePicker()
        Me.dtSatTo2 = New System.Windows.Forms.DateTimePicker()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.dtPayPeriodStart = New System.Windows.Forms.DateTimePicker()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.numPayPeriodDays = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.butBackMonth = New PPControls.MetroButton()
        Me.lblCalendarMY = New System.Windows.Forms.Label()
        Me.butForwardMonth = New PPControls.MetroButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMon = New System.Windows.Forms.Label()
        Me.lblTue = New System.Windows.Forms.Label()
        Me.lblWed = New System.Windows.Forms.Label()
        Me.lblThu = New System.Windows.Forms.Label()
        Me.lblFri = New System.Windows.Forms.Label()
        Me.lblSat = New System.Windows.Forms.Label()
        Me.lblSun = New System.Windows.Forms.Label()
        Me.grdCalendar = New System.Windows.Forms.DataGridView()
        Me.Moday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tuesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wednesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thursday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Friday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saturday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sunday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPayableHours = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lstLeaveReason = New System.Windows.Forms.ComboBox()
        Me.chkPaidClosure = New System.Windows.Forms.CheckBox()
        Me.btnAssign = New System.Windows.Forms.Button()
        Me.btnUnassign = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lstQuotingSoftware = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.numSynchronise = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.dtpLastSync = New System.Windows.Forms.DateTimePicker()
        Me.panSyncSettings = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblDataPath = New System.Windows.Forms.Label()
        Me.txtDataPath = New System.Windows.Forms.TextBox()
        Me.butDataPath = New System.Windows.Forms.Button()
        Me.butClearDataPath = New System.Windows.Forms.Button()
        Me.lblImagePath = New System.Windows.Forms.Label()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.butImagesPath = New System.Windows.Forms.Button()
        Me.butClearImagesPath = New System.Windows.Forms.Button()
        Me.lnkFlushEMS = New System.Windows.Forms.LinkLabel()
        Me.panSyncParameters = New System.Windows.Forms.Panel()
        Me.lblSyncParameter1 = New System.Windows.Forms.Label()
        Me.txtSyncParameter1 = New System.Windows.Forms.TextBox()
        Me.chkExtractLabour = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtInsurerMaterialException = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkTimeLogEnabled = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.numTimeLogMinTime = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.numInvalidLogHours = New System.Windows.Forms.NumericUpDown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.numMessageRetention = New System.Windows.Forms.NumericUpDown()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkIncludeSuperInCosts = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numHoursPerVehicle = New System.Windows.Forms.NumericUpDown()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.numCycleTime = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.numKeyToKey = New System.Windows.Forms.NumericUpDown()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.butFileOpenFolder = New System.Windows.Forms.Button()
        Me.grdFiles = New System.Windows.Forms.DataGridView()
        Me.butFileAdd = New System.Windows.Forms.Button()
        Me.butFileEdit = New System.Windows.Forms.Button()
        Me.butFileDelete = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtFileExt = New System.Windows.Forms.TextBox()
        Me.butFileSave = New System.Windows.Forms.Button()
        Me.butFileCancel = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabsSetup.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.tabSubscription.SuspendLayout()
        Me.tabWorkHours.SuspendLayout()
        Me.tabSync.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.tabFiles.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSubscriptionDetails.SuspendLayout()
        Me.panProductionHours.SuspendLayout()
        Me.panOfficeHours.SuspendLayout()
        CType(Me.numPayPeriodDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPayableHours.SuspendLayout()
        CType(Me.numSynchronise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSyncSettings.SuspendLayout()
        Me.panSyncParameters.SuspendLayout()
        CType(Me.numTimeLogMinTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numInvalidLogHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMessageRetention, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHoursPerVehicle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCycleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKeyToKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabsSetup
        '
        Me.TabsSetup.Controls.Add(Me.tabDetails)
        Me.TabsSetup.Controls.Add(Me.tabSubscription)
        Me.TabsSetup.Controls.Add(Me.tabWorkHours)
        Me.TabsSetup.Controls.Add(Me.tabSync)
        Me.TabsSetup.Controls.Add(Me.tabData)
        Me.TabsSetup.Controls.Add(Me.tabFiles)
        Me.TabsSetup.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabsSetup.Location = New System.Drawing.Point(8, 8)
        Me.TabsSetup.Name = "TabsSetup"
        Me.TabsSetup.Size = New System.Drawing.Size(744, 566)
        Me.TabsSetup.TabIndex = 0
        '
        'butOk
        '
        Me.butOk.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.butOk.Location = New System.Drawing.Point(566, 584)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(90, 28)
        Me.butOk.TabIndex = 1
        Me.butOk.Text = "OK"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(662, 584)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(90, 28)
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.lnkRestoreData)
        Me.tabDetails.Controls.Add(Me.lnkUpdateData)
        Me.tabDetails.Controls.Add(Me.Label6)
        Me.tabDetails.Controls.Add(Me.Label3)
        Me.tabDetails.Controls.Add(Me.butSQLSettings)
        Me.tabDetails.Controls.Add(Me.lblDBStatus)
        Me.tabDetails.Controls.Add(Me.Label17)
        Me.tabDetails.Controls.Add(Me.Label1)
        Me.tabDetails.Controls.Add(Me.chkAutoUpdates)
        Me.tabDetails.Controls.Add(Me.lnkUpdateTranslation)
        Me.tabDetails.Controls.Add(Me.lblLanguageLastUpdated)
        Me.tabDetails.Controls.Add(Me.lstLanguage)
        Me.tabDetails.Controls.Add(Me.Label57)
        Me.tabDetails.Controls.Add(Me.PictureBox1)
        Me.tabDetails.Controls.Add(Me.txtEmail)
        Me.tabDetails.Controls.Add(Me.Label10)
        Me.tabDetails.Controls.Add(Me.txtAddress)
        Me.tabDetails.Controls.Add(Me.Label7)
        Me.tabDetails.Controls.Add(Me.txtCountry)
        Me.tabDetails.Controls.Add(Me.Label36)
        Me.tabDetails.Controls.Add(Me.txtBN)
        Me.tabDetails.Controls.Add(Me.Label5)
        Me.tabDetails.Controls.Add(Me.txtName)
        Me.tabDetails.Controls.Add(Me.Label2)
        Me.tabDetails.Controls.Add(Me.Label12)
        Me.tabDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDetails.Size = New System.Drawing.Size(736, 540)
        Me.tabDetails.Text = "Business"
        Me.tabDetails.UseVisualStyleBackColor = True
        '
        'tabSubscription
        '
        Me.tabSubscription.Controls.Add(Me.panSubscriptionDetails)
        Me.tabSubscription.Controls.Add(Me.txtClientWorkstations)
        Me.tabSubscription.Controls.Add(Me.Label21)
        Me.tabSubscription.Controls.Add(Me.txtSubscriptionPlan)
        Me.tabSubscription.Controls.Add(Me.Label20)
        Me.tabSubscription.Controls.Add(Me.txtClientCountry)
        Me.tabSubscription.Controls.Add(Me.Label37)
        Me.tabSubscription.Controls.Add(Me.txtClientBN)
        Me.tabSubscription.Controls.Add(Me.Label19)
        Me.tabSubscription.Controls.Add(Me.txtClientName)
        Me.tabSubscription.Controls.Add(Me.Label22)
        Me.tabSubscription.Controls.Add(Me.butRefreshSubscription)
        Me.tabSubscription.Controls.Add(Me.butValidateSubscription)
        Me.tabSubscription.Controls.Add(Me.txtSubscriptionKey)
        Me.tabSubscription.Controls.Add(Me.Label32)
        Me.tabSubscription.Controls.Add(Me.lnkApplyClientCode)
        Me.tabSubscription.Controls.Add(Me.txtClientCode)
        Me.tabSubscription.Controls.Add(Me.Label8)
        Me.tabSubscription.Location = New System.Drawing.Point(4, 22)
        Me.tabSubscription.Name = "tabSubscription"
        Me.tabSubscription.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubscription.Size = New System.Drawing.Size(736, 540)
        Me.tabSubscription.Text = "Subscription"
        Me.tabSubscription.UseVisualStyleBackColor = True
        '
        'tabWorkHours
        '
        Me.tabWorkHours.Controls.Add(Me.pnlPayableHours)
        Me.tabWorkHours.Controls.Add(Me.grdCalendar)
        Me.tabWorkHours.Controls.Add(Me.TableLayoutPanel1)
        Me.tabWorkHours.Controls.Add(Me.butForwardMonth)
        Me.tabWorkHours.Controls.Add(Me.lblCalendarMY)
        Me.tabWorkHours.Controls.Add(Me.butBackMonth)
        Me.tabWorkHours.Controls.Add(Me.Label56)
        Me.tabWorkHours.Controls.Add(Me.Label46)
        Me.tabWorkHours.Controls.Add(Me.numPayPeriodDays)
        Me.tabWorkHours.Controls.Add(Me.Label45)
        Me.tabWorkHours.Controls.Add(Me.dtPayPeriodStart)
        Me.tabWorkHours.Controls.Add(Me.Label44)
        Me.tabWorkHours.Controls.Add(Me.panOfficeHours)
        Me.tabWorkHours.Controls.Add(Me.panProductionHours)
        Me.tabWorkHours.Location = New System.Drawing.Point(4, 22)
        Me.tabWorkHours.Name = "tabWorkHours"
        Me.tabWorkHours.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWorkHours.Size = New System.Drawing.Size(736, 540)
        Me.tabWorkHours.Text = "Work Hours"
        Me.tabWorkHours.UseVisualStyleBackColor = True
        '
        'tabSync
        '
        Me.tabSync.Controls.Add(Me.Label50)
        Me.tabSync.Controls.Add(Me.txtInsurerMaterialException)
        Me.tabSync.Controls.Add(Me.Label39)
        Me.tabSync.Controls.Add(Me.Label38)
        Me.tabSync.Controls.Add(Me.Label33)
        Me.tabSync.Controls.Add(Me.chkExtractLabour)
        Me.tabSync.Controls.Add(Me.panSyncSettings)
        Me.tabSync.Controls.Add(Me.dtpLastSync)
        Me.tabSync.Controls.Add(Me.Label48)
        Me.tabSync.Controls.Add(Me.Label41)
        Me.tabSync.Controls.Add(Me.numSynchronise)
        Me.tabSync.Controls.Add(Me.Label49)
        Me.tabSync.Controls.Add(Me.lstQuotingSoftware)
        Me.tabSync.Controls.Add(Me.Label40)
        Me.tabSync.Location = New System.Drawing.Point(4, 22)
        Me.tabSync.Name = "tabSync"
        Me.tabSync.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSync.Size = New System.Drawing.Size(736, 540)
        Me.tabSync.Text = "Synchronisation"
        Me.tabSync.UseVisualStyleBackColor = True
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.Label63)
        Me.tabData.Controls.Add(Me.numKeyToKey)
        Me.tabData.Controls.Add(Me.Label62)
        Me.tabData.Controls.Add(Me.Label61)
        Me.tabData.Controls.Add(Me.numCycleTime)
        Me.tabData.Controls.Add(Me.Label60)
        Me.tabData.Controls.Add(Me.numHoursPerVehicle)
        Me.tabData.Controls.Add(Me.Label18)
        Me.tabData.Controls.Add(Me.Label35)
        Me.tabData.Controls.Add(Me.chkIncludeSuperInCosts)
        Me.tabData.Controls.Add(Me.Label42)
        Me.tabData.Controls.Add(Me.Label65)
        Me.tabData.Controls.Add(Me.numMessageRetention)
        Me.tabData.Controls.Add(Me.Label64)
        Me.tabData.Controls.Add(Me.Label34)
        Me.tabData.Controls.Add(Me.Label67)
        Me.tabData.Controls.Add(Me.numInvalidLogHours)
        Me.tabData.Controls.Add(Me.Label66)
        Me.tabData.Controls.Add(Me.Label54)
        Me.tabData.Controls.Add(Me.numTimeLogMinTime)
        Me.tabData.Controls.Add(Me.Label53)
        Me.tabData.Controls.Add(Me.chkTimeLogEnabled)
        Me.tabData.Controls.Add(Me.Label4)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(736, 540)
        Me.tabData.Text = "Options"
        Me.tabData.UseVisualStyleBackColor = True
        '
        'tabFiles
        '
        Me.tabFiles.Controls.Add(Me.butFileCancel)
        Me.tabFiles.Controls.Add(Me.butFileSave)
        Me.tabFiles.Controls.Add(Me.txtFileExt)
        Me.tabFiles.Controls.Add(Me.Label52)
        Me.tabFiles.Controls.Add(Me.txtFileName)
        Me.tabFiles.Controls.Add(Me.Label51)
        Me.tabFiles.Controls.Add(Me.butFileDelete)
        Me.tabFiles.Controls.Add(Me.butFileEdit)
        Me.tabFiles.Controls.Add(Me.butFileAdd)
        Me.tabFiles.Controls.Add(Me.grdFiles)
        Me.tabFiles.Controls.Add(Me.butFileOpenFolder)
        Me.tabFiles.Controls.Add(Me.Label58)
        Me.tabFiles.Location = New System.Drawing.Point(4, 22)
        Me.tabFiles.Name = "tabFiles"
        Me.tabFiles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFiles.Size = New System.Drawing.Size(736, 540)
        Me.tabFiles.Text = "Files"
        Me.tabFiles.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(10, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Business details are taken from your subscription."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Business Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(130, 35)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        Me.txtName.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Business Number"
        '
        'txtBN
        '
        Me.txtBN.Location = New System.Drawing.Point(130, 61)
        Me.txtBN.Name = "txtBN"
        Me.txtBN.ReadOnly = True
        Me.txtBN.Size = New System.Drawing.Size(300, 20)
        Me.txtBN.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(130, 87)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.ReadOnly = True
        Me.txtCountry.Size = New System.Drawing.Size(300, 20)
        Me.txtCountry.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(130, 113)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(300, 54)
        Me.txtAddress.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(130, 173)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(300, 20)
        Me.txtEmail.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(480, 35)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(10, 212)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 12
        Me.Label57.Text = "Language"
        '
        'lstLanguage
        '
        Me.lstLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstLanguage.Location = New System.Drawing.Point(130, 209)
        Me.lstLanguage.Name = "lstLanguage"
        Me.lstLanguage.Size = New System.Drawing.Size(150, 21)
        Me.lstLanguage.TabIndex = 13
        '
        'lblLanguageLastUpdated
        '
        Me.lblLanguageLastUpdated.AutoSize = True
        Me.lblLanguageLastUpdated.Location = New System.Drawing.Point(290, 212)
        Me.lblLanguageLastUpdated.Name = "lblLanguageLastUpdated"
        Me.lblLanguageLastUpdated.TabIndex = 14
        Me.lblLanguageLastUpdated.Text = ""
        Me.lblLanguageLastUpdated.Visible = False
        '
        'lnkUpdateTranslation
        '
        Me.lnkUpdateTranslation.AutoSize = True
        Me.lnkUpdateTranslation.Location = New System.Drawing.Point(130, 236)
        Me.lnkUpdateTranslation.Name = "lnkUpdateTranslation"
        Me.lnkUpdateTranslation.TabIndex = 15
        Me.lnkUpdateTranslation.Text = "Update translation"
        Me.lnkUpdateTranslation.Visible = False
        '
        'chkAutoUpdates
        '
        Me.chkAutoUpdates.AutoSize = True
        Me.chkAutoUpdates.Location = New System.Drawing.Point(130, 260)
        Me.chkAutoUpdates.Name = "chkAutoUpdates"
        Me.chkAutoUpdates.TabIndex = 16
        Me.chkAutoUpdates.Text = "Automatically check for program updates"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Database"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 324)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Status"
        '
        'lblDBStatus
        '
        Me.lblDBStatus.Location = New System.Drawing.Point(130, 324)
        Me.lblDBStatus.Name = "lblDBStatus"
        Me.lblDBStatus.Size = New System.Drawing.Size(400, 18)
        Me.lblDBStatus.TabIndex = 19
        Me.lblDBStatus.Text = ""
        '
        'butSQLSettings
        '
        Me.butSQLSettings.Location = New System.Drawing.Point(130, 346)
        Me.butSQLSettings.Name = "butSQLSettings"
        Me.butSQLSettings.Size = New System.Drawing.Size(120, 25)
        Me.butSQLSettings.TabIndex = 20
        Me.butSQLSettings.Text = "SQL Settings..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(260, 351)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Change the database server and login."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 384)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Maintenance"
        '
        'lnkUpdateData
        '
        Me.lnkUpdateData.AutoSize = True
        Me.lnkUpdateData.Location = New System.Drawing.Point(130, 384)
        Me.lnkUpdateData.Name = "lnkUpdateData"
        Me.lnkUpdateData.TabIndex = 23
        Me.lnkUpdateData.Text = "Validate board data"
        '
        'lnkRestoreData
        '
        Me.lnkRestoreData.AutoSize = True
        Me.lnkRestoreData.Location = New System.Drawing.Point(130, 406)
        Me.lnkRestoreData.Name = "lnkRestoreData"
        Me.lnkRestoreData.TabIndex = 24
        Me.lnkRestoreData.Text = "Restore database"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Client Code"
        '
        'txtClientCode
        '
        Me.txtClientCode.Location = New System.Drawing.Point(130, 10)
        Me.txtClientCode.Name = "txtClientCode"
        Me.txtClientCode.Size = New System.Drawing.Size(150, 20)
        Me.txtClientCode.TabIndex = 1
        '
        'lnkApplyClientCode
        '
        Me.lnkApplyClientCode.AutoSize = True
        Me.lnkApplyClientCode.Location = New System.Drawing.Point(290, 13)
        Me.lnkApplyClientCode.Name = "lnkApplyClientCode"
        Me.lnkApplyClientCode.TabIndex = 2
        Me.lnkApplyClientCode.Text = "Apply"
        Me.lnkApplyClientCode.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Subscription Key"
        '
        'txtSubscriptionKey
        '
        Me.txtSubscriptionKey.Location = New System.Drawing.Point(130, 38)
        Me.txtSubscriptionKey.Name = "txtSubscriptionKey"
        Me.txtSubscriptionKey.Size = New System.Drawing.Size(300, 20)
        Me.txtSubscriptionKey.TabIndex = 4
        '
        'butValidateSubscription
        '
        Me.butValidateSubscription.Enabled = False
        Me.butValidateSubscription.Location = New System.Drawing.Point(440, 36)
        Me.butValidateSubscription.Name = "butValidateSubscription"
        Me.butValidateSubscription.Size = New System.Drawing.Size(90, 25)
        Me.butValidateSubscription.TabIndex = 5
        Me.butValidateSubscription.Text = "Validate"
        '
        'butRefreshSubscription
        '
        Me.butRefreshSubscription.Location = New System.Drawing.Point(130, 66)
        Me.butRefreshSubscription.Name = "butRefreshSubscription"
        Me.butRefreshSubscription.Size = New System.Drawing.Size(150, 25)
        Me.butRefreshSubscription.TabIndex = 6
        Me.butRefreshSubscription.Text = "Refresh Subscription"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 110)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Client Name"
        '
        'txtClientName
        '
        Me.txtClientName.Location = New System.Drawing.Point(130, 107)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.ReadOnly = True
        Me.txtClientName.Size = New System.Drawing.Size(300, 20)
        Me.txtClientName.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Business Number"
        '
        'txtClientBN
        '
        Me.txtClientBN.Location = New System.Drawing.Point(130, 133)
        Me.txtClientBN.Name = "txtClientBN"
        Me.txtClientBN.ReadOnly = True
        Me.txtClientBN.Size = New System.Drawing.Size(300, 20)
        Me.txtClientBN.TabIndex = 10
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 162)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "Country"
        '
        'txtClientCountry
        '
        Me.txtClientCountry.Location = New System.Drawing.Point(130, 159)
        Me.txtClientCountry.Name = "txtClientCountry"
        Me.txtClientCountry.ReadOnly = True
        Me.txtClientCountry.Size = New System.Drawing.Size(300, 20)
        Me.txtClientCountry.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Plan"
        '
        'txtSubscriptionPlan
        '
        Me.txtSubscriptionPlan.Location = New System.Drawing.Point(130, 185)
        Me.txtSubscriptionPlan.Name = "txtSubscriptionPlan"
        Me.txtSubscriptionPlan.ReadOnly = True
        Me.txtSubscriptionPlan.Size = New System.Drawing.Size(300, 20)
        Me.txtSubscriptionPlan.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 214)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Workstations"
        '
        'txtClientWorkstations
        '
        Me.txtClientWorkstations.Location = New System.Drawing.Point(130, 211)
        Me.txtClientWorkstations.Name = "txtClientWorkstations"
        Me.txtClientWorkstations.ReadOnly = True
        Me.txtClientWorkstations.Size = New System.Drawing.Size(300, 20)
        Me.txtClientWorkstations.TabIndex = 16
        '
        'panSubscriptionDetails
        '
        Me.panSubscriptionDetails.Controls.Add(Me.txtDisplayFeatures)
        Me.panSubscriptionDetails.Controls.Add(Me.txtDisplayClientHash)
        Me.panSubscriptionDetails.Controls.Add(Me.txtDisplaySubscriptionKey)
        Me.panSubscriptionDetails.Controls.Add(Me.Label68)
        Me.panSubscriptionDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSubscriptionDetails.Location = New System.Drawing.Point(6, 240)
        Me.panSubscriptionDetails.Name = "panSubscriptionDetails"
        Me.panSubscriptionDetails.Size = New System.Drawing.Size(720, 200)
        Me.panSubscriptionDetails.TabIndex = 17
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(5, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Support Details"
        '
        'txtDisplaySubscriptionKey
        '
        Me.txtDisplaySubscriptionKey.Location = New System.Drawing.Point(5, 28)
        Me.txtDisplaySubscriptionKey.Name = "txtDisplaySubscriptionKey"
        Me.txtDisplaySubscriptionKey.ReadOnly = True
        Me.txtDisplaySubscriptionKey.Size = New System.Drawing.Size(705, 20)
        Me.txtDisplaySubscriptionKey.TabIndex = 1
        '
        'txtDisplayClientHash
        '
        Me.txtDisplayClientHash.Location = New System.Drawing.Point(5, 54)
        Me.txtDisplayClientHash.Name = "txtDisplayClientHash"
        Me.txtDisplayClientHash.ReadOnly = True
        Me.txtDisplayClientHash.Size = New System.Drawing.Size(705, 20)
        Me.txtDisplayClientHash.TabIndex = 2
        '
        'txtDisplayFeatures
        '
        Me.txtDisplayFeatures.Location = New System.Drawing.Point(5, 80)
        Me.txtDisplayFeatures.Multiline = True
        Me.txtDisplayFeatures.Name = "txtDisplayFeatures"
        Me.txtDisplayFeatures.ReadOnly = True
        Me.txtDisplayFeatures.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDisplayFeatures.Size = New System.Drawing.Size(705, 110)
        Me.txtDisplayFeatures.TabIndex = 3
        '
        'panProductionHours
        '
        Me.panProductionHours.Controls.Add(Me.dtSatTo)
        Me.panProductionHours.Controls.Add(Me.dtSatFrom)
        Me.panProductionHours.Controls.Add(Me.chkSat)
        Me.panProductionHours.Controls.Add(Me.dtFriTo)
        Me.panProductionHours.Controls.Add(Me.dtFriFrom)
        Me.panProductionHours.Controls.Add(Me.chkFri)
        Me.panProductionHours.Controls.Add(Me.dtThuTo)
        Me.panProductionHours.Controls.Add(Me.dtThuFrom)
        Me.panProductionHours.Controls.Add(Me.chkThu)
        Me.panProductionHours.Controls.Add(Me.dtWedTo)
        Me.panProductionHours.Controls.Add(Me.dtWedFrom)
        Me.panProductionHours.Controls.Add(Me.chkWed)
        Me.panProductionHours.Controls.Add(Me.dtTueTo)
        Me.panProductionHours.Controls.Add(Me.dtTueFrom)
        Me.panProductionHours.Controls.Add(Me.chkTue)
        Me.panProductionHours.Controls.Add(Me.dtMonTo)
        Me.panProductionHours.Controls.Add(Me.dtMonFrom)
        Me.panProductionHours.Controls.Add(Me.chkMon)
        Me.panProductionHours.Controls.Add(Me.dtSunTo)
        Me.panProductionHours.Controls.Add(Me.dtSunFrom)
        Me.panProductionHours.Controls.Add(Me.chkSun)
        Me.panProductionHours.Controls.Add(Me.Label43)
        Me.panProductionHours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panProductionHours.Location = New System.Drawing.Point(6, 6)
        Me.panProductionHours.Name = "panProductionHours"
        Me.panProductionHours.Size = New System.Drawing.Size(354, 200)
        Me.panProductionHours.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(5, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Production Hours"
        '
        'chkSun
        '
        Me.chkSun.AutoSize = True
        Me.chkSun.Location = New System.Drawing.Point(5, 29)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.TabIndex = 1
        Me.chkSun.Tag = "Sun"
        Me.chkSun.Text = "Sunday"
        '
        'dtSunFrom
        '
        Me.dtSunFrom.CustomFormat = "h:mm tt"
        Me.dtSunFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunFrom.Location = New System.Drawing.Point(110, 28)
        Me.dtSunFrom.Name = "dtSunFrom"
        Me.dtSunFrom.ShowUpDown = True
        Me.dtSunFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtSunFrom.TabIndex = 2
        Me.dtSunFrom.Tag = "Sun"
        '
        'dtSunTo
        '
        Me.dtSunTo.CustomFormat = "h:mm tt"
        Me.dtSunTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunTo.Location = New System.Drawing.Point(220, 28)
        Me.dtSunTo.Name = "dtSunTo"
        Me.dtSunTo.ShowUpDown = True
        Me.dtSunTo.Size = New System.Drawing.Size(100, 20)
        Me.dtSunTo.TabIndex = 3
        Me.dtSunTo.Tag = "Sun"
        '
        'chkMon
        '
        Me.chkMon.AutoSize = True
        Me.chkMon.Location = New System.Drawing.Point(5, 53)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.TabIndex = 4
        Me.chkMon.Tag = "Mon"
        Me.chkMon.Text = "Monday"
        '
        'dtMonFrom
        '
        Me.dtMonFrom.CustomFormat = "h:mm tt"
        Me.dtMonFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonFrom.Location = New System.Drawing.Point(110, 52)
        Me.dtMonFrom.Name = "dtMonFrom"
        Me.dtMonFrom.ShowUpDown = True
        Me.dtMonFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtMonFrom.TabIndex = 5
        Me.dtMonFrom.Tag = "Mon"
        '
        'dtMonTo
        '
        Me.dtMonTo.CustomFormat = "h:mm tt"
        Me.dtMonTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonTo.Location = New System.Drawing.Point(220, 52)
        Me.dtMonTo.Name = "dtMonTo"
        Me.dtMonTo.ShowUpDown = True
        Me.dtMonTo.Size = New System.Drawing.Size(100, 20)
        Me.dtMonTo.TabIndex = 6
        Me.dtMonTo.Tag = "Mon"
        '
        'chkTue
        '
        Me.chkTue.AutoSize = True
        Me.chkTue.Location = New System.Drawing.Point(5, 77)
        Me.chkTue.Name = "chkTue"
        Me.chkTue.TabIndex = 7
        Me.chkTue.Tag = "Tue"
        Me.chkTue.Text = "Tuesday"
        '
        'dtTueFrom
        '
        Me.dtTueFrom.CustomFormat = "h:mm tt"
        Me.dtTueFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueFrom.Location = New System.Drawing.Point(110, 76)
        Me.dtTueFrom.Name = "dtTueFrom"
        Me.dtTueFrom.ShowUpDown = True
        Me.dtTueFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtTueFrom.TabIndex = 8
        Me.dtTueFrom.Tag = "Tue"
        '
        'dtTueTo
        '
        Me.dtTueTo.CustomFormat = "h:mm tt"
        Me.dtTueTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueTo.Location = New System.Drawing.Point(220, 76)
        Me.dtTueTo.Name = "dtTueTo"
        Me.dtTueTo.ShowUpDown = True
        Me.dtTueTo.Size = New System.Drawing.Size(100, 20)
        Me.dtTueTo.TabIndex = 9
        Me.dtTueTo.Tag = "Tue"
        '
        'chkWed
        '
        Me.chkWed.AutoSize = True
        Me.chkWed.Location = New System.Drawing.Point(5, 101)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.TabIndex = 10
        Me.chkWed.Tag = "Wed"
        Me.chkWed.Text = "Wednesday"
        '
        'dtWedFrom
        '
        Me.dtWedFrom.CustomFormat = "h:mm tt"
        Me.dtWedFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedFrom.Location = New System.Drawing.Point(110, 100)
        Me.dtWedFrom.Name = "dtWedFrom"
        Me.dtWedFrom.ShowUpDown = True
        Me.dtWedFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtWedFrom.TabIndex = 11
        Me.dtWedFrom.Tag = "Wed"
        '
        'dtWedTo
        '
        Me.dtWedTo.CustomFormat = "h:mm tt"
        Me.dtWedTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedTo.Location = New System.Drawing.Point(220, 100)
        Me.dtWedTo.Name = "dtWedTo"
        Me.dtWedTo.ShowUpDown = True
        Me.dtWedTo.Size = New System.Drawing.Size(100, 20)
        Me.dtWedTo.TabIndex = 12
        Me.dtWedTo.Tag = "Wed"
        '
        'chkThu
        '
        Me.chkThu.AutoSize = True
        Me.chkThu.Location = New System.Drawing.Point(5, 125)
        Me.chkThu.Name = "chkThu"
        Me.chkThu.TabIndex = 13
        Me.chkThu.Tag = "Thu"
        Me.chkThu.Text = "Thursday"
        '
        'dtThuFrom
        '
        Me.dtThuFrom.CustomFormat = "h:mm tt"
        Me.dtThuFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuFrom.Location = New System.Drawing.Point(110, 124)
        Me.dtThuFrom.Name = "dtThuFrom"
        Me.dtThuFrom.ShowUpDown = True
        Me.dtThuFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtThuFrom.TabIndex = 14
        Me.dtThuFrom.Tag = "Thu"
        '
        'dtThuTo
        '
        Me.dtThuTo.CustomFormat = "h:mm tt"
        Me.dtThuTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuTo.Location = New System.Drawing.Point(220, 124)
        Me.dtThuTo.Name = "dtThuTo"
        Me.dtThuTo.ShowUpDown = True
        Me.dtThuTo.Size = New System.Drawing.Size(100, 20)
        Me.dtThuTo.TabIndex = 15
        Me.dtThuTo.Tag = "Thu"
        '
        'chkFri
        '
        Me.chkFri.AutoSize = True
        Me.chkFri.Location = New System.Drawing.Point(5, 149)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.TabIndex = 16
        Me.chkFri.Tag = "Fri"
        Me.chkFri.Text = "Friday"
        '
        'dtFriFrom
        '
        Me.dtFriFrom.CustomFormat = "h:mm tt"
        Me.dtFriFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriFrom.Location = New System.Drawing.Point(110, 148)
        Me.dtFriFrom.Name = "dtFriFrom"
        Me.dtFriFrom.ShowUpDown = True
        Me.dtFriFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtFriFrom.TabIndex = 17
        Me.dtFriFrom.Tag = "Fri"
        '
        'dtFriTo
        '
        Me.dtFriTo.CustomFormat = "h:mm tt"
        Me.dtFriTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriTo.Location = New System.Drawing.Point(220, 148)
        Me.dtFriTo.Name = "dtFriTo"
        Me.dtFriTo.ShowUpDown = True
        Me.dtFriTo.Size = New System.Drawing.Size(100, 20)
        Me.dtFriTo.TabIndex = 18
        Me.dtFriTo.Tag = "Fri"
        '
        'chkSat
        '
        Me.chkSat.AutoSize = True
        Me.chkSat.Location = New System.Drawing.Point(5, 173)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.TabIndex = 19
        Me.chkSat.Tag = "Sat"
        Me.chkSat.Text = "Saturday"
        '
        'dtSatFrom
        '
        Me.dtSatFrom.CustomFormat = "h:mm tt"
        Me.dtSatFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatFrom.Location = New System.Drawing.Point(110, 172)
        Me.dtSatFrom.Name = "dtSatFrom"
        Me.dtSatFrom.ShowUpDown = True
        Me.dtSatFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtSatFrom.TabIndex = 20
        Me.dtSatFrom.Tag = "Sat"
        '
        'dtSatTo
        '
        Me.dtSatTo.CustomFormat = "h:mm tt"
        Me.dtSatTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatTo.Location = New System.Drawing.Point(220, 172)
        Me.dtSatTo.Name = "dtSatTo"
        Me.dtSatTo.ShowUpDown = True
        Me.dtSatTo.Size = New System.Drawing.Size(100, 20)
        Me.dtSatTo.TabIndex = 21
        Me.dtSatTo.Tag = "Sat"
        '
        'panOfficeHours
        '
        Me.panOfficeHours.Controls.Add(Me.dtSatTo2)
        Me.panOfficeHours.Controls.Add(Me.dtSatFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkSat2)
        Me.panOfficeHours.Controls.Add(Me.dtFriTo2)
        Me.panOfficeHours.Controls.Add(Me.dtFriFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkFri2)
        Me.panOfficeHours.Controls.Add(Me.dtThuTo2)
        Me.panOfficeHours.Controls.Add(Me.dtThuFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkThu2)
        Me.panOfficeHours.Controls.Add(Me.dtWedTo2)
        Me.panOfficeHours.Controls.Add(Me.dtWedFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkWed2)
        Me.panOfficeHours.Controls.Add(Me.dtTueTo2)
        Me.panOfficeHours.Controls.Add(Me.dtTueFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkTue2)
        Me.panOfficeHours.Controls.Add(Me.dtMonTo2)
        Me.panOfficeHours.Controls.Add(Me.dtMonFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkMon2)
        Me.panOfficeHours.Controls.Add(Me.dtSunTo2)
        Me.panOfficeHours.Controls.Add(Me.dtSunFrom2)
        Me.panOfficeHours.Controls.Add(Me.chkSun2)
        Me.panOfficeHours.Controls.Add(Me.Label59)
        Me.panOfficeHours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOfficeHours.Location = New System.Drawing.Point(366, 6)
        Me.panOfficeHours.Name = "panOfficeHours"
        Me.panOfficeHours.Size = New System.Drawing.Size(354, 200)
        Me.panOfficeHours.TabIndex = 1
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(5, 5)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Office Hours"
        '
        'chkSun2
        '
        Me.chkSun2.AutoSize = True
        Me.chkSun2.Location = New System.Drawing.Point(5, 29)
        Me.chkSun2.Name = "chkSun2"
        Me.chkSun2.TabIndex = 1
        Me.chkSun2.Tag = "Sun"
        Me.chkSun2.Text = "Sunday"
        '
        'dtSunFrom2
        '
        Me.dtSunFrom2.CustomFormat = "h:mm tt"
        Me.dtSunFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunFrom2.Location = New System.Drawing.Point(110, 28)
        Me.dtSunFrom2.Name = "dtSunFrom2"
        Me.dtSunFrom2.ShowUpDown = True
        Me.dtSunFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtSunFrom2.TabIndex = 2
        Me.dtSunFrom2.Tag = "Sun"
        '
        'dtSunTo2
        '
        Me.dtSunTo2.CustomFormat = "h:mm tt"
        Me.dtSunTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSunTo2.Location = New System.Drawing.Point(220, 28)
        Me.dtSunTo2.Name = "dtSunTo2"
        Me.dtSunTo2.ShowUpDown = True
        Me.dtSunTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtSunTo2.TabIndex = 3
        Me.dtSunTo2.Tag = "Sun"
        '
        'chkMon2
        '
        Me.chkMon2.AutoSize = True
        Me.chkMon2.Location = New System.Drawing.Point(5, 53)
        Me.chkMon2.Name = "chkMon2"
        Me.chkMon2.TabIndex = 4
        Me.chkMon2.Tag = "Mon"
        Me.chkMon2.Text = "Monday"
        '
        'dtMonFrom2
        '
        Me.dtMonFrom2.CustomFormat = "h:mm tt"
        Me.dtMonFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonFrom2.Location = New System.Drawing.Point(110, 52)
        Me.dtMonFrom2.Name = "dtMonFrom2"
        Me.dtMonFrom2.ShowUpDown = True
        Me.dtMonFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtMonFrom2.TabIndex = 5
        Me.dtMonFrom2.Tag = "Mon"
        '
        'dtMonTo2
        '
        Me.dtMonTo2.CustomFormat = "h:mm tt"
        Me.dtMonTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMonTo2.Location = New System.Drawing.Point(220, 52)
        Me.dtMonTo2.Name = "dtMonTo2"
        Me.dtMonTo2.ShowUpDown = True
        Me.dtMonTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtMonTo2.TabIndex = 6
        Me.dtMonTo2.Tag = "Mon"
        '
        'chkTue2
        '
        Me.chkTue2.AutoSize = True
        Me.chkTue2.Location = New System.Drawing.Point(5, 77)
        Me.chkTue2.Name = "chkTue2"
        Me.chkTue2.TabIndex = 7
        Me.chkTue2.Tag = "Tue"
        Me.chkTue2.Text = "Tuesday"
        '
        'dtTueFrom2
        '
        Me.dtTueFrom2.CustomFormat = "h:mm tt"
        Me.dtTueFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueFrom2.Location = New System.Drawing.Point(110, 76)
        Me.dtTueFrom2.Name = "dtTueFrom2"
        Me.dtTueFrom2.ShowUpDown = True
        Me.dtTueFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtTueFrom2.TabIndex = 8
        Me.dtTueFrom2.Tag = "Tue"
        '
        'dtTueTo2
        '
        Me.dtTueTo2.CustomFormat = "h:mm tt"
        Me.dtTueTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTueTo2.Location = New System.Drawing.Point(220, 76)
        Me.dtTueTo2.Name = "dtTueTo2"
        Me.dtTueTo2.ShowUpDown = True
        Me.dtTueTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtTueTo2.TabIndex = 9
        Me.dtTueTo2.Tag = "Tue"
        '
        'chkWed2
        '
        Me.chkWed2.AutoSize = True
        Me.chkWed2.Location = New System.Drawing.Point(5, 101)
        Me.chkWed2.Name = "chkWed2"
        Me.chkWed2.TabIndex = 10
        Me.chkWed2.Tag = "Wed"
        Me.chkWed2.Text = "Wednesday"
        '
        'dtWedFrom2
        '
        Me.dtWedFrom2.CustomFormat = "h:mm tt"
        Me.dtWedFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedFrom2.Location = New System.Drawing.Point(110, 100)
        Me.dtWedFrom2.Name = "dtWedFrom2"
        Me.dtWedFrom2.ShowUpDown = True
        Me.dtWedFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtWedFrom2.TabIndex = 11
        Me.dtWedFrom2.Tag = "Wed"
        '
        'dtWedTo2
        '
        Me.dtWedTo2.CustomFormat = "h:mm tt"
        Me.dtWedTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtWedTo2.Location = New System.Drawing.Point(220, 100)
        Me.dtWedTo2.Name = "dtWedTo2"
        Me.dtWedTo2.ShowUpDown = True
        Me.dtWedTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtWedTo2.TabIndex = 12
        Me.dtWedTo2.Tag = "Wed"
        '
        'chkThu2
        '
        Me.chkThu2.AutoSize = True
        Me.chkThu2.Location = New System.Drawing.Point(5, 125)
        Me.chkThu2.Name = "chkThu2"
        Me.chkThu2.TabIndex = 13
        Me.chkThu2.Tag = "Thu"
        Me.chkThu2.Text = "Thursday"
        '
        'dtThuFrom2
        '
        Me.dtThuFrom2.CustomFormat = "h:mm tt"
        Me.dtThuFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuFrom2.Location = New System.Drawing.Point(110, 124)
        Me.dtThuFrom2.Name = "dtThuFrom2"
        Me.dtThuFrom2.ShowUpDown = True
        Me.dtThuFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtThuFrom2.TabIndex = 14
        Me.dtThuFrom2.Tag = "Thu"
        '
        'dtThuTo2
        '
        Me.dtThuTo2.CustomFormat = "h:mm tt"
        Me.dtThuTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtThuTo2.Location = New System.Drawing.Point(220, 124)
        Me.dtThuTo2.Name = "dtThuTo2"
        Me.dtThuTo2.ShowUpDown = True
        Me.dtThuTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtThuTo2.TabIndex = 15
        Me.dtThuTo2.Tag = "Thu"
        '
        'chkFri2
        '
        Me.chkFri2.AutoSize = True
        Me.chkFri2.Location = New System.Drawing.Point(5, 149)
        Me.chkFri2.Name = "chkFri2"
        Me.chkFri2.TabIndex = 16
        Me.chkFri2.Tag = "Fri"
        Me.chkFri2.Text = "Friday"
        '
        'dtFriFrom2
        '
        Me.dtFriFrom2.CustomFormat = "h:mm tt"
        Me.dtFriFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriFrom2.Location = New System.Drawing.Point(110, 148)
        Me.dtFriFrom2.Name = "dtFriFrom2"
        Me.dtFriFrom2.ShowUpDown = True
        Me.dtFriFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtFriFrom2.TabIndex = 17
        Me.dtFriFrom2.Tag = "Fri"
        '
        'dtFriTo2
        '
        Me.dtFriTo2.CustomFormat = "h:mm tt"
        Me.dtFriTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFriTo2.Location = New System.Drawing.Point(220, 148)
        Me.dtFriTo2.Name = "dtFriTo2"
        Me.dtFriTo2.ShowUpDown = True
        Me.dtFriTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtFriTo2.TabIndex = 18
        Me.dtFriTo2.Tag = "Fri"
        '
        'chkSat2
        '
        Me.chkSat2.AutoSize = True
        Me.chkSat2.Location = New System.Drawing.Point(5, 173)
        Me.chkSat2.Name = "chkSat2"
        Me.chkSat2.TabIndex = 19
        Me.chkSat2.Tag = "Sat"
        Me.chkSat2.Text = "Saturday"
        '
        'dtSatFrom2
        '
        Me.dtSatFrom2.CustomFormat = "h:mm tt"
        Me.dtSatFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatFrom2.Location = New System.Drawing.Point(110, 172)
        Me.dtSatFrom2.Name = "dtSatFrom2"
        Me.dtSatFrom2.ShowUpDown = True
        Me.dtSatFrom2.Size = New System.Drawing.Size(100, 20)
        Me.dtSatFrom2.TabIndex = 20
        Me.dtSatFrom2.Tag = "Sat"
        '
        'dtSatTo2
        '
        Me.dtSatTo2.CustomFormat = "h:mm tt"
        Me.dtSatTo2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSatTo2.Location = New System.Drawing.Point(220, 172)
        Me.dtSatTo2.Name = "dtSatTo2"
        Me.dtSatTo2.ShowUpDown = True
        Me.dtSatTo2.Size = New System.Drawing.Size(100, 20)
        Me.dtSatTo2.TabIndex = 21
        Me.dtSatTo2.Tag = "Sat"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 218)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Pay Period Start"
        '
        'dtPayPeriodStart
        '
        Me.dtPayPeriodStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtPayPeriodStart.Location = New System.Drawing.Point(120, 215)
        Me.dtPayPeriodStart.Name = "dtPayPeriodStart"
        Me.dtPayPeriodStart.Size = New System.Drawing.Size(110, 20)
        Me.dtPayPeriodStart.TabIndex = 3
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(250, 218)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "Pay Period Length"
        '
        'numPayPeriodDays
        '
        Me.numPayPeriodDays.DecimalPlaces = 0
        Me.numPayPeriodDays.Location = New System.Drawing.Point(360, 215)
        Me.numPayPeriodDays.Maximum = New Decimal(New Integer() {366, 0, 0, 0})
        Me.numPayPeriodDays.Name = "numPayPeriodDays"
        Me.numPayPeriodDays.Size = New System.Drawing.Size(60, 20)
        Me.numPayPeriodDays.TabIndex = 5
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(425, 218)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "days"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(10, 248)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 7
        Me.Label56.Text = "Company Closures"
        '
        'butBackMonth
        '
        Me.butBackMonth.Location = New System.Drawing.Point(10, 268)
        Me.butBackMonth.Name = "butBackMonth"
        Me.butBackMonth.Size = New System.Drawing.Size(30, 26)
        Me.butBackMonth.TabIndex = 8
        Me.butBackMonth.Text = "<"
        '
        'lblCalendarMY
        '
        Me.lblCalendarMY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalendarMY.Location = New System.Drawing.Point(45, 268)
        Me.lblCalendarMY.Name = "lblCalendarMY"
        Me.lblCalendarMY.Size = New System.Drawing.Size(276, 26)
        Me.lblCalendarMY.TabIndex = 9
        Me.lblCalendarMY.Text = ""
        Me.lblCalendarMY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butForwardMonth
        '
        Me.butForwardMonth.Location = New System.Drawing.Point(326, 268)
        Me.butForwardMonth.Name = "butForwardMonth"
        Me.butForwardMonth.Size = New System.Drawing.Size(30, 26)
        Me.butForwardMonth.TabIndex = 10
        Me.butForwardMonth.Text = ">"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Controls.Add(Me.lblMon, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTue, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWed, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblThu, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFri, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSat, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSun, 6, 0)
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 298)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(350, 20)
        Me.TableLayoutPanel1.TabIndex = 11
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        '
        'lblMon
        '
        Me.lblMon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMon.Name = "lblMon"
        Me.lblMon.TabIndex = 0
        Me.lblMon.Text = "Mon"
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTue
        '
        Me.lblTue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTue.Name = "lblTue"
        Me.lblTue.TabIndex = 1
        Me.lblTue.Text = "Tue"
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWed
        '
        Me.lblWed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWed.Name = "lblWed"
        Me.lblWed.TabIndex = 2
        Me.lblWed.Text = "Wed"
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThu
        '
        Me.lblThu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblThu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThu.Name = "lblThu"
        Me.lblThu.TabIndex = 3
        Me.lblThu.Text = "Thu"
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFri
        '
        Me.lblFri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFri.Name = "lblFri"
        Me.lblFri.TabIndex = 4
        Me.lblFri.Text = "Fri"
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSat
        '
        Me.lblSat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSat.Name = "lblSat"
        Me.lblSat.TabIndex = 5
        Me.lblSat.Text = "Sat"
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSun
        '
        Me.lblSun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSun.Name = "lblSun"
        Me.lblSun.TabIndex = 6
        Me.lblSun.Text = "Sun"
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdCalendar
        '
        Me.grdCalendar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Moday, Me.Tuesday, Me.Wednesday, Me.Thursday, Me.Friday, Me.Saturday, Me.sunday})
        Me.grdCalendar.AllowUserToAddRows = False
        Me.grdCalendar.AllowUserToDeleteRows = False
        Me.grdCalendar.AllowUserToResizeColumns = False
        Me.grdCalendar.AllowUserToResizeRows = False
        Me.grdCalendar.BackgroundColor = System.Drawing.Color.White
        Me.grdCalendar.ColumnHeadersVisible = False
        Me.grdCalendar.Location = New System.Drawing.Point(10, 320)
        Me.grdCalendar.Name = "grdCalendar"
        Me.grdCalendar.ReadOnly = True
        Me.grdCalendar.RowHeadersVisible = False
        Me.grdCalendar.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdCalendar.Size = New System.Drawing.Size(352, 188)
        Me.grdCalendar.TabIndex = 12
        Me.grdCalendar.RowTemplate.Height = 31
        '
        'Moday
        '
        Me.Moday.HeaderText = "Mon"
        Me.Moday.Name = "Moday"
        Me.Moday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Moday.Width = 50
        '
        'Tuesday
        '
        Me.Tuesday.HeaderText = "Tue"
        Me.Tuesday.Name = "Tuesday"
        Me.Tuesday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Tuesday.Width = 50
        '
        'Wednesday
        '
        Me.Wednesday.HeaderText = "Wed"
        Me.Wednesday.Name = "Wednesday"
        Me.Wednesday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Wednesday.Width = 50
        '
        'Thursday
        '
        Me.Thursday.HeaderText = "Thu"
        Me.Thursday.Name = "Thursday"
        Me.Thursday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Thursday.Width = 50
        '
        'Friday
        '
        Me.Friday.HeaderText = "Fri"
        Me.Friday.Name = "Friday"
        Me.Friday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Friday.Width = 50
        '
        'Saturday
        '
        Me.Saturday.HeaderText = "Sat"
        Me.Saturday.Name = "Saturday"
        Me.Saturday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Saturday.Width = 50
        '
        'sunday
        '
        Me.sunday.HeaderText = "Sun"
        Me.sunday.Name = "sunday"
        Me.sunday.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.sunday.Width = 50
        '
        'pnlPayableHours
        '
        Me.pnlPayableHours.Controls.Add(Me.btnUnassign)
        Me.pnlPayableHours.Controls.Add(Me.btnAssign)
        Me.pnlPayableHours.Controls.Add(Me.chkPaidClosure)
        Me.pnlPayableHours.Controls.Add(Me.lstLeaveReason)
        Me.pnlPayableHours.Controls.Add(Me.Label55)
        Me.pnlPayableHours.Location = New System.Drawing.Point(376, 298)
        Me.pnlPayableHours.Name = "pnlPayableHours"
        Me.pnlPayableHours.Size = New System.Drawing.Size(350, 150)
        Me.pnlPayableHours.TabIndex = 13
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(5, 5)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Reason"
        '
        'lstLeaveReason
        '
        Me.lstLeaveReason.Location = New System.Drawing.Point(5, 23)
        Me.lstLeaveReason.Name = "lstLeaveReason"
        Me.lstLeaveReason.Size = New System.Drawing.Size(250, 21)
        Me.lstLeaveReason.TabIndex = 1
        '
        'chkPaidClosure
        '
        Me.chkPaidClosure.AutoSize = True
        Me.chkPaidClosure.Location = New System.Drawing.Point(5, 52)
        Me.chkPaidClosure.Name = "chkPaidClosure"
        Me.chkPaidClosure.TabIndex = 2
        Me.chkPaidClosure.Text = "Paid closure"
        '
        'btnAssign
        '
        Me.btnAssign.Location = New System.Drawing.Point(5, 80)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(110, 28)
        Me.btnAssign.TabIndex = 3
        Me.btnAssign.Text = "Block Days"
        '
        'btnUnassign
        '
        Me.btnUnassign.Location = New System.Drawing.Point(121, 80)
        Me.btnUnassign.Name = "btnUnassign"
        Me.btnUnassign.Size = New System.Drawing.Size(110, 28)
        Me.btnUnassign.TabIndex = 4
        Me.btnUnassign.Text = "Unblock Days"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Quoting Software"
        '
        'lstQuotingSoftware
        '
        Me.lstQuotingSoftware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstQuotingSoftware.Location = New System.Drawing.Point(130, 10)
        Me.lstQuotingSoftware.Name = "lstQuotingSoftware"
        Me.lstQuotingSoftware.Size = New System.Drawing.Size(200, 21)
        Me.lstQuotingSoftware.TabIndex = 1
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 41)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "Sync Interval"
        '
        'numSynchronise
        '
        Me.numSynchronise.DecimalPlaces = 0
        Me.numSynchronise.Location = New System.Drawing.Point(130, 38)
        Me.numSynchronise.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numSynchronise.Name = "numSynchronise"
        Me.numSynchronise.Size = New System.Drawing.Size(60, 20)
        Me.numSynchronise.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(195, 41)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "minutes"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 67)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Last Sync"
        '
        'dtpLastSync
        '
        Me.dtpLastSync.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpLastSync.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLastSync.Location = New System.Drawing.Point(130, 64)
        Me.dtpLastSync.Name = "dtpLastSync"
        Me.dtpLastSync.Size = New System.Drawing.Size(160, 20)
        Me.dtpLastSync.TabIndex = 6
        '
        'panSyncSettings
        '
        Me.panSyncSettings.Controls.Add(Me.panSyncParameters)
        Me.panSyncSettings.Controls.Add(Me.lnkFlushEMS)
        Me.panSyncSettings.Controls.Add(Me.butClearImagesPath)
        Me.panSyncSettings.Controls.Add(Me.butImagesPath)
        Me.panSyncSettings.Controls.Add(Me.txtImagePath)
        Me.panSyncSettings.Controls.Add(Me.lblImagePath)
        Me.panSyncSettings.Controls.Add(Me.butClearDataPath)
        Me.panSyncSettings.Controls.Add(Me.butDataPath)
        Me.panSyncSettings.Controls.Add(Me.txtDataPath)
        Me.panSyncSettings.Controls.Add(Me.lblDataPath)
        Me.panSyncSettings.Controls.Add(Me.Label47)
        Me.panSyncSettings.Location = New System.Drawing.Point(6, 94)
        Me.panSyncSettings.Name = "panSyncSettings"
        Me.panSyncSettings.Size = New System.Drawing.Size(720, 150)
        Me.panSyncSettings.TabIndex = 7
        Me.panSyncSettings.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(4, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Settings for the selected software"
        '
        'lblDataPath
        '
        Me.lblDataPath.Location = New System.Drawing.Point(4, 30)
        Me.lblDataPath.Name = "lblDataPath"
        Me.lblDataPath.Size = New System.Drawing.Size(120, 18)
        Me.lblDataPath.TabIndex = 1
        Me.lblDataPath.Text = "Data Path"
        '
        'txtDataPath
        '
        Me.txtDataPath.Location = New System.Drawing.Point(124, 27)
        Me.txtDataPath.Name = "txtDataPath"
        Me.txtDataPath.ReadOnly = True
        Me.txtDataPath.Size = New System.Drawing.Size(440, 20)
        Me.txtDataPath.TabIndex = 2
        '
        'butDataPath
        '
        Me.butDataPath.Location = New System.Drawing.Point(570, 26)
        Me.butDataPath.Name = "butDataPath"
        Me.butDataPath.Size = New System.Drawing.Size(30, 22)
        Me.butDataPath.TabIndex = 3
        Me.butDataPath.Text = "..."
        '
        'butClearDataPath
        '
        Me.butClearDataPath.Location = New System.Drawing.Point(604, 26)
        Me.butClearDataPath.Name = "butClearDataPath"
        Me.butClearDataPath.Size = New System.Drawing.Size(30, 22)
        Me.butClearDataPath.TabIndex = 4
        Me.butClearDataPath.Text = "X"
        '
        'lblImagePath
        '
        Me.lblImagePath.Location = New System.Drawing.Point(4, 56)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(120, 18)
        Me.lblImagePath.TabIndex = 5
        Me.lblImagePath.Text = "Image Path"
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(124, 53)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(440, 20)
        Me.txtImagePath.TabIndex = 6
        '
        'butImagesPath
        '
        Me.butImagesPath.Location = New System.Drawing.Point(570, 52)
        Me.butImagesPath.Name = "butImagesPath"
        Me.butImagesPath.Size = New System.Drawing.Size(30, 22)
        Me.butImagesPath.TabIndex = 7
        Me.butImagesPath.Text = "..."
        '
        'butClearImagesPath
        '
        Me.butClearImagesPath.Location = New System.Drawing.Point(604, 52)
        Me.butClearImagesPath.Name = "butClearImagesPath"
        Me.butClearImagesPath.Size = New System.Drawing.Size(30, 22)
        Me.butClearImagesPath.TabIndex = 8
        Me.butClearImagesPath.Text = "X"
        '
        'lnkFlushEMS
        '
        Me.lnkFlushEMS.AutoSize = True
        Me.lnkFlushEMS.Location = New System.Drawing.Point(124, 80)
        Me.lnkFlushEMS.Name = "lnkFlushEMS"
        Me.lnkFlushEMS.TabIndex = 9
        Me.lnkFlushEMS.Text = "Clear EMS database"
        Me.lnkFlushEMS.Visible = False
        '
        'panSyncParameters
        '
        Me.panSyncParameters.Controls.Add(Me.txtSyncParameter1)
        Me.panSyncParameters.Controls.Add(Me.lblSyncParameter1)
        Me.panSyncParameters.Location = New System.Drawing.Point(0, 100)
        Me.panSyncParameters.Name = "panSyncParameters"
        Me.panSyncParameters.Size = New System.Drawing.Size(720, 30)
        Me.panSyncParameters.TabIndex = 10
        Me.panSyncParameters.Visible = False
        '
        'lblSyncParameter1
        '
        Me.lblSyncParameter1.Location = New System.Drawing.Point(4, 6)
        Me.lblSyncParameter1.Name = "lblSyncParameter1"
        Me.lblSyncParameter1.Size = New System.Drawing.Size(120, 18)
        Me.lblSyncParameter1.TabIndex = 0
        Me.lblSyncParameter1.Text = "Parameter"
        '
        'txtSyncParameter1
        '
        Me.txtSyncParameter1.Location = New System.Drawing.Point(124, 3)
        Me.txtSyncParameter1.Name = "txtSyncParameter1"
        Me.txtSyncParameter1.Size = New System.Drawing.Size(510, 20)
        Me.txtSyncParameter1.TabIndex = 1
        '
        'chkExtractLabour
        '
        Me.chkExtractLabour.AutoSize = True
        Me.chkExtractLabour.Location = New System.Drawing.Point(10, 252)
        Me.chkExtractLabour.Name = "chkExtractLabour"
        Me.chkExtractLabour.TabIndex = 8
        Me.chkExtractLabour.Text = "Extract labour from the synchronised quotes"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(28, 272)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Labour lines of the quote are used as task hours."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(10, 302)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 10
        Me.Label38.Text = "Insurers"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 328)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 11
        Me.Label39.Text = "Material exceptions"
        '
        'txtInsurerMaterialException
        '
        Me.txtInsurerMaterialException.Location = New System.Drawing.Point(130, 325)
        Me.txtInsurerMaterialException.Name = "txtInsurerMaterialException"
        Me.txtInsurerMaterialException.Size = New System.Drawing.Size(500, 20)
        Me.txtInsurerMaterialException.TabIndex = 12
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Gray
        Me.Label50.Location = New System.Drawing.Point(130, 350)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 13
        Me.Label50.Text = "Comma separated list of insurers whose materials are not deducted."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Time Clock"
        '
        'chkTimeLogEnabled
        '
        Me.chkTimeLogEnabled.AutoSize = True
        Me.chkTimeLogEnabled.Location = New System.Drawing.Point(10, 32)
        Me.chkTimeLogEnabled.Name = "chkTimeLogEnabled"
        Me.chkTimeLogEnabled.TabIndex = 1
        Me.chkTimeLogEnabled.Text = "Enable the time clock"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 60)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "Minimum time log"
        '
        'numTimeLogMinTime
        '
        Me.numTimeLogMinTime.DecimalPlaces = 0
        Me.numTimeLogMinTime.Location = New System.Drawing.Point(200, 57)
        Me.numTimeLogMinTime.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numTimeLogMinTime.Name = "numTimeLogMinTime"
        Me.numTimeLogMinTime.Size = New System.Drawing.Size(60, 20)
        Me.numTimeLogMinTime.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(265, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "seconds"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(10, 86)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 5
        Me.Label66.Text = "Flag logs longer than"
        '
        'numInvalidLogHours
        '
        Me.numInvalidLogHours.DecimalPlaces = 0
        Me.numInvalidLogHours.Location = New System.Drawing.Point(200, 83)
        Me.numInvalidLogHours.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numInvalidLogHours.Name = "numInvalidLogHours"
        Me.numInvalidLogHours.Size = New System.Drawing.Size(60, 20)
        Me.numInvalidLogHours.TabIndex = 6
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(265, 86)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 7
        Me.Label67.Text = "hours as invalid"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(10, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Messaging"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(10, 144)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "Keep messages for"
        '
        'numMessageRetention
        '
        Me.numMessageRetention.DecimalPlaces = 0
        Me.numMessageRetention.Location = New System.Drawing.Point(200, 141)
        Me.numMessageRetention.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numMessageRetention.Name = "numMessageRetention"
        Me.numMessageRetention.Size = New System.Drawing.Size(60, 20)
        Me.numMessageRetention.TabIndex = 10
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(265, 144)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 11
        Me.Label65.Text = "days"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(10, 178)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Costs"
        '
        'chkIncludeSuperInCosts
        '
        Me.chkIncludeSuperInCosts.AutoSize = True
        Me.chkIncludeSuperInCosts.Location = New System.Drawing.Point(10, 200)
        Me.chkIncludeSuperInCosts.Name = "chkIncludeSuperInCosts"
        Me.chkIncludeSuperInCosts.TabIndex = 13
        Me.chkIncludeSuperInCosts.Text = "Include superannuation in labour costs"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(10, 234)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 14
        Me.Label35.Text = "Targets"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 258)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Hours per vehicle"
        '
        'numHoursPerVehicle
        '
        Me.numHoursPerVehicle.DecimalPlaces = 1
        Me.numHoursPerVehicle.Location = New System.Drawing.Point(200, 255)
        Me.numHoursPerVehicle.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numHoursPerVehicle.Name = "numHoursPerVehicle"
        Me.numHoursPerVehicle.Size = New System.Drawing.Size(60, 20)
        Me.numHoursPerVehicle.TabIndex = 16
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 284)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 17
        Me.Label60.Text = "Cycle time"
        '
        'numCycleTime
        '
        Me.numCycleTime.DecimalPlaces = 1
        Me.numCycleTime.Location = New System.Drawing.Point(200, 281)
        Me.numCycleTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numCycleTime.Name = "numCycleTime"
        Me.numCycleTime.Size = New System.Drawing.Size(60, 20)
        Me.numCycleTime.TabIndex = 18
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(265, 284)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "days"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(10, 310)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 20
        Me.Label62.Text = "Key to key"
        '
        'numKeyToKey
        '
        Me.numKeyToKey.DecimalPlaces = 1
        Me.numKeyToKey.Location = New System.Drawing.Point(200, 307)
        Me.numKeyToKey.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numKeyToKey.Name = "numKeyToKey"
        Me.numKeyToKey.Size = New System.Drawing.Size(60, 20)
        Me.numKeyToKey.TabIndex = 21
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(265, 310)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 22
        Me.Label63.Text = "days"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(10, 10)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Frequently used files"
        '
        'butFileOpenFolder
        '
        Me.butFileOpenFolder.Location = New System.Drawing.Point(630, 5)
        Me.butFileOpenFolder.Name = "butFileOpenFolder"
        Me.butFileOpenFolder.Size = New System.Drawing.Size(95, 25)
        Me.butFileOpenFolder.TabIndex = 1
        Me.butFileOpenFolder.Text = "Open Folder"
        '
        'grdFiles
        '
        Me.grdFiles.AllowUserToAddRows = False
        Me.grdFiles.AllowUserToDeleteRows = False
        Me.grdFiles.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdFiles.BackgroundColor = System.Drawing.Color.White
        Me.grdFiles.Location = New System.Drawing.Point(10, 34)
        Me.grdFiles.Name = "grdFiles"
        Me.grdFiles.ReadOnly = True
        Me.grdFiles.RowHeadersVisible = False
        Me.grdFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFiles.Size = New System.Drawing.Size(716, 400)
        Me.grdFiles.TabIndex = 2
        '
        'butFileAdd
        '
        Me.butFileAdd.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.butFileAdd.Location = New System.Drawing.Point(10, 440)
        Me.butFileAdd.Name = "butFileAdd"
        Me.butFileAdd.Size = New System.Drawing.Size(80, 25)
        Me.butFileAdd.TabIndex = 3
        Me.butFileAdd.Text = "Add"
        '
        'butFileEdit
        '
        Me.butFileEdit.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.butFileEdit.Location = New System.Drawing.Point(96, 440)
        Me.butFileEdit.Name = "butFileEdit"
        Me.butFileEdit.Size = New System.Drawing.Size(80, 25)
        Me.butFileEdit.TabIndex = 4
        Me.butFileEdit.Text = "Rename"
        '
        'butFileDelete
        '
        Me.butFileDelete.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.butFileDelete.Location = New System.Drawing.Point(182, 440)
        Me.butFileDelete.Name = "butFileDelete"
        Me.butFileDelete.Size = New System.Drawing.Size(80, 25)
        Me.butFileDelete.TabIndex = 5
        Me.butFileDelete.Text = "Delete"
        '
        'Label51
        '
        Me.Label51.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 478)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 6
        Me.Label51.Text = "File Name"
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.txtFileName.Enabled = False
        Me.txtFileName.Location = New System.Drawing.Point(80, 475)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(300, 20)
        Me.txtFileName.TabIndex = 7
        '
        'Label52
        '
        Me.Label52.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(384, 478)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "."
        '
        'txtFileExt
        '
        Me.txtFileExt.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.txtFileExt.Location = New System.Drawing.Point(394, 475)
        Me.txtFileExt.Name = "txtFileExt"
        Me.txtFileExt.ReadOnly = True
        Me.txtFileExt.Size = New System.Drawing.Size(60, 20)
        Me.txtFileExt.TabIndex = 9
        '
        'butFileSave
        '
        Me.butFileSave.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.butFileSave.Location = New System.Drawing.Point(462, 474)
        Me.butFileSave.Name = "butFileSave"
        Me.butFileSave.Size = New System.Drawing.Size(80, 25)
        Me.butFileSave.TabIndex = 10
        Me.butFileSave.Text = "Save"
        '
        'butFileCancel
        '
        Me.butFileCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.butFileCancel.Location = New System.Drawing.Point(548, 474)
        Me.butFileCancel.Name = "butFileCancel"
        Me.butFileCancel.Size = New System.Drawing.Size(80, 25)
        Me.butFileCancel.TabIndex = 11
        Me.butFileCancel.Text = "Cancel"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 10)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = ""
        Me.Label9.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 10)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = ""
        Me.Label11.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 10)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = ""
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 10)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = ""
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 10)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = ""
        Me.Label15.Visible = False
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 10)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = ""
        Me.Label16.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(10, 10)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = ""
        Me.Label23.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(0, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 10)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = ""
        Me.Label24.Visible = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 10)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = ""
        Me.Label25.Visible = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 10)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = ""
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 10)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = ""
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 10)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = ""
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 10)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = ""
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 10)
        Me.Label30.TabIndex = 16
        Me.Label30.Text = ""
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 10)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = ""
        Me.Label31.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(10, 20)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(0, 0)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(10, 20)
        Me.TextBox4.TabIndex = 19
        Me.TextBox4.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(0, 0)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(10, 20)
        Me.TextBox6.TabIndex = 20
        Me.TextBox6.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(0, 0)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(10, 20)
        Me.TextBox8.TabIndex = 21
        Me.TextBox8.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(0, 0)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(10, 20)
        Me.TextBox9.TabIndex = 22
        Me.TextBox9.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(0, 0)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(10, 20)
        Me.TextBox10.TabIndex = 23
        Me.TextBox10.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(0, 0)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(10, 20)
        Me.TextBox11.TabIndex = 24
        Me.TextBox11.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(0, 0)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(10, 20)
        Me.TextBox12.TabIndex = 25
        Me.TextBox12.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(0, 0)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(10, 20)
        Me.TextBox13.TabIndex = 26
        Me.TextBox13.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(0, 0)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(10, 20)
        Me.TextBox14.TabIndex = 27
        Me.TextBox14.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = ""
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(10, 10)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = ""
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(10, 10)
        Me.Button3.TabIndex = 30
        Me.Button3.Text = ""
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(10, 10)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = ""
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(0, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(10, 10)
        Me.Button5.TabIndex = 32
        Me.Button5.Text = ""
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(0, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(10, 10)
        Me.Button6.TabIndex = 33
        Me.Button6.Text = ""
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(0, 0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(10, 10)
        Me.Button7.TabIndex = 34
        Me.Button7.Text = ""
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(0, 0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(10, 10)
        Me.Button8.TabIndex = 35
        Me.Button8.Text = ""
        Me.Button8.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(0, 0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(10, 10)
        Me.Button9.TabIndex = 36
        Me.Button9.Text = ""
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(0, 0)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(10, 10)
        Me.Button10.TabIndex = 37
        Me.Button10.Text = ""
        Me.Button10.Visible = False
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ListView3.Location = New System.Drawing.Point(0, 0)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(10, 10)
        Me.ListView3.TabIndex = 38
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.ListView3.Visible = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Name = "ColumnHeader4"
        Me.ColumnHeader4.Text = ""
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Name = "ColumnHeader5"
        Me.ColumnHeader5.Text = ""
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Name = "ColumnHeader6"
        Me.ColumnHeader6.Text = ""
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Name = "ColumnHeader7"
        Me.ColumnHeader7.Text = ""
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Name = "ColumnHeader8"
        Me.ColumnHeader8.Text = ""
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListView4.Location = New System.Drawing.Point(0, 0)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(10, 10)
        Me.ListView4.TabIndex = 39
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.Visible = False
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Name = "ColumnHeader9"
        Me.ColumnHeader9.Text = ""
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Name = "ColumnHeader10"
        Me.ColumnHeader10.Text = ""
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Name = "ColumnHeader11"
        Me.ColumnHeader11.Text = ""
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Name = "ColumnHeader12"
        Me.ColumnHeader12.Text = ""
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Name = "ColumnHeader13"
        Me.ColumnHeader13.Text = ""
        '
        'OpenFileDialog
        '
        '
        'OpenFolderDialog
        '
        '
        'ToolTip
        '
        '
        'fSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(760, 620)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.TabsSetup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.CancelButton = Me.butCancel
        Me.Name = "fSettings"
        Me.Text = "Settings"
        Me.TabsSetup.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.tabDetails.PerformLayout()
        Me.tabSubscription.ResumeLayout(False)
        Me.tabSubscription.PerformLayout()
        Me.tabWorkHours.ResumeLayout(False)
        Me.tabWorkHours.PerformLayout()
        Me.tabSync.ResumeLayout(False)
        Me.tabSync.PerformLayout()
        Me.tabData.ResumeLayout(False)
        Me.tabData.PerformLayout()
        Me.tabFiles.ResumeLayout(False)
        Me.tabFiles.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSubscriptionDetails.ResumeLayout(False)
        Me.panSubscriptionDetails.PerformLayout()
        Me.panProductionHours.ResumeLayout(False)
        Me.panProductionHours.PerformLayout()
        Me.panOfficeHours.ResumeLayout(False)
        Me.panOfficeHours.PerformLayout()
        CType(Me.numPayPeriodDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPayableHours.ResumeLayout(False)
        Me.pnlPayableHours.PerformLayout()
        CType(Me.numSynchronise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSyncSettings.ResumeLayout(False)
        Me.panSyncSettings.PerformLayout()
        Me.panSyncParameters.ResumeLayout(False)
        Me.panSyncParameters.PerformLayout()
        CType(Me.numTimeLogMinTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInvalidLogHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMessageRetention, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHoursPerVehicle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCycleTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKeyToKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
