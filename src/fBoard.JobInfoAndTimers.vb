' Handles the board form's find panel, job info tab, task hover and click events, notification
' badge, timers and unplanned-task menu, and most handlers hand off to the shared board object
' mGlobal.PB. The find handlers build a filter string in mGlobal.PB.PanelFindSQL and then call
' FilterPanelView, so that property is the state that search and reset share. Task hover uses
' HoveredTaskElement together with tmrResetInfo, so repeated MouseEnter events on the same task do
' not rebuild the info popup. tmrResetInfo, tmrRefreshBoard and tmrRefreshDailyStats switch
' themselves off on their tick, so whatever enables them decides when the next reset or refresh
' happens.
Imports XsysConverter

Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores options specific to this form that can be saved to the file system
    ''' </summary>
    Public Structure FormOptions
        ''' <summary>
        ''' The department ID of the daily stats grid that is being displayed
        ''' </summary>
        Public DailyStatsDeptID As Long
        ''' <summary>
        ''' Is the rack of photos shown in the jobInfo disabled due to screen space (only shows main photo in spara pane)
        ''' </summary>
        Public JobPhotosDisabled As Boolean
        ''' <summary>
        ''' Was the user sending messages panel visible?
        ''' </summary>
        Public MeVisible As Boolean
        ''' <summary>
        ''' Was the user adjusting the screen splitter?
        ''' </summary>
        Public UserResizing As Boolean
    End Structure

#Region "Find"
    Private Sub butFind_Click(sender As Object, e As EventArgs) Handles butFind.Click
        ' The display text of the chosen search field is turned into a field name only to choose
        ' the date-range path below, while the query itself is built from the list's
        ' SelectedValue.
        Dim strFieldname As String = mData.GetJobSearchFieldName(lstFind.Text)
        ' This may return an empty string, in which case no status clause is appended later.
        Dim strJobstatus As String = mData.GetJobStatusQuery(lstJobStatus.Text, "")

        ' Any field name containing "Date" (a case-sensitive Contains) takes the date-range path,
        ' and the chosen bounds are also written to the current user's registry as yyyy-MM-dd
        ' strings.
        If strFieldname.Contains("Date") Then
            mGlobal.PB.PanelFindSQL = mData.GetJobSearchQuery(lstFind.SelectedValue, txtFind.Text, lstDTFrom.Value, lstDTTo.Value, "")
            mSystem.WriteReg("FindDateFrom", cConverter.ToDateStr(lstDTFrom.Value, "yyyy-MM-dd", "", Nothing), "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
            mSystem.WriteReg("FindDateTo", cConverter.ToDateStr(lstDTTo.Value, "yyyy-MM-dd", "", Nothing), "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        Else
            ' Non-date searches pass Date.MinValue for both bounds.
            mGlobal.PB.PanelFindSQL = mData.GetJobSearchQuery(lstFind.SelectedValue, txtFind.Text, Date.MinValue, Date.MinValue, "")

            If lstFind.Text = Translate("Any Field") Then
            End If
        End If

        ' The three flag boxes are tri-state. Checked adds =1, Unchecked adds =0, and
        ' Indeterminate adds no condition. An empty status query adds nothing. Each clause is
        ' appended with a leading AND after the search query above, bracketed so the clauses
        ' apply to all of its OR terms.
        mGlobal.PB.PanelFindSQL = "(" & mGlobal.PB.PanelFindSQL & ")"
        ' IIf evaluates both of its branches every time, which costs nothing here because they are
        ' plain strings. For example, with search query q, an empty status, chkInWorkshop Checked
        ' and the other two boxes Indeterminate, the result is "(q) AND [IsIn]=1".
        mGlobal.PB.PanelFindSQL &= IIf(strJobstatus <> "", " AND " & strJobstatus, "")
        mGlobal.PB.PanelFindSQL &= IIf(chkInWorkshop.CheckState = CheckState.Checked, " AND [IsIn]=1", IIf(chkInWorkshop.CheckState = CheckState.Unchecked, " AND [IsIn]=0", ""))
        mGlobal.PB.PanelFindSQL &= IIf(chkFastTrack.CheckState = CheckState.Checked, " AND [IsFastTrack]=1", IIf(chkFastTrack.CheckState = CheckState.Unchecked, " AND [IsFastTrack]=0", ""))
        mGlobal.PB.PanelFindSQL &= IIf(chkAuthorised.CheckState = CheckState.Checked, " AND [IsAuthorized]=1", IIf(chkAuthorised.CheckState = CheckState.Unchecked, " AND [IsAuthorized]=0", ""))

        ' Applies the rebuilt PanelFindSQL to the panel view.
        FilterPanelView()
    End Sub

    Private Sub butReset_Click(sender As Object, e As EventArgs) Handles butReset.Click
        ' Reset clears the text and sets all three flag boxes back to Indeterminate, so no flag
        ' conditions remain. The date pickers, lstFind and lstJobStatus keep their values.
        txtFind.Text = ""
        chkInWorkshop.CheckState = CheckState.Indeterminate
        chkFastTrack.CheckState = CheckState.Indeterminate
        chkAuthorised.CheckState = CheckState.Indeterminate
        ' With PanelFindSQL empty, the next FilterPanelView call runs with no find filter.
        mGlobal.PB.PanelFindSQL = ""
        FilterPanelView()
    End Sub
#End Region

#Region "JobInfo Tab"
    Private Sub picJobInfoLoanCar_Click(sender As Object, e As EventArgs) Handles picJobInfoLoanCar.Click
        ' The loan car board is shown and brought forward before the highlight call, so the
        ' highlighted item is on a visible form.
        fLoanCarBoard.Show()
        fLoanCarBoard.BringToFront()
        ' The ID to highlight is read from the picture's Tag through cConverter.ToLng.
        mGlobal.LCB.HighlightTask(cConverter.ToLng(picJobInfoLoanCar.Tag), Nothing, True)
    End Sub

    Private Sub picThumb_Click(sender As Object, e As EventArgs) Handles picThumb4.Click, picThumb3.Click, picThumb2.Click, picThumb1.Click, picThumb5.Click
        ' All five thumbnails behave like butJobPhotos and open the job shown in the info panel on
        ' its Photos tab.
        mGlobal.PB.OpenJobDetails(mGlobal.PB.JobInfoJobID, JobStartupTab.Photos)
    End Sub

    Private Sub butJobDetails_Click(sender As Object, e As EventArgs) Handles butJobDetails.Click
        mGlobal.PB.OpenJobDetails(mGlobal.PB.JobInfoJobID, JobStartupTab.Details)
    End Sub

    Private Sub butJobNotes_Click(sender As Object, e As EventArgs) Handles butJobNotes.Click
        mGlobal.PB.OpenJobDetails(mGlobal.PB.JobInfoJobID, JobStartupTab.Notes)
    End Sub

    Private Sub butJobPhotos_Click(sender As Object, e As EventArgs) Handles butJobPhotos.Click
        mGlobal.PB.OpenJobDetails(mGlobal.PB.JobInfoJobID, JobStartupTab.Photos)
    End Sub

    Private Sub butJobFiles_Click(sender As Object, e As EventArgs) Handles butJobFiles.Click
        mGlobal.PB.OpenJobDetails(mGlobal.PB.JobInfoJobID, JobStartupTab.Files)
    End Sub

    Private Sub butJobStatusReport_Click(sender As Object, e As EventArgs) Handles butJobStatusReport.Click
        mPrint.PrintJobStatus(mGlobal.PB.JobInfoJobID)
    End Sub

    ''' <summary>
    ''' Handle the clicking of a jobInfo Tab
    ''' </summary>
    Private Sub JobInfoTab_Click(sender As Object, e As EventArgs) Handles butTabJobInfoTasks.Click, butTabJobInfoForms.Click
        ' Clicking the tab that is already active does nothing. ActiveJobInfoTab must already
        ' point at one of the two tab buttons before the first click, because it is dereferenced
        ' here.
        If ActiveJobInfoTab IsNot sender Then
            'Deselect current
            ActiveJobInfoTab.Selected = False
            ActiveJobInfoTab.SendToBack()

            'Select New
            ActiveJobInfoTab = CType(sender, PPControls.MetroButton)
            ActiveJobInfoTab.BringToFront()
            ActiveJobInfoTab.Selected = True

            ' Only the two tabs are handled. Tasks shows JobTasks. Forms hides JobTasks and
            ' reloads the form browser each time it is selected. Going back to Tasks hides
            ' JobInfoWB.
            JobTasks.Visible = (ActiveJobInfoTab Is butTabJobInfoTasks)
            If ActiveJobInfoTab Is butTabJobInfoForms Then
                'Refresh the form browser
                mGlobal.PB.LoadJobPanelForms()
            Else
                JobInfoWB.Visible = False
            End If
        End If
    End Sub
