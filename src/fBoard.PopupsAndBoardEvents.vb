' Drives the board form's popups and the board's mouse, keyboard and drag events. Task hover opens
' the info popup. A left click selects the task and then opens either the job info side panel or
' the photo strip. A right click opens the context menu. Drops reorder employee rows or place
' tasks and then refresh the affected columns. Selection, open-panel flags and the job shown are
' shared through PB. Each Show routine closes its own popup first, and the Close routines turn off
' the auto-close timers the Show routines turned on.
Imports XsysConverter
Imports PPControls

Imports System.Text.RegularExpressions
Imports System.ServiceModel
Imports Newtonsoft.Json

Imports Microsoft.Web.Services3
Imports Microsoft.Web.Services3.Messaging

Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the flag submenus for the selected task from the cached Flags table. With
    ''' bUpdateTableOnly the table is reloaded and the menus are left untouched.
    ''' </summary>
    Sub UpdateTaskFlagsMenu(Optional bUpdateTableOnly As Boolean = False)
        ' The table is read from the database, ordered by Pos, only when nothing is cached yet or
        ' a reload is requested.
        If FlagsTable Is Nothing Or bUpdateTableOnly = True Then
            FlagsTable = DBM.OpenTable("*", "Flags", , "Pos")
        End If

        If Not bUpdateTableOnly Then
            FlagTopMenuItem.DropDownItems.Clear()
            FlagBottomMenuItem.DropDownItems.Clear()

            ' Keeps flags bound to the selected task's parent through TaskID or to the task itself
            ' through SubTaskID, plus general flags where both are null. PB.SelectedTaskElement
            ' must be set before this runs.
            Dim rowsFlags As DataRow() = FlagsTable.Select("(TaskID=" & PB.SelectedTaskElement.ParentTaskID & " Or SubTaskID=" & PB.SelectedTaskElement.TaskID & ") Or (TaskID Is NULL And SubTaskID Is NULL)", "Pos")

            For Each row As DataRow In rowsFlags
                ' A 16x16 swatch filled with the flag colour serves as the menu icon, and one
                ' bitmap is shared by the top and bottom items.
                Dim i As New Bitmap(16, 16)
                G = Graphics.FromImage(i)

                Using brFlag As New SolidBrush(PBFunc.GetFlagColour(cConverter.ToStr(row("Color"))))
                    G.FillRectangle(brFlag, 0, 0, 16, 16)
                End Using
                G.Dispose()

                ' TopBottom "T" lists the flag only under the top menu and "B" only under the
                ' bottom one. An empty value lists it under both, and any other value lists it
                ' nowhere.
                Select Case cConverter.ToStr(row("TopBottom"))
                    Case "T", ""
                        ' The item name and Tag carry the flag ID, so the click handler knows
                        ' which flag was chosen.
                        Dim TopItem As New ToolStripMenuItem(cConverter.ToStr(row("Label")), i, AddressOf FlagTopSubMenuItem_Click, "FlagTopSubMenuItem" & cConverter.ToLng(row("ID")))
                        TopItem.Tag = cConverter.ToLng(row("ID"))
                        FlagTopMenuItem.DropDownItems.Add(TopItem)
                End Select

                Select Case cConverter.ToStr(row("TopBottom"))
                    Case "B", ""
                        Dim BottomItem As New ToolStripMenuItem(cConverter.ToStr(row("Label")), i, AddressOf FlagBottomSubMenuItem_Click, "FlagBottomSubMenuItem" & cConverter.ToLng(row("ID")))
                        BottomItem.Tag = cConverter.ToLng(row("ID"))
                        FlagBottomMenuItem.DropDownItems.Add(BottomItem)
                End Select
            Next

            ' A Remove entry with Tag 0 is added only when the task already carries a flag in that
            ' slot: index 1 is top and index 2 is bottom.
            If PB.SelectedTaskElement.FlagID(1) > 0 Then
                Dim TopItemRemove As New ToolStripMenuItem(mTranslate.Translate("Remove"), My.Resources.cancel, AddressOf FlagTopSubMenuItem_Click, "FlagTopRemove")
                TopItemRemove.Tag = 0
                FlagTopMenuItem.DropDownItems.Add(TopItemRemove)
            End If
            If PB.SelectedTaskElement.FlagID(2) > 0 Then
                Dim BottomItemRemove As New ToolStripMenuItem(mTranslate.Translate("Remove"), My.Resources.cancel, AddressOf FlagBottomSubMenuItem_Click, "FlagBottomRemove")
                BottomItemRemove.Tag = 0
                FlagBottomMenuItem.DropDownItems.Add(BottomItemRemove)
            End If

            ' A submenu with no matching flags and nothing to remove is hidden rather than shown
            ' empty.
            FlagTopMenuItem.Visible = FlagTopMenuItem.HasDropDownItems
            FlagBottomMenuItem.Visible = FlagBottomMenuItem.HasDropDownItems
        End If
    End Sub

    ''' <summary>
    ''' Refreshes whichever side views are open. The overview is refreshed only when a job is
    ''' chosen, and the job info panel is redrawn for its current job.
    ''' </summary>
    Public Sub UpdatePopupView()
        If PB.PanelForm Is fBoardJobs Then
            fBoardJobs.RefreshCurrentView()
            If PB.OverviewJobID > 0 Then fBoardJobOverview.RefreshCurrentView()
        End If
        If PB.JobInfoPanelOpened Then PB.SetJobInfo(0, True)
    End Sub

    ''' <summary>
    ''' Loads and slides in the job info panel for lJobID. Errors are skipped line by line, so a
    ''' failing step does not stop the rest.
    ''' </summary>
    Public Sub ShowJobInfo(lJobID As Long, Optional bForceRefresh As Boolean = True)
        On Error Resume Next

        If Not PB.Settings.ShowJobInfoPanel Then Exit Sub

        ' On first opening, the tasks tab replaces the forms tab.
        If Not PB.JobInfoPanelOpened And ActiveJobInfoTab Is butTabJobInfoForms Then
            JobInfoTab_Click(butTabJobInfoTasks, Nothing)
        End If

        ' Job data is reloaded when the panel is closed, shows another job, or the caller forces
        ' it. A call with bForceRefresh False for the job already shown only repositions the
        ' panel.
        If Not PB.JobInfoPanelOpened Or Not PB.JobInfoJobID = lJobID Or bForceRefresh Then
            ' When search results are showing, their screenshot is laid underneath so the job
            ' panel appears to slide over a still picture.
            If PB.SearchPanelOpened And Not PB.JobInfoPanelOpened Then SetJobInfoSearchMask()

            ' If the job cannot be loaded the panel stays as it was and JobInfoPanelOpened is not
            ' set.
            If Not PB.SetJobInfo(lJobID) Then Exit Sub
        End If

        With panRight
            .BringToFront()
            panJobInfo.Left = 5 * DPIScale
            .Visible = True
            ' Slides panRight in until its right edge meets the split container's right edge.
            Easing(panRight, EasingEffect.Left, splitMain.Width - panRight.Width, 1, 1)
        End With

        ' The close button is undocked and placed at the panel's left edge, anchored right.
        ' CloseJobPanel docks it right again.
        butClosePanel.Dock = DockStyle.None
        butClosePanel.Left = AbsoluteX(panRight) - AbsoluteX(butClosePanel.Parent) - butClosePanel.Width
        butClosePanel.Anchor = AnchorStyles.Right

        PB.JobInfoPanelOpened = True
    End Sub

    ''' <summary>
    ''' Shows thumbnail photos for a task above it with a pointer arrow. Any error jumps to L0 and
    ''' closes the strip.
    ''' </summary>
    Private Sub ShowPhotoStrip(ByRef oTaskElement As TaskElement)
        On Error GoTo L0
        If Not PB.Settings.ShowPhotoPreviews Then Exit Sub

        ClosePhotoStrip()

        If Not PB.SetPhotoThumbs(oTaskElement) Then Exit Sub

        Dim iScreenRight As Integer
        iScreenRight = Me.ClientRectangle.Right
        Dim TaskElementRight As Integer = AbsoluteX(oTaskElement, True)
        Dim TaskElementTop As Integer = AbsoluteY(oTaskElement)

        With panPhotos
            ' Centres the strip on the task's right edge and pulls it back inside the client area.
            ' For example, a task edge at 500 and width 300 gives Left 350, unless Right would
            ' pass the client edge.
            .Left = TaskElementRight - (.Width / 2)
            If .Right > iScreenRight Then .Left = iScreenRight - .Width
            ' The strip sits above the task, overlapping it by 2 pixels, and the arrow hangs below
            ' the strip pointing at the task.
            .Top = TaskElementTop - .Height + 2

            picArrow.Left = TaskElementRight - (picArrow.Width / 2)
            If picArrow.Right > iScreenRight Then picArrow.Left = iScreenRight - picArrow.Width
            picArrow.Top = panPhotos.Bottom

            .BringToFront()
            picArrow.BringToFront()
            .Visible = True
            picArrow.Visible = True

            ' Starts the auto-close timer; ClosePhotoStrip stops it again.
            tmrClosePopup.Enabled = True
        End With

