<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBoardJobOverview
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
        Me.butBack = New System.Windows.Forms.Button()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.lnkJobNum = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDateOut = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JobBoard = New PPControls.JobBoard()
        Me.panPages.SuspendLayout()
        Me.panInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'panPages
        '
        Me.panPages.BackColor = System.Drawing.Color.White
        Me.panPages.Controls.Add(Me.butBack)
        Me.panPages.Controls.Add(Me.panInfo)
        Me.panPages.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPages.Location = New System.Drawing.Point(0, 0)
        Me.panPages.Name = "panPages"
        Me.panPages.Size = New System.Drawing.Size(800, 39)
        Me.panPages.TabIndex = 1
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butBack.Image = My.Resources.Resources.back3
        Me.butBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butBack.Location = New System.Drawing.Point(12, 6)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(60, 27)
        Me.butBack.TabIndex = 21
        Me.butBack.Text = "Back"
        Me.butBack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butBack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butBack.UseVisualStyleBackColor = False
        Me.butBack.Visible = False
        '
        'panInfo
        '
        Me.panInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panInfo.Controls.Add(Me.lnkJobNum)
        Me.panInfo.Controls.Add(Me.Label3)
        Me.panInfo.Controls.Add(Me.lblDateOut)
        Me.panInfo.Controls.Add(Me.Label1)
        Me.panInfo.Controls.Add(Me.Label4)
        Me.panInfo.Controls.Add(Me.lblCustomer)
        Me.panInfo.Controls.Add(Me.lblVehicle)
        Me.panInfo.Controls.Add(Me.Label2)
        Me.panInfo.Location = New System.Drawing.Point(78, 6)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(710, 27)
        Me.panInfo.TabIndex = 22
        '
        'lnkJobNum
        '
        Me.lnkJobNum.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkJobNum.Location = New System.Drawing.Point(52, 6)
        Me.lnkJobNum.Name = "lnkJobNum"
        Me.lnkJobNum.Size = New System.Drawing.Size(50, 18)
        Me.lnkJobNum.TabIndex = 23
        Me.lnkJobNum.TabStop = True
        Me.lnkJobNum.Text = "0000"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(108, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Date Out:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDateOut
        '
        Me.lblDateOut.AutoEllipsis = True
        Me.lblDateOut.Location = New System.Drawing.Point(181, 5)
        Me.lblDateOut.Name = "lblDateOut"
        Me.lblDateOut.Size = New System.Drawing.Size(89, 18)
        Me.lblDateOut.TabIndex = 21
        Me.lblDateOut.Text = "dd/MM/yyyy"
        Me.lblDateOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Job #:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(556, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 17)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Car:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoEllipsis = True
        Me.lblCustomer.Location = New System.Drawing.Point(354, 4)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(196, 18)
        Me.lblCustomer.TabIndex = 17
        Me.lblCustomer.Text = "customer name"
        Me.lblCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoEllipsis = True
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Location = New System.Drawing.Point(599, 5)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(77, 17)
        Me.lblVehicle.TabIndex = 19
        Me.lblVehicle.Text = "make model"
        Me.lblVehicle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Open Sans Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(276, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Customer:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'JobBoard
        '
        Me.JobBoard.BackColor = System.Drawing.Color.White
        Me.JobBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JobBoard.DefaultRowHeight = New Decimal(New Integer() {0, 0, 0, 0})
        Me.JobBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JobBoard.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JobBoard.HeaderBackColor = System.Drawing.Color.WhiteSmoke
        Me.JobBoard.HeaderVisible = True
        Me.JobBoard.Location = New System.Drawing.Point(0, 39)
        Me.JobBoard.Name = "JobBoard"
        Me.JobBoard.Size = New System.Drawing.Size(800, 349)
        Me.JobBoard.TabIndex = 0
        '
        'fBoardJobOverview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(800, 388)
        Me.Controls.Add(Me.JobBoard)
        Me.Controls.Add(Me.panPages)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fBoardJobOverview"
        Me.Text = "fBoardJobs"
        Me.panPages.ResumeLayout(False)
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JobBoard As PPControls.JobBoard
    Friend WithEvents panPages As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents panInfo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDateOut As System.Windows.Forms.Label
    Friend WithEvents lnkJobNum As System.Windows.Forms.LinkLabel
End Class
