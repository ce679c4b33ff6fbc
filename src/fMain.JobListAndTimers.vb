' Handles the main form's job list: keyboard and button handlers on the job grid, its right-click
' menu, the search box, the status tabs, the periodic timers, and job duplication. A status tab
' sets SQLWhereFixed. A search builds SQLWhere on top of that filter, and UpdateJobsGrid reloads
' the grid from it. Handlers that open the job form refresh the grid with the job ID it returns.
' SelJobID is the job most handlers act on. The timers share AppRunningHours, and the sync
' settings read by UpdateSyncInterval.
Imports System.ComponentModel
Imports System.Security.Principal
Imports System.Threading
Imports Microsoft.Web.Services3.Addressing
Imports XsysConverter.cConverter

Partial Public Class fMain
    Inherits System.Windows.Forms.Form


   
#Region "JOB GRID"
    ''' <summary>
    ''' Delete and Enter go through the same handlers as the buttons, and only when that button is
    ''' both enabled and visible, so the keyboard follows the same availability as the toolbar.
    ''' </summary>
    Private Sub grdJobs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdJobs.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            If (butJobDelete.Enabled And butJobDelete.Visible) Then DeleteJobs_Click(sender, e)
        ElseIf (e.KeyCode = Keys.Enter) Then
            If (butJobEdit.Enabled And butJobEdit.Visible) Then butJobEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdJobs_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdJobs.SelectionChanged
        UpdateJobsSelection()
    End Sub

    Private Sub lstUsername_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstUsername.KeyDown
        ' Enter logs in only when the password box is not empty; txtPassword_KeyDown below mirrors
        ' this by requiring a username.
        If (e.KeyCode = Keys.Enter And txtPassword.Text <> "") Then
            If (butLogin.Enabled And butLogin.Visible) Then butLogin_Click(sender, e)
        End If
    End Sub
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If (e.KeyCode = Keys.Enter And lstUsername.Text <> "") Then
            If (butLogin.Enabled And butLogin.Visible) Then butLogin_Click(sender, e)
        End If
    End Sub
    Private Sub butLogin_Click(sender As Object, e As EventArgs) Handles butLogin.Click
        Login(lstUsername.Text, txtPassword.Text)
    End Sub

    Private Sub butFind_Click(sender As Object, e As EventArgs) Handles butFind.Click
        ' The "J." prefix qualifies the search columns with the alias that the Jobs [J] queries
        ' use.
        SQLWhere = mData.GetJobSearchQuery(CStr(lstFind.SelectedValue), txtFind.Text, Nothing, Nothing, "J.")
        ' The tab's status filter is prefixed, and the search's OR terms bracketed, so a search
        ' stays within the selected tab.
        If (SQLWhereFixed <> "") Then SQLWhere = SQLWhereFixed & " And (" & SQLWhere & ")"

        ' Passes 0 rather than a job ID, unlike the add and edit handlers, which pass the saved
        ' job.
        UpdateJobsGrid(0)
    End Sub

    Private Sub butReset_Click(sender As Object, e As EventArgs) Handles butReset.Click
        txtFind.Text = ""
        ' Reset keeps the current tab's status filter and drops only the search terms.
        SQLWhere = SQLWhereFixed
        UpdateJobsGrid(0)
    End Sub

    Private Sub butJobAdd_Click(sender As Object, e As EventArgs) Handles butJobAdd.Click
        ' An ID of 0 opens the form for a new job. The grid is refreshed only when the form
        ' returns a positive job ID, so a result of 0 or less leaves the grid as it is.
        Dim lJobID As Long = mForms.OpenJobForm(0, Me, JobStartupTab.Details)
        If (lJobID > 0) Then UpdateJobsGrid(lJobID)
    End Sub

    Private Sub butJobEdit_Click(sender As Object, e As EventArgs) Handles butJobEdit.Click, JobDetailsMenuItem.Click
        ' Shared by the Edit button, the Enter key and the Details menu item; all of them act on
        ' SelJobID.
        Dim lJobID As Long = mForms.OpenJobForm(SelJobID, Me, JobStartupTab.Details)
        If (lJobID > 0) Then UpdateJobsGrid(lJobID)
    End Sub