' Normal flow also reaches L0, but then Err.Number is 0 and the strip stays open.
L0:
        If Err.Number Then ClosePhotoStrip()
    End Sub

    Private Sub ClosePhotoStrip()
        tmrClosePopup.Enabled = False
        panPhotos.Visible = False
        picArrow.Visible = False
    End Sub

    ''' <summary>
    ''' Fills and sizes the hover info popup for a task, then places it next to the task. Errors
    ''' close it again.
    ''' </summary>
    Private Sub ShowTaskInfo(ByRef oTaskElement As TaskElement)
        On Error GoTo L0
        If Not PB.Settings.ShowTaskInfoPopup Then Exit Sub

        CloseTaskInfo()

        PB.SetTaskInfo(oTaskElement)

        Dim bShowFlagsTop As Boolean = (oTaskElement.FlagText(1) <> "")
        Dim bShowFlagsBottom As Boolean = (oTaskElement.FlagText(2) <> "")

        ' Each flag bar is 21 scaled pixels when the task has that flag's text, otherwise it
        ' collapses to zero.
        panFlagTop.Height = IIf(bShowFlagsTop, 21 * DPIScale, 0)
        panFlagBottom.Height = IIf(bShowFlagsBottom, 21 * DPIScale, 0)

        ' Height is built top-down. For example, with panInfoMid.Bottom 100, scale 1 and both
        ' flags, the total is 142. Notes then start at 146 and the total becomes the notes' bottom
        ' plus 6, and the forms panel height is added last.
        Dim iTotalHeight As Integer = panInfoMid.Bottom
        If bShowFlagsTop Then iTotalHeight += panFlagTop.Height
        If bShowFlagsBottom Then iTotalHeight += panFlagBottom.Height

        If lblInfoNotes.Text <> "" Then
            lblInfoNotes.Top = iTotalHeight + 4 * DPIScale
            iTotalHeight = lblInfoNotes.Bottom + 6 * DPIScale
        End If

        If panTaskInfoForms.Height > 0 Then
            iTotalHeight += panTaskInfoForms.Height
        End If

        panTaskInfo.Height = iTotalHeight

        Dim iScreenRight As Integer
        Dim iScreenBottom As Integer
        iScreenRight = Me.ClientRectangle.Right
        iScreenBottom = Me.ClientRectangle.Bottom
        Dim TaskElementRight As Integer = AbsoluteX(oTaskElement)
        Dim TaskElementTop As Integer = AbsoluteY(oTaskElement)

        With panTaskInfo
            ' Placed at the task's absolute X, just below it. If that passes the right edge the
            ' popup is right-aligned to the client area, and if it passes the bottom it is moved
            ' above the task.
            .Left = TaskElementRight
            If .Right > iScreenRight Then .Left = iScreenRight - .Width
            .Top = TaskElementTop + oTaskElement.Height
            If .Bottom > iScreenBottom Then .Top = TaskElementTop - .Height
            .BringToFront()
            .Visible = True

            tmrCloseTooltip.Enabled = True
        End With

