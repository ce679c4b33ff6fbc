<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fNotifications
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
        Me.panTop = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdNotifications = New System.Windows.Forms.DataGridView()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.butMarkAllRead = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.panTop.SuspendLayout()
        CType(Me.grdNotifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.Controls.Add(Me.lblTitle)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(684, 40)
        Me.panTop.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(103, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Notifications"
        '
        'grdNotifications
        '
        Me.grdNotifications.AllowUserToAddRows = False
        Me.grdNotifications.AllowUserToDeleteRows = False
        Me.grdNotifications.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdNotifications.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNotifications.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdNotifications.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdNotifications.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdNotifications.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdNotifications.GridColor = System.Drawing.Color.Gainsboro
        Me.grdNotifications.Location = New System.Drawing.Point(0, 40)
        Me.grdNotifications.MultiSelect = False
        Me.grdNotifications.Name = "grdNotifications"
        Me.grdNotifications.ReadOnly = True
        Me.grdNotifications.RowHeadersVisible = False
        Me.grdNotifications.RowTemplate.Height = 28
        Me.grdNotifications.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNotifications.Size = New System.Drawing.Size(684, 321)
        Me.grdNotifications.StandardTab = True
        Me.grdNotifications.TabIndex = 1
        '
        'panBottom
        '
        Me.panBottom.Controls.Add(Me.butMarkAllRead)
        Me.panBottom.Controls.Add(Me.butClose)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 361)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(684, 40)
        Me.panBottom.TabIndex = 2
        '
        'butMarkAllRead
        '
        Me.butMarkAllRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butMarkAllRead.Location = New System.Drawing.Point(8, 8)
        Me.butMarkAllRead.Name = "butMarkAllRead"
        Me.butMarkAllRead.Size = New System.Drawing.Size(130, 25)
        Me.butMarkAllRead.TabIndex = 0
        Me.butMarkAllRead.Text = "Mark All As Read"
        Me.butMarkAllRead.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(606, 8)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(70, 25)
        Me.butClose.TabIndex = 1
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'fNotifications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(684, 401)
        Me.Controls.Add(Me.grdNotifications)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.panTop)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.MinimumSize = New System.Drawing.Size(400, 250)
        Me.Name = "fNotifications"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notifications"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.grdNotifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panTop As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents grdNotifications As DataGridView
    Friend WithEvents panBottom As Panel
    Friend WithEvents butMarkAllRead As Button
    Friend WithEvents butClose As Button
End Class