#End Region
#Region "JOB RIGHT CLICK MENU"
    Private Sub popMenuJob_Opening(sender As Object, e As CancelEventArgs) Handles popMenuJob.Opening
        ' Visibility follows the permission codes: any Jobs code other than "N" shows Details, and
        ' only "F" shows Files, Status Report, Duplicate and Delete. Forms also needs the eForms
        ' feature to be on.
        JobDetailsMenuItem.Visible = (UA.Jobs <> "N")
        JobFilesMenuItem.Visible = (UA.Jobs = "F")
        JobFormsMenuItem.Visible = (Client.Features.eForms = True And UA.Forms <> "N")

        JobStatusReportMenuItem.Visible = (UA.Jobs = "F")

        DuplicateJobMenuItem.Visible = (UA.Jobs = "F")
        DeleteJobMenuItem.Visible = (UA.Jobs = "F")

        SendSMSMenuItem.Visible = (UA.SMS <> "N")
        SendTrackMyCarSMSMenuItem.Visible = (UA.SMS <> "N") And Client.Features.TrackMyCar
    End Sub

    Private Sub popMenuJob_Opened(sender As Object, e As EventArgs) Handles popMenuJob.Opened
        ' A ToolStripItem's Visible reads False while its menu is not shown, so the separators are
        ' set here, once the menu is open, rather than in Opening.
        SendSMSMenuSeparator.Visible = SendSMSMenuItem.Visible Or SendTrackMyCarSMSMenuItem.Visible
        DuplicateJobSeparator.Visible = DuplicateJobMenuItem.Visible
        DeleteJobSeparator.Visible = DeleteJobMenuItem.Visible

    End Sub

    Private Sub NotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobNotesMenuItem.Click
        Dim lJobID As Long = mForms.OpenJobForm(SelJobID, Me, JobStartupTab.Notes)
        If (lJobID > 0) Then UpdateJobsGrid(lJobID)
    End Sub

    Private Sub PhotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobPhotosMenuItem.Click
        Dim lJobID As Long = mForms.OpenJobForm(SelJobID, Me, JobStartupTab.Photos)
        If (lJobID > 0) Then UpdateJobsGrid(lJobID)
    End Sub

    Private Sub DeleteJobs_Click(sender As Object, e As EventArgs) Handles DeleteJobMenuItem.Click, butJobDelete.Click
        'Get Selected Jobs
        Dim sIDs As String = SelRowsText(grdJobs, "ID", ",")
        ' Both lists are read from the same selected rows, which keeps each ID paired with its job
        ' number for the folder loop below.
        Dim sJobNums As String = SelRowsText(grdJobs, "JobNum", ",")

        ' The dialog takes its buttons as a "|"-separated list. Anything other than the translated
        ' "Yes" ends the deletion before any row is touched.
        If (mForms.Msg(Translate("Are you sure you want to delete the selected") & " " & grdJobs.SelectedRows.Count & " " & Translate("job/s") & "?" & vbNewLine & vbNewLine _
        & Translate("This will also delete all associated:") & vbNewLine _
        & "- " & Translate("Planned Tasks") & vbNewLine _
        & "- " & Translate("Imported Photos") & vbNewLine _
        & "- " & Translate("Notes"), Translate("Delete Job/s"), MsgIcon.Exclamation, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes")) = False Then Return

        ' The Jobs rows go first. If that delete fails, the method returns, and the related rows
        ' and photo folders are left in place.
        If (DBM.DeleteRSRow("Jobs", "ID IN (" & sIDs & ")", False, False) = False) Then Return


        ' The related rows are removed by JobID with the same comma-separated ID list; their
        ' results are not checked.
        DBM.DeleteRSRow("CommLog", "JobID IN (" & sIDs & ")", False, False)
        DBM.DeleteRSRow("Notes", "JobID IN (" & sIDs & ")", False, False)
        DBM.DeleteRSRow("TaskValues", "JobID IN (" & sIDs & ")", False, False)
        DBM.DeleteRSRow("Board", "JobID IN (" & sIDs & ")", False, False)

        'Delete Folders
        Dim vJOBID As String() = Split(sIDs, ",")
        Dim vJobNum As String() = Split(sJobNums, ",")

        ' IDs and job numbers are paired by index, so both lists must come from the same
        ' selected rows in the same order. The photo folder is JobNum-ID, as ImportPhoto makes it,
        ' e.g. JobNum 1042 and ID 77 give ImagePath & "1042-77".
        For i As Integer = 0 To UBound(vJOBID)
            DeleteFolder(ImagePath & vJobNum(i) & "-" & vJOBID(i))
        Next i

        ' When Sync.IsEMSCompliant is true, the same jobs are also removed from the Jobs, Notes
        ' and TaskValues tables in the pp2_ems database, using direct SQL.
        If (Sync.IsEMSCompliant()) Then
            DBM.ExecuteNonQuery("DELETE FROM pp2_ems.dbo.Jobs WHERE JobID IN (" & sIDs & ")", False, True)
            DBM.ExecuteNonQuery("DELETE FROM pp2_ems.dbo.Notes WHERE JobID IN (" & sIDs & ")", False, True)
            DBM.ExecuteNonQuery("DELETE FROM pp2_ems.dbo.TaskValues WHERE JobID IN (" & sIDs & ")", False, True)
        End If

        ' Refreshes with SelJobID as it reads after the deleted rows are gone.
        UpdateJobsGrid(SelJobID)
    End Sub

    Private Sub JobFilesMenuItem_Click(sender As Object, e As EventArgs) Handles JobFilesMenuItem.Click
        ' Files and Forms open the job form without refreshing the grid afterwards, unlike
        ' Details, Notes and Photos.
        OpenJobForm(SelJobID, Me, JobStartupTab.Files)
    End Sub

    Private Sub JobFormsMenuItem_Click(sender As Object, e As EventArgs) Handles JobFormsMenuItem.Click
        OpenJobForm(SelJobID, Me, JobStartupTab.Forms)
    End Sub


    Private Sub butJobStatusReport_Click(sender As Object, e As EventArgs) Handles butJobStatusReport.Click, JobStatusReportMenuItem.Click
        PrintJobStatus(SelJobID)
    End Sub

    Private Sub SendSMSMenuItem_Click(sender As Object, e As EventArgs) Handles SendSMSMenuItem.Click
        fSendSMS.LoadForm(SelJobID, Me)
    End Sub

    Private Sub SendTrackMyCarSMSMenuItem_Click(sender As Object, e As EventArgs) Handles SendTrackMyCarSMSMenuItem.Click
        ' Raises the "TMC_Access" event for the selected job instead of opening the SMS form.
        TriggerEvent("TMC_Access", SelJobID, False)
    End Sub

#End Region

#Region "SEARCH TAB"
    Private Sub lstFind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFind.SelectedIndexChanged
        ' A blank choice or "Any Field" gives no single column to suggest from, so autocomplete is
        ' turned off.
        If (lstFind.Text = "" Or lstFind.Text = Translate("Any Field")) Then
            txtFind.AutoCompleteMode = AutoCompleteMode.None
            Return
        End If

        Dim sField As String = GetJobSearchFieldName(lstFind.Text)

        ' Date columns are suggested as CONVERT style 106 text (day, short month, four-digit year)
        ' and aliased back to the column name. Suggestions are limited by SQLWhereFixed, so they
        ' come only from jobs in the current tab.
        If (sField.Contains("Date")) Then
            SetAutoCompleteField(txtFind, "CONVERT(varchar(15)," & sField & ",106) AS [" & sField & "]", "Jobs [J]", SQLWhereFixed, sField, AutoCompleteMode.SuggestAppend)
        Else
            SetAutoCompleteField(txtFind, sField, "Jobs [J]", SQLWhereFixed, "", AutoCompleteMode.SuggestAppend)
        End If
    End Sub


    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        If (e.KeyCode = Keys.Enter) Then butFind_Click(sender, e)
    End Sub

    Private Sub lnkInvalidAttendanceLogs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInvalidAttendanceLogs.LinkClicked
        fTimeLog.ShowForm(Me, False, True)
    End Sub

    Private Sub lnkInvalidTaskLogs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInvalidTaskLogs.LinkClicked
        fTimeLog.ShowForm(Me, True, True)
    End Sub

#End Region

#Region "JOB STATUS TAB"
    Private Sub ButTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTabAll.Click, _
        butTabOpen.Click, butTabOnHold.Click, butTabCompleted.Click, butTabCancelled.Click
        UpdateTabSelection(sender)
    End Sub
    ''' <summary>
    ''' Moves the Selected highlight from the old tab to the new one, and resets both filters to the
    ''' status query in the tab's Tag, which also clears any search. The autocomplete refresh must
    ''' come after SQLWhereFixed is set, because it reads that filter. The grid then reloads and
    ''' takes focus.
    ''' </summary>
    Public Sub UpdateTabSelection(ByRef sender As PPControls.MetroButton)
        If (ActiveTab IsNot Nothing) Then ActiveTab.Selected = False

        ActiveTab = sender
        ActiveTab.Selected = True

        SQLWhereFixed = GetJobStatusQuery(CStr(ActiveTab.Tag), "J.")
        SQLWhere = SQLWhereFixed


        ' The search-field handler reads neither argument, so Nothing is passed for its event
        ' args.
        lstFind_SelectedIndexChanged(sender, Nothing) ' Update autocomplete for job search

        UpdateJobsGrid(0)

        grdJobs.Select()
    End Sub
#End Region


    Private Sub RefreshActiveUsers()
        ' Report how many users are currently logged in

        GetActiveUsers()
        ' Shown as active over licensed workstations, e.g. "3/5".
        StatusLabelActiveUsers.Text = ActiveUsers & "/" & Client.Workstations
    End Sub

    Public Sub UpdateSyncInterval()
        ' The interval is given in minutes, e.g. 15 gives 900000 ms. It is only assigned when
        ' positive, because a WinForms Timer rejects an interval below 1.
        If (SyncInterval > 0) Then tmrSync.Interval = SyncInterval * 60000
        ' The timer runs only when sync is enabled, the interval is at least 1, and RootOrSupport
        ' is false. The menu item follows SyncEnabled alone.
        tmrSync.Enabled = SyncEnabled And SyncInterval >= 1 And Not RootOrSupport
        SynchroniseMenuItem.Enabled = SyncEnabled
    End Sub
    Public Sub RefreshLastSync()
        If (SyncEnabled) Then
            StatusLabelLastSync.Text = ToDateStr(LastSync, "dd MMM yyyy, h:mm:ss tt", "", "Never")
        Else
            StatusLabelLastSync.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each count is queried only for a user whose permission code is "F". Otherwise the count
    ''' stays 0 and its link is hidden.
    ''' </summary>
    Public Sub RefreshInvalidLogButtons()
        Dim lbAttendCount As Integer = 0
        Dim lbTaskCount As Integer = 0

        If (UA.Attendance = "F") Then


            ' A log is invalid if it ends before it starts, if its Hours exceed InvalidLogHours,
            ' or if it is still open and more than InvalidLogHours have passed from its clock-on
            ' time to now. For example, with a limit of 12, an open log clocked on yesterday at
            ' 20:00 gives 12 at 08:00 today and is not counted; at 09:00 it gives 13 and is.
            lbAttendCount = DBM.RecordCount("TimeLogAttendance", "(DateEnd<DateStart) Or ([Hours]>" & InvalidLogHours & ") Or (DateEnd Is NULL And DATEDIFF(HOUR,DateTimeStart,'" & ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing) & "')>" & InvalidLogHours & ")", True)
            ' The link text is only rewritten when the count is positive; the Visible lines below
            ' hide the link when it is 0.
            If (lbAttendCount > 0) Then lnkInvalidAttendanceLogs.Text = lbAttendCount & " " & Translate("Invalid Attendance Logs")

        End If

        If (UA.TimeLog = "F") Then

            ' Applies the same three invalid-log rules to task logs, with the same InvalidLogHours
            ' limit and the local time as "now".
            lbTaskCount = DBM.RecordCount("TimeLogTasks", "(DateEnd<DateStart) Or ([Hours]>" & InvalidLogHours & ") Or (DateEnd Is NULL And DATEDIFF(HOUR,DateTimeStart,'" & ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing) & "')>" & InvalidLogHours & ")", True)
            If (lbTaskCount > 0) Then lnkInvalidTaskLogs.Text = lbTaskCount & " " & Translate("Invalid Task Logs")

        End If

        lnkInvalidAttendanceLogs.Visible = (lbAttendCount > 0)
        lnkInvalidTaskLogs.Visible = (lbTaskCount > 0)


    End Sub


    Private Sub tmrChecker_Tick(sender As Object, e As EventArgs) Handles tmrChecker.Tick
        ' Report number of licenses in use

        RefreshActiveUsers()

        If (ComputerRegistered() = False) Then
            ' The timer is stopped before the message, so that further ticks do not repeat the
            ' check while the dialog is open and the program shuts down.
            tmrChecker.Stop()
            Msg(Translate("You have been de-registered from the database! The program will now close."), "", MsgIcon.Exclamation, "Ok", 5, True, Nothing, Nothing)
            ShutDown(False)
        ElseIf (LoggedIn AndAlso UserRegistered(RegisteredID, UserID) = False) Then
            ShowLogin()
        End If


        ' The database connection is closed after every tick.
        DBM.Disconnect()

    End Sub

    Private Sub tmrSync_Tick(sender As Object, e As EventArgs) Handles tmrSync.Tick
        ' The menu item is disabled so a manual sync can't start meanwhile. DoEvents lets that
        ' change paint before the sync occupies the UI thread.
        SynchroniseMenuItem.Enabled = False
        Application.DoEvents()

        GetServerMessage()


        ' The sync is skipped when the server message is "SYNC"; the last-sync label is refreshed
        ' either way.
        If (ServerMessage <> "SYNC") Then
            fSync.StartSync(Me, True, True)
        End If

        RefreshLastSync()
        SynchroniseMenuItem.Enabled = True
    End Sub

    Private Sub tmrStatusChecker_Tick(sender As Object, e As EventArgs) Handles tmrStatusChecker.Tick
        ' Check subscriptions status every 12 hours
        If (AppRunningHours < 12) Then
            AppRunningHours += 1
            Return
        End If

        Dim sReturn As String = RoutineSubscriptionCheck(True)

        ' A non-empty result is the reason text. It is shown, and then this computer is
        ' deregistered. The counter is reset whatever the result.
        If (sReturn <> "") Then

            Msg(Translate(sReturn), Translate("Subscription Check"), MsgIcon.Exclamation, "Ok", 10, True, Nothing, Nothing)
            DeRegisterComputer()

        End If


        AppRunningHours = 0

    End Sub

    Private Sub tmrRefreshSettings_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefreshSettings.Tick
        ' Settings are not refreshed while a sync is running; the next tick tries again.
        If (SyncInProgress) Then Return

        RefreshSettings()
        RefreshLastSync()
    End Sub

    Private Sub DuplicateJobMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplicateJobOnlyMenuItem.Click, DuplicateJobNotesMenuItem.Click,
        DuplicateJobFiguresMenuItem.Click, DuplicateJobNotesFiguresMenuItem.Click
        ' The clicked item picks the flags: "Only" copies neither, "Notes" copies notes, "Figures"
        ' copies task values, and "NotesFigures" copies both.
        Dim bNotes As Boolean = (sender Is DuplicateJobNotesMenuItem Or sender Is DuplicateJobNotesFiguresMenuItem)
        Dim bFigures As Boolean = (sender Is DuplicateJobFiguresMenuItem Or sender Is DuplicateJobNotesFiguresMenuItem)

        DuplicateJob(SelJobID, bNotes, bFigures)
    End Sub

    Private Sub DuplicateJob(ByVal lJobID As Long, ByVal bNotes As Boolean, ByVal bFigures As Boolean)
        ' Copies the Jobs row, minus its ID, timestamps, status flags and upload markers, under
        ' new numbers one above the highest EstNum and JobNum among unlocked jobs, e.g. a maximum
        ' of 1041 gives 1042. The dates are rewritten as yyyy-MM-dd, or "NULL" when empty. Notes
        ' and task values are copied only when the insert returns a positive new ID. The counts
        ' add up what each child insert returns.
        Dim drOriginal As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "ID=" & lJobID, ""), "", "")
        If (drOriginal Is Nothing) Then Return

        'Get New Est Num
        Dim lNewEstNum As Long = ToLng(DBM.ExecuteScalar("SELECT MAX(EstNum) FROM Jobs WHERE IsLocked=0", True, True)) + 1
        Dim lNewJobNum As Long = ToLng(DBM.ExecuteScalar("SELECT MAX(JobNum) FROM Jobs WHERE IsLocked=0", True, True)) + 1

        Dim dictNew As New Dictionary(Of String, String)

        dictNew = DictionaryFromRSRow(drOriginal, 0, Nothing)
        dictNew.Remove("ID")
        dictNew.Remove("Created")
        dictNew.Remove("Modified")
        dictNew.Remove("LoanCar")
        dictNew.Remove("IsReadyForPickup")
        dictNew.Remove("IsAuthorized")
        dictNew.Remove("IsIn")
        dictNew.Remove("IsNonDrivable")
        dictNew.Remove("IsFastTrack")
        dictNew.Remove("IsJustImported")
        dictNew.Remove("IsLocked")
        dictNew.Remove("OriginEMS")
        dictNew.Remove("DateUploaded")
        dictNew("EstNum") = lNewEstNum
        dictNew("JobNum") = lNewJobNum

        ' The three dates are reformatted from the source row rather than copied as read from
        ' DictionaryFromRSRow.
        dictNew("DateIn") = ToDateStr(drOriginal("DateIn"), "yyyy-MM-dd", "", "NULL")
        dictNew("DateOut") = ToDateStr(drOriginal("DateOut"), "yyyy-MM-dd", "", "NULL")
        dictNew("DateOutTarget") = ToDateStr(drOriginal("DateOutTarget"), "yyyy-MM-dd", "", "NULL")

        Dim lNoteCount As Integer = 0
        Dim lFigureCount As Integer = 0
        Dim lNewJobID As Long = DBM.UpdateRSRow("", "Jobs", dictNew, False, True)

        If (lNewJobID > 0) Then

            'Insert Notes
            If (bNotes) Then
                Dim dtNotes As DataTable = DBM.OpenTable("*", "Notes", "JobID=" & lJobID, "Created")
                For Each drNote As DataRow In dtNotes.Rows
                    dictNew = DictionaryFromRSRow(drNote, 0, Nothing)
                    ' ID, SyncID and IsLocked are dropped, and each note is repointed at the new
                    ' job and estimate number.
                    dictNew.Remove("ID")
                    dictNew.Remove("SyncID")
                    dictNew.Remove("IsLocked")
                    dictNew("EstNum") = lNewEstNum
                    dictNew("JobID") = lNewJobID

                    lNoteCount += DBM.UpdateRSRow("", "Notes", dictNew, True, True)
                Next
            End If

            'Insert Figures
            If (bFigures) Then
                Dim dtTaskValues As DataTable = DBM.OpenTable("*", "TaskValues", "JobID=" & lJobID, "")
                For Each drTaskValue As DataRow In dtTaskValues.Rows
                    ' For task values only JobID is replaced; every other column is copied as
                    ' read.
                    dictNew = DictionaryFromRSRow(drTaskValue, 0, Nothing)
                    dictNew("JobID") = lNewJobID

                    lFigureCount += DBM.UpdateRSRow("", "TaskValues", dictNew, True, True)
                Next
            End If

        End If


        ' Builds, e.g., "Job 1041 was duplicated including 3 notes, 5 figures". With figures alone
        ' the text is "... including 5 figures".
        Dim sMsg As String = Translate("Job") & " " & ToStr(drOriginal("JobNum")) & " " & Translate("was duplicated")

        If (bNotes) Then sMsg &= " " & Translate("including") & " " & lNoteCount & " " & Translate("notes")
        If (bFigures) Then sMsg &= IIf(bNotes, ", ", " " & Translate("including") & " ") & lFigureCount & " " & Translate("figures")

        Msg(sMsg, Translate("Job Duplicated"), MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        ' Refreshes with the new job's ID, which is the insert result even when it is 0.
        UpdateJobsGrid(lNewJobID)
    End Sub

End Class
