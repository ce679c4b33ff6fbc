<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardFilter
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butTurnOffFilter = New System.Windows.Forms.Button()
        Me.lstEmployees = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select Employees To Hide:"
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.Location = New System.Drawing.Point(427, 417)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(72, 34)
        Me.butOk.TabIndex = 4
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(349, 417)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 34)
        Me.butCancel.TabIndex = 5
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butTurnOffFilter
        '
        Me.butTurnOffFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butTurnOffFilter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butTurnOffFilter.Location = New System.Drawing.Point(12, 417)
        Me.butTurnOffFilter.Name = "butTurnOffFilter"
        Me.butTurnOffFilter.Size = New System.Drawing.Size(142, 34)
        Me.butTurnOffFilter.TabIndex = 6
        Me.butTurnOffFilter.Text = "Turn Off Filter"
        Me.butTurnOffFilter.UseVisualStyleBackColor = False
        '
        'lstEmployees
        '
        Me.lstEmployees.BackColor = System.Drawing.Color.White
        Me.lstEmployees.CheckBoxes = True
        Me.lstEmployees.ForeColor = System.Drawing.Color.Black
        Me.lstEmployees.Location = New System.Drawing.Point(12, 39)
        Me.lstEmployees.Name = "lstEmployees"
        Me.lstEmployees.Size = New System.Drawing.Size(487, 355)
        Me.lstEmployees.TabIndex = 7
        '
        'fBoardFilter
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(511, 463)
        Me.Controls.Add(Me.lstEmployees)
        Me.Controls.Add(Me.butTurnOffFilter)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fBoardFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter - Hide Employees on Board"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents butOk As Button
    Friend WithEvents butCancel As Button
    Friend WithEvents butTurnOffFilter As Button
    Friend WithEvents lstEmployees As TreeView
End Class
