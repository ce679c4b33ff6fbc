<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLoanCarBooking2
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
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtTimePickup = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDatePickup = New System.Windows.Forms.DateTimePicker()
        Me.dtDateReturn = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeReturn = New System.Windows.Forms.DateTimePicker()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lnkInsertDTNotes = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lstLoanCar = New System.Windows.Forms.ComboBox()
        Me.panBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Controls.Add(Me.butCancel)
        Me.panBottom.Controls.Add(Me.butOk)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 319)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(305, 51)
        Me.panBottom.TabIndex = 22
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEdit.Location = New System.Drawing.Point(10, 15)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(39, 18)
        Me.lblEdit.TabIndex = 48
        Me.lblEdit.Text = "..."
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(147, 6)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(70, 35)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.ForeColor = System.Drawing.Color.Black
        Me.butOk.Location = New System.Drawing.Point(223, 6)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(70, 35)
        Me.butOk.TabIndex = 1
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "From"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 18)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "To"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtTimePickup
        '
        Me.dtTimePickup.CustomFormat = "HH:mm"
        Me.dtTimePickup.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimePickup.Location = New System.Drawing.Point(197, 110)
        Me.dtTimePickup.Name = "dtTimePickup"
        Me.dtTimePickup.ShowUpDown = True
        Me.dtTimePickup.Size = New System.Drawing.Size(69, 25)
        Me.dtTimePickup.TabIndex = 2
        Me.dtTimePickup.Tag = ""
        Me.dtTimePickup.Value = New Date(2010, 12, 21, 8, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(92, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 18)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 18)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Time"
        '
        'dtDatePickup
        '
        Me.dtDatePickup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDatePickup.Location = New System.Drawing.Point(94, 110)
        Me.dtDatePickup.Name = "dtDatePickup"
        Me.dtDatePickup.Size = New System.Drawing.Size(97, 25)
        Me.dtDatePickup.TabIndex = 1
        Me.dtDatePickup.Tag = "DatePickup"
        '
        'dtDateReturn
        '
        Me.dtDateReturn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDateReturn.Location = New System.Drawing.Point(94, 141)
        Me.dtDateReturn.Name = "dtDateReturn"
        Me.dtDateReturn.Size = New System.Drawing.Size(97, 25)
        Me.dtDateReturn.TabIndex = 3
        Me.dtDateReturn.Tag = "DateReturn"
        '
        'dtTimeReturn
        '
        Me.dtTimeReturn.CustomFormat = "HH:mm"
        Me.dtTimeReturn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeReturn.Location = New System.Drawing.Point(197, 141)
        Me.dtTimeReturn.Name = "dtTimeReturn"
        Me.dtTimeReturn.ShowUpDown = True
        Me.dtTimeReturn.Size = New System.Drawing.Size(69, 25)
        Me.dtTimeReturn.TabIndex = 4
        Me.dtTimeReturn.Tag = ""
        Me.dtTimeReturn.Value = New Date(2010, 12, 21, 12, 0, 0, 0)
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(5)
        Me.lblTitle.Size = New System.Drawing.Size(280, 37)
        Me.lblTitle.TabIndex = 123
        Me.lblTitle.Text = "Unavailable"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDays.ForeColor = System.Drawing.Color.Gray
        Me.lblDays.Location = New System.Drawing.Point(92, 169)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(44, 17)
        Me.lblDays.TabIndex = 148
        Me.lblDays.Text = "0 days"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(9, 199)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 18)
        Me.Label22.TabIndex = 164
        Me.Label22.Text = "Notes"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(12, 220)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(280, 82)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "Notes"
        '
        'lnkInsertDTNotes
        '
        Me.lnkInsertDTNotes.AutoSize = True
        Me.lnkInsertDTNotes.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInsertDTNotes.Image = My.Resources.Resources.calendar
        Me.lnkInsertDTNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInsertDTNotes.Location = New System.Drawing.Point(183, 201)
        Me.lnkInsertDTNotes.Name = "lnkInsertDTNotes"
        Me.lnkInsertDTNotes.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lnkInsertDTNotes.Size = New System.Drawing.Size(112, 15)
        Me.lnkInsertDTNotes.TabIndex = 5
        Me.lnkInsertDTNotes.TabStop = True
        Me.lnkInsertDTNotes.Text = "Insert Date/Time"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 18)
        Me.Label23.TabIndex = 166
        Me.Label23.Text = "Loan Car"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstLoanCar
        '
        Me.lstLoanCar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstLoanCar.FormattingEnabled = True
        Me.lstLoanCar.Location = New System.Drawing.Point(94, 56)
        Me.lstLoanCar.Name = "lstLoanCar"
        Me.lstLoanCar.Size = New System.Drawing.Size(198, 26)
        Me.lstLoanCar.TabIndex = 0
        Me.lstLoanCar.Tag = "LoanCarID"
        '
        'fLoanCarBooking2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(305, 370)
        Me.Controls.Add(Me.lstLoanCar)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lnkInsertDTNotes)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dtTimeReturn)
        Me.Controls.Add(Me.dtDateReturn)
        Me.Controls.Add(Me.dtDatePickup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTimePickup)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fLoanCarBooking2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Loan Car Booking"
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panBottom As Panel
    Friend WithEvents lblEdit As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents butOk As Button
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents dtTimePickup As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dtDatePickup As DateTimePicker
    Friend WithEvents dtDateReturn As DateTimePicker
    Friend WithEvents dtTimeReturn As DateTimePicker
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDays As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lnkInsertDTNotes As LinkLabel
    Friend WithEvents Label23 As Label
    Friend WithEvents lstLoanCar As ComboBox
End Class
