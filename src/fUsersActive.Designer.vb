<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fUsersActive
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fUsersActive))
        Me.grdUsers = New System.Windows.Forms.DataGridView()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butShutdown = New System.Windows.Forms.Button()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.butRefresh = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdUsers
        '
        Me.grdUsers.AllowUserToAddRows = False
        Me.grdUsers.AllowUserToDeleteRows = False
        Me.grdUsers.AllowUserToOrderColumns = True
        Me.grdUsers.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdUsers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdUsers.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdUsers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdUsers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdUsers.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUsers.GridColor = System.Drawing.Color.Gainsboro
        Me.grdUsers.Location = New System.Drawing.Point(12, 12)
        Me.grdUsers.Name = "grdUsers"
        Me.grdUsers.ReadOnly = True
        Me.grdUsers.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.grdUsers.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUsers.Size = New System.Drawing.Size(625, 207)
        Me.grdUsers.StandardTab = True
        Me.grdUsers.TabIndex = 0
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(567, 291)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 33)
        Me.butClose.TabIndex = 3
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'butShutdown
        '
        Me.butShutdown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butShutdown.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butShutdown.ForeColor = System.Drawing.Color.Black
        Me.butShutdown.Image = My.Resources.Resources.warning
        Me.butShutdown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butShutdown.Location = New System.Drawing.Point(12, 225)
        Me.butShutdown.Name = "butShutdown"
        Me.butShutdown.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.butShutdown.Size = New System.Drawing.Size(82, 34)
        Me.butShutdown.TabIndex = 1
        Me.butShutdown.Text = "&Kick Off"
        Me.butShutdown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butShutdown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butShutdown.UseVisualStyleBackColor = False
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Enabled = True
        Me.tmrRefresh.Interval = 3000
        '
        'butRefresh
        '
        Me.butRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefresh.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butRefresh.ForeColor = System.Drawing.Color.Black
        Me.butRefresh.Image = My.Resources.Resources.refresh
        Me.butRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRefresh.Location = New System.Drawing.Point(558, 225)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(79, 34)
        Me.butRefresh.TabIndex = 2
        Me.butRefresh.Text = "&Refresh"
        Me.butRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butRefresh.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 15)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "You can select one or more users"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(108, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(269, 15)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Do not send a message until the last one is cleared"
        '
        'fUsersActive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(649, 336)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butRefresh)
        Me.Controls.Add(Me.butShutdown)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grdUsers)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fUsersActive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Active Users"
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdUsers As DataGridView
    Friend WithEvents butClose As Button
    Friend WithEvents butShutdown As Button
    Friend WithEvents tmrRefresh As Timer
    Friend WithEvents butRefresh As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
