<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSendSMS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSendSMS))
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butFind = New System.Windows.Forms.Button()
        Me.txtJobSearch = New System.Windows.Forms.TextBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.chkSMSAssessor = New System.Windows.Forms.CheckBox()
        Me.chkSMSCustomer = New System.Windows.Forms.CheckBox()
        Me.txtCustomerMobile = New System.Windows.Forms.TextBox()
        Me.txtAssessorMobile = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAssessor = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstTemplate = New System.Windows.Forms.ComboBox()
        Me.chkSaveMessage = New System.Windows.Forms.CheckBox()
        Me.panJobResults = New System.Windows.Forms.Panel()
        Me.grdJobs = New System.Windows.Forms.DataGridView()
        Me.lblStatsClickToClose = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.panJobResults.SuspendLayout()
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCharCount
        '
        Me.lblCharCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.Location = New System.Drawing.Point(10, 331)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(64, 17)
        Me.lblCharCount.TabIndex = 11
        Me.lblCharCount.Text = "0  (1 SMS)"
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.ForeColor = System.Drawing.Color.Black
        Me.txtMessage.Location = New System.Drawing.Point(13, 232)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMessage.MaxLength = 612
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(350, 95)
        Me.txtMessage.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 25)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Related Job"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butFind
        '
        Me.butFind.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFind.ForeColor = System.Drawing.Color.Black
        Me.butFind.Image = My.Resources.Resources.browse
        Me.butFind.Location = New System.Drawing.Point(333, 17)
        Me.butFind.Name = "butFind"
        Me.butFind.Size = New System.Drawing.Size(30, 24)
        Me.butFind.TabIndex = 1
        Me.butFind.UseVisualStyleBackColor = False
        '
        'txtJobSearch
        '
        Me.txtJobSearch.BackColor = System.Drawing.Color.White
        Me.txtJobSearch.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobSearch.ForeColor = System.Drawing.Color.Black
        Me.txtJobSearch.Location = New System.Drawing.Point(115, 15)
        Me.txtJobSearch.Name = "txtJobSearch"
        Me.txtJobSearch.Size = New System.Drawing.Size(212, 28)
        Me.txtJobSearch.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(219, 360)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(70, 25)
        Me.butCancel.TabIndex = 8
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(294, 360)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(70, 25)
        Me.butOk.TabIndex = 9
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'chkSMSAssessor
        '
        Me.chkSMSAssessor.AutoSize = True
        Me.chkSMSAssessor.Font = New System.Drawing.Font("Open Sans", 11.25!)
        Me.chkSMSAssessor.Location = New System.Drawing.Point(13, 146)
        Me.chkSMSAssessor.Name = "chkSMSAssessor"
        Me.chkSMSAssessor.Size = New System.Drawing.Size(88, 24)
        Me.chkSMSAssessor.TabIndex = 4
        Me.chkSMSAssessor.Text = "Assessor"
        Me.chkSMSAssessor.UseVisualStyleBackColor = True
        '
        'chkSMSCustomer
        '
        Me.chkSMSCustomer.AutoSize = True
        Me.chkSMSCustomer.Font = New System.Drawing.Font("Open Sans", 11.25!)
        Me.chkSMSCustomer.Location = New System.Drawing.Point(13, 115)
        Me.chkSMSCustomer.Name = "chkSMSCustomer"
        Me.chkSMSCustomer.Size = New System.Drawing.Size(95, 24)
        Me.chkSMSCustomer.TabIndex = 2
        Me.chkSMSCustomer.Text = "Customer"
        Me.chkSMSCustomer.UseVisualStyleBackColor = True
        '
        'txtCustomerMobile
        '
        Me.txtCustomerMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomerMobile.BackColor = System.Drawing.Color.White
        Me.txtCustomerMobile.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerMobile.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerMobile.Location = New System.Drawing.Point(115, 113)
        Me.txtCustomerMobile.Name = "txtCustomerMobile"
        Me.txtCustomerMobile.Size = New System.Drawing.Size(249, 28)
        Me.txtCustomerMobile.TabIndex = 3
        '
        'txtAssessorMobile
        '
        Me.txtAssessorMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAssessorMobile.BackColor = System.Drawing.Color.White
        Me.txtAssessorMobile.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssessorMobile.ForeColor = System.Drawing.Color.Black
        Me.txtAssessorMobile.Location = New System.Drawing.Point(115, 144)
        Me.txtAssessorMobile.Name = "txtAssessorMobile"
        Me.txtAssessorMobile.Size = New System.Drawing.Size(249, 28)
        Me.txtAssessorMobile.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblAssessor)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblCustomer)
        Me.Panel1.Controls.Add(Me.butFind)
        Me.Panel1.Controls.Add(Me.txtJobSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 96)
        Me.Panel1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(10, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Assessor:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(10, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Customer:"
        '
        'lblAssessor
        '
        Me.lblAssessor.AutoSize = True
        Me.lblAssessor.ForeColor = System.Drawing.Color.DimGray
        Me.lblAssessor.Location = New System.Drawing.Point(91, 69)
        Me.lblAssessor.Name = "lblAssessor"
        Me.lblAssessor.Size = New System.Drawing.Size(17, 17)
        Me.lblAssessor.TabIndex = 25
        Me.lblAssessor.Text = "..."
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.ForeColor = System.Drawing.Color.DimGray
        Me.lblCustomer.Location = New System.Drawing.Point(91, 52)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(17, 17)
        Me.lblCustomer.TabIndex = 24
        Me.lblCustomer.Text = "..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 17)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Message"
        '
        'lstTemplate
        '
        Me.lstTemplate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTemplate.BackColor = System.Drawing.Color.White
        Me.lstTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTemplate.ForeColor = System.Drawing.Color.Black
        Me.lstTemplate.FormattingEnabled = True
        Me.lstTemplate.Location = New System.Drawing.Point(13, 209)
        Me.lstTemplate.Name = "lstTemplate"
        Me.lstTemplate.Size = New System.Drawing.Size(350, 25)
        Me.lstTemplate.TabIndex = 23
        '
        'chkSaveMessage
        '
        Me.chkSaveMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSaveMessage.AutoSize = True
        Me.chkSaveMessage.Location = New System.Drawing.Point(13, 362)
        Me.chkSaveMessage.Name = "chkSaveMessage"
        Me.chkSaveMessage.Size = New System.Drawing.Size(123, 21)
        Me.chkSaveMessage.TabIndex = 7
        Me.chkSaveMessage.Text = "Save as template"
        Me.chkSaveMessage.UseVisualStyleBackColor = True
        '
        'panJobResults
        '
        Me.panJobResults.BackColor = System.Drawing.Color.Gainsboro
        Me.panJobResults.Controls.Add(Me.grdJobs)
        Me.panJobResults.Controls.Add(Me.lblStatsClickToClose)
        Me.panJobResults.Location = New System.Drawing.Point(130, 43)
        Me.panJobResults.Name = "panJobResults"
        Me.panJobResults.Padding = New System.Windows.Forms.Padding(4)
        Me.panJobResults.Size = New System.Drawing.Size(248, 111)
        Me.panJobResults.TabIndex = 169
        Me.panJobResults.TabStop = True
        Me.panJobResults.Visible = False
        '
        'grdJobs
        '
        Me.grdJobs.AllowUserToAddRows = False
        Me.grdJobs.AllowUserToDeleteRows = False
        Me.grdJobs.AllowUserToOrderColumns = True
        Me.grdJobs.AllowUserToResizeRows = False
        Me.grdJobs.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdJobs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdJobs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobs.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdJobs.ColumnHeadersHeight = 40
        Me.grdJobs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdJobs.ColumnHeadersVisible = False
        Me.grdJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobs.EnableHeadersVisualStyles = False
        Me.grdJobs.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grdJobs.Location = New System.Drawing.Point(4, 4)
        Me.grdJobs.MultiSelect = False
        Me.grdJobs.Name = "grdJobs"
        Me.grdJobs.ReadOnly = True
        Me.grdJobs.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdJobs.RowHeadersVisible = False
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdJobs.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJobs.RowTemplate.Height = 24
        Me.grdJobs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdJobs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobs.Size = New System.Drawing.Size(240, 85)
        Me.grdJobs.StandardTab = True
        Me.grdJobs.TabIndex = 3
        '
        'lblStatsClickToClose
        '
        Me.lblStatsClickToClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatsClickToClose.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatsClickToClose.Location = New System.Drawing.Point(4, 89)
        Me.lblStatsClickToClose.Name = "lblStatsClickToClose"
        Me.lblStatsClickToClose.Size = New System.Drawing.Size(240, 18)
        Me.lblStatsClickToClose.TabIndex = 15
        Me.lblStatsClickToClose.Text = "Click to close"
        Me.lblStatsClickToClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fSendSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(376, 397)
        Me.Controls.Add(Me.panJobResults)
        Me.Controls.Add(Me.chkSaveMessage)
        Me.Controls.Add(Me.lstTemplate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtAssessorMobile)
        Me.Controls.Add(Me.txtCustomerMobile)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.chkSMSAssessor)
        Me.Controls.Add(Me.chkSMSCustomer)
        Me.Controls.Add(Me.lblCharCount)
        Me.Controls.Add(Me.txtMessage)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(320, 400)
        Me.Name = "fSendSMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send SMS Message"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panJobResults.ResumeLayout(False)
        CType(Me.grdJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCharCount As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents butFind As System.Windows.Forms.Button
    Friend WithEvents txtJobSearch As System.Windows.Forms.TextBox
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOk As System.Windows.Forms.Button
    Private WithEvents chkSMSAssessor As System.Windows.Forms.CheckBox
    Friend WithEvents txtCustomerMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtAssessorMobile As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblAssessor As Label
    Friend WithEvents lblCustomer As Label
    Friend WithEvents chkSaveMessage As CheckBox
    Friend WithEvents panJobResults As Panel
    Friend WithEvents grdJobs As DataGridView
    Friend WithEvents lblStatsClickToClose As Label
    Friend WithEvents chkSMSCustomer As CheckBox
End Class
