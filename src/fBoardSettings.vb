' Dialog for the board's display and time-recording options. On load it copies values from
' PB.Settings and TimeLogMinTime into the controls. OK copies the controls back and persists them
' in two places: five values through DBM, and the rest as registry values under the current user's
' Board key. Cancel closes the form without copying anything back.
Imports XsysConverter.cConverter

Public Class fBoardSettings

    Private Sub fBoardSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing as soon as the form closes means a fresh instance is needed for each showing.
        MyBase.Dispose()
    End Sub

    Private Sub fBoardSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On a failing statement, control jumps to L0, the error is shown, and Resume Next
        ' continues with the statement after the one that failed, so one bad stored value does not
        ' stop the rest from loading. On normal fall-through Err.Number is 0 and nothing happens.
        On Error GoTo L0
        ' Loading is True only while DoTranslation runs, and is False again before any control
        ' below is filled.
        Loading = True
        DoTranslation(Me)
        Loading = False

        ' The list must be filled here, before SelectedValue is set near the end of this method,
        ' because that assignment can only pick an item already in the list.
        FillList(lstTaskLine2, TableFromDictionary(TaskLine2Options), "Value", "Key", False)
        ' Index 0 is the default in case the stored HideTasksOnComplete text set at the end of
        ' this method is not applied.
        lstHideTasks.SelectedIndex = 0

        ' These controls are only enabled when TimeLogEnabled is set, but they are still loaded
        ' below so their saved values survive an OK.
        lblTimeLogTitle1.Enabled = TimeLogEnabled
        numTimeLogMinTime.Enabled = TimeLogEnabled
        chkAnytimeRecording.Enabled = TimeLogEnabled

        chkAttendanceRequiredToRecord.Checked = PB.Settings.AttendanceRequiredToRecord
        chkAutoSizeTask.Checked = PB.Settings.AutoSizeTask
        numJobDisplayLimit.Value = PB.Settings.JobDisplayLimit
        ' TimeLogMinTime is held outside PB.Settings and is saved through DBM, not the registry.
        numTimeLogMinTime.Value = TimeLogMinTime
        chkShrinkToRecordedTime.Checked = PB.Settings.ShrinkToRecordedTime

        chkAnytimeRecording.Checked = PB.Settings.AnytimeRecording
        chkAutoSizeRows.Checked = PB.Settings.AutoSizeRows
        chkDisableEmployeeStats.Checked = PB.Settings.DisableEmployeeStats
        chkEmployeeNameOnly.Checked = PB.Settings.EmployeeNameOnly
        chkHideNotesIndicator.Checked = PB.Settings.HideNotesIndicator
        numRefreshTime.Value = PB.Settings.RefreshTime
        chkRetainFlags.Checked = PB.Settings.RetainFlagsOnSplitTasks
        chkShowDailyStats.Checked = PB.Settings.ShowDailyStats
        chkShowDeptStats.Checked = PB.Settings.ShowDeptStats
        chkSmallMode.Checked = PB.Settings.SmallMode
        lstTaskLine2.SelectedValue = PB.Settings.TaskLine2
        lstHideTasks.Text = PB.Settings.HideTasksOnComplete
L0:
        ' Any nonzero Err.Number counts as a failure.
        If Err.Number Then
            ShowError(Err, "")
            Resume Next
        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        PB.Settings.AttendanceRequiredToRecord = chkAttendanceRequiredToRecord.Checked
        PB.Settings.AutoSizeTask = chkAutoSizeTask.Checked
        PB.Settings.JobDisplayLimit = numJobDisplayLimit.Value
        PB.Settings.ShrinkToRecordedTime = chkShrinkToRecordedTime.Checked
        ' A value that ToDec cannot convert becomes -1, and anything under 60 is raised to 60. For
        ' example, 45 is stored as 60, and so is the -1 fallback.
        TimeLogMinTime = ToDec(numTimeLogMinTime.Value, -1)
        If TimeLogMinTime < 60 Then TimeLogMinTime = 60

        PB.Settings.AnytimeRecording = chkAnytimeRecording.Checked
        PB.Settings.AutoSizeRows = chkAutoSizeRows.Checked
        PB.Settings.DisableEmployeeStats = chkDisableEmployeeStats.Checked
        PB.Settings.EmployeeNameOnly = chkEmployeeNameOnly.Checked
        PB.Settings.HideNotesIndicator = chkHideNotesIndicator.Checked
        PB.Settings.RefreshTime = ToInt(numRefreshTime.Value)
        PB.Settings.RetainFlagsOnSplitTasks = chkRetainFlags.Checked
        PB.Settings.ShowDailyStats = chkShowDailyStats.Checked
        PB.Settings.ShowDeptStats = chkShowDeptStats.Checked
        PB.Settings.SmallMode = chkSmallMode.Checked
        PB.Settings.TaskLine2 = ToStr(lstTaskLine2.SelectedValue)
        PB.Settings.HideTasksOnComplete = lstHideTasks.Text

        ' Booleans are stored through DBM as 1 or 0, so True becomes 1. JobDisplayLimit and
        ' TimeLogMinTime are stored as plain numbers.
        DBM("AttendanceRequiredToRecord", Nothing, Nothing) = IIf(PB.Settings.AttendanceRequiredToRecord, 1, 0)
        DBM("AutoSizeTask", Nothing, Nothing) = IIf(PB.Settings.AutoSizeTask, 1, 0)
        DBM("ShrinkToRecordedTime", Nothing, Nothing) = IIf(PB.Settings.ShrinkToRecordedTime, 1, 0)
        DBM("JobDisplayLimit", Nothing, Nothing) = PB.Settings.JobDisplayLimit
        DBM("TimeLogMinTime", Nothing, Nothing) = TimeLogMinTime

        ' PB.Settings has already been updated by this point, so the registry receives the same
        ' values the running program now uses.
        WriteReg("AnytimeRecording", PB.Settings.AnytimeRecording, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("AutoSizeRows", PB.Settings.AutoSizeRows, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("DisableEmployeeStats", PB.Settings.DisableEmployeeStats, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("EmployeeNameOnly", PB.Settings.EmployeeNameOnly, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("HideNotesIndicator", PB.Settings.HideNotesIndicator, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("HideTasksOnComplete", PB.Settings.HideTasksOnComplete, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("RefreshTime", PB.Settings.RefreshTime, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("RetainFlagsOnSplitTasks", PB.Settings.RetainFlagsOnSplitTasks, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("SmallMode", PB.Settings.SmallMode, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("ShowDailyStats", PB.Settings.ShowDailyStats, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("ShowDeptStats", PB.Settings.ShowDeptStats, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("TaskLine2", PB.Settings.TaskLine2, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)

        ' The OK result tells the caller that PB.Settings and stored values changed. A Cancel
        ' leaves both untouched.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub txtMaxExtraHours_Validated(sender As Object, e As EventArgs)
        numTimeLogMinTime.Value = ToDec(numTimeLogMinTime.Value, -1)
    End Sub
End Class
