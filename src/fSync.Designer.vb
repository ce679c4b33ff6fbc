<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSync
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUpdateNotes = New System.Windows.Forms.Label()
        Me.lblUpdateFigures = New System.Windows.Forms.Label()
        Me.lblUpdateJobs = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.tmrWait = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picStatusImages = New System.Windows.Forms.PictureBox()
        Me.lblUpdateImages = New System.Windows.Forms.Label()
        Me.picStatusFigures = New System.Windows.Forms.PictureBox()
        Me.picStatusNotes = New System.Windows.Forms.PictureBox()
        Me.picStatusJobs = New System.Windows.Forms.PictureBox()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.picStatusImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatusFigures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatusNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatusJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please be patient while we retrieve the latest data..."
        '
        'lblUpdateNotes
        '
        Me.lblUpdateNotes.AutoSize = True
        Me.lblUpdateNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateNotes.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateNotes.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblUpdateNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdateNotes.Location = New System.Drawing.Point(61, 91)
        Me.lblUpdateNotes.Name = "lblUpdateNotes"
        Me.lblUpdateNotes.Size = New System.Drawing.Size(131, 18)
        Me.lblUpdateNotes.TabIndex = 5
        Me.lblUpdateNotes.Text = "Synchronising Notes"
        Me.lblUpdateNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUpdateFigures
        '
        Me.lblUpdateFigures.AutoSize = True
        Me.lblUpdateFigures.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateFigures.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateFigures.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblUpdateFigures.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdateFigures.Location = New System.Drawing.Point(61, 121)
        Me.lblUpdateFigures.Name = "lblUpdateFigures"
        Me.lblUpdateFigures.Size = New System.Drawing.Size(138, 18)
        Me.lblUpdateFigures.TabIndex = 7
        Me.lblUpdateFigures.Text = "Synchronising Figures"
        Me.lblUpdateFigures.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUpdateJobs
        '
        Me.lblUpdateJobs.AutoSize = True
        Me.lblUpdateJobs.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateJobs.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateJobs.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblUpdateJobs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdateJobs.Location = New System.Drawing.Point(61, 61)
        Me.lblUpdateJobs.Name = "lblUpdateJobs"
        Me.lblUpdateJobs.Size = New System.Drawing.Size(120, 18)
        Me.lblUpdateJobs.TabIndex = 3
        Me.lblUpdateJobs.Text = "Synchronising Jobs"
        Me.lblUpdateJobs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(299, 194)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(90, 34)
        Me.butClose.TabIndex = 9
        Me.butClose.Text = "Cancel"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'tmrWait
        '
        Me.tmrWait.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picStatusImages)
        Me.Panel1.Controls.Add(Me.lblUpdateImages)
        Me.Panel1.Controls.Add(Me.picStatusFigures)
        Me.Panel1.Controls.Add(Me.picStatusNotes)
        Me.Panel1.Controls.Add(Me.picStatusJobs)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblUpdateJobs)
        Me.Panel1.Controls.Add(Me.lblUpdateFigures)
        Me.Panel1.Controls.Add(Me.lblUpdateNotes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(401, 187)
        Me.Panel1.TabIndex = 10
        '
        'picStatusImages
        '
        Me.picStatusImages.Image = Global.BririFen.My.Resources.Resources.arrow
        Me.picStatusImages.Location = New System.Drawing.Point(19, 148)
        Me.picStatusImages.Name = "picStatusImages"
        Me.picStatusImages.Size = New System.Drawing.Size(24, 24)
        Me.picStatusImages.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStatusImages.TabIndex = 12
        Me.picStatusImages.TabStop = False
        '
        'lblUpdateImages
        '
        Me.lblUpdateImages.AutoSize = True
        Me.lblUpdateImages.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateImages.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateImages.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblUpdateImages.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdateImages.Location = New System.Drawing.Point(61, 151)
        Me.lblUpdateImages.Name = "lblUpdateImages"
        Me.lblUpdateImages.Size = New System.Drawing.Size(138, 18)
        Me.lblUpdateImages.TabIndex = 11
        Me.lblUpdateImages.Text = "Synchronising Images"
        Me.lblUpdateImages.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStatusFigures
        '
        Me.picStatusFigures.Image = Global.BririFen.My.Resources.Resources.arrow
        Me.picStatusFigures.Location = New System.Drawing.Point(19, 118)
        Me.picStatusFigures.Name = "picStatusFigures"
        Me.picStatusFigures.Size = New System.Drawing.Size(24, 24)
        Me.picStatusFigures.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStatusFigures.TabIndex = 10
        Me.picStatusFigures.TabStop = False
        '
        'picStatusNotes
        '
        Me.picStatusNotes.Image = Global.BririFen.My.Resources.Resources.arrow
        Me.picStatusNotes.Location = New System.Drawing.Point(19, 88)
        Me.picStatusNotes.Name = "picStatusNotes"
        Me.picStatusNotes.Size = New System.Drawing.Size(24, 24)
        Me.picStatusNotes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStatusNotes.TabIndex = 9
        Me.picStatusNotes.TabStop = False
        '
        'picStatusJobs
        '
        Me.picStatusJobs.Image = Global.BririFen.My.Resources.Resources.arrow
        Me.picStatusJobs.Location = New System.Drawing.Point(19, 58)
        Me.picStatusJobs.Name = "picStatusJobs"
        Me.picStatusJobs.Size = New System.Drawing.Size(24, 24)
        Me.picStatusJobs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStatusJobs.TabIndex = 8
        Me.picStatusJobs.TabStop = False
        '
        'lblWait
        '
        Me.lblWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWait.AutoSize = True
        Me.lblWait.Location = New System.Drawing.Point(12, 203)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(93, 17)
        Me.lblWait.TabIndex = 8
        Me.lblWait.Text = "Sync starting in"
        Me.lblWait.Visible = False
        '
        'fSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(401, 235)
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.butClose)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fSync"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronising"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picStatusImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatusFigures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatusNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatusJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblUpdateJobs As System.Windows.Forms.Label
    Friend WithEvents lblUpdateNotes As System.Windows.Forms.Label
    Friend WithEvents lblUpdateFigures As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents tmrWait As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents picStatusFigures As System.Windows.Forms.PictureBox
    Friend WithEvents picStatusNotes As System.Windows.Forms.PictureBox
    Friend WithEvents picStatusJobs As System.Windows.Forms.PictureBox
    Friend WithEvents picStatusImages As System.Windows.Forms.PictureBox
    Friend WithEvents lblUpdateImages As System.Windows.Forms.Label
End Class