#End Region

#Region "Task Events"
    ''' <summary>
    ''' Show a chosen operator's Board
    ''' </summary>
    ''' <param name="SourceTaskElement"></param>
    ''' <param name="e"></param>
    Private Sub JobTasksProductive_Task_MouseDown(SourceTaskElement As PPControls.TaskElement, e As MouseEventArgs) Handles JobTasks.Task_MouseDown
        ' Mouse-down on the job info task list is handled exactly like mouse-down on a board task.
        Board_Task_MouseDown(SourceTaskElement, e)
    End Sub

    Private Sub JobTasksProductive_Task_MouseEnter(SourceTaskElement As PPControls.TaskElement, e As EventArgs) Handles JobTasks.Task_MouseEnter
        'Hovering over other tasks, stop the tooltip from closing
        tmrResetInfo.Enabled = False

        ' HoveredTaskElement is cleared only by tmrResetInfo, so moving off a task and back onto
        ' it before that timer ticks does not show the popup again.
        If HoveredTaskElement IsNot SourceTaskElement Then
            'Mouse has actually moved to a new task
            HoveredTaskElement = SourceTaskElement

            ' Elements with ID 0 or less, which MouseUp treats as unplanned, get no info popup but
            ' still highlight their legend entry by TaskID.
            If SourceTaskElement.ID > 0 Then
                ShowTaskInfo(SourceTaskElement)
            End If

            Legend.HighlightItem(SourceTaskElement.TaskID)
        End If
    End Sub

    Private Sub JobTasksProductive_Task_MouseLeave(SourceTaskElement As PPControls.TaskElement, e As EventArgs) Handles JobTasks.Task_MouseLeave
        ' Leaving starts tmrResetInfo, and entering another task before it ticks disables it again
        ' in MouseEnter.
        tmrResetInfo.Enabled = True
        CloseTaskInfo()
        ' Passes 0 in place of a task ID to the legend.
        Legend.HighlightItem(0)
    End Sub

    Private Sub JobTasksProductive_Task_MouseUp(SourceTaskElement As PPControls.TaskElement, e As MouseEventArgs) Handles JobTasks.Task_MouseUp
        ' For a planned task (ID above 0), left click highlights it and right click shows the task
        ' menu. For ID 0 or less, only a right click does anything, and it opens the unplanned
        ' menu anchored to JobTasks.
        If SourceTaskElement.ID > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'Highlight
                mGlobal.PB.HighlightTask(SourceTaskElement.ID, SourceTaskElement, True)
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                'Show Task Menu
                ShowTaskContextMenu(True)
            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.Right Then
                mGlobal.PB.ShowUnplannedTaskMenu(JobTasks, SourceTaskElement)
            End If
        End If
    End Sub

    Private Sub panPhotos_DragEnter(sender As Object, e As DragEventArgs) Handles panPhotos.DragEnter, picVehicle2.DragEnter, picVehicle1.DragEnter
        ' Starting a drag over the photo area closes every popup first.
        CloseAllPopups(True)
    End Sub

    Private Sub panPhotos_MouseDown(sender As Object, e As MouseEventArgs) Handles panPhotos.MouseDown, picArrow.MouseDown
        'Mouse has clicked on something else on the tooltip, kill the popup
        CloseAllPopups(True)
    End Sub

    Private Sub PopupPhotos_Click(sender As Object, e As EventArgs) Handles picVehicle2.Click, picVehicle1.Click
        ' This uses the selected task's job, not JobInfoJobID, so it follows the task the popup
        ' was opened for.
        mGlobal.PB.OpenJobDetails(mGlobal.PB.SelectedTaskElement.JobID, JobStartupTab.Photos)
    End Sub

    Private Sub panSelDate_Click(sender As Object, e As EventArgs) Handles panSelDate.Click, lblSelDaysDiff.Click, lblSelDate.Click
        CloseDateDisplay()
    End Sub

    ''' <summary>
    ''' The stats panel closes when it loses focus, when it is clicked, or when its close label is
    ''' clicked.
    ''' </summary>
    Private Sub panDepartmentTotals_LostFocus(sender As Object, e As EventArgs) Handles panStats.LostFocus, panStats.Click, lblStatsClickToClose.Click
        CloseStats()
    End Sub

    Private Sub panInfo_MouseEnter(sender As Object, e As EventArgs) Handles panTaskInfo.MouseEnter
        CloseTaskInfo()
    End Sub

    Private Sub grdStats_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdStats.CellPainting
        'HOURS & LABOR VARIANCE
        If ((e.ColumnIndex > 0) And (e.RowIndex >= 0)) Then
            If e.ColumnIndex = grdStats.Columns.Item("Hours Variance").Index Or e.ColumnIndex = grdStats.Columns.Item("Labour Variance").Index Then
                ' A value that converts to 0 or more is painted green and anything else IndianRed.
                ' For example, 2.5 is green and -0.5 is red.
                grdStats.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = IIf(cConverter.ToDec(grdStats.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, -1) >= 0, mGlobal.COLOR_GREEN, Color.IndianRed)
                ' The selection colour is copied from the fore colour, so selected cells keep
                ' their colour.
                grdStats.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.SelectionForeColor = grdStats.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor
            End If
        End If
    End Sub
#End Region

#Region "Numbers"
    ''' <summary>
    ''' Passing a count skips the lookup. The default of -1 means the count is taken from
    ''' mGlobal.Messaging.GetUnreadNotifications.
    ''' </summary>
    Public Sub RefreshNotificationsIndicator(Optional iNotifications As Integer = -1)
        Dim iNotifications100 As Integer
        Dim iNotifications20 As Integer
        If iNotifications = -1 Then
            'Get list of unread messages
            iNotifications100 = 0
            iNotifications20 = 0
            mGlobal.Messaging.GetUnreadNotifications(iNotifications, iNotifications100, iNotifications20)
        End If

        With lblNotifications
            ' The badge is hidden when the count is zero or less.
            .Visible = (iNotifications > 0)
            If iNotifications > 0 Then
                ' Centres the badge on the right edge of butSendMessage. For example, a button at
                ' absolute x 300 that is 40 wide, with a badge 20 wide, gives Left = 300 + 40 - 10
                ' = 330.
                .Left = CInt(AbsoluteX(butSendMessage, False) + butSendMessage.Width - .Width / 2)
                .Top = 2 * DPIScale
                .Text = iNotifications
            End If
        End With
    End Sub
#End Region

#Region "Timers"
    Private Sub tmrRefresh_Tick(sender As Object, e As EventArgs) Handles tmrRefresh.Tick
        'Refresh board without any recalculation
        UpdateBoard(False, False, True, False, True)
    End Sub

    Private Sub tmrResetInfo_Tick(sender As Object, e As EventArgs) Handles tmrResetInfo.Tick
        'Move has stopped long enough to reset the Board_TaskElementMouse_Enter event, so allow that event to run
        HoveredTaskElement = Nothing
        tmrResetInfo.Enabled = False
    End Sub

    Private Sub tmrClosePopup_Tick(sender As Object, e As EventArgs) Handles tmrClosePopup.Tick
        ClosePhotoStrip()
    End Sub

    Private Sub tmrCloseTooltip_Tick(sender As Object, e As EventArgs) Handles tmrCloseTooltip.Tick
        CloseTaskInfo()
    End Sub

    Private Sub tmrRefreshBoard_Tick(sender As Object, e As EventArgs) Handles tmrRefreshBoard.Tick
        ' The timer is switched off first so each enable gives exactly one refresh.
        tmrRefreshBoard.Enabled = False

        ' With an unchanged period this is the same light refresh that tmrRefresh does. Otherwise
        ' the first two arguments become True.
        If mGlobal.PB.PeriodStart = mGlobal.PB.OldPeriodStart And mGlobal.PB.PeriodEnd = mGlobal.PB.OldPeriodEnd Then
            UpdateBoard(False, False, True, False, True)
        Else
            'Period has changed, force unplanned tasks recalculation
            UpdateBoard(True, True, True, False, True)
        End If
    End Sub

    Private Sub tmrRefreshDailyStats_Tick(sender As Object, e As EventArgs) Handles tmrRefreshDailyStats.Tick
        ' This is a one-shot timer, so re-enabling it schedules exactly one more daily stats
        ' refresh.
        tmrRefreshDailyStats.Enabled = False
        mGlobal.PB.RefreshDailyStats()
    End Sub
#End Region

#Region "Unplanned Menu"
    Private Sub SplitUnplannedTaskMenuItem_Click(sender As Object, e As EventArgs) Handles SplitUnplannedTaskMenuItem.Click
        ' Every item in this menu acts on ActiveUnplannedTaskElement, so it must be set before the
        ' menu is shown.
        mGlobal.PB.SplitUnplannedTask(ActiveUnplannedTaskElement)
    End Sub
    Private Sub ReverseUnplannedTaskMenuItem_Click(sender As Object, e As EventArgs) Handles ReverseUnplannedTaskMenuItem.Click
        ' Reversing a split needs the related element as well as the active one.
        mGlobal.PB.ReverseSplitUnplannedTask(ActiveUnplannedTaskElement, ActiveUnplannedRelatedTaskElement)
    End Sub
    Private Sub GroupSubTasksMenuItem_Click(sender As Object, e As EventArgs) Handles GroupSubTasksMenuItem.Click
        mGlobal.PB.GroupUngroupSubTasks(ActiveUnplannedTaskElement, True)
    End Sub
    Private Sub UngroupSubTasksMenuItem_Click(sender As Object, e As EventArgs) Handles UngroupSubTasksMenuItem.Click
        mGlobal.PB.GroupUngroupSubTasks(ActiveUnplannedTaskElement, False)
    End Sub
    Private Sub DeleteThisTaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteUnplannedTaskMenuItem.Click
        ' Deletes by the element's JobID and ParentTaskID, while the admin item below removes all
        ' unplanned admin tasks for the job.
        mGlobal.PB.DeleteUnplannedTask(ActiveUnplannedTaskElement.JobID, ActiveUnplannedTaskElement.ParentTaskID)
    End Sub
    Private Sub DeleteAllAdminTasksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteUnplannedAdminTasksMenuItem.Click
        mGlobal.PB.DeleteUnplannedAdminTasks(ActiveUnplannedTaskElement.JobID)
    End Sub
    Private Sub MenuUnplannedTask_Opened(sender As Object, e As EventArgs) Handles MenuUnplannedTask.Opened
        ' The separator is shown only when at least one split or reverse item and at least one
        ' delete item are visible. For example, if only the delete item is visible, the separator
        ' is hidden.
        ToolStripSeparator5.Visible = (SplitUnplannedTaskMenuItem.Visible Or ReverseUnplannedTaskMenuItem.Visible) And (DeleteUnplannedTaskMenuItem.Visible Or DeleteUnplannedAdminTasksMenuItem.Visible)
    End Sub
#End Region
End Class
