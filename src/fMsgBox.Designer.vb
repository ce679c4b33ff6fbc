<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fMsgBox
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
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.butSample = New System.Windows.Forms.Button()
        Me.lblClosing = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.panContent = New System.Windows.Forms.Panel()
        Me.tmrTicker = New System.Windows.Forms.Timer(Me.components)
        Me.panButtons.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'panButtons
        '
        Me.panButtons.BackColor = System.Drawing.SystemColors.Control
        Me.panButtons.Controls.Add(Me.butSample)
        Me.panButtons.Controls.Add(Me.lblClosing)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Location = New System.Drawing.Point(0, 121)
        Me.panButtons.Name = "panButtons"
        Me.panButtons.Size = New System.Drawing.Size(610, 46)
        Me.panButtons.TabIndex = 0
        '
        'butSample
        '
        Me.butSample.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSample.Location = New System.Drawing.Point(12, 9)
        Me.butSample.Name = "butSample"
        Me.butSample.Size = New System.Drawing.Size(68, 25)
        Me.butSample.TabIndex = 0
        Me.butSample.Text = "Retry"
        Me.butSample.UseVisualStyleBackColor = True
        Me.butSample.Visible = False
        '
        'lblClosing
        '
        Me.lblClosing.AutoSize = True
        Me.lblClosing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosing.Location = New System.Drawing.Point(12, 15)
        Me.lblClosing.Name = "lblClosing"
        Me.lblClosing.Size = New System.Drawing.Size(52, 13)
        Me.lblClosing.TabIndex = 8
        Me.lblClosing.Text = "Closing in"
        Me.lblClosing.Visible = False
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(64, 63)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(500, 21)
        Me.lblText.TabIndex = 1
        Me.lblText.Text = "..."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTitle.Location = New System.Drawing.Point(63, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(500, 19)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "..."
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(19, 21)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 2
        Me.picIcon.TabStop = False
        '
        'panContent
        '
        Me.panContent.AutoSize = True
        Me.panContent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panContent.Controls.Add(Me.lblTitle)
        Me.panContent.Controls.Add(Me.picIcon)
        Me.panContent.Controls.Add(Me.lblText)
        Me.panContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panContent.Location = New System.Drawing.Point(0, 0)
        Me.panContent.Name = "panContent"
        Me.panContent.Size = New System.Drawing.Size(610, 121)
        Me.panContent.TabIndex = 4
        '
        'tmrTicker
        '
        Me.tmrTicker.Interval = 1000
        '
        'fMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(610, 167)
        Me.Controls.Add(Me.panContent)
        Me.Controls.Add(Me.panButtons)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fMsgBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "..."
        Me.TopMost = True
        Me.panButtons.ResumeLayout(False)
        Me.panButtons.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panContent.ResumeLayout(False)
        Me.panContent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panButtons As Panel
    Friend WithEvents butSample As Button
    Friend WithEvents lblText As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents tmrClose As Timer
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents panContent As Panel
    Friend WithEvents lblClosing As Label
    Friend WithEvents tmrTicker As Timer
End Class
