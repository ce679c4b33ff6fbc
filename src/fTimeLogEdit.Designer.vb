<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTimeLogEdit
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
        Me.chkClockedOff = New System.Windows.Forms.CheckBox()
        Me.chkApplyRounding = New System.Windows.Forms.CheckBox()
        Me.lblRelatedHoursTitle = New System.Windows.Forms.Label()
        Me.lblActualHours = New System.Windows.Forms.Label()
        Me.lblRelatedHours = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstEmployees = New System.Windows.Forms.ComboBox()
        Me.dtDateStart = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeStart = New System.Windows.Forms.DateTimePicker()
        Me.dtDateEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.panBot = New System.Windows.Forms.Panel()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.panBot.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkClockedOff
        '
        Me.chkClockedOff.AutoSize = True
        Me.chkClockedOff.Location = New System.Drawing.Point(38, 103)
        Me.chkClockedOff.Name = "chkClockedOff"
        Me.chkClockedOff.Size = New System.Drawing.Size(96, 22)
        Me.chkClockedOff.TabIndex = 66
        Me.chkClockedOff.Text = "Clocked Off"
        Me.chkClockedOff.UseVisualStyleBackColor = True
        '
        'chkApplyRounding
        '
        Me.chkApplyRounding.AutoSize = True
        Me.chkApplyRounding.Checked = True
        Me.chkApplyRounding.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkApplyRounding.Location = New System.Drawing.Point(140, 157)
        Me.chkApplyRounding.Name = "chkApplyRounding"
        Me.chkApplyRounding.Size = New System.Drawing.Size(122, 22)
        Me.chkApplyRounding.TabIndex = 74
        Me.chkApplyRounding.Text = "Apply Rounding"
        Me.chkApplyRounding.UseVisualStyleBackColor = True
        '
        'lblRelatedHoursTitle
        '
        Me.lblRelatedHoursTitle.Location = New System.Drawing.Point(7, 130)
        Me.lblRelatedHoursTitle.Name = "lblRelatedHoursTitle"
        Me.lblRelatedHoursTitle.Size = New System.Drawing.Size(127, 22)
        Me.lblRelatedHoursTitle.TabIndex = 73
        Me.lblRelatedHoursTitle.Text = "Rostered Hours"
        Me.lblRelatedHoursTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblActualHours
        '
        Me.lblActualHours.AutoSize = True
        Me.lblActualHours.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblActualHours.Location = New System.Drawing.Point(367, 130)
        Me.lblActualHours.Name = "lblActualHours"
        Me.lblActualHours.Size = New System.Drawing.Size(51, 18)
        Me.lblActualHours.TabIndex = 69
        Me.lblActualHours.Text = "0.00hrs"
        '
        'lblRelatedHours
        '
        Me.lblRelatedHours.AutoSize = True
        Me.lblRelatedHours.ForeColor = System.Drawing.Color.DimGray
        Me.lblRelatedHours.Location = New System.Drawing.Point(140, 130)
        Me.lblRelatedHours.Name = "lblRelatedHours"
        Me.lblRelatedHours.Size = New System.Drawing.Size(12, 18)
        Me.lblRelatedHours.TabIndex = 72
        Me.lblRelatedHours.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(67, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 18)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Employee"
        '
        'lstEmployees
        '
        Me.lstEmployees.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstEmployees.FormattingEnabled = True
        Me.lstEmployees.Location = New System.Drawing.Point(140, 44)
        Me.lstEmployees.Name = "lstEmployees"
        Me.lstEmployees.Size = New System.Drawing.Size(309, 26)
        Me.lstEmployees.TabIndex = 63
        '
        'dtDateStart
        '
        Me.dtDateStart.Location = New System.Drawing.Point(140, 73)
        Me.dtDateStart.Name = "dtDateStart"
        Me.dtDateStart.Size = New System.Drawing.Size(224, 25)
        Me.dtDateStart.TabIndex = 64
        Me.dtDateStart.Tag = "DateStart"
        '
        'dtTimeEnd
        '
        Me.dtTimeEnd.CustomFormat = "HH:mm"
        Me.dtTimeEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeEnd.Location = New System.Drawing.Point(370, 100)
        Me.dtTimeEnd.Name = "dtTimeEnd"
        Me.dtTimeEnd.ShowUpDown = True
        Me.dtTimeEnd.Size = New System.Drawing.Size(79, 25)
        Me.dtTimeEnd.TabIndex = 68
        Me.dtTimeEnd.Tag = "DateTimeEnd"
        Me.dtTimeEnd.Value = New Date(2010, 12, 21, 17, 0, 0, 0)
        '
        'dtTimeStart
        '
        Me.dtTimeStart.CustomFormat = "HH:mm"
        Me.dtTimeStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeStart.Location = New System.Drawing.Point(370, 73)
        Me.dtTimeStart.Name = "dtTimeStart"
        Me.dtTimeStart.ShowUpDown = True
        Me.dtTimeStart.Size = New System.Drawing.Size(79, 25)
        Me.dtTimeStart.TabIndex = 65
        Me.dtTimeStart.Tag = "DateTimeStart"
        Me.dtTimeStart.Value = New Date(2010, 12, 21, 8, 0, 0, 0)
        '
        'dtDateEnd
        '
        Me.dtDateEnd.Location = New System.Drawing.Point(140, 100)
        Me.dtDateEnd.Name = "dtDateEnd"
        Me.dtDateEnd.Size = New System.Drawing.Size(224, 25)
        Me.dtDateEnd.TabIndex = 67
        Me.dtDateEnd.Tag = "DateEnd"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(58, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 18)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Clocked On"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTitle.Location = New System.Drawing.Point(136, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(22, 22)
        Me.lblTitle.TabIndex = 75
        Me.lblTitle.Text = "..."
        '
        'panBot
        '
        Me.panBot.BackColor = System.Drawing.Color.White
        Me.panBot.Controls.Add(Me.butCancel)
        Me.panBot.Controls.Add(Me.butOK)
        Me.panBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBot.Location = New System.Drawing.Point(0, 187)
        Me.panBot.Name = "panBot"
        Me.panBot.Padding = New System.Windows.Forms.Padding(5)
        Me.panBot.Size = New System.Drawing.Size(474, 37)
        Me.panBot.TabIndex = 76
        '
        'butCancel
        '
        Me.butCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(343, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(61, 27)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOK
        '
        Me.butOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOK.Location = New System.Drawing.Point(408, 4)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(61, 27)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'fTimeLogEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(474, 224)
        Me.Controls.Add(Me.panBot)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkClockedOff)
        Me.Controls.Add(Me.chkApplyRounding)
        Me.Controls.Add(Me.lblRelatedHoursTitle)
        Me.Controls.Add(Me.lblActualHours)
        Me.Controls.Add(Me.lblRelatedHours)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lstEmployees)
        Me.Controls.Add(Me.dtDateStart)
        Me.Controls.Add(Me.dtTimeEnd)
        Me.Controls.Add(Me.dtTimeStart)
        Me.Controls.Add(Me.dtDateEnd)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fTimeLogEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Time Log"
        Me.panBot.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkClockedOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyRounding As System.Windows.Forms.CheckBox
    Friend WithEvents lblRelatedHoursTitle As System.Windows.Forms.Label
    Friend WithEvents lblActualHours As System.Windows.Forms.Label
    Friend WithEvents lblRelatedHours As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstEmployees As System.Windows.Forms.ComboBox
    Friend WithEvents dtDateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTimeEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTimeStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDateEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents panBot As System.Windows.Forms.Panel
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOK As System.Windows.Forms.Button
End Class
