<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardTaskSplit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fBoardTaskSplit))
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.lblRemainingHours = New System.Windows.Forms.LinkLabel()
        Me.lblSplit1 = New System.Windows.Forms.Label()
        Me.lblSplit2 = New System.Windows.Forms.Label()
        Me.splitPanels = New System.Windows.Forms.SplitContainer()
        Me.lblSplit1Percentage = New System.Windows.Forms.Label()
        Me.lblSplit2Percentage = New System.Windows.Forms.Label()
        Me.panBottom.SuspendLayout()
        Me.splitPanels.Panel1.SuspendLayout()
        Me.splitPanels.Panel2.SuspendLayout()
        Me.splitPanels.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butOk)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 132)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(557, 51)
        Me.panBottom.TabIndex = 74
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.Font = New System.Drawing.Font("Open Sans", 9.0!)
        Me.lblEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEdit.Location = New System.Drawing.Point(10, 15)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(37, 17)
        Me.lblEdit.TabIndex = 48
        Me.lblEdit.Text = "..."
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(391, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(74, 34)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(471, 9)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(74, 34)
        Me.butOk.TabIndex = 20
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'lblRemainingHours
        '
        Me.lblRemainingHours.AutoSize = True
        Me.lblRemainingHours.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lblRemainingHours.Location = New System.Drawing.Point(187, 97)
        Me.lblRemainingHours.Name = "lblRemainingHours"
        Me.lblRemainingHours.Size = New System.Drawing.Size(174, 20)
        Me.lblRemainingHours.TabIndex = 5
        Me.lblRemainingHours.TabStop = True
        Me.lblRemainingHours.Text = "Set To Remaining Hours"
        '
        'lblSplit1
        '
        Me.lblSplit1.BackColor = System.Drawing.Color.Transparent
        Me.lblSplit1.Location = New System.Drawing.Point(16, 88)
        Me.lblSplit1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSplit1.Name = "lblSplit1"
        Me.lblSplit1.Size = New System.Drawing.Size(134, 17)
        Me.lblSplit1.TabIndex = 3
        Me.lblSplit1.Text = "[1]"
        Me.lblSplit1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSplit2
        '
        Me.lblSplit2.BackColor = System.Drawing.Color.Transparent
        Me.lblSplit2.Location = New System.Drawing.Point(401, 88)
        Me.lblSplit2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSplit2.Name = "lblSplit2"
        Me.lblSplit2.Size = New System.Drawing.Size(138, 17)
        Me.lblSplit2.TabIndex = 4
        Me.lblSplit2.Text = "[2]"
        Me.lblSplit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'splitPanels
        '
        Me.splitPanels.BackColor = System.Drawing.Color.Gainsboro
        Me.splitPanels.Location = New System.Drawing.Point(19, 15)
        Me.splitPanels.Name = "splitPanels"
        '
        'splitPanels.Panel1
        '
        Me.splitPanels.Panel1.BackgroundImage = CType(resources.GetObject("splitPanels.Panel1.BackgroundImage"), System.Drawing.Image)
        Me.splitPanels.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.splitPanels.Panel1.Controls.Add(Me.lblSplit1Percentage)
        Me.splitPanels.Panel1MinSize = 10
        '
        'splitPanels.Panel2
        '
        Me.splitPanels.Panel2.BackgroundImage = CType(resources.GetObject("splitPanels.Panel2.BackgroundImage"), System.Drawing.Image)
        Me.splitPanels.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.splitPanels.Panel2.Controls.Add(Me.lblSplit2Percentage)
        Me.splitPanels.Panel2MinSize = 10
        Me.splitPanels.Size = New System.Drawing.Size(520, 70)
        Me.splitPanels.SplitterDistance = 187
        Me.splitPanels.SplitterWidth = 20
        Me.splitPanels.TabIndex = 0
        '
        'lblSplit1Percentage
        '
        Me.lblSplit1Percentage.BackColor = System.Drawing.Color.Transparent
        Me.lblSplit1Percentage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSplit1Percentage.Location = New System.Drawing.Point(0, 0)
        Me.lblSplit1Percentage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSplit1Percentage.Name = "lblSplit1Percentage"
        Me.lblSplit1Percentage.Size = New System.Drawing.Size(187, 70)
        Me.lblSplit1Percentage.TabIndex = 4
        Me.lblSplit1Percentage.Text = "%"
        Me.lblSplit1Percentage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSplit2Percentage
        '
        Me.lblSplit2Percentage.BackColor = System.Drawing.Color.Transparent
        Me.lblSplit2Percentage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSplit2Percentage.Location = New System.Drawing.Point(0, 0)
        Me.lblSplit2Percentage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSplit2Percentage.Name = "lblSplit2Percentage"
        Me.lblSplit2Percentage.Size = New System.Drawing.Size(313, 70)
        Me.lblSplit2Percentage.TabIndex = 5
        Me.lblSplit2Percentage.Text = "%"
        Me.lblSplit2Percentage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fBoardTaskSplit
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(557, 183)
        Me.Controls.Add(Me.lblRemainingHours)
        Me.Controls.Add(Me.lblSplit1)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.lblSplit2)
        Me.Controls.Add(Me.splitPanels)
        Me.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fBoardTaskSplit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Split Task"
        Me.TopMost = True
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.splitPanels.Panel1.ResumeLayout(False)
        Me.splitPanels.Panel2.ResumeLayout(False)
        Me.splitPanels.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panBottom As Panel
    Friend WithEvents lblEdit As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents butOk As Button
    Friend WithEvents splitPanels As SplitContainer
    Friend WithEvents lblSplit1 As Label
    Friend WithEvents lblSplit2 As Label
    Friend WithEvents lblSplit1Percentage As Label
    Friend WithEvents lblSplit2Percentage As Label
    Friend WithEvents lblRemainingHours As LinkLabel
End Class
