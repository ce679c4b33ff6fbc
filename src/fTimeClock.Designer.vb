<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fTimeClock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTimeClock))
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdAttendance = New System.Windows.Forms.DataGridView()
        Me.butClockOnAttendance = New System.Windows.Forms.Button()
        Me.butClockOnTask = New System.Windows.Forms.Button()
        Me.grdTasks = New System.Windows.Forms.DataGridView()
        Me.butClockOffAttendance = New System.Windows.Forms.Button()
        Me.butClockOffTask = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        CType(Me.grdAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(848, 581)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(74, 29)
        Me.butClose.TabIndex = 47
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'grdAttendance
        '
        Me.grdAttendance.AllowUserToAddRows = False
        Me.grdAttendance.AllowUserToDeleteRows = False
        Me.grdAttendance.AllowUserToOrderColumns = True
        Me.grdAttendance.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAttendance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAttendance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAttendance.BackgroundColor = System.Drawing.Color.White
        Me.grdAttendance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttendance.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdAttendance.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdAttendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.MediumSeaGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAttendance.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdAttendance.GridColor = System.Drawing.Color.Gainsboro
        Me.grdAttendance.Location = New System.Drawing.Point(0, 29)
        Me.grdAttendance.Name = "grdAttendance"
        Me.grdAttendance.ReadOnly = True
        Me.grdAttendance.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.grdAttendance.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAttendance.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.grdAttendance.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.MediumSeaGreen
        Me.grdAttendance.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.grdAttendance.RowTemplate.Height = 30
        Me.grdAttendance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttendance.Size = New System.Drawing.Size(552, 482)
        Me.grdAttendance.StandardTab = True
        Me.grdAttendance.TabIndex = 50
        '
        'butClockOnAttendance
        '
        Me.butClockOnAttendance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butClockOnAttendance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClockOnAttendance.Enabled = False
        Me.butClockOnAttendance.ForeColor = System.Drawing.Color.Black
        Me.butClockOnAttendance.Image = My.Resources.record
        Me.butClockOnAttendance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOnAttendance.Location = New System.Drawing.Point(0, 517)
        Me.butClockOnAttendance.Name = "butClockOnAttendance"
        Me.butClockOnAttendance.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.butClockOnAttendance.Size = New System.Drawing.Size(105, 46)
        Me.butClockOnAttendance.TabIndex = 52
        Me.butClockOnAttendance.Text = " Clock ON"
        Me.butClockOnAttendance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOnAttendance.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butClockOnAttendance.UseVisualStyleBackColor = False
        '
        'butClockOnTask
        '
        Me.butClockOnTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butClockOnTask.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClockOnTask.Enabled = False
        Me.butClockOnTask.ForeColor = System.Drawing.Color.Black
        Me.butClockOnTask.Image = My.Resources.record
        Me.butClockOnTask.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOnTask.Location = New System.Drawing.Point(0, 517)
        Me.butClockOnTask.Name = "butClockOnTask"
        Me.butClockOnTask.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.butClockOnTask.Size = New System.Drawing.Size(105, 46)
        Me.butClockOnTask.TabIndex = 54
        Me.butClockOnTask.Text = " Clock ON"
        Me.butClockOnTask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOnTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butClockOnTask.UseVisualStyleBackColor = False
        '
        'grdTasks
        '
        Me.grdTasks.AllowUserToAddRows = False
        Me.grdTasks.AllowUserToDeleteRows = False
        Me.grdTasks.AllowUserToOrderColumns = True
        Me.grdTasks.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdTasks.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTasks.BackgroundColor = System.Drawing.Color.White
        Me.grdTasks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTasks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTasks.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.MediumSeaGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdTasks.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdTasks.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTasks.Location = New System.Drawing.Point(0, 29)
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.ReadOnly = True
        Me.grdTasks.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        Me.grdTasks.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdTasks.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.grdTasks.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.MediumSeaGreen
        Me.grdTasks.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.grdTasks.RowTemplate.Height = 30
        Me.grdTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTasks.Size = New System.Drawing.Size(352, 482)
        Me.grdTasks.StandardTab = True
        Me.grdTasks.TabIndex = 53
        '
        'butClockOffAttendance
        '
        Me.butClockOffAttendance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butClockOffAttendance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClockOffAttendance.Enabled = False
        Me.butClockOffAttendance.ForeColor = System.Drawing.Color.Black
        Me.butClockOffAttendance.Image = My.Resources.stoprecord
        Me.butClockOffAttendance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOffAttendance.Location = New System.Drawing.Point(111, 517)
        Me.butClockOffAttendance.Name = "butClockOffAttendance"
        Me.butClockOffAttendance.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.butClockOffAttendance.Size = New System.Drawing.Size(105, 46)
        Me.butClockOffAttendance.TabIndex = 55
        Me.butClockOffAttendance.Text = " Clock OFF"
        Me.butClockOffAttendance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOffAttendance.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butClockOffAttendance.UseVisualStyleBackColor = False
        '
        'butClockOffTask
        '
        Me.butClockOffTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butClockOffTask.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClockOffTask.Enabled = False
        Me.butClockOffTask.ForeColor = System.Drawing.Color.Black
        Me.butClockOffTask.Image = My.Resources.stoprecord
        Me.butClockOffTask.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOffTask.Location = New System.Drawing.Point(111, 517)
        Me.butClockOffTask.Name = "butClockOffTask"
        Me.butClockOffTask.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.butClockOffTask.Size = New System.Drawing.Size(105, 46)
        Me.butClockOffTask.TabIndex = 56
        Me.butClockOffTask.Text = " Clock OFF"
        Me.butClockOffTask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClockOffTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butClockOffTask.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 26)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Attendance"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 26)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Tasks"
        '
        'splitMain
        '
        Me.splitMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitMain.Location = New System.Drawing.Point(12, 12)
        Me.splitMain.Margin = New System.Windows.Forms.Padding(0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.Label1)
        Me.splitMain.Panel1.Controls.Add(Me.butClockOffAttendance)
        Me.splitMain.Panel1.Controls.Add(Me.grdAttendance)
        Me.splitMain.Panel1.Controls.Add(Me.butClockOnAttendance)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.Label2)
        Me.splitMain.Panel2.Controls.Add(Me.butClockOffTask)
        Me.splitMain.Panel2.Controls.Add(Me.grdTasks)
        Me.splitMain.Panel2.Controls.Add(Me.butClockOnTask)
        Me.splitMain.Size = New System.Drawing.Size(909, 566)
        Me.splitMain.SplitterDistance = 552
        Me.splitMain.SplitterWidth = 5
        Me.splitMain.TabIndex = 59
        '
        'fTimeClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(933, 621)
        Me.Controls.Add(Me.splitMain)
        Me.Controls.Add(Me.butClose)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(792, 499)
        Me.Name = "fTimeClock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Time Clock"
        CType(Me.grdAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel1.PerformLayout()
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.Panel2.PerformLayout()
        Me.splitMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents butClose As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents grdAttendance As DataGridView
    Friend WithEvents butClockOnAttendance As Button
    Friend WithEvents butClockOnTask As Button
    Friend WithEvents grdTasks As DataGridView
    Friend WithEvents butClockOffAttendance As Button
    Friend WithEvents butClockOffTask As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents splitMain As SplitContainer
End Class
