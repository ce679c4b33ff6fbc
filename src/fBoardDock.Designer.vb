<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBoardDock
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
        Me.panDrop = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JobBoard = New PPControls.JobBoard()
        Me.panDrop.SuspendLayout()
        Me.SuspendLayout()
        '
        'panDrop
        '
        Me.panDrop.AllowDrop = True
        Me.panDrop.BackColor = System.Drawing.Color.White
        Me.panDrop.Controls.Add(Me.Label2)
        Me.panDrop.Controls.Add(Me.Label1)
        Me.panDrop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panDrop.Location = New System.Drawing.Point(0, 0)
        Me.panDrop.Name = "panDrop"
        Me.panDrop.Size = New System.Drawing.Size(919, 87)
        Me.panDrop.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(0, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(919, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Docked tasks are temporary, closing out of the dock will clear all items"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(3, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Drag task to dock in here"
        '
        'JobBoard
        '
        Me.JobBoard.BackColor = System.Drawing.Color.White
        Me.JobBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JobBoard.DefaultRowHeight = New Decimal(New Integer() {0, 0, 0, 0})
        Me.JobBoard.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JobBoard.HeaderBackColor = System.Drawing.Color.WhiteSmoke
        Me.JobBoard.HeaderVisible = True
        Me.JobBoard.Location = New System.Drawing.Point(0, 88)
        Me.JobBoard.Name = "JobBoard"
        Me.JobBoard.Size = New System.Drawing.Size(498, 242)
        Me.JobBoard.TabIndex = 1
        '
        'fBoardDock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(919, 347)
        Me.Controls.Add(Me.JobBoard)
        Me.Controls.Add(Me.panDrop)
        Me.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fBoardDock"
        Me.Text = "fBoardDock"
        Me.panDrop.ResumeLayout(False)
        Me.panDrop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panDrop As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents JobBoard As PPControls.JobBoard
    Friend WithEvents Label2 As Label
End Class
