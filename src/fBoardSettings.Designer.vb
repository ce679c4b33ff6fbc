<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBoardSettings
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.chkAutoSizeTask = New System.Windows.Forms.CheckBox()
        Me.lblTimeLogTitle1 = New System.Windows.Forms.Label()
        Me.chkSmallMode = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkAnytimeRecording = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkHideNotesIndicator = New System.Windows.Forms.CheckBox()
        Me.chkRetainFlags = New System.Windows.Forms.CheckBox()
        Me.chkEmployeeNameOnly = New System.Windows.Forms.CheckBox()
        Me.chkAttendanceRequiredToRecord = New System.Windows.Forms.CheckBox()
        Me.chkAutoSizeRows = New System.Windows.Forms.CheckBox()
        Me.chkShrinkToRecordedTime = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstTaskLine2 = New System.Windows.Forms.ComboBox()
        Me.chkShowDeptStats = New System.Windows.Forms.CheckBox()
        Me.chkDisableEmployeeStats = New System.Windows.Forms.CheckBox()
        Me.chkShowDailyStats = New System.Windows.Forms.CheckBox()
        Me.lstHideTasks = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numRefreshTime = New System.Windows.Forms.NumericUpDown()
        Me.numJobDisplayLimit = New System.Windows.Forms.NumericUpDown()
        Me.numTimeLogMinTime = New System.Windows.Forms.NumericUpDown()
        CType(Me.numRefreshTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJobDisplayLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimeLogMinTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Shared Settings"
        '
        'butOk
        '
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOk.Location = New System.Drawing.Point(597, 469)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(72, 34)
        Me.butOk.TabIndex = 18
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(519, 469)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 34)
        Me.butCancel.TabIndex = 17
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'chkAutoSizeTask
        '
        Me.chkAutoSizeTask.AutoSize = True
        Me.chkAutoSizeTask.Location = New System.Drawing.Point(37, 50)
        Me.chkAutoSizeTask.Name = "chkAutoSizeTask"
        Me.chkAutoSizeTask.Size = New System.Drawing.Size(266, 22)
        Me.chkAutoSizeTask.TabIndex = 0
        Me.chkAutoSizeTask.Text = "Autosize tasks to weighting of employee"
        Me.chkAutoSizeTask.UseVisualStyleBackColor = True
        '
        'lblTimeLogTitle1
        '
        Me.lblTimeLogTitle1.Location = New System.Drawing.Point(34, 168)
        Me.lblTimeLogTitle1.Name = "lblTimeLogTitle1"
        Me.lblTimeLogTitle1.Size = New System.Drawing.Size(233, 18)
        Me.lblTimeLogTitle1.TabIndex = 20
        Me.lblTimeLogTitle1.Text = "Discard time records if stopped within"
        Me.lblTimeLogTitle1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkSmallMode
        '
        Me.chkSmallMode.AutoSize = True
        Me.chkSmallMode.Location = New System.Drawing.Point(37, 290)
        Me.chkSmallMode.Name = "chkSmallMode"
        Me.chkSmallMode.Size = New System.Drawing.Size(324, 22)
        Me.chkSmallMode.TabIndex = 7
        Me.chkSmallMode.Text = "Reduce size of text (for lower resolution monitors)"
        Me.chkSmallMode.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 18)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Local Settings"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(118, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Job row limit in planner"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(34, 453)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Automatically refresh the board every"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAnytimeRecording
        '
        Me.chkAnytimeRecording.AutoSize = True
        Me.chkAnytimeRecording.Location = New System.Drawing.Point(37, 240)
        Me.chkAnytimeRecording.Name = "chkAnytimeRecording"
        Me.chkAnytimeRecording.Size = New System.Drawing.Size(239, 22)
        Me.chkAnytimeRecording.TabIndex = 5
        Me.chkAnytimeRecording.Text = "Allow time log recording on any day"
        Me.chkAnytimeRecording.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(323, 453)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 18)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "minutes (0 to disable)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(321, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 18)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "seconds"
        '
        'chkHideNotesIndicator
        '
        Me.chkHideNotesIndicator.AutoSize = True
        Me.chkHideNotesIndicator.Location = New System.Drawing.Point(369, 265)
        Me.chkHideNotesIndicator.Name = "chkHideNotesIndicator"
        Me.chkHideNotesIndicator.Size = New System.Drawing.Size(176, 22)
        Me.chkHideNotesIndicator.TabIndex = 11
        Me.chkHideNotesIndicator.Text = "Hide task notes indicator"
        Me.chkHideNotesIndicator.UseVisualStyleBackColor = True
        '
        'chkRetainFlags
        '
        Me.chkRetainFlags.AutoSize = True
        Me.chkRetainFlags.Location = New System.Drawing.Point(368, 290)
        Me.chkRetainFlags.Name = "chkRetainFlags"
        Me.chkRetainFlags.Size = New System.Drawing.Size(177, 22)
        Me.chkRetainFlags.TabIndex = 12
        Me.chkRetainFlags.Text = "Retain flags on split tasks"
        Me.chkRetainFlags.UseVisualStyleBackColor = True
        '
        'chkEmployeeNameOnly
        '
        Me.chkEmployeeNameOnly.AutoSize = True
        Me.chkEmployeeNameOnly.Location = New System.Drawing.Point(37, 265)
        Me.chkEmployeeNameOnly.Name = "chkEmployeeNameOnly"
        Me.chkEmployeeNameOnly.Size = New System.Drawing.Size(279, 22)
        Me.chkEmployeeNameOnly.TabIndex = 6
        Me.chkEmployeeNameOnly.Text = "Only show employee name on row header"
        Me.chkEmployeeNameOnly.UseVisualStyleBackColor = True
        '
        'chkAttendanceRequiredToRecord
        '
        Me.chkAttendanceRequiredToRecord.AutoSize = True
        Me.chkAttendanceRequiredToRecord.Location = New System.Drawing.Point(37, 78)
        Me.chkAttendanceRequiredToRecord.Name = "chkAttendanceRequiredToRecord"
        Me.chkAttendanceRequiredToRecord.Size = New System.Drawing.Size(415, 22)
        Me.chkAttendanceRequiredToRecord.TabIndex = 1
        Me.chkAttendanceRequiredToRecord.Text = "Require employee to clock-on attendance before clocking on task"
        Me.chkAttendanceRequiredToRecord.UseVisualStyleBackColor = True
        '
        'chkAutoSizeRows
        '
        Me.chkAutoSizeRows.AutoSize = True
        Me.chkAutoSizeRows.Location = New System.Drawing.Point(369, 240)
        Me.chkAutoSizeRows.Name = "chkAutoSizeRows"
        Me.chkAutoSizeRows.Size = New System.Drawing.Size(151, 22)
        Me.chkAutoSizeRows.TabIndex = 10
        Me.chkAutoSizeRows.Text = "Autosize row heights"
        Me.chkAutoSizeRows.UseVisualStyleBackColor = True
        '
        'chkShrinkToRecordedTime
        '
        Me.chkShrinkToRecordedTime.AutoSize = True
        Me.chkShrinkToRecordedTime.Location = New System.Drawing.Point(37, 104)
        Me.chkShrinkToRecordedTime.Name = "chkShrinkToRecordedTime"
        Me.chkShrinkToRecordedTime.Size = New System.Drawing.Size(430, 22)
        Me.chkShrinkToRecordedTime.TabIndex = 2
        Me.chkShrinkToRecordedTime.Text = "Shrink task to recorded time once completed if lower than expected"
        Me.chkShrinkToRecordedTime.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 383)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 18)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Line 2 of task blocks will show"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstTaskLine2
        '
        Me.lstTaskLine2.BackColor = System.Drawing.Color.White
        Me.lstTaskLine2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTaskLine2.ForeColor = System.Drawing.Color.Black
        Me.lstTaskLine2.FormattingEnabled = True
        Me.lstTaskLine2.Location = New System.Drawing.Point(224, 380)
        Me.lstTaskLine2.Name = "lstTaskLine2"
        Me.lstTaskLine2.Size = New System.Drawing.Size(261, 26)
        Me.lstTaskLine2.TabIndex = 14
        '
        'chkShowDeptStats
        '
        Me.chkShowDeptStats.AutoSize = True
        Me.chkShowDeptStats.Location = New System.Drawing.Point(37, 315)
        Me.chkShowDeptStats.Name = "chkShowDeptStats"
        Me.chkShowDeptStats.Size = New System.Drawing.Size(307, 22)
        Me.chkShowDeptStats.TabIndex = 8
        Me.chkShowDeptStats.Text = "Show departments stats for all users on this PC"
        Me.chkShowDeptStats.UseVisualStyleBackColor = True
        '
        'chkDisableEmployeeStats
        '
        Me.chkDisableEmployeeStats.AutoSize = True
        Me.chkDisableEmployeeStats.Location = New System.Drawing.Point(368, 315)
        Me.chkDisableEmployeeStats.Name = "chkDisableEmployeeStats"
        Me.chkDisableEmployeeStats.Size = New System.Drawing.Size(164, 22)
        Me.chkDisableEmployeeStats.TabIndex = 13
        Me.chkDisableEmployeeStats.Text = "Disable employee stats"
        Me.chkDisableEmployeeStats.UseVisualStyleBackColor = True
        '
        'chkShowDailyStats
        '
        Me.chkShowDailyStats.AutoSize = True
        Me.chkShowDailyStats.Location = New System.Drawing.Point(37, 340)
        Me.chkShowDailyStats.Name = "chkShowDailyStats"
        Me.chkShowDailyStats.Size = New System.Drawing.Size(257, 22)
        Me.chkShowDailyStats.TabIndex = 9
        Me.chkShowDailyStats.Text = "Show daily stats for all users on this PC"
        Me.chkShowDailyStats.UseVisualStyleBackColor = True
        '
        'lstHideTasks
        '
        Me.lstHideTasks.BackColor = System.Drawing.Color.White
        Me.lstHideTasks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstHideTasks.ForeColor = System.Drawing.Color.Black
        Me.lstHideTasks.FormattingEnabled = True
        Me.lstHideTasks.Items.AddRange(New Object() {"Disabled", "All", "Admin", "Productive"})
        Me.lstHideTasks.Location = New System.Drawing.Point(224, 412)
        Me.lstHideTasks.Name = "lstHideTasks"
        Me.lstHideTasks.Size = New System.Drawing.Size(261, 26)
        Me.lstHideTasks.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 415)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 18)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Hide tasks on completion"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numRefreshTime
        '
        Me.numRefreshTime.Location = New System.Drawing.Point(273, 451)
        Me.numRefreshTime.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numRefreshTime.Name = "numRefreshTime"
        Me.numRefreshTime.Size = New System.Drawing.Size(44, 25)
        Me.numRefreshTime.TabIndex = 16
        '
        'numJobDisplayLimit
        '
        Me.numJobDisplayLimit.Location = New System.Drawing.Point(269, 135)
        Me.numJobDisplayLimit.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numJobDisplayLimit.Name = "numJobDisplayLimit"
        Me.numJobDisplayLimit.Size = New System.Drawing.Size(44, 25)
        Me.numJobDisplayLimit.TabIndex = 3
        Me.numJobDisplayLimit.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'numTimeLogMinTime
        '
        Me.numTimeLogMinTime.Location = New System.Drawing.Point(269, 166)
        Me.numTimeLogMinTime.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numTimeLogMinTime.Name = "numTimeLogMinTime"
        Me.numTimeLogMinTime.Size = New System.Drawing.Size(44, 25)
        Me.numTimeLogMinTime.TabIndex = 4
        '
        'fBoardSettings
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(681, 515)
        Me.Controls.Add(Me.numTimeLogMinTime)
        Me.Controls.Add(Me.numJobDisplayLimit)
        Me.Controls.Add(Me.numRefreshTime)
        Me.Controls.Add(Me.lstHideTasks)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkShowDailyStats)
        Me.Controls.Add(Me.chkDisableEmployeeStats)
        Me.Controls.Add(Me.chkShowDeptStats)
        Me.Controls.Add(Me.lstTaskLine2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkShrinkToRecordedTime)
        Me.Controls.Add(Me.chkAutoSizeRows)
        Me.Controls.Add(Me.chkAttendanceRequiredToRecord)
        Me.Controls.Add(Me.chkEmployeeNameOnly)
        Me.Controls.Add(Me.chkRetainFlags)
        Me.Controls.Add(Me.chkHideNotesIndicator)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkAnytimeRecording)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkSmallMode)
        Me.Controls.Add(Me.lblTimeLogTitle1)
        Me.Controls.Add(Me.chkAutoSizeTask)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fBoardSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Planning Board - Settings"
        Me.TopMost = True
        CType(Me.numRefreshTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJobDisplayLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeLogMinTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents butOk As Button
    Friend WithEvents butCancel As Button
    Friend WithEvents chkAutoSizeTask As CheckBox
    Friend WithEvents lblTimeLogTitle1 As Label
    Friend WithEvents chkSmallMode As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents chkAnytimeRecording As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents chkHideNotesIndicator As CheckBox
    Friend WithEvents chkRetainFlags As CheckBox
    Friend WithEvents chkEmployeeNameOnly As CheckBox
    Friend WithEvents chkAttendanceRequiredToRecord As CheckBox
    Friend WithEvents chkAutoSizeRows As CheckBox
    Friend WithEvents chkShrinkToRecordedTime As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lstTaskLine2 As ComboBox
    Friend WithEvents chkShowDeptStats As CheckBox
    Friend WithEvents chkDisableEmployeeStats As CheckBox
    Friend WithEvents chkShowDailyStats As CheckBox
    Friend WithEvents lstHideTasks As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents numRefreshTime As NumericUpDown
    Friend WithEvents numJobDisplayLimit As NumericUpDown
    Friend WithEvents numTimeLogMinTime As NumericUpDown
End Class
