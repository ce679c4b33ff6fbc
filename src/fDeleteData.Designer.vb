<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDeleteData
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
        Me.panFlow = New System.Windows.Forms.FlowLayoutPanel()
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.butDeleteData = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.panButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFlow
        '
        Me.panFlow.AutoScroll = True
        Me.panFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFlow.Location = New System.Drawing.Point(0, 0)
        Me.panFlow.Name = "panFlow"
        Me.panFlow.Padding = New System.Windows.Forms.Padding(20)
        Me.panFlow.Size = New System.Drawing.Size(538, 313)
        Me.panFlow.TabIndex = 0
        '
        'panButtons
        '
        Me.panButtons.BackColor = System.Drawing.SystemColors.Control
        Me.panButtons.Controls.Add(Me.butDeleteData)
        Me.panButtons.Controls.Add(Me.butCancel)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Location = New System.Drawing.Point(0, 313)
        Me.panButtons.Name = "panButtons"
        Me.panButtons.Size = New System.Drawing.Size(538, 55)
        Me.panButtons.TabIndex = 1
        '
        'butDeleteData
        '
        Me.butDeleteData.Location = New System.Drawing.Point(12, 9)
        Me.butDeleteData.Name = "butDeleteData"
        Me.butDeleteData.Size = New System.Drawing.Size(208, 34)
        Me.butDeleteData.TabIndex = 1
        Me.butDeleteData.Text = "Delete Selected Table Data"
        Me.butDeleteData.UseVisualStyleBackColor = False
        Me.butDeleteData.Visible = False
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(458, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(68, 34)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Close"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'fDeleteData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(538, 368)
        Me.Controls.Add(Me.panFlow)
        Me.Controls.Add(Me.panButtons)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "fDeleteData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Data"
        Me.panButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panFlow As FlowLayoutPanel
    Friend WithEvents panButtons As Panel
    Friend WithEvents butDeleteData As Button
    Friend WithEvents butCancel As Button
End Class
