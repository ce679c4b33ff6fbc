<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardTracker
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
        Me.panPages = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.butFirst = New System.Windows.Forms.Button()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butBack = New System.Windows.Forms.Button()
        Me.butLast = New System.Windows.Forms.Button()
        Me.JobBoard = New PPControls.JobBoard()
        Me.panOverview = New System.Windows.Forms.Panel()
        Me.panPages.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panPages
        '
        Me.panPages.Controls.Add(Me.Panel1)
        Me.panPages.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPages.Location = New System.Drawing.Point(0, 357)
        Me.panPages.Name = "panPages"
        Me.panPages.Size = New System.Drawing.Size(754, 31)
        Me.panPages.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.lblPos)
        Me.Panel1.Controls.Add(Me.butFirst)
        Me.Panel1.Controls.Add(Me.butNext)
        Me.Panel1.Controls.Add(Me.butBack)
        Me.Panel1.Controls.Add(Me.butLast)
        Me.Panel1.Location = New System.Drawing.Point(206, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(339, 31)
        Me.Panel1.TabIndex = 16
        '
        'lblPos
        '
        Me.lblPos.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos.Location = New System.Drawing.Point(110, 3)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(121, 24)
        Me.lblPos.TabIndex = 15
        Me.lblPos.Text = "0 to 0 (0)"
        Me.lblPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFirst
        '
        Me.butFirst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butFirst.Image = My.Resources.Resources.back2
        Me.butFirst.Location = New System.Drawing.Point(3, 3)
        Me.butFirst.Name = "butFirst"
        Me.butFirst.Size = New System.Drawing.Size(50, 24)
        Me.butFirst.TabIndex = 14
        Me.butFirst.UseVisualStyleBackColor = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butNext.Image = My.Resources.Resources.forward
        Me.butNext.Location = New System.Drawing.Point(246, 3)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(40, 24)
        Me.butNext.TabIndex = 4
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butBack.Image = My.Resources.Resources.backward
        Me.butBack.Location = New System.Drawing.Point(52, 3)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(40, 24)
        Me.butBack.TabIndex = 11
        Me.butBack.UseVisualStyleBackColor = False
        '
        'butLast
        '
        Me.butLast.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butLast.Image = My.Resources.Resources.forward2
        Me.butLast.Location = New System.Drawing.Point(285, 3)
        Me.butLast.Name = "butLast"
        Me.butLast.Size = New System.Drawing.Size(50, 24)
        Me.butLast.TabIndex = 13
        Me.butLast.UseVisualStyleBackColor = False
        '
        'JobBoard
        '
        Me.JobBoard.BackColor = System.Drawing.Color.White
        Me.JobBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JobBoard.DefaultRowHeight = New Decimal(New Integer() {0, 0, 0, 0})
        Me.JobBoard.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JobBoard.HeaderBackColor = System.Drawing.Color.WhiteSmoke
        Me.JobBoard.HeaderVisible = True
        Me.JobBoard.Location = New System.Drawing.Point(0, 0)
        Me.JobBoard.Name = "JobBoard"
        Me.JobBoard.Size = New System.Drawing.Size(405, 273)
        Me.JobBoard.TabIndex = 0
        '
        'panOverview
        '
        Me.panOverview.BackColor = System.Drawing.Color.White
        Me.panOverview.ForeColor = System.Drawing.Color.Black
        Me.panOverview.Location = New System.Drawing.Point(440, 8)
        Me.panOverview.Margin = New System.Windows.Forms.Padding(0)
        Me.panOverview.Name = "panOverview"
        Me.panOverview.Size = New System.Drawing.Size(305, 207)
        Me.panOverview.TabIndex = 4
        Me.panOverview.Visible = False
        '
        'fBoardJobs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(754, 388)
        Me.Controls.Add(Me.panOverview)
        Me.Controls.Add(Me.JobBoard)
        Me.Controls.Add(Me.panPages)
        Me.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fBoardJobs"
        Me.Text = "fBoardJobs"
        Me.panPages.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JobBoard As PPControls.JobBoard
    Friend WithEvents panPages As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butFirst As System.Windows.Forms.Button
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butLast As System.Windows.Forms.Button
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents panOverview As System.Windows.Forms.Panel
End Class
