' Connects the board form's context-menu items, toolbar buttons, date navigation, search box and
' right-hand side panel to PB and to other forms. Most handlers pass a flag or the selected task
' straight to a PB method. The real logic sits in the split handler, the department cycling and
' the OpenPanel/ClosePanel pair. Those handlers share PB state (PanelOpened, PanelForm,
' OverviewJobID, JobInfoJobID, SearchPanelOpened and PanelFindSQL). OpenPanel hosts a single form
' in panPanel, replaces it when another tab is chosen, and ClosePanel disposes of it and restores
' the layout.
Imports BririFen.fBoardJobCosts
Imports BririFen.fBoardToDoList
Imports PPControls
Imports XsysConverter.cConverter

Partial Public Class fBoard

#Disable Warning BC42105 ' Function doesn't return a value on all code paths

  Private Sub InWorkshopMenuItem_Click(sender As Object, e As System.EventArgs) Handles InWorkshopMenuItem.Click

    ' Checked shows the current state, so the click asks PB for the opposite state.
    PB.InWorkshop(Not InWorkshopMenuItem.Checked)

  End Sub

  Private Sub SendTrackMyCarMenuItem_Click(sender As Object, e As EventArgs) Handles SendTrackMyCarMenuItem.Click

    TriggerEvent("TMC_Access", PB.SelectedTaskElement.JobID, False)

  End Sub

  Private Sub ReadyForPickupMenuItem_Click(sender As Object, e As System.EventArgs) Handles ReadyForPickupMenuItem.Click

    PB.ReadyForPickup(Not ReadyForPickupMenuItem.Checked)

  End Sub

  Private Sub ClockTaskMenuItem_Click(sender As Object, e As System.EventArgs) Handles ClockTaskMenuItem.Click

    ' Passes whatever the menu item's Tag currently holds; this handler does not set it.
    PB.ClockTask(ClockTaskMenuItem.Tag)

  End Sub

  Private Sub MarkAsCompletedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MarkAsCompletedMenuItem.Click

    ' A task that is still recording time is clocked through the same handler a user click would
    ' use, and only then marked completed, so the clock step always runs first.
    If PB.SelectedTaskElement.TimeRecording Then
      ClockTaskMenuItem_Click(ClockTaskMenuItem, e)
    End If

    PB.MarkAsCompleted()

  End Sub

  Private Sub SplitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitMenuItem.Click

    ' Keeps the original ID, because the manual branch may replace SelectedTaskElement and the
    ' dock refresh below needs the ID of the task that was split.
    Dim TaskID As Long = PB.SelectedTaskElement.ID
    Dim NewTaskID As Long

    ' Takes the automatic path only when the caption, with mnemonic ampersands stripped and
    ' upper-cased, reads AUTO SPLIT and the task overhangs. For example, "&Auto Split" becomes
    ' "AUTO SPLIT". Any other caption opens the split dialog. Because And does not short-circuit,
    ' Overhang is always read.
    If SplitMenuItem.Text.Replace("&", "").ToUpper = "AUTO SPLIT" And PB.SelectedTaskElement.Overhang Then
      ' Splits at the task's HiddenHoursBefore. A returned ID above zero means a new task exists,
      ' and only then is the parent row redrawn.
      NewTaskID = PBFunc.SplitTask(TaskID, PB.SelectedTaskElement.HiddenHoursBefore, True)
      If NewTaskID > 0 Then
        PB.RefreshRow(Nothing, PB.SelectedTaskElement.ParentID, 1, -1)
      End If
    Else
      ' The dialog returns the new task's ID; zero or less skips every refresh in this method.
      NewTaskID = fBoardTaskSplit.Edit(TaskID, Nothing)
      If NewTaskID > 0 Then
        ' Looks the task up again by its original ID and selects the first match, so the parent
        ' row column redrawn next belongs to the current element.
        Dim Tasks = Board.GetTasksByID(TaskID, -1, -1, -1)
        If Tasks.Count > 0 Then
          PB.SelectedTaskElement = Tasks(1)
        End If
        PB.RefreshRowColumn(DirectCast(PB.SelectedTaskElement.Parent, RowColumn), True, Nothing, Nothing)
      End If
    End If

    ' After either kind of split, each open view showing this job is refreshed: the job overview,
    ' the dock panel and the job info panel. The board is then flagged as changed from the task's
    ' day.
    If NewTaskID > 0 Then
      If PB.OverviewJobID = PB.SelectedTaskElement.JobID Then
        fBoardJobOverview.RefreshCurrentView()
      End If
      If PB.PanelOpened = True And PB.PanelForm Is fBoardDock Then
        fBoardDock.RefreshJobRow(TaskID, Nothing, PB.SelectedTaskElement.JobID)
      End If
      If PB.JobInfoJobID = PB.SelectedTaskElement.JobID Then
        PB.SetJobInfo(0, False)
      End If
      PB.BoardChanged(PB.SelectedTaskElement.DayDate, Date.MinValue, False)
    End If

  End Sub

  Private Sub MergeSelectedTasksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeSelectedTasksMenuItem.Click

    PB.MergeSelectedTasks(True, "")

  End Sub

  Private Sub PushForwardFromStartOfDayMenuItem_Click(sender As Object, e As System.EventArgs) Handles PushForwardFromStartOfDayMenuItem.Click

    PB.PushForwardFromStartOfDay()

  End Sub

  Private Sub PushForwardFromThisTaskMenuItem_Click(sender As Object, e As System.EventArgs) Handles PushForwardFromThisTaskMenuItem.Click

    PB.PushForwardFromThisTask()

  End Sub

  Private Sub StackTasksAfterThisTaskMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StackTasksAfterThisTaskMenuItem.Click

    ' The Boolean picks the direction: False stacks after this task, and True (the handler below)
    ' stacks before it.
    PB.StackTasksBeforeAfterThisTask(False)

  End Sub

  Private Sub StackTasksBeforeThisTaskMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StackTasksBeforeThisTaskMenuItem.Click

    PB.StackTasksBeforeAfterThisTask(True)

  End Sub

  Private Sub DockThisTaskMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockThisTaskMenuItem.Click

    ' The two flags widen the scope: (False, False) docks only this task, (True, False) docks the
    ' whole day and (False, True) docks the whole job.
    PB.DockTask(False, False)

  End Sub

  Private Sub DockAllTasksForThisDayMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockAllTasksForThisDayMenuItem.Click

    PB.DockTask(True, False)

  End Sub

  Private Sub DockAllTasksForThisJobMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockAllTasksForThisJobMenuItem.Click

    PB.DockTask(False, True)

  End Sub

  Private Sub HideTaskMenuItem_Click(sender As Object, e As System.EventArgs) Handles HideTaskMenuItem.Click

    PB.HideTask(PB.SelectedTaskElement, True)

  End Sub

  Private Sub HideSelectedTasksMenuItem_Click(sender As Object, e As EventArgs) Handles HideSelectedTasksMenuItem.Click

    PB.HideSelectedTasks(True)

  End Sub

  Private Sub HideTasksForThisJobMenuItem_Click(sender As Object, e As EventArgs) Handles HideTasksForThisJobMenuItem.Click

    PB.HideTasksForThisJob(True)

  End Sub

  Private Sub DeleteTaskMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTaskMenuItem.Click

    PB.RemoveTask(PB.SelectedTaskElement, True, True)

  End Sub

  Private Sub DeleteSelectedTasksMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedTasksMenuItem.Click

    PB.RemoveSelectedTasks()

  End Sub

  Private Sub DeleteTasksForThisJobMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteTasksForThisJobMenuItem.Click

    ' The flags are (False, False) for the all-tasks item, (True, False) for the admin item and
    ' (False, True) for the production item.
    PB.RemoveTasksForThisJob(False, False)

  End Sub

  Private Sub DeleteAdminTasksForThisJobMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAdminTasksForThisJobMenuItem.Click

    PB.RemoveTasksForThisJob(True, False)

  End Sub

  Private Sub DeleteProductionTasksForThisJobMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteProductionTasksForThisJobMenuItem.Click

    PB.RemoveTasksForThisJob(False, True)

  End Sub

  Private Sub DeleteTasksForThisDayMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteTasksForThisDayMenuItem.Click

    PB.RemoveTasksForThisDay()

  End Sub

  Private Sub panTop_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles panTop.MouseDown

    CloseDateDisplay()

  End Sub

  Private Sub butPopup_Click(sender As Object, e As System.EventArgs) Handles butPanel.Click

    ' Acts as a toggle; opening from here always lands on the Jobs tab.
    If PB.PanelOpened Then
      ClosePanel(False)
    Else
      OpenPanel("Jobs")
    End If

  End Sub

  Private Sub butMore_Click(sender As Object, e As EventArgs) Handles butMore.Click

    ' Drops the menu down from the button's bottom-left corner.
    MoreMenu.Show(butMore, New Point(0, butMore.Height))

  End Sub

  Private Sub butTimeClock_Click(sender As Object, e As System.EventArgs) Handles butTimeClock.Click

    fTimeClock.Show()
    fTimeClock.BringToFront()

  End Sub

  Private Sub butCapacity_Click(sender As Object, e As System.EventArgs) Handles butCapacity.Click

    fBoardCapacity.Show()
    fBoardCapacity.BringToFront()

  End Sub

  Private Sub butStatistics_Click(sender As Object, e As System.EventArgs) Handles butStatistics.Click

    CloseAllPopups(True)
    PB.ShowStats()

  End Sub

  Private Sub butInOut_Click(sender As Object, e As System.EventArgs) Handles butInOut.Click

    fBoardInOut.Show()
    fBoardInOut.BringToFront()

  End Sub

  Private Sub butLoanCars_Click(sender As Object, e As System.EventArgs) Handles butLoanCars.Click

    fLoanCarBoard.Show()
    fLoanCarBoard.BringToFront()

  End Sub

  Private Sub butSendMessage_Click(sender As Object, e As System.EventArgs) Handles butSendMessage.Click

    fMessenger.LoadForm(0)

  End Sub

  Private Sub lblNotifications_Click(sender As Object, e As EventArgs) Handles lblNotifications.Click

    fNotifications.LoadForm(Nothing, False)

  End Sub

  Private Sub DailyStatsLabel_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblStatsCompleted.MouseUp, lblStatsPlanned.MouseUp, lblStatsTarget.MouseUp, lblStatsDeptName.MouseUp

    ' Lists non-administrative departments that have at least one employee who is not deleted, is
    ' active, is plannable and is not a dock employee, sorted by ID.
    Dim Depts = DBM.OpenTable("ID,Label", "Departments", "IsAdministrative=0 AND ID IN (SELECT DISTINCT DeptID FROM Employees WHERE IsDeleted=0 AND IsActive=1 AND IsPlannable=1 AND IsDock=0)", "ID")

    ' Each click moves to the first department whose ID is above the current one. With IDs 3, 5
    ' and 8: from 5 it goes to 8, from 8 no row matches so it resets to 0 ("All"), and from 0 it
    ' goes to 3.
    Dim Row = DBM.SelectFirstRow(Depts, "ID>" & FO.DailyStatsDeptID, "")

    If Row Is Nothing Then
      FO.DailyStatsDeptID = 0
      lblStatsDeptName.Text = "All"
    Else
      FO.DailyStatsDeptID = ToLng(Row("ID"))
      lblStatsDeptName.Text = ToStr(Row("Label"))
    End If

    ' The ID and label always change, but the statistics are recalculated only while Working is
    ' False.
    If Working = False Then
      PB.RefreshDailyStats()
    End If

  End Sub

  Private Sub SendSMSMenuItem_Click(sender As Object, e As EventArgs) Handles SendSMSMenuItem.Click

    fSendSMS.ShowDialog(Me)

  End Sub

  Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click

    fReports.ShowDialog(Me)

  End Sub

  Private Sub FilterMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterMenuItem.Click

    ' The board is redrawn only when the filter dialog closes with OK.
    If fBoardFilter.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
      UpdateBoard(False, True, True, True, True)
    End If

  End Sub

  Private Sub SettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click

    If fBoardSettings.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
      ' The board is re-initialised before UpdateBoard so the redraw uses the new settings.
      PB.InitBoard()
      UpdateBoard(True, True, True, True, True)
    End If

  End Sub

  Private Sub ShowJobInfoPanelMenuItem_Click(sender As Object, e As EventArgs) Handles ShowJobInfoPanelMenuItem.Click

    ' The setting takes the inverse of the check mark and the check mark is then copied back from
    ' the setting, so both agree. The value is then written under the current user's registry hive
    ' so it persists. The next two handlers follow the same pattern.
    PB.Settings.ShowJobInfoPanel = Not ShowJobInfoPanelMenuItem.Checked
    ShowJobInfoPanelMenuItem.Checked = PB.Settings.ShowJobInfoPanel
    WriteReg("ShowJobInfoPanel", PB.Settings.ShowJobInfoPanel, "Software\BririFen 2\Board", RegistryRootTypes.HKCU)

  End Sub

  Private Sub ShowTaskInfoPopupMenuItem_Click(sender As Object, e As EventArgs) Handles ShowTaskInfoPopupMenuItem.Click

    PB.Settings.ShowTaskInfoPopup = Not ShowTaskInfoPopupMenuItem.Checked
    ShowTaskInfoPopupMenuItem.Checked = PB.Settings.ShowTaskInfoPopup
    WriteReg("ShowTaskInfoPopup", PB.Settings.ShowTaskInfoPopup, "Software\BririFen 2\Board", RegistryRootTypes.HKCU)

  End Sub

  Private Sub ShowPreviewPhotosMenuItem_Click(sender As Object, e As EventArgs) Handles ShowPreviewPhotosMenuItem.Click

    PB.Settings.ShowPhotoPreviews = Not ShowPreviewPhotosMenuItem.Checked
    ShowPreviewPhotosMenuItem.Checked = PB.Settings.ShowPhotoPreviews
    WriteReg("ShowPreviews", PB.Settings.ShowPhotoPreviews, "Software\BririFen 2\Board", RegistryRootTypes.HKCU)

  End Sub

  Private Sub butBackPeriodMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butBackPeriod.MouseUp

    ' Moves back by a whole period, passing minus PeriodLength as the offset from PeriodStart (−7
    ' for a seven-day period).
    DateShift(PB.PeriodStart, -1 * PB.PeriodLength, PB.PeriodLength, True, False)

  End Sub

  Private Sub butBackDay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butBackDay.MouseUp

    DateShift(PB.PeriodStart, -1, PB.PeriodLength, True, False)

  End Sub

  Private Sub butToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butToday.Click

    ' Uses yesterday as the base with an offset of one, rather than today with zero, so this call
    ' has the same shape as the next-day button.
    DateShift(Now.AddDays(-1), 1, PB.PeriodLength, True, False)

  End Sub

  ' Show date picker when drop down button clicked
  Private Sub butCalendarDropdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalendarDropdown.Click

    If calPicker.Visible Then
      calPicker.Visible = False
    Else
      ' Places the picker half its width to the left of AbsoluteX for butToday, just below that
      ' button. The division gives a Double that is converted implicitly to the Integer
      ' coordinate.
      calPicker.Location = New Point(AbsoluteX(butToday, True) - calPicker.Width / 2, AbsoluteY(butToday, False) + butToday.Height)
      ' Opens on the first day of the displayed period.
      calPicker.SetDate(PB.PeriodStart)
      calPicker.Visible = True
      calPicker.Focus()
    End If

  End Sub

  Private Sub calPicker_DateSelected(selectedDate As Date) Handles calPicker.DateSelected

    ' The only DateShift call here with offset zero and the last flag True; the picked date is
    ' used as the base as it stands.
    DateShift(selectedDate, 0, PB.PeriodLength, True, True)

  End Sub

  ' Hide the date picker when it loses focus
  Private Sub calPicker_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles calPicker.Leave

    calPicker.Visible = False

  End Sub

  Private Sub butNextDay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butNextDay.MouseUp

    DateShift(PB.PeriodStart, 1, PB.PeriodLength, True, False)

  End Sub

  Private Sub butNextPeriod_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butNextPeriod.MouseUp

    ' Moves forward from PeriodEnd by one, whereas the back-period button subtracts a period
    ' length from PeriodStart.
    DateShift(PB.PeriodEnd, 1, PB.PeriodLength, True, False)

  End Sub

  Private Sub butChangeView_Click(sender As Object, e As EventArgs) Handles butChangeView.Click

    ViewMenu.Show(butChangeView, 0, butChangeView.Bottom)

  End Sub

  Private Sub ViewMenuItem_Click(sender As Object, e As EventArgs) Handles View1DayMenuItem.Click, View2DaysMenuItem.Click, View3DaysMenuItem.Click, View1WMenuItem.Click,
                                                                          View2WMenuItem.Click, View3WMenuItem.Click

    ' Each view menu item carries its view number in Tag. The late-bound sender.tag relies on
    ' Option Strict being off.
    Dim iView = ToInt(sender.tag)
    ChangeView(iView)

  End Sub

  Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click

    ' Sends the RefreshBoard message before this form redraws everything and updates its popup
    ' view.
    BroadcastMessage("RefreshBoard", 0)
    UpdateBoard(True, True, True, True, True)
    UpdatePopupView()

  End Sub

  Private Sub butSync_Click(sender As Object, e As EventArgs) Handles butSync.Click

    fSync.StartSync(Me, False, True)
    UpdatePopupView()

  End Sub

  Private Sub butSearch_Click(sender As System.Object, e As System.EventArgs) Handles butSearch.Click

    ' Closes only when the search list is showing and no job detail covers it; while a job is
    ' open, the click shows the search popup again.
    If PB.SearchPanelOpened And PB.JobInfoPanelOpened = False Then
      CloseJobPanel(False)
    Else
      ShowSearchPopup()
    End If

  End Sub

  Private Sub lstSearchField_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstSearchField.SelectedIndexChanged

    ' Blank or translated "Any Field" turns autocomplete off, since there is no single column to
    ' suggest from.
    If lstSearchField.Text = "" Or lstSearchField.Text = Translate("Any Field") Then
      txtSearch.AutoCompleteMode = AutoCompleteMode.None
    Else
      Dim sFieldName = GetJobSearchFieldName(lstSearchField.Text)
      ' For date fields, suggestions come from CONVERT style 106 (dd mon yyyy text), aliased back
      ' to the field name so the suggestion column keeps that name.
      If sFieldName.Contains("Date") Then
        SetAutoCompleteField(txtSearch, "CONVERT(varchar(15)," & sFieldName & ",106) AS [" & sFieldName & "]", "Jobs", SQLWhereFixed, sFieldName, AutoCompleteMode.SuggestAppend)
      ElseIf sFieldName <> "" Then
        SetAutoCompleteField(txtSearch, sFieldName, "Jobs", SQLWhereFixed, "", AutoCompleteMode.SuggestAppend)

      End If
    End If

  End Sub

  Private Sub txtSearch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown

    If e.KeyCode = Keys.Enter Then
      ' Searches by the list's SelectedValue, not its display text.
      PB.SearchBoard(txtSearch.Text, lstSearchField.SelectedValue)

    ElseIf e.KeyCode = Keys.Escape Then
      CloseJobPanel(False)

    End If

  End Sub

  Private Sub butBackToSearch_Click(sender As Object, e As EventArgs) Handles butBackToSearch.Click

    ' The panel flags are reset before the slide, so code that runs during it sees the search
    ' state.
    PB.JobInfoPanelOpened = False
    PB.JobInfoJobID = 0
    PB.SearchPanelOpened = True

    ' Unless the mask already covers the area, the results are hidden while panJobInfo eases out;
    ' either way they end up visible with the mask hidden.
    If Not picJobInfoMask.Visible Then
      panSearchResults.Visible = False
    End If

    Easing(panJobInfo, EasingEffect.Right, panRight.Width, 5, 0, 0)

    panSearchResults.Visible = True
    picJobInfoMask.Visible = False

  End Sub

  Public Sub SearchTile_Click(SourceTile As SearchTile)

    ' Tiles with an ID of zero or less do nothing.
    If SourceTile.ID > 0 Then
      PB.JobInfoPanelOpened = True
      PB.SetJobInfo(SourceTile.ID, True)
      SetJobInfoSearchMask()
      Easing(panJobInfo, EasingEffect.Left, panRight.Padding.Left, 5, 1, 0)
    End If

  End Sub

  Private Sub butClosePanel_Click(sender As Object, e As EventArgs) Handles butClosePanel.Click

    ClosePanel(False)

  End Sub

  Private Sub butTabJobs_Click(sender As Object, e As EventArgs) Handles butTabJobs.Click

    OpenPanel("Jobs")

  End Sub

  Private Sub butTabTracker_Click(sender As Object, e As EventArgs) Handles butTabTracker.Click

    OpenPanel("Tracker")

  End Sub

  Private Sub butTabForms_Click(sender As Object, e As EventArgs) Handles butTabForms.Click

    OpenPanel("eForms")

  End Sub

  Private Sub butTabDock_Click(sender As Object, e As EventArgs) Handles butTabDock.Click

    OpenPanel("Dock")

  End Sub

  Private Sub splitMain_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitMain.SplitterMoved

    ' Passes 0.3 and 0.8 as the bounds for the splitter position.
    ValidateSplitterMove(splitMain, e, 0.3, 0.8)

  End Sub

  Public Sub OpenPanel(Optional sOpenFormKey As String = "Jobs")

    Dim OpenForm As Form = Nothing

    ' The layout changes only on the first open: the small legend, a full-height right panel and
    ' the expanded second split panel. ClosePanel reverses these.
    If PB.PanelOpened = False Then
      Legend.SmallMode = True
      panRight.Height = splitMain.Height
      PB.RefreshLegend(False)
      splitMain.Panel2Collapsed = False
    End If
    PB.PanelOpened = True

    ' Every tab is deselected first, and the Select Case then selects one. The loop cast requires
    ' each control in panPlannerTopTabs to be a MetroButton.
    For Each c As MetroButton In panPlannerTopTabs.Controls
      c.Selected = False
    Next

    ' Any tab other than OVERVIEW closes an open job overview.
    If UCase(sOpenFormKey) <> "OVERVIEW" Then
      If (PB.OverviewJobID > 0) Then
        fBoardJobOverview.Close()
      End If
    End If

    ' Resets the panel filters. Setting CheckState in code raises no Click, so PlannerFlags_Click
    ' is called directly to refresh each tooltip to the "YES OR NO" text.
    lstJobStatus.SelectedIndex = 0

    chkInWorkshop.CheckState = CheckState.Indeterminate
    PlannerFlags_Click(chkInWorkshop, Nothing)

    chkFastTrack.CheckState = CheckState.Indeterminate
    PlannerFlags_Click(chkFastTrack, Nothing)

    chkAuthorised.CheckState = CheckState.Indeterminate
    PlannerFlags_Click(chkAuthorised, Nothing)

    Select Case UCase(sOpenFormKey)
      Case "JOBS"
        OpenForm = fBoardJobs
        OpenForm.Tag = "Jobs"

        ' The find bar is shown only when UserAccess is F or L.
        panFind.Visible = UserAccess = "F" Or UserAccess = "L"
        butTabJobs.Selected = True
      Case "TRACKER"
        OpenForm = fBoardTracker
        OpenForm.Tag = "Tracker"

        panFind.Visible = UserAccess = "F" Or UserAccess = "L"
        butTabTracker.Selected = True
      Case "OVERVIEW"
        ' OpenForm is still Nothing here, so this case always picks fBoardJobs and selects no tab.
        If OpenForm Is Nothing Or OpenForm IsNot fBoardTracker Then
          OpenForm = fBoardJobs
        End If
        panFind.Visible = False
      Case "EFORMS"
        ' Builds the dashboard address from the client hash and the job display limit. A new
        ' embedded browser form is created on each call, so it always differs from PanelForm and
        ' replaces it.
        Dim eFormsUrl = NetFunctions.PrepareURL("https://forms.eformshub.example/views/dashboard.php?client_hash=" & Client.Hash & "&pageLimit=" & PB.Settings.JobDisplayLimit, Nothing, False)
        OpenForm = Browser.NewEmbedInstance(eFormsUrl, AddressOf Browser.CallbackActions, "")
        OpenForm.Tag = "eForms"

        panFind.Visible = UserAccess = "F" Or UserAccess = "L"
        butTabForms.Selected = True
      Case "DOCK"
        OpenForm = fBoardDock
        panFind.Visible = False
        butTabDock.Selected = True
      ' An unknown key closes the hosted form. OpenForm stays Nothing, so hosting is skipped while
      ' PanelOpened stays True.
      Case Else
        If PB.PanelForm IsNot Nothing Then
          PB.PanelForm.Close()
          PB.PanelForm = Nothing
        End If
        panFind.Visible = False
    End Select

    ' Re-hosting happens only when the chosen form differs from the current one, so reopening the
    ' active tab keeps its form and state.
    If OpenForm IsNot Nothing And OpenForm IsNot PB.PanelForm Then

      If PB.PanelForm IsNot Nothing Then
        PB.PanelForm.Close()
      End If

      PB.PanelForm = OpenForm

      With PB.PanelForm
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; WinForms raises an error otherwise.
        .TopLevel = False
        .FormBorderStyle = FormBorderStyle.None
        .Dock = DockStyle.Fill

        panPanel.Controls.Add(PB.PanelForm)

        .Show()

        ' Reapplies any stored find filter to the newly hosted form.
        If PB.PanelFindSQL <> "" Then
          FilterPanelView()
        End If

      End With
    End If

    butPanel.Selected = True

  End Sub

  Public Sub ClosePanel(Optional OnlyCloseForms As Boolean = False)

    ' With OnlyCloseForms True, the forms close and PanelOpened is cleared but the split and
    ' legend layout stay as they are.
    PB.PanelOpened = False
    If (PB.OverviewJobID > 0) Then
      fBoardJobOverview.Close()
    End If
    If PB.PanelForm IsNot Nothing Then
      PB.PanelForm.Close()
      PB.PanelForm = Nothing
    End If

    If Not OnlyCloseForms Then

      splitMain.Panel2Collapsed = True
      Legend.SmallMode = PB.Settings.SmallMode
      ' Unlike OpenPanel, the right panel leaves room for the full-size legend below it.
      panRight.Height = splitMain.Height - Legend.Height
      PB.RefreshLegend(False)
      panFind.Visible = False

      butPanel.Selected = False

    End If

  End Sub

  Public Sub FilterPanelView()

    ' "Any Field" filters on JobNum.
    Dim sFilterBy = GetJobSearchFieldName(lstFind.Text)
    If lstFind.Text = Translate("Any Field") Then
      sFilterBy = "JobNum"
    End If

    If TypeOf PB.PanelForm Is fBoardJobs Then
      fBoardJobs.UpdateSQLWhere(PB.PanelFindSQL, sFilterBy, False)

    ElseIf TypeOf PB.PanelForm Is fBoardTracker Then
      fBoardTracker.UpdateSQLWhere(PB.PanelFindSQL, sFilterBy, False)

    ElseIf TypeOf PB.PanelForm Is fBrowser Then
      ' For the browser panel, the find SQL is URI-escaped before it is placed inside the
      ' double-quoted script argument, so quotes in the SQL cannot end that literal early.
      Browser.ExecuteScript(DirectCast(PB.PanelForm, fBrowser).WB, "populateTableData(""" & Uri.EscapeDataString(PB.PanelFindSQL) & """)")

    End If

  End Sub

  Private Sub lstFind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFind.SelectedIndexChanged

    Dim sFieldName = GetJobSearchFieldName(lstFind.Text)

    ' Date fields swap in the date pane. Other named fields get autocomplete and the text pane,
    ' and an empty field name leaves both panes unchanged.
    If sFieldName.Contains("Date") Then
      panFindDate.Visible = True
      panFindContains.Visible = False
    ElseIf sFieldName <> "" Then
      SetAutoCompleteField(txtFind, sFieldName, "Jobs", SQLWhereFixed, "", AutoCompleteMode.SuggestAppend)

      panFindContains.Visible = True
      panFindDate.Visible = False
    End If

  End Sub

  Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown

    If e.KeyCode = Keys.Enter Then
      ' Enter reuses the Find button handler, passing the KeyEventArgs as its EventArgs.
      butFind_Click(sender, e)
    End If

  End Sub

  Private Sub PlannerFlags_Click(sender As Object, e As EventArgs) Handles chkInWorkshop.Click, chkFastTrack.Click, chkAuthorised.Click

    Dim sText As String = ""
    ' The tooltip shows the checkbox caption followed by its translated tri-state value;
    ' sender.Text is late-bound.
    Select Case DirectCast(sender, CheckBox).CheckState
      Case CheckState.Checked
        sText = sender.Text & ": " & Translate("YES")
      Case CheckState.Unchecked
        sText = sender.Text & ": " & Translate("NO")
      Case CheckState.Indeterminate
        sText = sender.Text & ": " & Translate("YES OR NO")
    End Select

    TooltipControls.SetToolTip(sender, sText)

  End Sub

End Class

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
