<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAutoMessage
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdCommLog = New System.Windows.Forms.DataGridView()
        Me.lnkMergeFields = New System.Windows.Forms.LinkLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.chkEmailAssessor = New System.Windows.Forms.CheckBox()
        Me.chkSMSAssessor = New System.Windows.Forms.CheckBox()
        Me.chkEmailCustomer = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomer = New System.Windows.Forms.CheckBox()
        Me.lblTitleEmail = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTitleAssessor = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butSend = New System.Windows.Forms.Button()
        Me.panChooseRecipient = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panInfo.SuspendLayout()
        CType(Me.grdCommLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBottom.SuspendLayout()
        Me.panChooseRecipient.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panInfo
        '
        Me.panInfo.Controls.Add(Me.Label5)
        Me.panInfo.Controls.Add(Me.grdCommLog)
        Me.panInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panInfo.Location = New System.Drawing.Point(0, 194)
        Me.panInfo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(665, 187)
        Me.panInfo.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(11, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(190, 20)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Communication History"
        '
        'grdCommLog
        '
        Me.grdCommLog.AllowUserToAddRows = False
        Me.grdCommLog.AllowUserToDeleteRows = False
        Me.grdCommLog.AllowUserToOrderColumns = True
        Me.grdCommLog.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdCommLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCommLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCommLog.BackgroundColor = System.Drawing.Color.White
        Me.grdCommLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCommLog.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdCommLog.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdCommLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCommLog.GridColor = System.Drawing.Color.Gainsboro
        Me.grdCommLog.Location = New System.Drawing.Point(10, 30)
        Me.grdCommLog.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grdCommLog.Name = "grdCommLog"
        Me.grdCommLog.ReadOnly = True
        Me.grdCommLog.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdCommLog.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCommLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCommLog.Size = New System.Drawing.Size(646, 142)
        Me.grdCommLog.StandardTab = True
        Me.grdCommLog.TabIndex = 10
        '
        'lnkMergeFields
        '
        Me.lnkMergeFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkMergeFields.AutoSize = True
        Me.lnkMergeFields.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMergeFields.Location = New System.Drawing.Point(598, 78)
        Me.lnkMergeFields.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lnkMergeFields.Name = "lnkMergeFields"
        Me.lnkMergeFields.Size = New System.Drawing.Size(61, 17)
        Me.lnkMergeFields.TabIndex = 52
        Me.lnkMergeFields.TabStop = True
        Me.lnkMergeFields.Text = "click here"
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(348, 78)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(251, 17)
        Me.Label28.TabIndex = 51
        Me.Label28.Text = "To see a list of the merge fields you can use"
        '
        'lblCharCount
        '
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.Location = New System.Drawing.Point(5, 78)
        Me.lblCharCount.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(65, 18)
        Me.lblCharCount.TabIndex = 9
        Me.lblCharCount.Text = "0  (1 SMS)"
        '
        'chkEmailAssessor
        '
        Me.chkEmailAssessor.AutoSize = True
        Me.chkEmailAssessor.Location = New System.Drawing.Point(199, 61)
        Me.chkEmailAssessor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkEmailAssessor.Name = "chkEmailAssessor"
        Me.chkEmailAssessor.Size = New System.Drawing.Size(36, 22)
        Me.chkEmailAssessor.TabIndex = 8
        Me.chkEmailAssessor.Text = "..."
        Me.chkEmailAssessor.UseVisualStyleBackColor = True
        '
        'chkSMSAssessor
        '
        Me.chkSMSAssessor.AutoSize = True
        Me.chkSMSAssessor.Location = New System.Drawing.Point(81, 61)
        Me.chkSMSAssessor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkSMSAssessor.Name = "chkSMSAssessor"
        Me.chkSMSAssessor.Size = New System.Drawing.Size(36, 22)
        Me.chkSMSAssessor.TabIndex = 7
        Me.chkSMSAssessor.Text = "..."
        Me.chkSMSAssessor.UseVisualStyleBackColor = True
        '
        'chkEmailCustomer
        '
        Me.chkEmailCustomer.AutoSize = True
        Me.chkEmailCustomer.Location = New System.Drawing.Point(199, 38)
        Me.chkEmailCustomer.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkEmailCustomer.Name = "chkEmailCustomer"
        Me.chkEmailCustomer.Size = New System.Drawing.Size(36, 22)
        Me.chkEmailCustomer.TabIndex = 6
        Me.chkEmailCustomer.Text = "..."
        Me.chkEmailCustomer.UseVisualStyleBackColor = True
        '
        'chkSMSCustomer
        '
        Me.chkSMSCustomer.AutoSize = True
        Me.chkSMSCustomer.Location = New System.Drawing.Point(81, 38)
        Me.chkSMSCustomer.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkSMSCustomer.Name = "chkSMSCustomer"
        Me.chkSMSCustomer.Size = New System.Drawing.Size(36, 22)
        Me.chkSMSCustomer.TabIndex = 5
        Me.chkSMSCustomer.Text = "..."
        Me.chkSMSCustomer.UseVisualStyleBackColor = True
        '
        'lblTitleEmail
        '
        Me.lblTitleEmail.AutoSize = True
        Me.lblTitleEmail.Location = New System.Drawing.Point(199, 13)
        Me.lblTitleEmail.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitleEmail.Name = "lblTitleEmail"
        Me.lblTitleEmail.Size = New System.Drawing.Size(91, 18)
        Me.lblTitleEmail.TabIndex = 4
        Me.lblTitleEmail.Text = "Email Address"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Mobile"
        '
        'lblTitleAssessor
        '
        Me.lblTitleAssessor.AutoSize = True
        Me.lblTitleAssessor.Location = New System.Drawing.Point(6, 61)
        Me.lblTitleAssessor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitleAssessor.Name = "lblTitleAssessor"
        Me.lblTitleAssessor.Size = New System.Drawing.Size(60, 18)
        Me.lblTitleAssessor.TabIndex = 2
        Me.lblTitleAssessor.Text = "Assessor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Customer"
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.ForeColor = System.Drawing.Color.Black
        Me.txtMessage.Location = New System.Drawing.Point(8, 5)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMessage.MaxLength = 612
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(649, 71)
        Me.txtMessage.TabIndex = 0
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butSend)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 381)
        Me.panBottom.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(665, 51)
        Me.panBottom.TabIndex = 78
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.BackColor = System.Drawing.Color.White
        Me.lblEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEdit.Location = New System.Drawing.Point(7, 14)
        Me.lblEdit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(17, 18)
        Me.lblEdit.TabIndex = 49
        Me.lblEdit.Text = "..."
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(502, 9)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(74, 34)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butSend
        '
        Me.butSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSend.Location = New System.Drawing.Point(580, 9)
        Me.butSend.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.butSend.Name = "butSend"
        Me.butSend.Size = New System.Drawing.Size(74, 34)
        Me.butSend.TabIndex = 20
        Me.butSend.Text = "Send"
        Me.butSend.UseVisualStyleBackColor = False
        '
        'panChooseRecipient
        '
        Me.panChooseRecipient.Controls.Add(Me.chkEmailAssessor)
        Me.panChooseRecipient.Controls.Add(Me.chkSMSAssessor)
        Me.panChooseRecipient.Controls.Add(Me.chkEmailCustomer)
        Me.panChooseRecipient.Controls.Add(Me.chkSMSCustomer)
        Me.panChooseRecipient.Controls.Add(Me.lblTitleEmail)
        Me.panChooseRecipient.Controls.Add(Me.Label3)
        Me.panChooseRecipient.Controls.Add(Me.lblTitleAssessor)
        Me.panChooseRecipient.Controls.Add(Me.Label1)
        Me.panChooseRecipient.Dock = System.Windows.Forms.DockStyle.Top
        Me.panChooseRecipient.Location = New System.Drawing.Point(0, 0)
        Me.panChooseRecipient.Name = "panChooseRecipient"
        Me.panChooseRecipient.Size = New System.Drawing.Size(665, 89)
        Me.panChooseRecipient.TabIndex = 53
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lnkMergeFields)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.lblCharCount)
        Me.Panel2.Controls.Add(Me.txtMessage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 89)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(665, 105)
        Me.Panel2.TabIndex = 54
        '
        'fAutoMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(665, 432)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panChooseRecipient)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fAutoMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Automatic Notification"
        Me.TopMost = True
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        CType(Me.grdCommLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.panChooseRecipient.ResumeLayout(False)
        Me.panChooseRecipient.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panInfo As Panel
    Friend WithEvents panBottom As Panel
    Friend WithEvents butCancel As Button
    Friend WithEvents butSend As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents lblCharCount As Label
    Friend WithEvents chkEmailAssessor As CheckBox
    Friend WithEvents chkSMSAssessor As CheckBox
    Friend WithEvents chkEmailCustomer As CheckBox
    Friend WithEvents chkSMSCustomer As CheckBox
    Friend WithEvents lblTitleEmail As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTitleAssessor As Label
    Friend WithEvents lblEdit As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents grdCommLog As DataGridView
    Friend WithEvents lnkMergeFields As LinkLabel
    Friend WithEvents Label28 As Label
    Friend WithEvents panChooseRecipient As Panel
    Friend WithEvents Panel2 As Panel
End Class
