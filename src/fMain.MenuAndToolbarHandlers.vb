Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region "TOOLBAR"
    ''' <summary>
    ''' The payroll menu opens at the button's left edge, just below it.
    ''' </summary>
    Private Sub butAttendance_Click(sender As Object, e As EventArgs) Handles butAttendance.Click
        popMenuPayroll.Show(butAttendance, 0, butAttendance.Height)
    End Sub

    ''' <summary>
    ''' Show followed by BringToFront raises an open form instead of leaving it behind this one. The
    ''' same pattern is used for the other modeless windows.
    ''' </summary>
    Private Sub AttendanceMenuItem_Click(sender As Object, e As EventArgs) Handles AttendanceMenuItem.Click
        fAttendance.Show()
        fAttendance.BringToFront()
    End Sub

    Private Sub PercentagePayMenuItem_Click(sender As Object, e As EventArgs) Handles PercentagePayMenuItem.Click
        fPayrollPercentage.Show()
        fPayrollPercentage.BringToFront()
    End Sub

    ''' <summary>
    ''' The calculator is modal, so the main form waits until it closes.
    ''' </summary>
    Private Sub butBudgetCalc_Click(sender As Object, e As EventArgs) Handles butBudgetCalc.Click
        fCalculator.ShowDialog(Me)
    End Sub

    Private Sub butInOut_Click(sender As Object, e As EventArgs) Handles butInOut.Click
        fBoardInOut.Show()
        fBoardInOut.BringToFront()
    End Sub

    Private Sub butLoanCars_Click(sender As Object, e As EventArgs) Handles butLoanCars.Click
        fLoanCarBoard.Show()
        fLoanCarBoard.BringToFront()
    End Sub

    Private Sub butTimeClock_Click(sender As Object, e As EventArgs) Handles butTimeClock.Click
        fTimeClock.Show()
        fTimeClock.BringToFront()
    End Sub

    Private Sub butTimeLog_Click(sender As Object, e As EventArgs) Handles butTimeLog.Click
        ' This form is passed in as the owner.
        fTimeLog.ShowForm(Me)
    End Sub

    Private Sub butReports_Click(sender As Object, e As EventArgs) Handles butReports.Click
        fReports.ShowDialog(Me)
    End Sub

    Private Sub butSendSMS_Click(sender As Object, e As EventArgs) Handles butSendSMS.Click
        fSendSMS.LoadForm(0, Me)
    End Sub

    Private Sub butMessenger_Click(sender As Object, e As EventArgs) Handles butMessenger.Click
        fMessenger.LoadForm(0)
    End Sub

    Private Sub butTrackPlus_Click(sender As Object, e As EventArgs) Handles butTrackPlus.Click
        ' Opens the Track Plus address in a new browser window with a translated title.
        Browser.NewInstance(URL.TrackPlus, Translate("Track Plus"), True).Show()
    End Sub
#End Region