L0:
        If Err.Number Then CloseTaskInfo()
    End Sub

    ''' <summary>
    ''' Opens the search view in the right panel while leaving the panel itself open if it already
    ''' is.
    ''' </summary>
    Private Sub ShowSearchPopup()
        CloseAllPopups(False)

        ' If job info is showing, its panel slides right out of view and uncovers the search
        ' results, which are hidden during the animation so they are not redrawn each step.
        ' Otherwise it is parked just past the right edge.
        If PB.JobInfoPanelOpened Then
            PB.JobInfoPanelOpened = False
            panSearchResults.Visible = False
            Easing(panJobInfo, EasingEffect.Right, panRight.Width, 5, 0)
            panSearchResults.Visible = True
        Else
            panJobInfo.Left = panRight.Width
        End If

        picJobInfoMask.Visible = False

        PB.SearchPanelOpened = True

        ' The right panel slides in only when it is fully off-screen past the split container.
        If panRight.Left >= splitMain.Width Then
            With panRight
                .BringToFront()
                .Visible = True
                panSearchResults.Visible = False
                Easing(panRight, EasingEffect.Left, splitMain.Width - panRight.Width, 1, 1)
                panSearchResults.Visible = True
            End With
        End If

        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Takes a screenshot of the search results into the mask picture, freeing the previous image
    ''' first. DoEvents lets the mask paint before the job panel's slide starts.
    ''' </summary>
    Private Sub SetJobInfoSearchMask()
        If picJobInfoMask.Image IsNot Nothing Then picJobInfoMask.Image.Dispose()

        Dim bmpMask As New Bitmap(panSearchResults.Width, panSearchResults.Height)
        Dim graphMask = Graphics.FromImage(bmpMask)

        graphMask.CopyFromScreen(panSearchResults.PointToScreen(Point.Empty), Point.Empty, panSearchResults.Size)
        graphMask.Dispose()

        picJobInfoMask.Image = bmpMask
        picJobInfoMask.Visible = True

        panJobInfo.BringToFront()

        Application.DoEvents()
    End Sub

    Private Sub CloseTaskInfo()
        tmrCloseTooltip.Enabled = False
        panTaskInfo.Visible = False
    End Sub

    Private Sub CloseDateDisplay()
        panSelDate.Visible = False
        calPicker.Visible = False
    End Sub

    ''' <summary>
    ''' Slides the stats panel up until its bottom lines up with the header's height, then hides it.
    ''' </summary>
    Private Sub CloseStats()
        Easing(panStats, EasingEffect.Up, Header.Height - panStats.Height, 1, 1)
        panStats.Visible = False
    End Sub

    ''' <summary>
    ''' Slides the right panel past the form's right edge and clears both open flags and
    ''' JobInfoJobID, so the next ShowJobInfo always reloads. With bReset the search text and
    ''' results are cleared too.
    ''' </summary>
    Private Sub CloseJobPanel(Optional bReset As Boolean = False)
        ' Search results are hidden during the slide so they are not repainted at each step.
        panSearchResults.Visible = False
        Easing(panRight, EasingEffect.Right, Me.Width, 2, 2)
        panSearchResults.Visible = True

        butClosePanel.Dock = DockStyle.Right

        PB.SearchPanelOpened = False
        PB.JobInfoPanelOpened = False

        PB.JobInfoJobID = 0

        If bReset Then
            txtSearch.Text = ""
            PB.ClearSearchResults()
        End If
    End Sub

    ''' <summary>
    ''' Closes every popup and the context menu. Callers pass False to keep the right side panel
    ''' open.
    ''' </summary>
    Private Sub CloseAllPopups(Optional bCloseRightPanel As Boolean = True)
        CloseDateDisplay()
        ClosePhotoStrip()
        CloseTaskInfo()
        CloseStats()
        If bCloseRightPanel Then CloseJobPanel()

        TaskContextMenu.Hide()
    End Sub

    ''' <summary>
    ''' Highlights the tasks of jobs whose DateIn equals the clicked column's day, given as a
    ''' yyyy-MM-dd literal.
    ''' </summary>
    Private Sub Header_Column_DueInClick(SourceHeaderColumn As HeaderColumn, e As LinkLabelLinkClickedEventArgs) Handles Header.Column_DueInClick
        PB.HighlightJobTasksByCriteria("DateIn='" & cConverter.ToDateStr(SourceHeaderColumn.DayDate, "yyyy-MM-dd") & "'")
    End Sub

    ''' <summary>
    ''' Same as the due-in click, matching DateOut instead.
    ''' </summary>
    Private Sub Header_Column_DueOutClick(SourceHeaderColumn As HeaderColumn, e As LinkLabelLinkClickedEventArgs) Handles Header.Column_DueOutClick
        PB.HighlightJobTasksByCriteria("DateOut='" & cConverter.ToDateStr(SourceHeaderColumn.DayDate, "yyyy-MM-dd") & "'")
    End Sub

    Private Sub Board_Load(sender As Object, e As EventArgs) Handles Board.Load

    End Sub

    Private Sub Board_Resize(sender As Object, e As EventArgs) Handles Board.Resize
        CloseAllPopups(False)
    End Sub

    Private Sub Board_Row_MouseDown(SourceRow As Row, SourceRowColumn As RowColumn, e As MouseEventArgs) Handles Board.Row_MouseDown
        CloseTaskInfo()
        ClosePhotoStrip()
        CloseJobPanel(False)
    End Sub

    ''' <summary>
    ''' Stores a new employee order after a row title is dragged onto another row, then moves the
    ''' row on screen.
    ''' </summary>
    Private Sub Board_Row_RowDrop(SourceRow As Row, TargetRow As Row, DroppedPart As Byte) Handles Board.Row_RowDrop
        Dim ds As New DataSet
        Dim dtEmployees As DataTable
        Dim sWHERE As String
        Dim da As New OleDb.OleDbDataAdapter
        Dim iIndex As Integer
        Dim iPos As Integer = 0
        Dim iPosToUse As Integer = 0
        Dim i As Integer

        If PB.Settings.HideEmployees <> "" Then
            ' Only entries made of digits are kept from the hidden-employee setting, so the IN
            ' list holds plain numbers.
            Dim sHideIDs As String = String.Join(",", PB.Settings.HideEmployees.Split(","c).Where(Function(sID) Regex.IsMatch(sID.Trim(), "^\d+$")).Select(Function(sID) sID.Trim()))
            sWHERE = "IsDeleted=0 AND IsPlannable=1 AND IsActive=1 AND NOT E.ID IN (" & sHideIDs & ")"
        Else
            sWHERE = "IsDeleted=0 AND IsPlannable=1 AND IsActive=1"
        End If
        ds = DBM.OpenDataSet("SELECT ID,Pos,Label FROM Employees [E] WHERE " & sWHERE & " ORDER BY Pos,Label", "Employees", da)
        dtEmployees = ds.Tables(0)

        ' Renumbers Pos from 0 in display order, skipping the dragged row and recording its index.
        ' DroppedPart 1 puts the dragged row before the target and any other value after it. With
        ' A dragged onto C in A,B,C, part 1 gives B0 A1 C2 and otherwise B0 C1 A2.
        For i = 0 To dtEmployees.Rows.Count - 1
            If dtEmployees.Rows(i)("ID") = SourceRow.ID Then
                iIndex = i
            Else
                If dtEmployees.Rows(i)("ID") = TargetRow.ID Then
                    If DroppedPart = 1 Then
                        iPosToUse = iPos
                        iPos += 1
                        dtEmployees.Rows(i)("Pos") = iPos
                    Else
                        dtEmployees.Rows(i)("Pos") = iPos
                        iPos += 1
                        iPosToUse = iPos
                    End If
                Else
                    dtEmployees.Rows(i)("Pos") = iPos
                End If
                iPos += 1
            End If
        Next

        ' The dragged row takes the slot reserved for it next to the target.
        dtEmployees.Rows(iIndex)("Pos") = iPosToUse

        If ds.HasChanges() Then
            ' The command builder supplies the update command the adapter needs. Rows are written
            ' only when Pos values actually changed.
            Dim cb = New OleDb.OleDbCommandBuilder(da)
            da.Update(dtEmployees)

            Board.RowPanel.SetRow(SourceRow, iPosToUse)
        End If
    End Sub

    ''' <summary>
    ''' Places a dropped task on the target day and row. The task may be new, come from the job
    ''' info, dock or overview panels, or be moved within the board.
    ''' </summary>
    Private Sub Board_Row_TaskDrop(SourceTaskElement As TaskElement, TargetRowColumn As RowColumn, DroppedPos As Decimal) Handles Board.Row_TaskDrop
        CloseAllPopups(False)

        With PB
            Dim NTask As TaskElement = Nothing

            If .ValidDrop(SourceTaskElement, NTask, TargetRowColumn, DroppedPos) Then
                ' AddTaskToBoard fills Shifts with tasks to push later; ShiftTasksForward applies
                ' them after the placement.
                Dim Shifts As Dictionary(Of String, String) = New Dictionary(Of String, String)
                Dim bOrgInvolved As Boolean = False
                ' The original ID, row and day are kept to tell afterwards whether the task
                ' actually moved.
                Dim lTaskID As Long = SourceTaskElement.ID
                Dim lSrcTaskParentID As Long = SourceTaskElement.ParentID
                Dim dtSrcTaskDayDate As Date = SourceTaskElement.DayDate

                SourceTaskElement.DayDate = TargetRowColumn.DayDate
                SourceTaskElement.ParentID = TargetRowColumn.ParentID

                ' ID 0 marks a task not yet stored; AddTaskToBoard returns its new ID.
                If lTaskID = 0 Then
                    lTaskID = PBFunc.AddTaskToBoard(0, SourceTaskElement, DroppedPos, Shifts)

                    If PB.PanelOpened Then
                        If PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRow(Nothing, SourceTaskElement.JobID)
                        If SourceTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
                    End If
                Else
                    ' Tasks dragged from a side panel are first removed from the board by ID and
                    ' then added again at the drop position.
                    If SourceTaskElement.Tag = "JobInfo" Then
                        Board.RemoveTaskByID(lTaskID)
                        PBFunc.AddTaskToBoard(lTaskID, SourceTaskElement, DroppedPos, Shifts)
                    ElseIf SourceTaskElement.Tag = "Dock" Then
                        Dim JobRowColumnFrom As JobRowColumn = SourceTaskElement.Parent

                        Board.RemoveTaskByID(lTaskID)
                        PBFunc.AddTaskToBoard(lTaskID, SourceTaskElement, DroppedPos, Shifts)

                        ' The dock's source job row is refreshed so the task no longer shows
                        ' there.
                        fBoardDock.RefreshJobRow(lTaskID, JobRowColumnFrom)
                    ElseIf SourceTaskElement.Tag = "Overview" Then
                        Board.RemoveTaskByID(lTaskID)
                        PBFunc.AddTaskToBoard(lTaskID, SourceTaskElement, DroppedPos, Shifts)

                        fBoardJobOverview.RefreshCurrentView()
                    Else
                        ' A task moved within the board also leaves a source column that needs
                        ' redrawing.
                        bOrgInvolved = True

                        ' For a task split across columns, the element with index 1 returned by
                        ' GetTasksByID for its ID is placed instead of the piece that was dragged.
                        If SourceTaskElement.Overhang Then
                            SourceTaskElement = Board.GetTasksByID(lTaskID)(1)

                            SourceTaskElement.DayDate = TargetRowColumn.DayDate
                            SourceTaskElement.ParentID = TargetRowColumn.ParentID
                        End If

                        PBFunc.AddTaskToBoard(lTaskID, SourceTaskElement, DroppedPos, Shifts)

                        If PB.PanelOpened Then
                            If PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRowStatus(Nothing, SourceTaskElement.JobID)
                            If SourceTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
                        End If
                    End If
                End If

                PBFunc.ShiftTasksForward(Shifts)

                If bOrgInvolved Then
                    Dim SrcRowColumn As RowColumn = SourceTaskElement.Parent
                    If Not SrcRowColumn Is TargetRowColumn Then
                        .RefreshRowColumn(SrcRowColumn)
                    End If
                End If

                .RefreshRowColumn(TargetRowColumn)

                ' Job info is redrawn without a forced reload when it shows this task's job.
                If PB.JobInfoJobID = SourceTaskElement.JobID Then PB.SetJobInfo(0, False)

                ' Board change is reported only when the day or row differs from where the task
                ' started.
                If Not (TargetRowColumn.DayDate = dtSrcTaskDayDate And TargetRowColumn.ParentID = lSrcTaskParentID) Then
                    PB.BoardChanged(TargetRowColumn.DayDate, dtSrcTaskDayDate)
                End If

                ' The task is looked up again after the refresh and selected through a simulated
                ' left mouse down.
                SourceTaskElement = Board.GetTasksByID(lTaskID)(1)

                Board_Task_MouseDown(SourceTaskElement, New MouseEventArgs(MouseButtons.Left, 1, Nothing, Nothing, Nothing))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Double-clicking an employee title opens that employee's stats, except for access level "N"
    ''' and dock rows.
    ''' </summary>
    Private Sub Board_RowTitle_DoubleClick(SourceRow As Row, e As EventArgs) Handles Board.RowTitle_DoubleClick
        If UserAccess <> "N" Then
            If Not SourceRow.IsDock Then EmployeeStatsMenuItem_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Board_RowTitle_MouseDown(SourceRow As Row, e As MouseEventArgs) Handles Board.RowTitle_MouseDown
        PB.SelectedRow = SourceRow
        CloseJobPanel(False)
    End Sub

    Private Sub Board_RowTitle_MouseUp(SourceRow As Row, e As MouseEventArgs) Handles Board.RowTitle_MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then ShowEmployeeContextMenu()
    End Sub

    ''' <summary>
    ''' Access level "N" opens photos only; other levels select the task and open its details.
    ''' </summary>
    Private Sub Board_Task_DoubleClick(SourceTaskElement As TaskElement, e As EventArgs) Handles Board.Task_DoubleClick
        If UserAccess = "N" Then
            PhotosToolStripMenuItem_Click(SourceTaskElement, e)
        Else
            PB.SelectedTaskElement = SourceTaskElement
            DetailsToolStripMenuItem_Click(SourceTaskElement, e)
        End If
    End Sub

    Private Sub Board_Task_Dragged(SourceRow As Row, SourceRowColumn As RowColumn, SourceTaskElement As TaskElement, e As GiveFeedbackEventArgs) Handles Board.Task_Dragged
        CloseTaskInfo()
    End Sub

    ''' <summary>
    ''' Enter acts as a double-click and the Apps key opens the context menu. With access "F",
    ''' Delete removes one task directly or passes several selected tasks to the bulk delete.
    ''' </summary>
    Private Sub Board_Task_KeyDown(SourceTaskElement As TaskElement, e As KeyEventArgs) Handles Board.Task_KeyDown
        If e.KeyCode = Keys.Enter Then
            Board_Task_DoubleClick(SourceTaskElement, e)
        ElseIf e.KeyCode = Keys.Apps Then
            ShowTaskContextMenu(False)
        ElseIf e.KeyCode = Keys.Delete And UserAccess = "F" Then
            If PB.SelectedTasks.Count = 1 Then
                PB.RemoveTask(SourceTaskElement)
            ElseIf PB.SelectedTasks.Count > 1 Then
                DeleteSelectedTasksMenuItem_Click(SourceTaskElement, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maintains task selection. Ctrl toggles one task in or out of a multi-selection; a plain
    ''' click replaces the selection.
    ''' </summary>
    Public Sub Board_Task_MouseDown(SourceTaskElement As TaskElement, e As MouseEventArgs) Handles Board.Task_MouseDown
        Dim I As Integer
        Dim CancelBordered As Boolean
        Dim lTaskID As Long

        lTaskID = SourceTaskElement.ID

        If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then

            ' The previous border state decides whether Ctrl adds or removes the task.
            CancelBordered = SourceTaskElement.Bordered

            PB.HighlightJobTasks(0, False, False, False)

            ' A task split across columns toggles all of its pieces together.
            If SourceTaskElement.Overhang Or SourceTaskElement.Overrun Then
                For Each Task As TaskElement In Board.GetTasksByID(lTaskID)
                    Task.Bordered = Not CancelBordered
                Next
            Else
                SourceTaskElement.Bordered = Not CancelBordered
            End If

            If CancelBordered Then
                ' The loop runs backwards from Count to 1 so that removing an entry does not shift
                ' the indexes still to be visited.
                For I = PB.SelectedTasks.Count To 1 Step -1
                    If CType(PB.SelectedTasks.Item(I), TaskElement).ID = lTaskID Then PB.SelectedTasks.Remove(I)
                Next
            Else
                PB.SelectedTasks.Add(SourceTaskElement)
                PB.SelectedTaskElement = SourceTaskElement
            End If
            Exit Sub
        End If

        ' The selection is replaced on a left click, on an unselected task, or on another task
        ' when at most one is selected. A right click inside a multi-selection keeps it, so the
        ' context menu acts on all selected tasks.
        If e.Button = MouseButtons.Left Or Not SourceTaskElement.Bordered Or (Not SourceTaskElement Is PB.SelectedTaskElement And PB.SelectedTasks.Count <= 1) Then
            ' Clicking a new task highlights its job's tasks. Clicking the same task again clears
            ' the selection before it is re-added.
            If Not PB.SelectedTaskElement Is SourceTaskElement Then
                PB.HighlightJobTasks(SourceTaskElement.JobID, True, True)
            ElseIf PB.SelectedTasks.Count > 0 Then
                PB.DeselectAllTasks()
            End If

            If SourceTaskElement.Overhang Or SourceTaskElement.Overrun Then
                For Each Task As TaskElement In Board.GetTasksByID(lTaskID)
                    Task.Bordered = True
                    Task.Bordered2 = False
                Next
            Else
                SourceTaskElement.Bordered = True
                SourceTaskElement.Bordered2 = False
            End If

            PB.SelectedTasks.Add(SourceTaskElement)
        End If

        PB.SelectedTaskElement = SourceTaskElement
    End Sub

    ''' <summary>
    ''' Cancels the pending info reset. The popup and legend highlight change only when the pointer
    ''' moves onto a different task.
    ''' </summary>
    Private Sub Board_Task_MouseEnter(SourceTaskElement As TaskElement, e As EventArgs) Handles Board.Task_MouseEnter
        tmrResetInfo.Enabled = False

        If HoveredTaskElement IsNot SourceTaskElement Then
            HoveredTaskElement = SourceTaskElement

            ShowTaskInfo(SourceTaskElement)

            Legend.HighlightItem(SourceTaskElement.TaskID)
        End If
    End Sub

    ''' <summary>
    ''' Starts the reset timer, hides the popup and clears the legend highlight.
    ''' </summary>
    Private Sub Board_Task_MouseLeave(SourceTaskElement As TaskElement, e As EventArgs) Handles Board.Task_MouseLeave
        tmrResetInfo.Enabled = True

        CloseTaskInfo()

        Legend.HighlightItem(0)
    End Sub

    ''' <summary>
    ''' A right button opens the context menu. A left button opens the job panel when enabled,
    ''' otherwise the photo strip, and the panel reloads only for a different job or when closed.
    ''' </summary>
    Private Sub Board_Task_MouseUp(SourceTaskElement As TaskElement, e As MouseEventArgs) Handles Board.Task_MouseUp
        SourceTaskElement.BringToFront()

        If e.Button = MouseButtons.Right Then
            ShowTaskContextMenu(False)
        ElseIf e.Button = MouseButtons.Left Then
            If PB.Settings.ShowJobInfoPanel Then
                ShowJobInfo(SourceTaskElement.JobID, False)
            Else
                ShowPhotoStrip(SourceTaskElement)
            End If
        End If
    End Sub

End Class
