<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMessaging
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMessaging))
        Me.TabsManage = New System.Windows.Forms.TabControl()
        Me.tabLog = New System.Windows.Forms.TabPage()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.butYesterday = New System.Windows.Forms.Button()
        Me.butToday = New System.Windows.Forms.Button()
        Me.lstDate = New System.Windows.Forms.DateTimePicker()
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butPreviousDay = New System.Windows.Forms.Button()
        Me.grdCommLog = New System.Windows.Forms.DataGridView()
        Me.tabMessages = New System.Windows.Forms.TabPage()
        Me.grdMessages = New System.Windows.Forms.DataGridView()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.butMessageCancel = New System.Windows.Forms.Button()
        Me.butMessageSave = New System.Windows.Forms.Button()
        Me.butMessageDelete = New System.Windows.Forms.Button()
        Me.butMessageEdit = New System.Windows.Forms.Button()
        Me.butMessageAdd = New System.Windows.Forms.Button()
        Me.tabTexts = New System.Windows.Forms.TabPage()
        Me.lblCharsLeft = New System.Windows.Forms.Label()
        Me.grdTexts = New System.Windows.Forms.DataGridView()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butTextCancel = New System.Windows.Forms.Button()
        Me.butTextSave = New System.Windows.Forms.Button()
        Me.butTextDelete = New System.Windows.Forms.Button()
        Me.butTextEdit = New System.Windows.Forms.Button()
        Me.butTextAdd = New System.Windows.Forms.Button()
        Me.tabCommRules = New System.Windows.Forms.TabPage()
        Me.tblAutoNotifyPanels = New System.Windows.Forms.TableLayoutPanel()
        Me.panNotifyPickup = New System.Windows.Forms.Panel()
        Me.chkEmailAssessorPickup = New System.Windows.Forms.CheckBox()
        Me.chkEmailCustomerPickup = New System.Windows.Forms.CheckBox()
        Me.chkSMSAssessorPickup = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomerPickup = New System.Windows.Forms.CheckBox()
        Me.txtSMSCompletionOfJob = New System.Windows.Forms.TextBox()
        Me.chkNotifyPickup = New System.Windows.Forms.CheckBox()
        Me.panNotifyRefinish = New System.Windows.Forms.Panel()
        Me.chkEmailAssessorRefinish = New System.Windows.Forms.CheckBox()
        Me.chkEmailCustomerRefinish = New System.Windows.Forms.CheckBox()
        Me.chkSMSAssessorRefinish = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomerRefinish = New System.Windows.Forms.CheckBox()
        Me.txtSMSCompletionOfRefinish = New System.Windows.Forms.TextBox()
        Me.chkNotifyRefinish = New System.Windows.Forms.CheckBox()
        Me.panNotifyStart = New System.Windows.Forms.Panel()
        Me.chkEmailAssessorStart = New System.Windows.Forms.CheckBox()
        Me.chkEmailCustomerStart = New System.Windows.Forms.CheckBox()
        Me.chkSMSAssessorStart = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomerStart = New System.Windows.Forms.CheckBox()
        Me.txtSMSJobStarts = New System.Windows.Forms.TextBox()
        Me.chkNotifyJobStart = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtSMSTrackMyCar = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.panNotifyRepair = New System.Windows.Forms.Panel()
        Me.chkEmailAssessorRepair = New System.Windows.Forms.CheckBox()
        Me.chkEmailCustomerRepair = New System.Windows.Forms.CheckBox()
        Me.chkSMSAssessorRepair = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomerRepair = New System.Windows.Forms.CheckBox()
        Me.txtSMSCompletionOfRepair = New System.Windows.Forms.TextBox()
        Me.chkNotifyRepair = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lnkMergeFields = New System.Windows.Forms.LinkLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tabSettings = New System.Windows.Forms.TabPage()
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox()
        Me.txtSMSFrom = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.butSMSTest = New System.Windows.Forms.Button()
        Me.butEmailTest = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtEmailPassword = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEmailAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmailUsername = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEmailServer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.butEmailUpdateSettings = New System.Windows.Forms.Button()
        Me.txtEmailPort = New System.Windows.Forms.TextBox()
        Me.butRefreshSMSBalance = New System.Windows.Forms.Button()
        Me.butBuyText = New System.Windows.Forms.Button()
        Me.lblSMSRemaining = New System.Windows.Forms.Label()
        Me.lblSMSUnits = New System.Windows.Forms.Label()
        Me.txtSMSMobile = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.butSMSUpdateSettings = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabsManage.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.panFind.SuspendLayout()
        CType(Me.grdCommLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMessages.SuspendLayout()
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTexts.SuspendLayout()
        CType(Me.grdTexts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommRules.SuspendLayout()
        Me.tblAutoNotifyPanels.SuspendLayout()
        Me.panNotifyPickup.SuspendLayout()
        Me.panNotifyRefinish.SuspendLayout()
        Me.panNotifyStart.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panNotifyRepair.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabsManage
        '
        Me.TabsManage.Controls.Add(Me.tabLog)
        Me.TabsManage.Controls.Add(Me.tabMessages)
        Me.TabsManage.Controls.Add(Me.tabTexts)
        Me.TabsManage.Controls.Add(Me.tabCommRules)
        Me.TabsManage.Controls.Add(Me.tabSettings)
        Me.TabsManage.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.TabsManage.Location = New System.Drawing.Point(10, 10)
        Me.TabsManage.Name = "TabsManage"
        Me.TabsManage.SelectedIndex = 0
        Me.TabsManage.Size = New System.Drawing.Size(672, 412)
        Me.TabsManage.TabIndex = 0
        '
        'tabLog
        '
        Me.tabLog.BackColor = System.Drawing.Color.White
        Me.tabLog.Controls.Add(Me.panFind)
        Me.tabLog.Controls.Add(Me.grdCommLog)
        Me.tabLog.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabLog.Location = New System.Drawing.Point(4, 26)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Size = New System.Drawing.Size(664, 382)
        Me.tabLog.TabIndex = 8
        Me.tabLog.Text = "Log"
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.butYesterday)
        Me.panFind.Controls.Add(Me.butToday)
        Me.panFind.Controls.Add(Me.lstDate)
        Me.panFind.Controls.Add(Me.butNextDay)
        Me.panFind.Controls.Add(Me.butPreviousDay)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(664, 47)
        Me.panFind.TabIndex = 37
        '
        'butYesterday
        '
        Me.butYesterday.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butYesterday.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butYesterday.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butYesterday.ForeColor = System.Drawing.Color.Black
        Me.butYesterday.Location = New System.Drawing.Point(103, 12)
        Me.butYesterday.Name = "butYesterday"
        Me.butYesterday.Size = New System.Drawing.Size(80, 25)
        Me.butYesterday.TabIndex = 0
        Me.butYesterday.Text = "Yesterday"
        Me.butYesterday.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butYesterday.UseVisualStyleBackColor = False
        '
        'butToday
        '
        Me.butToday.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butToday.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butToday.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butToday.ForeColor = System.Drawing.Color.Black
        Me.butToday.Location = New System.Drawing.Point(183, 12)
        Me.butToday.Name = "butToday"
        Me.butToday.Size = New System.Drawing.Size(60, 25)
        Me.butToday.TabIndex = 1
        Me.butToday.Text = "Today"
        Me.butToday.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butToday.UseVisualStyleBackColor = False
        '
        'lstDate
        '
        Me.lstDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lstDate.CustomFormat = ""
        Me.lstDate.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDate.Location = New System.Drawing.Point(249, 14)
        Me.lstDate.Name = "lstDate"
        Me.lstDate.Size = New System.Drawing.Size(225, 24)
        Me.lstDate.TabIndex = 2
        Me.lstDate.Tag = "Created"
        '
        'butNextDay
        '
        Me.butNextDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butNextDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNextDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextDay.ForeColor = System.Drawing.Color.Black
        Me.butNextDay.Image = My.Resources.Resources.forward
        Me.butNextDay.Location = New System.Drawing.Point(516, 12)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(35, 25)
        Me.butNextDay.TabIndex = 4
        Me.butNextDay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.butNextDay.UseVisualStyleBackColor = False
        '
        'butPreviousDay
        '
        Me.butPreviousDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.butPreviousDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butPreviousDay.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPreviousDay.ForeColor = System.Drawing.Color.Black
        Me.butPreviousDay.Image = My.Resources.Resources.backward
        Me.butPreviousDay.Location = New System.Drawing.Point(479, 12)
        Me.butPreviousDay.Name = "butPreviousDay"
        Me.butPreviousDay.Size = New System.Drawing.Size(35, 25)
        Me.butPreviousDay.TabIndex = 3
        Me.butPreviousDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butPreviousDay.UseVisualStyleBackColor = False
        '
        'grdCommLog
        '
        Me.grdCommLog.AllowUserToAddRows = False
        Me.grdCommLog.AllowUserToDeleteRows = False
        Me.grdCommLog.AllowUserToOrderColumns = True
        Me.grdCommLog.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdCommLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdCommLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCommLog.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdCommLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCommLog.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdCommLog.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdCommLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCommLog.GridColor = System.Drawing.Color.Gainsboro
        Me.grdCommLog.Location = New System.Drawing.Point(13, 53)
        Me.grdCommLog.Name = "grdCommLog"
        Me.grdCommLog.ReadOnly = True
        Me.grdCommLog.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.grdCommLog.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdCommLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCommLog.Size = New System.Drawing.Size(639, 318)
        Me.grdCommLog.StandardTab = True
        Me.grdCommLog.TabIndex = 5
        '
        'tabMessages
        '
        Me.tabMessages.BackColor = System.Drawing.Color.White
        Me.tabMessages.Controls.Add(Me.grdMessages)
        Me.tabMessages.Controls.Add(Me.txtMessage)
        Me.tabMessages.Controls.Add(Me.Label18)
        Me.tabMessages.Controls.Add(Me.Label17)
        Me.tabMessages.Controls.Add(Me.butMessageCancel)
        Me.tabMessages.Controls.Add(Me.butMessageSave)
        Me.tabMessages.Controls.Add(Me.butMessageDelete)
        Me.tabMessages.Controls.Add(Me.butMessageEdit)
        Me.tabMessages.Controls.Add(Me.butMessageAdd)
        Me.tabMessages.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabMessages.ForeColor = System.Drawing.Color.Black
        Me.tabMessages.Location = New System.Drawing.Point(4, 26)
        Me.tabMessages.Name = "tabMessages"
        Me.tabMessages.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMessages.Size = New System.Drawing.Size(664, 382)
        Me.tabMessages.TabIndex = 1
        Me.tabMessages.Text = "Message Templates"
        '
        'grdMessages
        '
        Me.grdMessages.AllowUserToAddRows = False
        Me.grdMessages.AllowUserToDeleteRows = False
        Me.grdMessages.AllowUserToOrderColumns = True
        Me.grdMessages.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdMessages.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdMessages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMessages.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdMessages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdMessages.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdMessages.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdMessages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMessages.GridColor = System.Drawing.Color.Gainsboro
        Me.grdMessages.Location = New System.Drawing.Point(10, 35)
        Me.grdMessages.Name = "grdMessages"
        Me.grdMessages.ReadOnly = True
        Me.grdMessages.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.grdMessages.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdMessages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMessages.Size = New System.Drawing.Size(582, 281)
        Me.grdMessages.StandardTab = True
        Me.grdMessages.TabIndex = 0
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.Enabled = False
        Me.txtMessage.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.ForeColor = System.Drawing.Color.Black
        Me.txtMessage.Location = New System.Drawing.Point(74, 321)
        Me.txtMessage.MaxLength = 255
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(518, 48)
        Me.txtMessage.TabIndex = 4
        Me.txtMessage.Tag = "Message"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 324)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 17)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Message"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(205, 18)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Pre-defined Internal Messages"
        '
        'butMessageCancel
        '
        Me.butMessageCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessageCancel.ForeColor = System.Drawing.Color.Black
        Me.butMessageCancel.Image = My.Resources.Resources.cancel
        Me.butMessageCancel.Location = New System.Drawing.Point(598, 344)
        Me.butMessageCancel.Name = "butMessageCancel"
        Me.butMessageCancel.Size = New System.Drawing.Size(45, 25)
        Me.butMessageCancel.TabIndex = 8
        Me.butMessageCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butMessageCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butMessageCancel.UseVisualStyleBackColor = False
        Me.butMessageCancel.Visible = False
        '
        'butMessageSave
        '
        Me.butMessageSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessageSave.ForeColor = System.Drawing.Color.Black
        Me.butMessageSave.Image = My.Resources.Resources.save
        Me.butMessageSave.Location = New System.Drawing.Point(598, 314)
        Me.butMessageSave.Name = "butMessageSave"
        Me.butMessageSave.Size = New System.Drawing.Size(45, 25)
        Me.butMessageSave.TabIndex = 7
        Me.butMessageSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butMessageSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butMessageSave.UseVisualStyleBackColor = False
        Me.butMessageSave.Visible = False
        '
        'butMessageDelete
        '
        Me.butMessageDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessageDelete.ForeColor = System.Drawing.Color.Black
        Me.butMessageDelete.Image = My.Resources.Resources.delete
        Me.butMessageDelete.Location = New System.Drawing.Point(598, 97)
        Me.butMessageDelete.Name = "butMessageDelete"
        Me.butMessageDelete.Size = New System.Drawing.Size(45, 25)
        Me.butMessageDelete.TabIndex = 3
        Me.butMessageDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butMessageDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butMessageDelete.UseVisualStyleBackColor = False
        '
        'butMessageEdit
        '
        Me.butMessageEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessageEdit.ForeColor = System.Drawing.Color.Black
        Me.butMessageEdit.Image = My.Resources.Resources.edit
        Me.butMessageEdit.Location = New System.Drawing.Point(598, 66)
        Me.butMessageEdit.Name = "butMessageEdit"
        Me.butMessageEdit.Size = New System.Drawing.Size(45, 25)
        Me.butMessageEdit.TabIndex = 2
        Me.butMessageEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butMessageEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butMessageEdit.UseVisualStyleBackColor = False
        '
        'butMessageAdd
        '
        Me.butMessageAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butMessageAdd.ForeColor = System.Drawing.Color.Black
        Me.butMessageAdd.Image = My.Resources.Resources.add
        Me.butMessageAdd.Location = New System.Drawing.Point(598, 35)
        Me.butMessageAdd.Name = "butMessageAdd"
        Me.butMessageAdd.Size = New System.Drawing.Size(45, 25)
        Me.butMessageAdd.TabIndex = 1
        Me.butMessageAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butMessageAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butMessageAdd.UseVisualStyleBackColor = False
        '
        'tabTexts
        '
        Me.tabTexts.BackColor = System.Drawing.Color.White
        Me.tabTexts.Controls.Add(Me.lblCharsLeft)
        Me.tabTexts.Controls.Add(Me.grdTexts)
        Me.tabTexts.Controls.Add(Me.txtText)
        Me.tabTexts.Controls.Add(Me.Label1)
        Me.tabTexts.Controls.Add(Me.Label2)
        Me.tabTexts.Controls.Add(Me.butTextCancel)
        Me.tabTexts.Controls.Add(Me.butTextSave)
        Me.tabTexts.Controls.Add(Me.butTextDelete)
        Me.tabTexts.Controls.Add(Me.butTextEdit)
        Me.tabTexts.Controls.Add(Me.butTextAdd)
        Me.tabTexts.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.tabTexts.ForeColor = System.Drawing.Color.Black
        Me.tabTexts.Location = New System.Drawing.Point(4, 26)
        Me.tabTexts.Name = "tabTexts"
        Me.tabTexts.Size = New System.Drawing.Size(664, 382)
        Me.tabTexts.TabIndex = 5
        Me.tabTexts.Text = "SMS Templates"
        '
        'lblCharsLeft
        '
        Me.lblCharsLeft.AutoSize = True
        Me.lblCharsLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblCharsLeft.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharsLeft.ForeColor = System.Drawing.Color.DimGray
        Me.lblCharsLeft.Location = New System.Drawing.Point(41, 349)
        Me.lblCharsLeft.Name = "lblCharsLeft"
        Me.lblCharsLeft.Size = New System.Drawing.Size(81, 15)
        Me.lblCharsLeft.TabIndex = 47
        Me.lblCharsLeft.Text = "0 / 160 (1 SMS)"
        '
        'grdTexts
        '
        Me.grdTexts.AllowUserToAddRows = False
        Me.grdTexts.AllowUserToDeleteRows = False
        Me.grdTexts.AllowUserToOrderColumns = True
        Me.grdTexts.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdTexts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdTexts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTexts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTexts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTexts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTexts.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTexts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTexts.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTexts.Location = New System.Drawing.Point(10, 35)
        Me.grdTexts.Name = "grdTexts"
        Me.grdTexts.ReadOnly = True
        Me.grdTexts.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.grdTexts.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdTexts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTexts.Size = New System.Drawing.Size(582, 281)
        Me.grdTexts.StandardTab = True
        Me.grdTexts.TabIndex = 38
        '
        'txtText
        '
        Me.txtText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.BackColor = System.Drawing.Color.White
        Me.txtText.Enabled = False
        Me.txtText.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.ForeColor = System.Drawing.Color.Black
        Me.txtText.Location = New System.Drawing.Point(44, 321)
        Me.txtText.MaxLength = 480
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(548, 24)
        Me.txtText.TabIndex = 42
        Me.txtText.Tag = "Message"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Text"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 18)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Pre-defined SMS Messages"
        '
        'butTextCancel
        '
        Me.butTextCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTextCancel.ForeColor = System.Drawing.Color.Black
        Me.butTextCancel.Image = My.Resources.Resources.cancel
        Me.butTextCancel.Location = New System.Drawing.Point(598, 344)
        Me.butTextCancel.Name = "butTextCancel"
        Me.butTextCancel.Size = New System.Drawing.Size(45, 25)
        Me.butTextCancel.TabIndex = 44
        Me.butTextCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTextCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTextCancel.UseVisualStyleBackColor = False
        Me.butTextCancel.Visible = False
        '
        'butTextSave
        '
        Me.butTextSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTextSave.ForeColor = System.Drawing.Color.Black
        Me.butTextSave.Image = My.Resources.Resources.save
        Me.butTextSave.Location = New System.Drawing.Point(598, 314)
        Me.butTextSave.Name = "butTextSave"
        Me.butTextSave.Size = New System.Drawing.Size(45, 25)
        Me.butTextSave.TabIndex = 43
        Me.butTextSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTextSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTextSave.UseVisualStyleBackColor = False
        Me.butTextSave.Visible = False
        '
        'butTextDelete
        '
        Me.butTextDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTextDelete.ForeColor = System.Drawing.Color.Black
        Me.butTextDelete.Image = My.Resources.Resources.delete
        Me.butTextDelete.Location = New System.Drawing.Point(598, 97)
        Me.butTextDelete.Name = "butTextDelete"
        Me.butTextDelete.Size = New System.Drawing.Size(45, 25)
        Me.butTextDelete.TabIndex = 41
        Me.butTextDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTextDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTextDelete.UseVisualStyleBackColor = False
        '
        'butTextEdit
        '
        Me.butTextEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTextEdit.ForeColor = System.Drawing.Color.Black
        Me.butTextEdit.Image = My.Resources.Resources.edit
        Me.butTextEdit.Location = New System.Drawing.Point(598, 66)
        Me.butTextEdit.Name = "butTextEdit"
        Me.butTextEdit.Size = New System.Drawing.Size(45, 25)
        Me.butTextEdit.TabIndex = 40
        Me.butTextEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTextEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTextEdit.UseVisualStyleBackColor = False
        '
        'butTextAdd
        '
        Me.butTextAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTextAdd.ForeColor = System.Drawing.Color.Black
        Me.butTextAdd.Image = My.Resources.Resources.add
        Me.butTextAdd.Location = New System.Drawing.Point(598, 35)
        Me.butTextAdd.Name = "butTextAdd"
        Me.butTextAdd.Size = New System.Drawing.Size(45, 25)
        Me.butTextAdd.TabIndex = 39
        Me.butTextAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butTextAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butTextAdd.UseVisualStyleBackColor = False
        '
        'tabCommRules
        '
        Me.tabCommRules.BackColor = System.Drawing.Color.White
        Me.tabCommRules.Controls.Add(Me.tblAutoNotifyPanels)
        Me.tabCommRules.Controls.Add(Me.Label4)
        Me.tabCommRules.Controls.Add(Me.Label19)
        Me.tabCommRules.Controls.Add(Me.lnkMergeFields)
        Me.tabCommRules.Controls.Add(Me.Label28)
        Me.tabCommRules.Controls.Add(Me.Label12)
        Me.tabCommRules.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCommRules.Location = New System.Drawing.Point(4, 26)
        Me.tabCommRules.Name = "tabCommRules"
        Me.tabCommRules.Size = New System.Drawing.Size(664, 382)
        Me.tabCommRules.TabIndex = 7
        Me.tabCommRules.Text = "Automatic Notification"
        '
        'tblAutoNotifyPanels
        '
        Me.tblAutoNotifyPanels.ColumnCount = 1
        Me.tblAutoNotifyPanels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblAutoNotifyPanels.Controls.Add(Me.panNotifyPickup, 0, 5)
        Me.tblAutoNotifyPanels.Controls.Add(Me.panNotifyRefinish, 0, 4)
        Me.tblAutoNotifyPanels.Controls.Add(Me.panNotifyStart, 0, 2)
        Me.tblAutoNotifyPanels.Controls.Add(Me.Panel2, 0, 1)
        Me.tblAutoNotifyPanels.Controls.Add(Me.Panel1, 0, 0)
        Me.tblAutoNotifyPanels.Controls.Add(Me.panNotifyRepair, 0, 3)
        Me.tblAutoNotifyPanels.Location = New System.Drawing.Point(13, 37)
        Me.tblAutoNotifyPanels.Name = "tblAutoNotifyPanels"
        Me.tblAutoNotifyPanels.RowCount = 7
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblAutoNotifyPanels.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblAutoNotifyPanels.Size = New System.Drawing.Size(638, 306)
        Me.tblAutoNotifyPanels.TabIndex = 54
        '
        'panNotifyPickup
        '
        Me.panNotifyPickup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panNotifyPickup.Controls.Add(Me.chkEmailAssessorPickup)
        Me.panNotifyPickup.Controls.Add(Me.chkEmailCustomerPickup)
        Me.panNotifyPickup.Controls.Add(Me.chkSMSAssessorPickup)
        Me.panNotifyPickup.Controls.Add(Me.chkSMSCustomerPickup)
        Me.panNotifyPickup.Controls.Add(Me.txtSMSCompletionOfJob)
        Me.panNotifyPickup.Controls.Add(Me.chkNotifyPickup)
        Me.panNotifyPickup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotifyPickup.Location = New System.Drawing.Point(3, 253)
        Me.panNotifyPickup.Name = "panNotifyPickup"
        Me.panNotifyPickup.Size = New System.Drawing.Size(632, 44)
        Me.panNotifyPickup.TabIndex = 5
        Me.panNotifyPickup.Tag = "Pickup"
        '
        'chkEmailAssessorPickup
        '
        Me.chkEmailAssessorPickup.AutoSize = True
        Me.chkEmailAssessorPickup.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailAssessorPickup.Location = New System.Drawing.Point(542, 22)
        Me.chkEmailAssessorPickup.Name = "chkEmailAssessorPickup"
        Me.chkEmailAssessorPickup.Size = New System.Drawing.Size(70, 19)
        Me.chkEmailAssessorPickup.TabIndex = 5
        Me.chkEmailAssessorPickup.Tag = "EmailAssessor"
        Me.chkEmailAssessorPickup.Text = "Assessor"
        Me.chkEmailAssessorPickup.UseVisualStyleBackColor = True
        '
        'chkEmailCustomerPickup
        '
        Me.chkEmailCustomerPickup.AutoSize = True
        Me.chkEmailCustomerPickup.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailCustomerPickup.Location = New System.Drawing.Point(542, 3)
        Me.chkEmailCustomerPickup.Name = "chkEmailCustomerPickup"
        Me.chkEmailCustomerPickup.Size = New System.Drawing.Size(76, 19)
        Me.chkEmailCustomerPickup.TabIndex = 4
        Me.chkEmailCustomerPickup.Tag = "EmailCustomer"
        Me.chkEmailCustomerPickup.Text = "Customer"
        Me.chkEmailCustomerPickup.UseVisualStyleBackColor = True
        '
        'chkSMSAssessorPickup
        '
        Me.chkSMSAssessorPickup.AutoSize = True
        Me.chkSMSAssessorPickup.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSAssessorPickup.Location = New System.Drawing.Point(447, 22)
        Me.chkSMSAssessorPickup.Name = "chkSMSAssessorPickup"
        Me.chkSMSAssessorPickup.Size = New System.Drawing.Size(70, 19)
        Me.chkSMSAssessorPickup.TabIndex = 3
        Me.chkSMSAssessorPickup.Tag = "SMSAssessor"
        Me.chkSMSAssessorPickup.Text = "Assessor"
        Me.chkSMSAssessorPickup.UseVisualStyleBackColor = True
        '
        'chkSMSCustomerPickup
        '
        Me.chkSMSCustomerPickup.AutoSize = True
        Me.chkSMSCustomerPickup.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSCustomerPickup.Location = New System.Drawing.Point(447, 3)
        Me.chkSMSCustomerPickup.Name = "chkSMSCustomerPickup"
        Me.chkSMSCustomerPickup.Size = New System.Drawing.Size(76, 19)
        Me.chkSMSCustomerPickup.TabIndex = 2
        Me.chkSMSCustomerPickup.Tag = "SMSCustomer"
        Me.chkSMSCustomerPickup.Text = "Customer"
        Me.chkSMSCustomerPickup.UseVisualStyleBackColor = True
        '
        'txtSMSCompletionOfJob
        '
        Me.txtSMSCompletionOfJob.BackColor = System.Drawing.Color.White
        Me.txtSMSCompletionOfJob.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSMSCompletionOfJob.ForeColor = System.Drawing.Color.Black
        Me.txtSMSCompletionOfJob.Location = New System.Drawing.Point(154, 0)
        Me.txtSMSCompletionOfJob.Multiline = True
        Me.txtSMSCompletionOfJob.Name = "txtSMSCompletionOfJob"
        Me.txtSMSCompletionOfJob.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMSCompletionOfJob.Size = New System.Drawing.Size(277, 44)
        Me.txtSMSCompletionOfJob.TabIndex = 1
        Me.txtSMSCompletionOfJob.Tag = "Message"
        '
        'chkNotifyPickup
        '
        Me.chkNotifyPickup.BackColor = System.Drawing.Color.Transparent
        Me.chkNotifyPickup.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkNotifyPickup.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkNotifyPickup.Location = New System.Drawing.Point(0, 0)
        Me.chkNotifyPickup.Name = "chkNotifyPickup"
        Me.chkNotifyPickup.Size = New System.Drawing.Size(154, 44)
        Me.chkNotifyPickup.TabIndex = 0
        Me.chkNotifyPickup.Tag = "IsEnabled"
        Me.chkNotifyPickup.Text = "Ready For Pickup"
        Me.chkNotifyPickup.UseVisualStyleBackColor = False
        '
        'panNotifyRefinish
        '
        Me.panNotifyRefinish.Controls.Add(Me.chkEmailAssessorRefinish)
        Me.panNotifyRefinish.Controls.Add(Me.chkEmailCustomerRefinish)
        Me.panNotifyRefinish.Controls.Add(Me.chkSMSAssessorRefinish)
        Me.panNotifyRefinish.Controls.Add(Me.chkSMSCustomerRefinish)
        Me.panNotifyRefinish.Controls.Add(Me.txtSMSCompletionOfRefinish)
        Me.panNotifyRefinish.Controls.Add(Me.chkNotifyRefinish)
        Me.panNotifyRefinish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotifyRefinish.Location = New System.Drawing.Point(3, 203)
        Me.panNotifyRefinish.Name = "panNotifyRefinish"
        Me.panNotifyRefinish.Size = New System.Drawing.Size(632, 44)
        Me.panNotifyRefinish.TabIndex = 4
        Me.panNotifyRefinish.Tag = "Refinish"
        '
        'chkEmailAssessorRefinish
        '
        Me.chkEmailAssessorRefinish.AutoSize = True
        Me.chkEmailAssessorRefinish.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailAssessorRefinish.Location = New System.Drawing.Point(542, 22)
        Me.chkEmailAssessorRefinish.Name = "chkEmailAssessorRefinish"
        Me.chkEmailAssessorRefinish.Size = New System.Drawing.Size(70, 19)
        Me.chkEmailAssessorRefinish.TabIndex = 5
        Me.chkEmailAssessorRefinish.Tag = "EmailAssessor"
        Me.chkEmailAssessorRefinish.Text = "Assessor"
        Me.chkEmailAssessorRefinish.UseVisualStyleBackColor = True
        '
        'chkEmailCustomerRefinish
        '
        Me.chkEmailCustomerRefinish.AutoSize = True
        Me.chkEmailCustomerRefinish.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailCustomerRefinish.Location = New System.Drawing.Point(542, 3)
        Me.chkEmailCustomerRefinish.Name = "chkEmailCustomerRefinish"
        Me.chkEmailCustomerRefinish.Size = New System.Drawing.Size(76, 19)
        Me.chkEmailCustomerRefinish.TabIndex = 4
        Me.chkEmailCustomerRefinish.Tag = "EmailCustomer"
        Me.chkEmailCustomerRefinish.Text = "Customer"
        Me.chkEmailCustomerRefinish.UseVisualStyleBackColor = True
        '
        'chkSMSAssessorRefinish
        '
        Me.chkSMSAssessorRefinish.AutoSize = True
        Me.chkSMSAssessorRefinish.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSAssessorRefinish.Location = New System.Drawing.Point(447, 22)
        Me.chkSMSAssessorRefinish.Name = "chkSMSAssessorRefinish"
        Me.chkSMSAssessorRefinish.Size = New System.Drawing.Size(70, 19)
        Me.chkSMSAssessorRefinish.TabIndex = 3
        Me.chkSMSAssessorRefinish.Tag = "SMSAssessor"
        Me.chkSMSAssessorRefinish.Text = "Assessor"
        Me.chkSMSAssessorRefinish.UseVisualStyleBackColor = True
        '
        'chkSMSCustomerRefinish
        '
        Me.chkSMSCustomerRefinish.AutoSize = True
        Me.chkSMSCustomerRefinish.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSCustomerRefinish.Location = New System.Drawing.Point(447, 3)
        Me.chkSMSCustomerRefinish.Name = "chkSMSCustomerRefinish"
        Me.chkSMSCustomerRefinish.Size = New System.Drawing.Size(76, 19)
        Me.chkSMSCustomerRefinish.TabIndex = 2
        Me.chkSMSCustomerRefinish.Tag = "SMSCustomer"
        Me.chkSMSCustomerRefinish.Text = "Customer"
        Me.chkSMSCustomerRefinish.UseVisualStyleBackColor = True
        '
        'txtSMSCompletionOfRefinish
        '
        Me.txtSMSCompletionOfRefinish.BackColor = System.Drawing.Color.White
        Me.txtSMSCompletionOfRefinish.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSMSCompletionOfRefinish.ForeColor = System.Drawing.Color.Black
        Me.txtSMSCompletionOfRefinish.Location = New System.Drawing.Point(154, 0)
        Me.txtSMSCompletionOfRefinish.Multiline = True
        Me.txtSMSCompletionOfRefinish.Name = "txtSMSCompletionOfRefinish"
        Me.txtSMSCompletionOfRefinish.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMSCompletionOfRefinish.Size = New System.Drawing.Size(277, 44)
        Me.txtSMSCompletionOfRefinish.TabIndex = 1
        Me.txtSMSCompletionOfRefinish.Tag = "Message"
        '
        'chkNotifyRefinish
        '
        Me.chkNotifyRefinish.BackColor = System.Drawing.Color.Transparent
        Me.chkNotifyRefinish.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkNotifyRefinish.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkNotifyRefinish.Location = New System.Drawing.Point(0, 0)
        Me.chkNotifyRefinish.Name = "chkNotifyRefinish"
        Me.chkNotifyRefinish.Size = New System.Drawing.Size(154, 44)
        Me.chkNotifyRefinish.TabIndex = 0
        Me.chkNotifyRefinish.Tag = "IsEnabled"
        Me.chkNotifyRefinish.Text = "Refinish Tasks Completed"
        Me.chkNotifyRefinish.UseVisualStyleBackColor = False
        '
        'panNotifyStart
        '
        Me.panNotifyStart.Controls.Add(Me.chkEmailAssessorStart)
        Me.panNotifyStart.Controls.Add(Me.chkEmailCustomerStart)
        Me.panNotifyStart.Controls.Add(Me.chkSMSAssessorStart)
        Me.panNotifyStart.Controls.Add(Me.chkSMSCustomerStart)
        Me.panNotifyStart.Controls.Add(Me.txtSMSJobStarts)
        Me.panNotifyStart.Controls.Add(Me.chkNotifyJobStart)
        Me.panNotifyStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotifyStart.Location = New System.Drawing.Point(3, 103)
        Me.panNotifyStart.Name = "panNotifyStart"
        Me.panNotifyStart.Size = New System.Drawing.Size(632, 44)
        Me.panNotifyStart.TabIndex = 2
        Me.panNotifyStart.Tag = "Start"
        '
        'chkEmailAssessorStart
        '
        Me.chkEmailAssessorStart.AutoSize = True
        Me.chkEmailAssessorStart.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailAssessorStart.Location = New System.Drawing.Point(542, 24)
        Me.chkEmailAssessorStart.Name = "chkEmailAssessorStart"
        Me.chkEmailAssessorStart.Size = New System.Drawing.Size(70, 19)
        Me.chkEmailAssessorStart.TabIndex = 5
        Me.chkEmailAssessorStart.Tag = "EmailAssessor"
        Me.chkEmailAssessorStart.Text = "Assessor"
        Me.chkEmailAssessorStart.UseVisualStyleBackColor = True
        '
        'chkEmailCustomerStart
        '
        Me.chkEmailCustomerStart.AutoSize = True
        Me.chkEmailCustomerStart.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailCustomerStart.Location = New System.Drawing.Point(542, 3)
        Me.chkEmailCustomerStart.Name = "chkEmailCustomerStart"
        Me.chkEmailCustomerStart.Size = New System.Drawing.Size(76, 19)
        Me.chkEmailCustomerStart.TabIndex = 4
        Me.chkEmailCustomerStart.Tag = "EmailCustomer"
        Me.chkEmailCustomerStart.Text = "Customer"
        Me.chkEmailCustomerStart.UseVisualStyleBackColor = True
        '
        'chkSMSAssessorStart
        '
        Me.chkSMSAssessorStart.AutoSize = True
        Me.chkSMSAssessorStart.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSAssessorStart.Location = New System.Drawing.Point(447, 24)
        Me.chkSMSAssessorStart.Name = "chkSMSAssessorStart"
        Me.chkSMSAssessorStart.Size = New System.Drawing.Size(70, 19)
        Me.chkSMSAssessorStart.TabIndex = 3
        Me.chkSMSAssessorStart.Tag = "SMSAssessor"
        Me.chkSMSAssessorStart.Text = "Assessor"
        Me.chkSMSAssessorStart.UseVisualStyleBackColor = True
        '
        'chkSMSCustomerStart
        '
        Me.chkSMSCustomerStart.AutoSize = True
        Me.chkSMSCustomerStart.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSCustomerStart.Location = New System.Drawing.Point(447, 3)
        Me.chkSMSCustomerStart.Name = "chkSMSCustomerStart"
        Me.chkSMSCustomerStart.Size = New System.Drawing.Size(76, 19)
        Me.chkSMSCustomerStart.TabIndex = 2
        Me.chkSMSCustomerStart.Tag = "SMSCustomer"
        Me.chkSMSCustomerStart.Text = "Customer"
        Me.chkSMSCustomerStart.UseVisualStyleBackColor = True
        '
        'txtSMSJobStarts
        '
        Me.txtSMSJobStarts.BackColor = System.Drawing.Color.White
        Me.txtSMSJobStarts.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSMSJobStarts.ForeColor = System.Drawing.Color.Black
        Me.txtSMSJobStarts.Location = New System.Drawing.Point(154, 0)
        Me.txtSMSJobStarts.Multiline = True
        Me.txtSMSJobStarts.Name = "txtSMSJobStarts"
        Me.txtSMSJobStarts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMSJobStarts.Size = New System.Drawing.Size(277, 44)
        Me.txtSMSJobStarts.TabIndex = 1
        Me.txtSMSJobStarts.Tag = "Message"
        '
        'chkNotifyJobStart
        '
        Me.chkNotifyJobStart.BackColor = System.Drawing.Color.Transparent
        Me.chkNotifyJobStart.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkNotifyJobStart.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotifyJobStart.Location = New System.Drawing.Point(0, 0)
        Me.chkNotifyJobStart.Name = "chkNotifyJobStart"
        Me.chkNotifyJobStart.Size = New System.Drawing.Size(154, 44)
        Me.chkNotifyJobStart.TabIndex = 0
        Me.chkNotifyJobStart.Tag = "IsEnabled"
        Me.chkNotifyJobStart.Text = "Start of Job"
        Me.chkNotifyJobStart.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 44)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Tag = "TMC_Update"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(447, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(76, 19)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Tag = "SMSCustomer"
        Me.CheckBox3.Text = "Customer"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(154, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(277, 44)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "Message"
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CheckBox1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(154, 44)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Tag = "IsEnabled"
        Me.CheckBox1.Text = "Track My Car Update"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.txtSMSTrackMyCar)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 44)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Tag = "TMC_Access"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(447, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(76, 19)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Tag = "SMSCustomer"
        Me.CheckBox2.Text = "Customer"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'txtSMSTrackMyCar
        '
        Me.txtSMSTrackMyCar.BackColor = System.Drawing.Color.White
        Me.txtSMSTrackMyCar.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSMSTrackMyCar.ForeColor = System.Drawing.Color.Black
        Me.txtSMSTrackMyCar.Location = New System.Drawing.Point(154, 0)
        Me.txtSMSTrackMyCar.Multiline = True
        Me.txtSMSTrackMyCar.Name = "txtSMSTrackMyCar"
        Me.txtSMSTrackMyCar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMSTrackMyCar.Size = New System.Drawing.Size(277, 44)
        Me.txtSMSTrackMyCar.TabIndex = 1
        Me.txtSMSTrackMyCar.Tag = "Message"
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.CheckBox5.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(154, 44)
        Me.CheckBox5.TabIndex = 0
        Me.CheckBox5.Tag = "IsEnabled"
        Me.CheckBox5.Text = "Track My Car Access"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'panNotifyRepair
        '
        Me.panNotifyRepair.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panNotifyRepair.Controls.Add(Me.chkEmailAssessorRepair)
        Me.panNotifyRepair.Controls.Add(Me.chkEmailCustomerRepair)
        Me.panNotifyRepair.Controls.Add(Me.chkSMSAssessorRepair)
        Me.panNotifyRepair.Controls.Add(Me.chkSMSCustomerRepair)
        Me.panNotifyRepair.Controls.Add(Me.txtSMSCompletionOfRepair)
        Me.panNotifyRepair.Controls.Add(Me.chkNotifyRepair)
        Me.panNotifyRepair.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotifyRepair.Location = New System.Drawing.Point(3, 153)
        Me.panNotifyRepair.Name = "panNotifyRepair"
        Me.panNotifyRepair.Size = New System.Drawing.Size(632, 44)
        Me.panNotifyRepair.TabIndex = 3
        Me.panNotifyRepair.Tag = "Repair"
        '
        'chkEmailAssessorRepair
        '
        Me.chkEmailAssessorRepair.AutoSize = True
        Me.chkEmailAssessorRepair.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailAssessorRepair.Location = New System.Drawing.Point(542, 23)
        Me.chkEmailAssessorRepair.Name = "chkEmailAssessorRepair"
        Me.chkEmailAssessorRepair.Size = New System.Drawing.Size(70, 19)
        Me.chkEmailAssessorRepair.TabIndex = 5
        Me.chkEmailAssessorRepair.Tag = "EmailAssessor"
        Me.chkEmailAssessorRepair.Text = "Assessor"
        Me.chkEmailAssessorRepair.UseVisualStyleBackColor = True
        '
        'chkEmailCustomerRepair
        '
        Me.chkEmailCustomerRepair.AutoSize = True
        Me.chkEmailCustomerRepair.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailCustomerRepair.Location = New System.Drawing.Point(542, 3)
        Me.chkEmailCustomerRepair.Name = "chkEmailCustomerRepair"
        Me.chkEmailCustomerRepair.Size = New System.Drawing.Size(76, 19)
        Me.chkEmailCustomerRepair.TabIndex = 4
        Me.chkEmailCustomerRepair.Tag = "EmailCustomer"
        Me.chkEmailCustomerRepair.Text = "Customer"
        Me.chkEmailCustomerRepair.UseVisualStyleBackColor = True
        '
        'chkSMSAssessorRepair
        '
        Me.chkSMSAssessorRepair.AutoSize = True
        Me.chkSMSAssessorRepair.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSAssessorRepair.Location = New System.Drawing.Point(447, 23)
        Me.chkSMSAssessorRepair.Name = "chkSMSAssessorRepair"
        Me.chkSMSAssessorRepair.Size = New System.Drawing.Size(70, 19)
        Me.chkSMSAssessorRepair.TabIndex = 3
        Me.chkSMSAssessorRepair.Tag = "SMSAssessor"
        Me.chkSMSAssessorRepair.Text = "Assessor"
        Me.chkSMSAssessorRepair.UseVisualStyleBackColor = True
        '
        'chkSMSCustomerRepair
        '
        Me.chkSMSCustomerRepair.AutoSize = True
        Me.chkSMSCustomerRepair.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSCustomerRepair.Location = New System.Drawing.Point(447, 3)
        Me.chkSMSCustomerRepair.Name = "chkSMSCustomerRepair"
        Me.chkSMSCustomerRepair.Size = New System.Drawing.Size(76, 19)
        Me.chkSMSCustomerRepair.TabIndex = 2
        Me.chkSMSCustomerRepair.Tag = "SMSCustomer"
        Me.chkSMSCustomerRepair.Text = "Customer"
        Me.chkSMSCustomerRepair.UseVisualStyleBackColor = True
        '
        'txtSMSCompletionOfRepair
        '
        Me.txtSMSCompletionOfRepair.BackColor = System.Drawing.Color.White
        Me.txtSMSCompletionOfRepair.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSMSCompletionOfRepair.ForeColor = System.Drawing.Color.Black
        Me.txtSMSCompletionOfRepair.Location = New System.Drawing.Point(154, 0)
        Me.txtSMSCompletionOfRepair.Multiline = True
        Me.txtSMSCompletionOfRepair.Name = "txtSMSCompletionOfRepair"
        Me.txtSMSCompletionOfRepair.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMSCompletionOfRepair.Size = New System.Drawing.Size(277, 44)
        Me.txtSMSCompletionOfRepair.TabIndex = 1
        Me.txtSMSCompletionOfRepair.Tag = "Message"
        '
        'chkNotifyRepair
        '
        Me.chkNotifyRepair.BackColor = System.Drawing.Color.Transparent
        Me.chkNotifyRepair.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkNotifyRepair.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotifyRepair.Location = New System.Drawing.Point(0, 0)
        Me.chkNotifyRepair.Name = "chkNotifyRepair"
        Me.chkNotifyRepair.Size = New System.Drawing.Size(154, 44)
        Me.chkNotifyRepair.TabIndex = 0
        Me.chkNotifyRepair.Tag = "IsEnabled"
        Me.chkNotifyRepair.Text = "Repair Tasks Completed"
        Me.chkNotifyRepair.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(167, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Message"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(555, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 15)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Send Email"
        '
        'lnkMergeFields
        '
        Me.lnkMergeFields.AutoSize = True
        Me.lnkMergeFields.Location = New System.Drawing.Point(427, 346)
        Me.lnkMergeFields.Name = "lnkMergeFields"
        Me.lnkMergeFields.Size = New System.Drawing.Size(61, 17)
        Me.lnkMergeFields.TabIndex = 50
        Me.lnkMergeFields.TabStop = True
        Me.lnkMergeFields.Text = "click here"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(145, 346)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(276, 17)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "To see a list of the merge fields you can use"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(460, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 15)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Send SMS"
        '
        'tabSettings
        '
        Me.tabSettings.BackColor = System.Drawing.Color.White
        Me.tabSettings.Controls.Add(Me.GroupBox2)
        Me.tabSettings.Controls.Add(Me.GroupBox1)
        Me.tabSettings.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Location = New System.Drawing.Point(4, 26)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(664, 382)
        Me.tabSettings.TabIndex = 6
        Me.tabSettings.Text = "Server Settings"
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.chkEnableSSL.Location = New System.Drawing.Point(211, 66)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(88, 21)
        Me.chkEnableSSL.TabIndex = 48
        Me.chkEnableSSL.Text = "Enable SSL"
        Me.chkEnableSSL.UseVisualStyleBackColor = True
        '
        'txtSMSFrom
        '
        Me.txtSMSFrom.BackColor = System.Drawing.Color.White
        Me.txtSMSFrom.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtSMSFrom.ForeColor = System.Drawing.Color.Black
        Me.txtSMSFrom.Location = New System.Drawing.Point(114, 38)
        Me.txtSMSFrom.MaxLength = 100
        Me.txtSMSFrom.Name = "txtSMSFrom"
        Me.txtSMSFrom.Size = New System.Drawing.Size(122, 24)
        Me.txtSMSFrom.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label26.Location = New System.Drawing.Point(15, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 17)
        Me.Label26.TabIndex = 45
        Me.Label26.Text = "Sender ID"
        '
        'butSMSTest
        '
        Me.butSMSTest.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSMSTest.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSMSTest.Location = New System.Drawing.Point(178, 95)
        Me.butSMSTest.Name = "butSMSTest"
        Me.butSMSTest.Size = New System.Drawing.Size(58, 27)
        Me.butSMSTest.TabIndex = 7
        Me.butSMSTest.Text = "Test"
        Me.butSMSTest.UseVisualStyleBackColor = False
        '
        'butEmailTest
        '
        Me.butEmailTest.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmailTest.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butEmailTest.Location = New System.Drawing.Point(211, 176)
        Me.butEmailTest.Name = "butEmailTest"
        Me.butEmailTest.Size = New System.Drawing.Size(58, 27)
        Me.butEmailTest.TabIndex = 14
        Me.butEmailTest.Text = "Test"
        Me.butEmailTest.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label23.Location = New System.Drawing.Point(15, 149)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 17)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Password"
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.BackColor = System.Drawing.Color.White
        Me.txtEmailPassword.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtEmailPassword.ForeColor = System.Drawing.Color.Black
        Me.txtEmailPassword.Location = New System.Drawing.Point(147, 146)
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEmailPassword.Size = New System.Drawing.Size(122, 24)
        Me.txtEmailPassword.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label9.Location = New System.Drawing.Point(15, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Email Address"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.Color.White
        Me.txtEmailAddress.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtEmailAddress.ForeColor = System.Drawing.Color.Black
        Me.txtEmailAddress.Location = New System.Drawing.Point(147, 92)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(200, 24)
        Me.txtEmailAddress.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(15, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 17)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Username"
        '
        'txtEmailUsername
        '
        Me.txtEmailUsername.BackColor = System.Drawing.Color.White
        Me.txtEmailUsername.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtEmailUsername.ForeColor = System.Drawing.Color.Black
        Me.txtEmailUsername.Location = New System.Drawing.Point(147, 119)
        Me.txtEmailUsername.Name = "txtEmailUsername"
        Me.txtEmailUsername.Size = New System.Drawing.Size(200, 24)
        Me.txtEmailUsername.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(15, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Outgoing Mail Server"
        '
        'txtEmailServer
        '
        Me.txtEmailServer.BackColor = System.Drawing.Color.White
        Me.txtEmailServer.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtEmailServer.ForeColor = System.Drawing.Color.Black
        Me.txtEmailServer.Location = New System.Drawing.Point(147, 38)
        Me.txtEmailServer.Name = "txtEmailServer"
        Me.txtEmailServer.Size = New System.Drawing.Size(200, 24)
        Me.txtEmailServer.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(15, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Outgoing Port"
        '
        'butEmailUpdateSettings
        '
        Me.butEmailUpdateSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butEmailUpdateSettings.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butEmailUpdateSettings.Location = New System.Drawing.Point(147, 176)
        Me.butEmailUpdateSettings.Name = "butEmailUpdateSettings"
        Me.butEmailUpdateSettings.Size = New System.Drawing.Size(58, 27)
        Me.butEmailUpdateSettings.TabIndex = 13
        Me.butEmailUpdateSettings.Text = "Apply"
        Me.butEmailUpdateSettings.UseVisualStyleBackColor = False
        '
        'txtEmailPort
        '
        Me.txtEmailPort.BackColor = System.Drawing.Color.White
        Me.txtEmailPort.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtEmailPort.ForeColor = System.Drawing.Color.Black
        Me.txtEmailPort.Location = New System.Drawing.Point(147, 65)
        Me.txtEmailPort.Name = "txtEmailPort"
        Me.txtEmailPort.Size = New System.Drawing.Size(46, 24)
        Me.txtEmailPort.TabIndex = 9
        Me.txtEmailPort.Text = "25"
        '
        'butRefreshSMSBalance
        '
        Me.butRefreshSMSBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRefreshSMSBalance.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butRefreshSMSBalance.Image = My.Resources.Resources.refresh
        Me.butRefreshSMSBalance.Location = New System.Drawing.Point(18, 161)
        Me.butRefreshSMSBalance.Name = "butRefreshSMSBalance"
        Me.butRefreshSMSBalance.Size = New System.Drawing.Size(124, 32)
        Me.butRefreshSMSBalance.TabIndex = 15
        Me.butRefreshSMSBalance.Text = "Check Balance"
        Me.butRefreshSMSBalance.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRefreshSMSBalance.UseVisualStyleBackColor = False
        '
        'butBuyText
        '
        Me.butBuyText.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butBuyText.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.butBuyText.Location = New System.Drawing.Point(148, 161)
        Me.butBuyText.Name = "butBuyText"
        Me.butBuyText.Size = New System.Drawing.Size(88, 32)
        Me.butBuyText.TabIndex = 16
        Me.butBuyText.Text = "Buy Credit"
        Me.butBuyText.UseVisualStyleBackColor = False
        '
        'lblSMSRemaining
        '
        Me.lblSMSRemaining.AutoSize = True
        Me.lblSMSRemaining.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSMSRemaining.Location = New System.Drawing.Point(111, 207)
        Me.lblSMSRemaining.Name = "lblSMSRemaining"
        Me.lblSMSRemaining.Size = New System.Drawing.Size(14, 18)
        Me.lblSMSRemaining.TabIndex = 5
        Me.lblSMSRemaining.Text = "?"
        '
        'lblSMSUnits
        '
        Me.lblSMSUnits.AutoSize = True
        Me.lblSMSUnits.Location = New System.Drawing.Point(15, 207)
        Me.lblSMSUnits.Name = "lblSMSUnits"
        Me.lblSMSUnits.Size = New System.Drawing.Size(77, 18)
        Me.lblSMSUnits.TabIndex = 1
        Me.lblSMSUnits.Text = "SMS Credit"
        Me.lblSMSUnits.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSMSMobile
        '
        Me.txtSMSMobile.BackColor = System.Drawing.Color.White
        Me.txtSMSMobile.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.txtSMSMobile.ForeColor = System.Drawing.Color.Black
        Me.txtSMSMobile.Location = New System.Drawing.Point(114, 65)
        Me.txtSMSMobile.Name = "txtSMSMobile"
        Me.txtSMSMobile.Size = New System.Drawing.Size(122, 24)
        Me.txtSMSMobile.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(15, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Test Mobile #"
        '
        'butSMSUpdateSettings
        '
        Me.butSMSUpdateSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSMSUpdateSettings.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSMSUpdateSettings.Location = New System.Drawing.Point(114, 95)
        Me.butSMSUpdateSettings.Name = "butSMSUpdateSettings"
        Me.butSMSUpdateSettings.Size = New System.Drawing.Size(58, 27)
        Me.butSMSUpdateSettings.TabIndex = 6
        Me.butSMSUpdateSettings.Text = "Apply"
        Me.butSMSUpdateSettings.UseVisualStyleBackColor = False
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
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(537, 428)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(70, 25)
        Me.butCancel.TabIndex = 61
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(612, 428)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(70, 25)
        Me.butOk.TabIndex = 62
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.butRefreshSMSBalance)
        Me.GroupBox1.Controls.Add(Me.txtSMSFrom)
        Me.GroupBox1.Controls.Add(Me.butBuyText)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.butSMSTest)
        Me.GroupBox1.Controls.Add(Me.lblSMSRemaining)
        Me.GroupBox1.Controls.Add(Me.lblSMSUnits)
        Me.GroupBox1.Controls.Add(Me.butSMSUpdateSettings)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtSMSMobile)
        Me.GroupBox1.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(254, 307)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMS Server Settings"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkEnableSSL)
        Me.GroupBox2.Controls.Add(Me.butEmailTest)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtEmailPassword)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtEmailAddress)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtEmailUsername)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtEmailServer)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.butEmailUpdateSettings)
        Me.GroupBox2.Controls.Add(Me.txtEmailPort)
        Me.GroupBox2.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(285, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 307)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Email Server Settings"
        '
        'fMessaging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(694, 464)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.TabsManage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label27)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fMessaging"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Messaging Management"
        Me.TabsManage.ResumeLayout(False)
        Me.tabLog.ResumeLayout(False)
        Me.panFind.ResumeLayout(False)
        CType(Me.grdCommLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMessages.ResumeLayout(False)
        Me.tabMessages.PerformLayout()
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTexts.ResumeLayout(False)
        Me.tabTexts.PerformLayout()
        CType(Me.grdTexts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommRules.ResumeLayout(False)
        Me.tabCommRules.PerformLayout()
        Me.tblAutoNotifyPanels.ResumeLayout(False)
        Me.panNotifyPickup.ResumeLayout(False)
        Me.panNotifyPickup.PerformLayout()
        Me.panNotifyRefinish.ResumeLayout(False)
        Me.panNotifyRefinish.PerformLayout()
        Me.panNotifyStart.ResumeLayout(False)
        Me.panNotifyStart.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panNotifyRepair.ResumeLayout(False)
        Me.panNotifyRepair.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabsManage As System.Windows.Forms.TabControl
    Friend WithEvents tabMessages As System.Windows.Forms.TabPage
    Friend WithEvents grdMessages As System.Windows.Forms.DataGridView
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents butMessageCancel As System.Windows.Forms.Button
    Friend WithEvents butMessageSave As System.Windows.Forms.Button
    Friend WithEvents butMessageDelete As System.Windows.Forms.Button
    Friend WithEvents butMessageEdit As System.Windows.Forms.Button
    Friend WithEvents butMessageAdd As System.Windows.Forms.Button
    Friend WithEvents tabTexts As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents grdTexts As System.Windows.Forms.DataGridView
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butTextCancel As System.Windows.Forms.Button
    Friend WithEvents butTextSave As System.Windows.Forms.Button
    Friend WithEvents butTextDelete As System.Windows.Forms.Button
    Friend WithEvents butTextEdit As System.Windows.Forms.Button
    Friend WithEvents butTextAdd As System.Windows.Forms.Button
    Friend WithEvents lblCharsLeft As System.Windows.Forms.Label
    Friend WithEvents tabSettings As System.Windows.Forms.TabPage
    Friend WithEvents lblSMSRemaining As System.Windows.Forms.Label
    Friend WithEvents lblSMSUnits As System.Windows.Forms.Label
    Friend WithEvents butBuyText As System.Windows.Forms.Button
    Friend WithEvents butSMSUpdateSettings As System.Windows.Forms.Button
    Friend WithEvents txtSMSMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tabCommRules As System.Windows.Forms.TabPage
    Friend WithEvents txtSMSJobStarts As System.Windows.Forms.TextBox
    Friend WithEvents chkNotifyJobStart As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMSCompletionOfJob As System.Windows.Forms.TextBox
    Friend WithEvents chkNotifyPickup As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMSCompletionOfRefinish As System.Windows.Forms.TextBox
    Friend WithEvents chkNotifyRefinish As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMSCompletionOfRepair As System.Windows.Forms.TextBox
    Friend WithEvents chkNotifyRepair As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSAssessorStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSCustomerStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSAssessorPickup As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSCustomerPickup As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSAssessorRefinish As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSCustomerRefinish As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSAssessorRepair As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSCustomerRepair As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkEmailAssessorPickup As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailCustomerPickup As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailAssessorRefinish As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailCustomerRefinish As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailAssessorRepair As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailCustomerRepair As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkEmailAssessorStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailCustomerStart As System.Windows.Forms.CheckBox
    Friend WithEvents butRefreshSMSBalance As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtEmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEmailUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEmailServer As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents butEmailUpdateSettings As System.Windows.Forms.Button
    Friend WithEvents txtEmailPort As System.Windows.Forms.TextBox
    Friend WithEvents butSMSTest As System.Windows.Forms.Button
    Friend WithEvents butEmailTest As System.Windows.Forms.Button
    Friend WithEvents txtSMSFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents tabLog As System.Windows.Forms.TabPage
    Friend WithEvents grdCommLog As System.Windows.Forms.DataGridView
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents butYesterday As System.Windows.Forms.Button
    Friend WithEvents butToday As System.Windows.Forms.Button
    Friend WithEvents lstDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents butNextDay As System.Windows.Forms.Button
    Friend WithEvents butPreviousDay As System.Windows.Forms.Button
    Friend WithEvents panNotifyPickup As System.Windows.Forms.Panel
    Friend WithEvents panNotifyRefinish As System.Windows.Forms.Panel
    Friend WithEvents panNotifyRepair As System.Windows.Forms.Panel
    Friend WithEvents panNotifyStart As System.Windows.Forms.Panel
    Friend WithEvents lnkMergeFields As System.Windows.Forms.LinkLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents chkEnableSSL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSMSTrackMyCar As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tblAutoNotifyPanels As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
