<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMessenger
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
        Me.panUsers = New System.Windows.Forms.Panel()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.butSend = New System.Windows.Forms.Button()
        Me.panLineBottom = New System.Windows.Forms.Panel()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.panLineUsers = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkSelAll = New System.Windows.Forms.LinkLabel()
        Me.lnkSelOnline = New System.Windows.Forms.LinkLabel()
        Me.lnkSelOffline = New System.Windows.Forms.LinkLabel()
        Me.splitRight = New System.Windows.Forms.SplitContainer()
        Me.panMessages = New System.Windows.Forms.FlowLayoutPanel()
        Me.panProfile = New System.Windows.Forms.Panel()
        Me.lblUserInitials = New System.Windows.Forms.Label()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblUserWorkstation = New System.Windows.Forms.Label()
        Me.lblUserEmail = New System.Windows.Forms.Label()
        Me.lblUserMobile = New System.Windows.Forms.Label()
        Me.panMessageSend = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panMessageBottom = New System.Windows.Forms.Panel()
        Me.chkSaveToLibrary = New System.Windows.Forms.CheckBox()
        Me.chkIsImportant = New System.Windows.Forms.CheckBox()
        Me.chkSendAsSMS = New System.Windows.Forms.CheckBox()
        Me.panMessageTop = New System.Windows.Forms.Panel()
        Me.txtQuickText = New System.Windows.Forms.TextBox()
        Me.MessageBubbleMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.splitRight.Panel1.SuspendLayout()
        Me.splitRight.Panel2.SuspendLayout()
        Me.splitRight.SuspendLayout()
        Me.panProfile.SuspendLayout()
        Me.panMessageSend.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panMessageBottom.SuspendLayout()
        Me.panMessageTop.SuspendLayout()
        Me.MessageBubbleMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panUsers
        '
        Me.panUsers.AutoScroll = True
        Me.panUsers.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panUsers.Location = New System.Drawing.Point(0, 57)
        Me.panUsers.Name = "panUsers"
        Me.panUsers.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.panUsers.Size = New System.Drawing.Size(246, 450)
        Me.panUsers.TabIndex = 0
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.ForeColor = System.Drawing.Color.DarkGray
        Me.txtMessage.Location = New System.Drawing.Point(0, 3)
        Me.txtMessage.MaxLength = 1000
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(344, 54)
        Me.txtMessage.TabIndex = 0
        '
        'butSend
        '
        Me.butSend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.butSend.Location = New System.Drawing.Point(344, 3)
        Me.butSend.Name = "butSend"
        Me.butSend.Size = New System.Drawing.Size(61, 54)
        Me.butSend.TabIndex = 1
        Me.butSend.Text = "Send"
        Me.butSend.UseVisualStyleBackColor = False
        '
        'panLineBottom
        '
        Me.panLineBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.panLineBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.panLineBottom.Location = New System.Drawing.Point(0, 26)
        Me.panLineBottom.Name = "panLineBottom"
        Me.panLineBottom.Size = New System.Drawing.Size(405, 2)
        Me.panLineBottom.TabIndex = 160
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.panUsers)
        Me.splitMain.Panel1.Controls.Add(Me.panLineUsers)
        Me.splitMain.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.splitMain.Panel1MinSize = 240
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.AutoScroll = True
        Me.splitMain.Panel2.Controls.Add(Me.splitRight)
        Me.splitMain.Size = New System.Drawing.Size(663, 507)
        Me.splitMain.SplitterDistance = 248
        Me.splitMain.SplitterWidth = 5
        Me.splitMain.TabIndex = 0
        Me.splitMain.TabStop = False
        '
        'panLineUsers
        '
        Me.panLineUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.panLineUsers.Dock = System.Windows.Forms.DockStyle.Right
        Me.panLineUsers.Location = New System.Drawing.Point(246, 57)
        Me.panLineUsers.Name = "panLineUsers"
        Me.panLineUsers.Size = New System.Drawing.Size(2, 450)
        Me.panLineUsers.TabIndex = 161
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnkSelAll)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnkSelOnline)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnkSelOffline)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(0, 30, 0, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(248, 57)
        Me.FlowLayoutPanel1.TabIndex = 162
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "Select"
        '
        'lnkSelAll
        '
        Me.lnkSelAll.AutoSize = True
        Me.lnkSelAll.Font = New System.Drawing.Font("Open Sans Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelAll.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelAll.Location = New System.Drawing.Point(46, 30)
        Me.lnkSelAll.Name = "lnkSelAll"
        Me.lnkSelAll.Size = New System.Drawing.Size(20, 15)
        Me.lnkSelAll.TabIndex = 160
        Me.lnkSelAll.TabStop = True
        Me.lnkSelAll.Text = "All"
        '
        'lnkSelOnline
        '
        Me.lnkSelOnline.AutoSize = True
        Me.lnkSelOnline.Font = New System.Drawing.Font("Open Sans Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelOnline.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelOnline.Location = New System.Drawing.Point(72, 30)
        Me.lnkSelOnline.Name = "lnkSelOnline"
        Me.lnkSelOnline.Size = New System.Drawing.Size(42, 15)
        Me.lnkSelOnline.TabIndex = 161
        Me.lnkSelOnline.TabStop = True
        Me.lnkSelOnline.Text = "Online"
        '
        'lnkSelOffline
        '
        Me.lnkSelOffline.AutoSize = True
        Me.lnkSelOffline.Font = New System.Drawing.Font("Open Sans Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelOffline.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelOffline.Location = New System.Drawing.Point(120, 30)
        Me.lnkSelOffline.Name = "lnkSelOffline"
        Me.lnkSelOffline.Size = New System.Drawing.Size(43, 15)
        Me.lnkSelOffline.TabIndex = 162
        Me.lnkSelOffline.TabStop = True
        Me.lnkSelOffline.Text = "Offline"
        '
        'splitRight
        '
        Me.splitRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitRight.Location = New System.Drawing.Point(0, 0)
        Me.splitRight.Name = "splitRight"
        Me.splitRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitRight.Panel1
        '
        Me.splitRight.Panel1.Controls.Add(Me.panMessages)
        Me.splitRight.Panel1.Controls.Add(Me.panProfile)
        '
        'splitRight.Panel2
        '
        Me.splitRight.Panel2.Controls.Add(Me.panMessageSend)
        Me.splitRight.Panel2.Controls.Add(Me.panLineBottom)
        Me.splitRight.Panel2.Controls.Add(Me.panMessageBottom)
        Me.splitRight.Panel2.Controls.Add(Me.panMessageTop)
        Me.splitRight.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.splitRight.Size = New System.Drawing.Size(410, 507)
        Me.splitRight.SplitterDistance = 382
        Me.splitRight.SplitterWidth = 5
        Me.splitRight.TabIndex = 162
        Me.splitRight.TabStop = False
        '
        'panMessages
        '
        Me.panMessages.AutoScroll = True
        Me.panMessages.BackColor = System.Drawing.Color.White
        Me.panMessages.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.panMessages.Location = New System.Drawing.Point(19, 85)
        Me.panMessages.Margin = New System.Windows.Forms.Padding(0)
        Me.panMessages.Name = "panMessages"
        Me.panMessages.Padding = New System.Windows.Forms.Padding(10)
        Me.panMessages.Size = New System.Drawing.Size(269, 227)
        Me.panMessages.TabIndex = 161
        Me.panMessages.WrapContents = False
        '
        'panProfile
        '
        Me.panProfile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panProfile.Controls.Add(Me.lblUserInitials)
        Me.panProfile.Controls.Add(Me.lblUserName)
        Me.panProfile.Controls.Add(Me.lblUserWorkstation)
        Me.panProfile.Controls.Add(Me.lblUserEmail)
        Me.panProfile.Controls.Add(Me.lblUserMobile)
        Me.panProfile.Dock = System.Windows.Forms.DockStyle.Top
        Me.panProfile.Location = New System.Drawing.Point(0, 0)
        Me.panProfile.Name = "panProfile"
        Me.panProfile.Size = New System.Drawing.Size(410, 57)
        Me.panProfile.TabIndex = 158
        '
        'lblUserInitials
        '
        Me.lblUserInitials.BackColor = System.Drawing.Color.Gray
        Me.lblUserInitials.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserInitials.ForeColor = System.Drawing.Color.White
        Me.lblUserInitials.Location = New System.Drawing.Point(3, 9)
        Me.lblUserInitials.Name = "lblUserInitials"
        Me.lblUserInitials.Size = New System.Drawing.Size(40, 40)
        Me.lblUserInitials.TabIndex = 157
        Me.lblUserInitials.Text = "..."
        Me.lblUserInitials.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserName
        '
        Me.lblUserName.AutoEllipsis = True
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(49, 9)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(21, 20)
        Me.lblUserName.TabIndex = 28
        Me.lblUserName.Text = "..."
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserWorkstation
        '
        Me.lblUserWorkstation.AutoEllipsis = True
        Me.lblUserWorkstation.AutoSize = True
        Me.lblUserWorkstation.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserWorkstation.ForeColor = System.Drawing.Color.DimGray
        Me.lblUserWorkstation.Location = New System.Drawing.Point(50, 30)
        Me.lblUserWorkstation.Name = "lblUserWorkstation"
        Me.lblUserWorkstation.Size = New System.Drawing.Size(17, 17)
        Me.lblUserWorkstation.TabIndex = 31
        Me.lblUserWorkstation.Text = "..."
        Me.lblUserWorkstation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserEmail
        '
        Me.lblUserEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserEmail.AutoEllipsis = True
        Me.lblUserEmail.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserEmail.ForeColor = System.Drawing.Color.DimGray
        Me.lblUserEmail.Location = New System.Drawing.Point(212, 28)
        Me.lblUserEmail.Name = "lblUserEmail"
        Me.lblUserEmail.Size = New System.Drawing.Size(193, 17)
        Me.lblUserEmail.TabIndex = 30
        Me.lblUserEmail.Text = "..."
        Me.lblUserEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserMobile
        '
        Me.lblUserMobile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserMobile.AutoEllipsis = True
        Me.lblUserMobile.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserMobile.ForeColor = System.Drawing.Color.DimGray
        Me.lblUserMobile.Location = New System.Drawing.Point(212, 9)
        Me.lblUserMobile.Name = "lblUserMobile"
        Me.lblUserMobile.Size = New System.Drawing.Size(193, 20)
        Me.lblUserMobile.TabIndex = 29
        Me.lblUserMobile.Text = "..."
        Me.lblUserMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panMessageSend
        '
        Me.panMessageSend.Controls.Add(Me.Panel1)
        Me.panMessageSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMessageSend.Location = New System.Drawing.Point(0, 28)
        Me.panMessageSend.Name = "panMessageSend"
        Me.panMessageSend.Size = New System.Drawing.Size(405, 60)
        Me.panMessageSend.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtMessage)
        Me.Panel1.Controls.Add(Me.butSend)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel1.Size = New System.Drawing.Size(405, 60)
        Me.Panel1.TabIndex = 2
        '
        'panMessageBottom
        '
        Me.panMessageBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panMessageBottom.Controls.Add(Me.chkSaveToLibrary)
        Me.panMessageBottom.Controls.Add(Me.chkIsImportant)
        Me.panMessageBottom.Controls.Add(Me.chkSendAsSMS)
        Me.panMessageBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panMessageBottom.Location = New System.Drawing.Point(0, 88)
        Me.panMessageBottom.Name = "panMessageBottom"
        Me.panMessageBottom.Size = New System.Drawing.Size(405, 27)
        Me.panMessageBottom.TabIndex = 2
        '
        'chkSaveToLibrary
        '
        Me.chkSaveToLibrary.AutoSize = True
        Me.chkSaveToLibrary.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveToLibrary.ForeColor = System.Drawing.Color.DimGray
        Me.chkSaveToLibrary.Location = New System.Drawing.Point(7, 5)
        Me.chkSaveToLibrary.Name = "chkSaveToLibrary"
        Me.chkSaveToLibrary.Size = New System.Drawing.Size(100, 19)
        Me.chkSaveToLibrary.TabIndex = 2
        Me.chkSaveToLibrary.Text = "Save to library"
        Me.chkSaveToLibrary.UseVisualStyleBackColor = True
        '
        'chkIsImportant
        '
        Me.chkIsImportant.AutoSize = True
        Me.chkIsImportant.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsImportant.ForeColor = System.Drawing.Color.DimGray
        Me.chkIsImportant.Location = New System.Drawing.Point(214, 5)
        Me.chkIsImportant.Name = "chkIsImportant"
        Me.chkIsImportant.Size = New System.Drawing.Size(78, 19)
        Me.chkIsImportant.TabIndex = 0
        Me.chkIsImportant.Text = "Important"
        Me.chkIsImportant.UseVisualStyleBackColor = True
        '
        'chkSendAsSMS
        '
        Me.chkSendAsSMS.AutoSize = True
        Me.chkSendAsSMS.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendAsSMS.ForeColor = System.Drawing.Color.DimGray
        Me.chkSendAsSMS.Location = New System.Drawing.Point(307, 5)
        Me.chkSendAsSMS.Name = "chkSendAsSMS"
        Me.chkSendAsSMS.Size = New System.Drawing.Size(91, 19)
        Me.chkSendAsSMS.TabIndex = 1
        Me.chkSendAsSMS.Text = "Send as SMS"
        Me.chkSendAsSMS.UseVisualStyleBackColor = True
        '
        'panMessageTop
        '
        Me.panMessageTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panMessageTop.Controls.Add(Me.txtQuickText)
        Me.panMessageTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMessageTop.Location = New System.Drawing.Point(0, 0)
        Me.panMessageTop.Name = "panMessageTop"
        Me.panMessageTop.Padding = New System.Windows.Forms.Padding(6)
        Me.panMessageTop.Size = New System.Drawing.Size(405, 26)
        Me.panMessageTop.TabIndex = 161
        '
        'txtQuickText
        '
        Me.txtQuickText.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtQuickText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQuickText.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtQuickText.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuickText.ForeColor = System.Drawing.Color.DarkGray
        Me.txtQuickText.Location = New System.Drawing.Point(6, 6)
        Me.txtQuickText.Name = "txtQuickText"
        Me.txtQuickText.Size = New System.Drawing.Size(393, 15)
        Me.txtQuickText.TabIndex = 3
        '
        'MessageBubbleMenu
        '
        Me.MessageBubbleMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem})
        Me.MessageBubbleMenu.Name = "MessageBubbleMenu"
        Me.MessageBubbleMenu.Size = New System.Drawing.Size(103, 26)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Black
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        '
        'fMessenger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(663, 507)
        Me.Controls.Add(Me.splitMain)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "fMessenger"
        Me.Text = "Messenger"
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.splitRight.Panel1.ResumeLayout(False)
        Me.splitRight.Panel2.ResumeLayout(False)
        Me.splitRight.ResumeLayout(False)
        Me.panProfile.ResumeLayout(False)
        Me.panProfile.PerformLayout()
        Me.panMessageSend.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panMessageBottom.ResumeLayout(False)
        Me.panMessageBottom.PerformLayout()
        Me.panMessageTop.ResumeLayout(False)
        Me.panMessageTop.PerformLayout()
        Me.MessageBubbleMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panUsers As Panel
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents panLineBottom As Panel
    Friend WithEvents butSend As Button
    Friend WithEvents splitMain As SplitContainer
    Friend WithEvents panLineUsers As Panel
    Friend WithEvents lblUserWorkstation As Label
    Friend WithEvents lblUserEmail As Label
    Friend WithEvents lblUserMobile As Label
    Friend WithEvents lblUserName As Label
    Friend WithEvents lblUserInitials As Label
    Friend WithEvents panMessages As FlowLayoutPanel
    Friend WithEvents panProfile As Panel
    Friend WithEvents splitRight As SplitContainer
    Friend WithEvents chkSendAsSMS As CheckBox
    Friend WithEvents chkIsImportant As CheckBox
    Friend WithEvents panMessageSend As Panel
    Friend WithEvents panMessageBottom As Panel
    Friend WithEvents MessageBubbleMenu As ContextMenuStrip
    Friend WithEvents CopyMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents lnkSelAll As LinkLabel
    Friend WithEvents lnkSelOnline As LinkLabel
    Friend WithEvents lnkSelOffline As LinkLabel
    Friend WithEvents panMessageTop As Panel
    Friend WithEvents chkSaveToLibrary As CheckBox
    Friend WithEvents txtQuickText As TextBox
    Friend WithEvents Panel1 As Panel
End Class
