' Handles dragging one task onto another on the planning board, and builds the employee and task
' right-click menus. The drop handler finds where the dropped task lands: right after the end of
' the target task, or in its place when the target is replaced. It re-adds the task through
' PBFunc.AddTaskToBoard, which collects displaced positions in a dictionary; those tasks are then
' shifted forward and the affected columns and side panels are refreshed. The menu builders set
' each item's visibility and text from the user's access codes, the time-logging setting and the
' selection held by PB, then show the menu at the cursor. The click handlers act on PB.SelectedRow
' or PB.SelectedTaskElement, so they depend on the selection that existed when the menu opened.
Imports PPControls
Imports XsysConverter

Partial Public Class fBoard
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Moves, adds or replaces a task when SourceTaskElement is dropped on TargetTaskElement. With
	''' Ctrl held, the target can be replaced and its notes and time logs carried over to the
	''' source.
	''' </summary>
	Private Sub Board_Task_TaskDrop(SourceTaskElement As TaskElement, TargetTaskElement As TaskElement, e As System.Windows.Forms.DragEventArgs) Handles Board.Task_TaskDrop
		Dim targetNewDayDate As Date
		Dim sourceNewPos As Decimal
		Dim mergeTasks As Boolean
		Dim addedTaskID As Long

		CloseAllPopups(False)

		' Nothing on the board changes unless PB accepts this source and target pair.
		If PB.ValidDrop(SourceTaskElement, TargetTaskElement, Nothing, -1) Then
			Dim targetDate As Date
			Dim targetPos As Decimal
			' For an overhang element, the date, position and hours are read from the stored Board
			' record rather than from the element, so the end is computed from the task's saved
			' start.
			If TargetTaskElement.Overhang Then
				Dim tb As DataTable = DBM.OpenTable("*", "Board", "ID=" & TargetTaskElement.ID, "")
				If tb.Rows.Count = 1 Then
					targetDate = cConverter.ToDate(tb.Rows(0).Item("DateEntry"), "yyyy-MM-dd")
					targetPos = cConverter.ToDec(tb.Rows(0).Item("Pos"), -1)
					' GetEndOfTask fills targetNewDayDate and sourceNewPos, which are otherwise
					' unassigned, with the day and position where the target task ends. That point
					' becomes the drop slot for the source.
					PBFunc.GetEndOfTask(targetDate, targetPos, cConverter.ToDec(tb.Rows(0).Item("ExpectedHours"), -1), targetNewDayDate, sourceNewPos, 0)
				Else
					' Any row count other than exactly one aborts the drop before any element is
					' changed.
					Msg(Translate("Failed to retrieve the record of the target task element! It may have been moved or deleted."), Translate("Target Task Doesn't Exist"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
					Exit Sub
				End If
			Else
				targetDate = TargetTaskElement.DayDate
				targetPos = TargetTaskElement.Pos
				PBFunc.GetEndOfTask(targetDate, targetPos, TargetTaskElement.Hours, targetNewDayDate, sourceNewPos, 0)
			End If

			' Captured before any change so the target column can be refreshed at the end. It is
			' replaced only when an overhang target is swapped for its main element.
			Dim targetParent As RowColumn = TargetTaskElement.Parent
			' Filled by AddTaskToBoard with the task positions it displaced, then handed to
			' ShiftTasksForward once all additions are done.
			Dim arUpdatedTaskPositions As New Dictionary(Of String, String)

			' The original ID, parent and date are kept to restore the parent for the merge prompt
			' and to detect later whether the task actually moved.
			Dim sourceID As Long = SourceTaskElement.ID
			Dim sourceParentID As Long = SourceTaskElement.ParentID
			Dim sourceDate As Date = SourceTaskElement.DayDate

			' Change the parentID of the board element (not the board table)
			SourceTaskElement.ParentID = TargetTaskElement.ParentID
			SourceTaskElement.DayDate = targetNewDayDate

			' A KeyState of exactly 8 means the Ctrl key alone was held when the task was dropped.
			If e.KeyState = 8 Then
				Dim bSourceLocked = cConverter.ToBool(DBM.GetFieldValue("IsLocked", "SubTasks", "ID=" & SourceTaskElement.TaskID, ""))
				Dim bTargetLocked = cConverter.ToBool(DBM.GetFieldValue("IsLocked", "SubTasks", "ID=" & TargetTaskElement.TaskID, ""))

				' Replacement is offered only when neither subtask is locked and both elements
				' belong to the same job.
				If Not bSourceLocked And Not bTargetLocked And SourceTaskElement.JobID = TargetTaskElement.JobID Then
					If Msg(Translate("Do you want to replace this task with the one you just dropped?") & vbCrLf & Translate("The notes and time logs will be retained") & ".", "", MsgIcon.Question, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
						mergeTasks = True
						If TargetTaskElement.Overhang Then
							' The collection is indexed from 1, so this takes the first element
							' with that ID. Its parent is the column that will actually lose the
							' task.
							TargetTaskElement = Board.GetTasksByID(TargetTaskElement.ID, -1, -1, -1)(1)
							targetParent = TargetTaskElement.Parent
						End If
						' A replacement takes the target's own start date and position instead of
						' the slot after its end.
						SourceTaskElement.DayDate = targetDate
						sourceNewPos = targetPos
						PB.RemoveTask(TargetTaskElement, False, False)
					End If
				End If
			End If

			' An ID of 0 means the element is not on the board yet. AddTaskToBoard then creates
			' the record and returns its new ID.
			If sourceID = 0 Then
				addedTaskID = PBFunc.AddTaskToBoard(0, SourceTaskElement, sourceNewPos, arUpdatedTaskPositions)
				If PB.PanelOpened Then
					If PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRow(Nothing, SourceTaskElement.JobID)
					If SourceTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
				End If
			Else
				If Not mergeTasks Then
					' Dropping a different board entry of the same job and task triggers the merge
					' prompt. The source parent is put back temporarily so the prompt sees where
					' the task came from, and any answer other than "No" ends the drop here.
					If TargetTaskElement.TaskID = SourceTaskElement.TaskID And TargetTaskElement.JobID = SourceTaskElement.JobID And TargetTaskElement.ID <> sourceID Then
						SourceTaskElement.ParentID = sourceParentID
						If PB.WantToMergeTasks(SourceTaskElement, TargetTaskElement) <> "No" Then
							Exit Sub
						End If
						SourceTaskElement.ParentID = TargetTaskElement.ParentID
					End If
				End If

				' Tag shows which view the element came from. Elements from the job info, dock or
				' overview views are removed from the board by ID first and then re-added, and
				' their originating view is refreshed.
				If SourceTaskElement.Tag = "JobInfo" Then
					Board.RemoveTaskByID(sourceID)
					PBFunc.AddTaskToBoard(sourceID, SourceTaskElement, sourceNewPos, arUpdatedTaskPositions)
				ElseIf SourceTaskElement.Tag = "Dock" Then
					Dim oldSourceTaskParent As JobRowColumn = SourceTaskElement.Parent
					Board.RemoveTaskByID(sourceID)
					PBFunc.AddTaskToBoard(sourceID, SourceTaskElement, sourceNewPos, arUpdatedTaskPositions)
					fBoardDock.RefreshJobRow(sourceID, oldSourceTaskParent, 0)
				ElseIf SourceTaskElement.Tag = "Overview" Then
					Board.RemoveTaskByID(sourceID)
					PBFunc.AddTaskToBoard(sourceID, SourceTaskElement, sourceNewPos, arUpdatedTaskPositions)
					fBoardJobOverview.RefreshCurrentView()
				Else
					' For an overhang source, the main element is fetched and given the new date
					' and parent again, because the overhang copy is not the one that gets
					' re-added.
					If SourceTaskElement.Overhang Then
						SourceTaskElement = Board.GetTasksByID(sourceID, -1, -1, -1)(1)
						SourceTaskElement.DayDate = targetNewDayDate
						SourceTaskElement.ParentID = TargetTaskElement.ParentID
					End If
					Dim oldSourceTaskParent As RowColumn = SourceTaskElement.Parent
					PBFunc.AddTaskToBoard(sourceID, SourceTaskElement, sourceNewPos, arUpdatedTaskPositions)

					' The old column is refreshed only when it differs from the target column,
					' since the target column is refreshed below anyway.
					If oldSourceTaskParent IsNot targetParent Then
						PB.RefreshRowColumn(oldSourceTaskParent, True, Nothing, Nothing)
					End If
					If PB.PanelOpened Then
						If PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRowStatus(Nothing, SourceTaskElement.JobID)
						If SourceTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
					End If
				End If
			End If

			If mergeTasks Then
				If addedTaskID = 0 Then addedTaskID = sourceID
				' Source notes come first, joined by a line break only when they are not empty.
				' For example, source "A" with empty target notes gives "A" plus a line break,
				' which the trim reduces to "A".
				Dim notes As String = SourceTaskElement.Notes & IIf(SourceTaskElement.Notes <> "", vbCrLf, "") & TargetTaskElement.Notes
				cConverter.TrimEnd(notes, vbCrLf)
				' Time logs that pointed to the removed target record are moved to the record that
				' stays.
				DBM.ExecuteNonQuery("UPDATE TimeLogTasks SET BoardID=" & addedTaskID & " WHERE BoardID=" & TargetTaskElement.ID, True, True)
				' Single quotes are doubled so the notes fit inside the SQL string literal.
				DBM.ExecuteNonQuery("UPDATE Board SET Notes='" & notes.Replace("'", "''") & "' WHERE ID=" & addedTaskID, True, True)
			End If

			PBFunc.ShiftTasksForward(arUpdatedTaskPositions)
			' If the target column reports no refresh and the task ends on a later day than the
			' target started, the next column of the same row (Index + 1) is refreshed instead.
			' This happens only when the row has more columns than the target's index.
			If Not PB.RefreshRowColumn(targetParent, True, Nothing, Nothing) Then
				If targetNewDayDate > targetDate Then
					Dim parentRow As Row = Board.RowByID(targetParent.ParentID)
					If parentRow.ColumnCount > targetParent.Index Then
						PB.RefreshRowColumn(parentRow.Column(targetParent.Index + 1), True, Nothing, Nothing)
					End If
				End If
			End If

			' A newly added task is fetched by its new ID. The same-task merge prompt is offered
			' here because a new task had no ID at the earlier check.
			If addedTaskID > 0 Then
				SourceTaskElement = Board.GetTasksByID(addedTaskID, -1, -1, -1)(1)
				If Not mergeTasks And TargetTaskElement.TaskID = SourceTaskElement.TaskID And TargetTaskElement.JobID = SourceTaskElement.JobID And TargetTaskElement.ID <> sourceID Then
					If PB.WantToMergeTasks(SourceTaskElement, TargetTaskElement) <> "No" Then
						Exit Sub
					End If
				End If
			Else
				SourceTaskElement = Board.GetTasksByID(sourceID, -1, -1, -1)(1)
			End If

			If PB.JobInfoJobID = SourceTaskElement.JobID Then
				PB.SetJobInfo(0, False)
			End If

			' BoardChanged is raised only when the date or parent actually differs from the values
			' captured before the drop.
			If SourceTaskElement.DayDate <> sourceDate Or SourceTaskElement.ParentID <> sourceParentID Then
				PB.BoardChanged(SourceTaskElement.DayDate, sourceDate, True)
			End If

			' A simulated left click selects the moved task again.
			Board_Task_MouseDown(SourceTaskElement, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
		End If
	End Sub

	Private Sub Legend_ToggleClick(value As String) Handles Legend.ToggleClick
		' Toggle the value
		Legend.ToggleValue = IIf(Legend.ToggleValue = Translate("P"), Translate("A"), Translate("P"))
		' Refresh the Legend
		PB.RefreshLegend(False)
	End Sub

	''' <summary>
	''' Users with access "N" get no menu. On the dock row, only Properties is shown, and only when
	''' management access is not "N".
	''' </summary>
	Private Sub ShowEmployeeContextMenu()
		If UserAccess <> "N" Then
			If PB.SelectedRow.IsDock Then
				If UA.Management = "N" Then Exit Sub
				For Each mi In EmployeeContextMenu.Items
					mi.Visible = False
				Next
				PropertiesToolStripMenuItem.Visible = True
			Else
				' A row with a non-transparent block colour is treated as being on an NC task.
				' That choice decides whether clock-on or clock-off NC items appear.
				Dim bIsNcTask = PB.SelectedRow.BlockColor <> Color.Transparent

				For Each mi In EmployeeContextMenu.Items
					mi.Visible = True
				Next

				AttendanceNotesMenuItem.Visible = UA.Management = "F" Or UA.Management = "L" Or UA.Planning = "F"

				PropertiesToolStripMenuItem.Visible = UA.Management <> "N"

				If TimeLogEnabled Then
					' A bold row title is treated as clocked on, so clock-off is offered. The Tag
					' "ON" or "OFF" is what the click handler passes to ClockAttendance.
					If PB.SelectedRow.TitleBold Then
						ClockAttendanceMenuItem.Text = Translate("Clock-Off Attendance")
						ClockAttendanceMenuItem.Tag = "OFF"
						ClockAttendanceMenuItem.Image = My.Resources.stoprecord
					Else
						ClockAttendanceMenuItem.Text = Translate("Clock-On Attendance")
						ClockAttendanceMenuItem.Tag = "ON"
						ClockAttendanceMenuItem.Image = My.Resources.record
					End If
				End If

				' The NC task submenu appears only when it has entries, so an empty list hides it.
				NCTaskMenuItem.Visible = TimeLogEnabled And Not bIsNcTask And NCTaskMenuItem.HasDropDownItems
				ClockoffNCTaskMenuItem.Visible = TimeLogEnabled And bIsNcTask
				ClockAttendanceMenuItem.Visible = TimeLogEnabled
			End If

			' Management access "L" or "F" always sees stats; other users see them unless the
			' setting disables them.
			EmployeeStatsMenuItem.Visible = UserAccess = "L" Or UserAccess = "F" Or Not PB.Settings.DisableEmployeeStats

			EmployeeContextMenu.Show(Me, Me.PointToClient(Cursor.Position))
		End If
	End Sub
	Private Sub EmployeeContextMenu_Opened(sender As Object, e As EventArgs) Handles EmployeeContextMenu.Opened
		' The separator follows the Properties item so it never sits alone at the menu's end.
		EmployeeMenuSeperator.Visible = PropertiesToolStripMenuItem.Visible
	End Sub
	Private Sub EmployeeStatsMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeeStatsMenuItem.Click
		PB.OpenEmployeeDetails()
	End Sub
	Private Sub ClockAttendanceMenuItem_Click(sender As Object, e As EventArgs) Handles ClockAttendanceMenuItem.Click
		PB.ClockAttendance(PB.SelectedRow, ClockAttendanceMenuItem.Tag)
	End Sub
	Private Sub AttendanceNotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttendanceNotesMenuItem.Click
		PB.OpenEmployeeAttendanceNotes()
	End Sub
	''' <summary>
	''' This handler has no Handles clause, so it takes effect only where it is attached with
	''' AddHandler. The item's Tag holds the NC task ID as a Long.
	''' </summary>
	Private Sub NCTaskSubMenuItem_Click(sender As Object, e As EventArgs)
		PB.ClockOnNCTask(cConverter.ToLng(sender.Tag), PB.SelectedRow)
	End Sub
	Private Sub ClockoffNCTaskMenuItem_Click(sender As Object, e As EventArgs) Handles ClockoffNCTaskMenuItem.Click
		PB.ClockOffNCTask(PB.SelectedRow)
	End Sub
	Private Sub PropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PropertiesToolStripMenuItem.Click
		' Only a positive result from the editor refreshes the board.
		Dim res = fEmployee.Edit(PB.SelectedRow.ID, Me)
		If res > 0 Then

			UpdateBoard(False, True, True, False, True)

		End If
	End Sub

	''' <summary>
	''' bFromSidePanel hides items that need the board itself, such as photos, push, stack and bulk
	''' delete.
	''' </summary>
	Private Sub ShowTaskContextMenu(Optional ByVal bFromSidePanel As Boolean = False)
		If UserAccess <> "N" Then
			Dim bIsMultiSelect = (PB.SelectedTasks.Count > 1)
			' These values are read from the primary selected element even when several tasks are
			' selected.
			Dim bIsTaskClockedOn = PB.SelectedTaskElement.TimeRecording
			Dim bIsTaskCompleted = PB.SelectedTaskElement.Completed
			Dim bIsAdmin = (UserAccess = "F")
			Dim bIsManagement = (UserAccess = "F" Or UserAccess = "L")

			' Show or hide Job information menu items
			DetailsMenuItem.Visible = Not bIsMultiSelect
			PhotosMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			JobNotesMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			JobDetailsMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			JobFormsMenuItem.Visible = Client.Features.eForms And UA.Forms <> "N"
			JobOverviewMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			JobStatusReportMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel And UA.Jobs <> "N"
			JobMenuItem.Visible = UA.Jobs <> "N" And Not bIsMultiSelect And Not bFromSidePanel

			' Show FormsMenu items
			If Not bIsMultiSelect And Client.Features.eForms And UA.Forms <> "N" And eForms.FormsHeadersData IsNot Nothing Then
				UpdateTaskFormsMenu()
				eFormsMenuItem.Visible = eFormsMenuItem.HasDropDownItems
			Else
				eFormsMenuItem.Visible = False
			End If

			ClockTaskMenuItem.Visible = TimeLogEnabled And Not bIsMultiSelect And Not bIsTaskCompleted
			MarkAsCompletedMenuItem.Visible = Not bIsMultiSelect And Not bIsTaskCompleted

			SendTrackMyCarMenuItem.Visible = Not bIsMultiSelect And Client.Features.TrackMyCar And UA.SMS <> "N"
			ReadyForPickupMenuItem.Visible = Not bIsTaskClockedOn And bIsManagement

			If Not bIsTaskClockedOn And bIsManagement Then
				' The check marks are read from the database each time the menu opens, so they
				' reflect the job's current flags.
				InWorkshopMenuItem.Checked = cConverter.ToBool(DBM.GetFieldValue("IsIn", "Jobs", "ID=" & PB.SelectedTaskElement.JobID, ""))
				ReadyForPickupMenuItem.Checked = cConverter.ToBool(DBM.GetFieldValue("IsReadyForPickup", "Jobs", "ID=" & PB.SelectedTaskElement.JobID, ""))
			End If

			If bIsManagement Then
				SendTrackMyCarMenuItem.Checked = cConverter.ToBool(DBM.GetFieldValue("TrackMyCarSMS", "EventStatus", "JobID=" & PB.SelectedTaskElement.JobID, ""))
			End If

			If TimeLogEnabled AndAlso Not bIsMultiSelect And Not bIsTaskCompleted Then
				If bIsTaskClockedOn Then
					' Clock-off
					ClockTaskMenuItem.Text = Translate("Clock-Off")
					ClockTaskMenuItem.Image = My.Resources.stoprecord
					ClockTaskMenuItem.Tag = "OFF"
					MarkAsCompletedMenuItem.Text = Translate("Clock-Off and Mark Completed")
					MarkAsCompletedMenuItem.Image = My.Resources.stoprecord
				Else
					'Clock-on
					If Format(PB.SelectedTaskElement.DayDate, "yyyy-MM-dd") = Format(Now, "yyyy-MM-dd") Or PB.Settings.AnytimeRecording Then
						ClockTaskMenuItem.Text = Translate("Clock-On")
						ClockTaskMenuItem.Image = My.Resources.record
						ClockTaskMenuItem.Tag = "ON"
					Else
						' Limit clock-on to today's date only
						ClockTaskMenuItem.Visible = False
					End If
					MarkAsCompletedMenuItem.Text = Translate("Mark as Completed")
					MarkAsCompletedMenuItem.Image = My.Resources.apply
				End If
			End If
			UpdateTaskFlagsMenu(False)

			ManageFlagsMenuItem.Enabled = UA.Management = "F"

			SplitMenuItem.Visible = Not bIsTaskCompleted And Not bIsMultiSelect And bIsManagement
			MergeSelectedTasksMenuItem.Visible = bIsMultiSelect And Not bFromSidePanel And bIsManagement

			' An overhang element on the board offers "Auto Split" instead of a plain split.
			If Not bFromSidePanel And PB.SelectedTaskElement.Overhang Then
				SplitMenuItem.Text = Translate("Auto Split")
			Else
				SplitMenuItem.Text = Translate("Split")
			End If

			' Merge stays visible only if every selected task shares the first task's job and task
			' IDs; the first mismatch hides it.
			If bIsMultiSelect Then
				Dim FirstSelTask As TaskElement = PB.SelectedTasks(1)
				Dim FirstJobID = FirstSelTask.JobID
				Dim FirstTaskID = FirstSelTask.TaskID

				For Each tskEl As TaskElement In PB.SelectedTasks
					' check if the current task is from the same job and is the same task
					If tskEl.JobID <> FirstJobID Or tskEl.TaskID <> FirstTaskID Then
						MergeSelectedTasksMenuItem.Visible = False
						Exit For
					End If
				Next
			End If

			PushAllTasksMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel And bIsManagement
			StackTasksMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel And bIsManagement
			DockMenuItem.Visible = Not bIsMultiSelect And bIsManagement

			' The Hide and Delete parent menus are admin-only ("F"). Their child items are then
			' chosen by single or multiple selection.
			HideTaskMenu.Visible = bIsAdmin
			HideTaskMenuItem.Visible = Not bIsMultiSelect
			HideSelectedTasksMenuItem.Visible = bIsMultiSelect
			HideTasksForThisJobMenuItem.Visible = Not bIsMultiSelect

			DeleteTaskMenu.Visible = bIsAdmin
			DeleteTaskMenuItem.Visible = Not bIsMultiSelect
			DeleteSelectedTasksMenuItem.Visible = bIsMultiSelect And Not bFromSidePanel
			DeleteTasksForThisJobMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			DeleteTasksForThisDayMenuItem.Visible = Not bIsMultiSelect And Not bFromSidePanel
			DeleteAdminTasksForThisJobMenuItem.Visible = Not bIsMultiSelect
			DeleteProductionTasksForThisJobMenuItem.Visible = Not bIsMultiSelect

			TaskMenuDividerDelete1.Visible = Not bIsMultiSelect
			TaskMenuDividerDelete2.Visible = Not bIsMultiSelect

			TaskContextMenu.Show(Me, Me.PointToClient(Cursor.Position))
		End If
	End Sub
	Private Sub TaskContextMenu_Opened(sender As Object, e As EventArgs) Handles TaskContextMenu.Opened
		' Each divider is shown only when at least one item in the group it separates is visible.
		TaskMenuDividerDetails.Visible = DetailsMenuItem.Visible Or PhotosMenuItem.Visible Or JobNotesMenuItem.Visible Or JobMenuItem.Visible
		TaskMenuDividerSplit.Visible = SplitMenuItem.Visible Or MergeSelectedTasksMenuItem.Visible
		TaskMenuDividerPush.Visible = PushAllTasksMenuItem.Visible Or StackTasksMenuItem.Visible Or DockMenuItem.Visible
		TaskMenuDividerRemove.Visible = HideTaskMenu.Visible Or DeleteTaskMenu.Visible

		' AndAlso keeps the board lookup from running unless the element came from the job info
		' view. The highlight is applied only when that task is on the board.
		If PB.SelectedTaskElement.Tag = "JobInfo" AndAlso Board.GetTasksByID(PB.SelectedTaskElement.ID, -1, -1, -1).Count > 0 Then
			PB.HighlightTask(PB.SelectedTaskElement.ID, Nothing, False)
		End If
	End Sub

	Private Sub DetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsMenuItem.Click
		PB.OpenTaskDetails()
	End Sub

	Private Sub PhotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotosMenuItem.Click
		PB.OpenJobDetails(PB.SelectedTaskElement.JobID, JobStartupTab.Photos)
	End Sub

	Private Sub JobDetailsMenuItem_Click(sender As Object, e As EventArgs) Handles JobDetailsMenuItem.Click
		PB.OpenJobDetails(PB.SelectedTaskElement.JobID, JobStartupTab.Details)
	End Sub

	Private Sub JobNotesMenuItem_Click(sender As Object, e As EventArgs) Handles JobNotesMenuItem.Click
		PB.OpenJobDetails(PB.SelectedTaskElement.JobID, JobStartupTab.Notes)
	End Sub

	Private Sub JobFormsMenuItem_Click(sender As Object, e As EventArgs) Handles JobFormsMenuItem.Click
		PB.OpenJobDetails(PB.SelectedTaskElement.JobID, JobStartupTab.Forms)
	End Sub
	Private Sub JobOverviewMenuItem_Click(sender As Object, e As EventArgs) Handles JobOverviewMenuItem.Click
		OpenPanel("Overview")
		fBoardJobs.ShowJobOverview(PB.SelectedTaskElement.JobID, True)
	End Sub
	Private Sub JobStatusReportMenuItem_Click(sender As Object, e As EventArgs) Handles JobStatusReportMenuItem.Click
		PrintJobStatus(PB.SelectedTaskElement.JobID)
	End Sub
	''' <summary>
	''' Sends the client hash, form header ID from the item Tag, job ID and return mode to the
	''' online service. The response is used as the URL for the browser callback.
	''' </summary>
	Private Sub FormMenuItem_Click(sender As Object, e As EventArgs)
		Dim oParameters As New Dictionary(Of String, String)
		oParameters("client_hash") = Client.Hash
		oParameters("header_id") = sender.Tag
		oParameters("job_id") = PB.SelectedTaskElement.JobID
		oParameters("return") = "url"
		Dim sURL = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getFormsData", False, oParameters, Nothing, Nothing)

		'Show the form
		Browser.CallbackActions(Nothing, Nothing, sURL)
	End Sub
	''' <summary>
	''' The flags menu is rebuilt after the dialog closes so it reflects any flags added or removed
	''' there.
	''' </summary>
	Private Sub ManageFlagsMenuItem_Click(sender As Object, e As EventArgs) Handles ManageFlagsMenuItem.Click
		fManageTasks.SelectTab(fManageTasks.tabFlags)
		fManageTasks.ShowDialog(Me)

		' Update menu
		UpdateTaskFlagsMenu(True)
	End Sub
	''' <summary>
	''' Passes slot 1 to FlagTask, with the clicked item as sender.
	''' </summary>
	Private Sub FlagTopSubMenuItem_Click(sender As Object, e As EventArgs)
		'Used when a flag sub menu item is clicked
		PB.FlagTask(sender, 1)
	End Sub
	''' <summary>
	''' Passes slot 2 to FlagTask, with the clicked item as sender.
	''' </summary>
	Private Sub FlagBottomSubMenuItem_Click(sender As Object, e As EventArgs)
		'Used when a flag sub menu item is clicked
		PB.FlagTask(sender, 2)
	End Sub
End Class