#Region "MENU"
    ''' <summary>
    ''' Logging out goes through ShowLogin, which stops sync, closes the other forms, deregisters
    ''' the session and clears the user.
    ''' </summary>
    Private Sub LogoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogoutToolStripMenuItem.Click
        ShowLogin()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' FormClosing saves the window and shuts the program down.
        Me.Close()
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, the settings, sync interval, last-sync label and jobs grid
    ''' are reloaded, keeping the selected job.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        fSettings.ShowDialog(Me)
        RefreshSettings()
        UpdateSyncInterval()
        RefreshLastSync()
        UpdateJobsGrid(SelJobID)
    End Sub

    ''' <summary>
    ''' One handler serves both items. The last argument is True only when the open-jobs item was
    ''' clicked.
    ''' </summary>
    Private Sub SyncOpenJobsMenuItem_Click(sender As Object, e As EventArgs) Handles SyncOpenJobsMenuItem.Click, SyncAllJobsMenuItem.Click
        fSync.StartSync(Me, False, sender Is SyncOpenJobsMenuItem)
        ' The last-sync label and the grid are refreshed after StartSync returns.
        RefreshLastSync()
        UpdateJobsGrid(SelJobID)
    End Sub

    Private Sub PushAllDataToCloudMenuItem_Click(sender As Object, e As EventArgs) Handles PushAllDataToCloudMenuItem.Click
        mData.PushAllDataToCloud()
    End Sub

    Private Sub BackupDatabaseMenuItem_Click(sender As Object, e As EventArgs) Handles BackupDatabaseMenuItem.Click
        ' The empty path and True are passed straight to DBM.BackupDatabase.
        DBM.BackupDatabase("", True)
    End Sub

    Private Sub RestoreDatabaseMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreDatabaseMenuItem.Click
        ' As fSettings' restore link: the checker waits while the database is replaced.
        tmrChecker.Stop()
        ' An empty result means nothing was restored, so the registry and grid stay unchanged.
        Dim sFilePath = DBM.RestoreDatabase("", True)
        If sFilePath <> "" Then
            ' The folder of the restored file is remembered for the next restore.
            WriteReg("LastRestorePath", GetPathOnly(sFilePath), REGMainPath)
            RefreshSettings()
            UpdateJobsGrid(0)
        End If
        ' The checker restarts whether or not a restore happened.
        tmrChecker.Start()
    End Sub

    Private Sub DeleteAllDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllDataToolStripMenuItem.Click
        fDeleteData.ShowDialog(Me)
        ' After deletion the jobs grid reloads with no row selected.
        UpdateJobsGrid(0)
    End Sub

    Private Sub ResetActiveUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetActiveUsersToolStripMenuItem.Click
        ' Every session but this computer's own is cleared.
        DBM.DeleteRSRow("LoggedOn", "ID<>" & RegisteredID)
        ' Other running copies are told to refresh their user lists. This copy refreshes its own
        ' list directly.
        BroadcastMessage("RefreshUsers")
        RefreshActiveUsers()
    End Sub

    Private Sub EmployeesDepartmentsMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeesDepartmentsMenuItem.Click
        fManageEmployees.ShowDialog(Me)
    End Sub

    Private Sub TasksFlagsMenuItem_Click(sender As Object, e As EventArgs) Handles TasksFlagsMenuItem.Click
        fManageTasks.ShowDialog(Me)
    End Sub

    Private Sub ActiveUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActiveUsersToolStripMenuItem.Click
        fUsersActive.ShowDialog(Me)
        ' The active-user display is refreshed after the dialog closes, since sessions may have
        ' changed there.
        RefreshActiveUsers()
    End Sub

    Private Sub UsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsersToolStripMenuItem.Click
        fUsers.ShowDialog(Me)
    End Sub

    Private Sub MessagingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MessagingToolStripMenuItem.Click
        fMessaging.ShowDialog(Me)
    End Sub

    Private Sub NotificationsMenuItem_Click(sender As Object, e As EventArgs) Handles NotificationsMenuItem.Click
        fNotifications.LoadForm(Nothing, False)
    End Sub

    Private Sub UpdateAvailableMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateAvailableMenuItem.Click
        ' The running version is added to the update page address as the appver parameter.
        Browser.NewInstance(URL.UpdatePage & "?appver=" & AppVersion, Translate("Update Available"), True, Nothing, "", 500, 450).Show()
    End Sub

    Private Sub VideoTutorialsMenuItem_Click(sender As Object, e As EventArgs) Handles VideoTutorialsMenuItem.Click
        Browser.NewInstance(URL.VideoTutorials, Translate("Video Tutorials"), True).Show()
    End Sub

    Private Sub FormsManageMenuItem_Click(sender As Object, e As EventArgs) Handles FormsManageMenuItem.Click
        Browser.NewInstance(URL.FormsManage, Translate("eForms"), True).Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Once the program is loaded the splash shows only the versions and a Close button.
        fSplash.ShowDialog(Me)
    End Sub
#End Region

#Region "JOB GRID EVENTS"
    ''' <summary>
    ''' Header cells have RowIndex -1, so only data rows open the editor, and only while Edit is
    ''' enabled and visible.
    ''' </summary>
    Private Sub grdJobs_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdJobs.CellDoubleClick
        If e.RowIndex >= 0 And butJobEdit.Enabled And butJobEdit.Visible Then butJobEdit_Click(sender, e)
    End Sub

    Private Sub grdJobs_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdJobs.CellMouseDown
        ' A right click on a row that is not selected selects that row alone.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            If Not grdJobs.Rows(e.RowIndex).Selected Then
                grdJobs.ClearSelection()
                grdJobs.Rows(e.RowIndex).Selected = True
            End If
        End If
    End Sub

    Private Sub grdJobs_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdJobs.CellMouseUp
        ' Mouse down has already selected the clicked row, so the job menu opens only when a job
        ' is selected, at the cursor position.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 And SelJobID > 0 Then
            popMenuJob.Show(Cursor.Position)
        End If
    End Sub

    Private Sub grdJobs_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grdJobs.DataBindingComplete
        ' Each row's status is shown in the status colour that the board uses for jobs.
        If Not grdJobs.Columns.Contains("Status") Then Exit Sub
        For Each oRow As DataGridViewRow In grdJobs.Rows
            ' The status text is converted with ToStr and passed to GetJobStatusColour for the
            ' text colour.
            oRow.Cells("Status").Style.ForeColor = PBFunc.GetJobStatusColour(ToStr(oRow.Cells("Status").Value))
        Next
    End Sub
#End Region

End Class
