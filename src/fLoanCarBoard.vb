' Runs a scheduling board for loan cars. On load it restores the last viewed start date and day
' count from the registry, and on close it writes both back. Every date change goes through
' DateShift, which recomputes the period with GetWorkDates and then either refreshes at once or
' restarts tmrRefreshBoard, so a quick run of clicks ends in a single UpdateBoard. UpdateBoard
' asks LCB to rebuild the header, rows, tasks and legend as requested, then stores the period as
' the old one; later shifts compare against it to skip header and row work. Board events handle
' selection, hover popups, drag-and-drop rescheduling and context menus, and several features
' appear only for the access code "F".
Imports XsysConverter
Imports PPControls

Public Class fLoanCarBoard

#Region " Variables "

    ''' <summary>
    ''' Per-form state. UserResizing is True from ResizeBegin to ResizeEnd, so SizeChanged skips
    ''' moving the date popup while the user drags the border.
    ''' </summary>
    Structure FormOptions
        Dim MeVisible As Boolean
        Dim SearchPanelOpened As Boolean
        Dim UserResizing As Boolean
    End Structure
    ''' <summary>
    ''' Set True while the load handler builds the board and cleared only when loading gets through
    ''' without error.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Access code copied once at load. "F" shows the schedule and car-management buttons, the
    ''' right-click schedule menu and the delete entry. The task context menu needs "F" or "L".
    ''' </summary>
    Private UserAccess As String

    ''' <summary>
    ''' Row and day column under the last mouse-up on the board. ScheduleItem_Click uses them to
    ''' prefill the car and pickup date, and butSchedule_Click clears them.
    ''' </summary>
    Private ActiveRow As Row
    Private ActiveRowColumn As RowColumn

    ''' <summary>
    ''' Task element that last opened the info popup. Entering the same element again does not
    ''' reopen it until tmrResetInfo clears this field.
    ''' </summary>
    Private HoveredTaskElement As TaskElement

    ''' <summary>
    ''' Flag rows ordered by Label. They are loaded on first use in UpdateTaskFlagsMenu and reloaded
    ''' only when that method is asked for a table-only update.
    ''' </summary>
    Private FlagsTable As DataTable

    Public FO As FormOptions

#End Region

#Region " Form Methods "

    Private Sub fLoanCarBoard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L0, which shows it, resets PeriodStart to today and closes the form.
        ' Because FormClosing saves PeriodStart, an unusable stored date is replaced by today.
        On Error GoTo L0

        Loading = True
        DoTranslation(Me)
        Loading = False
        Me.Icon = My.Resources.ppicon
        LoadFormPos(Me, True, FormWindowState.Normal)

        Working = True

        With TooltipControls
            .SetToolTip(butBackPeriod, Translate("Previous Week"))
            .SetToolTip(butBackDay, Translate("Previous Day"))
            .SetToolTip(butToday, Translate("Today"))
            .SetToolTip(butNextDay, Translate("Next Day"))
            .SetToolTip(butNextPeriod, Translate("Next Week"))
            .SetToolTip(butChangeView, Translate("Change View"))
            .SetToolTip(butSearch, Translate("Search"))
        End With

        UserAccess = UA.LoanCars
        butSchedule.Visible = (UserAccess = "F")
        butManageLoanCars.Visible = (UserAccess = "F")

        ' The stored date is parsed as yyyy-MM-dd, the format FormClosing writes. If the
        ' conversion yields Nothing, today is used instead.
        LCB.PeriodStart = cConverter.ToDate(ReadReg("SelDate", Now, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU), "yyyy-MM-dd")
        If LCB.PeriodStart = Nothing Then LCB.PeriodStart = cConverter.ToDate(Now, "yyyy-MM-dd")
        ' Day counts below 7 fall back to 14; for example, a stored 3 opens a 14-day view.
        LCB.PeriodLength = cConverter.ToInt(ReadReg("DayCount", 14, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU))
        If LCB.PeriodLength < 7 Then LCB.PeriodLength = 14

        ' Computes PeriodEnd and SelDates for the restored start and length. It also arms the
        ' refresh timer, and the date popup that DateShift shows is hidden again by ChangeView.
        ChangeView(LCB.PeriodLength)

        Board.Dock = DockStyle.Fill
        panSelDate.Top = panTop.Height
        ' The right panel starts just past the right edge. ShowSearchPopup slides it in only while
        ' its Left is at or beyond the client width.
        panRight.Location = New Point(Me.Width, panTop.Bottom)
        panRight.Height = Me.ClientRectangle.Height - panTop.Height

        ' Settings are loaded and the board initialised before the first full UpdateBoard builds
        ' header, rows, tasks and legend.
        LCB.LoadSettings()
        LCB.InitBoard()
        UpdateBoard()

        ' The schedule menu items are tinted with task colours 1 to 4, in the order loaned,
        ' detail, service, unavailable.
        ScheduleItemLoaned.BackColor = LCB.TaskColours(1)
        ScheduleItemDetail.BackColor = LCB.TaskColours(2)
        ScheduleItemService.BackColor = LCB.TaskColours(3)
        ScheduleItemUnavailable.BackColor = LCB.TaskColours(4)

        Working = False
        BoardOpened = True
L0:
        If Err.Number <> 0 Then cConverter.ShowError(Err, "fLoanCarBoard_Load") : LCB.PeriodStart = cConverter.ToDate(Now, "yyyy-MM-dd") : Me.Close()
    End Sub

    Private Sub fLoanCarBoard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me, True)
        ' The date is written as yyyy-MM-dd so the load handler can parse it back, and the day
        ' count is written unchanged.
        WriteReg("SelDate", Format(LCB.PeriodStart, "yyyy-MM-dd"), "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU)
        WriteReg("DayCount", LCB.PeriodLength, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU)
    End Sub

    Private Sub fLoanCarsBoard_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        If Not FO.UserResizing Then
            ' Centres the date popup on the Today button. If AbsoluteX returns 400 and the popup
            ' is 200 wide, Left becomes 300.
            panSelDate.Left = AbsoluteX(butToday, True) - panSelDate.Width / 2
        End If

    End Sub

    Private Sub fLoanCarBoard_ResizeBegin(sender As Object, e As System.EventArgs) Handles Me.ResizeBegin
        FO.UserResizing = True
    End Sub

    Private Sub fLoanCarBoard_ResizeEnd(sender As Object, e As System.EventArgs) Handles Me.ResizeEnd
        FO.UserResizing = False
        ' Runs the repositioning once now that the drag, which SizeChanged ignored, has ended.
        fLoanCarsBoard_SizeChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The button shows weeks; 14 days gives "2" plus the translated "w". Views longer than 7 days
    ''' set ShortcutHours on the header. A zero-day shift recomputes the period with the new length,
    ''' and the date popup is then hidden.
    ''' </summary>
    Private Sub ChangeView(iViewDays As Integer)
        butChangeView.Text = iViewDays / 7 & Translate("w")

        Header.ShortcutHours = (iViewDays > 7)

        DateShift(LCB.PeriodStart, 0, iViewDays)

        CloseDateDisplay()
    End Sub

    ''' <summary>
    ''' GetWorkDates receives LCB.PeriodStart, PeriodEnd and SelDates as the targets it fills,
    ''' starting from dtStartDate moved by iShiftDays. With bReloadBoard False only the period
    ''' values change.
    ''' </summary>
    Public Sub DateShift(dtStartDate As DateTime, iShiftDays As Integer, iPeriodLength As Integer, Optional bReloadBoard As Boolean = True, Optional bUpdateImmediately As Boolean = False)
        Call GetWorkDates(dtStartDate, iShiftDays, iPeriodLength, LCB.PeriodStart, LCB.PeriodEnd, LCB.SelDates, True)

        LCB.PeriodLength = iPeriodLength

        If bReloadBoard Then
            ' Turning tmrRefreshBoard off and on again restarts its interval, so a run of
            ' navigation clicks leads to one refresh after the last click.
            tmrRefreshBoard.Enabled = False

            ' Compared against the period last drawn by UpdateBoard. Moving a week ahead shows "+7
            ' days", one day back shows "-1 days", and no move shows "+0 days".
            Dim iCount As Integer = DateDiff(DateInterval.Day, LCB.OldPeriodStart, LCB.PeriodStart)
            If iCount >= 0 Then lblSelDaysDiff.Text = "+" & iCount & " " & Translate("days") Else lblSelDaysDiff.Text = iCount & " " & Translate("days")

            lblSelDate.Text = cConverter.ToDateStr(LCB.PeriodStart, "ddd, dd MMM yyyy")
            panSelDate.Visible = True

            ' Lets the date popup paint before a refresh holds the UI thread.
            Application.DoEvents()

            If bUpdateImmediately Then
                ' When the period is unchanged, only tasks are redrawn; otherwise the header, rows
                ' and tasks are redrawn. The legend is left as it is on both paths.
                If LCB.PeriodStart = LCB.OldPeriodStart And LCB.PeriodEnd = LCB.OldPeriodEnd Then
                    UpdateBoard(False, False, True, False, False)
                Else
                    UpdateBoard(True, True, True, False, False)
                End If
            Else
                tmrRefreshBoard.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the board to show dDate. The early exits let callers avoid a reload when the date is
    ''' already in view or is already the first or last day.
    ''' </summary>
    Public Sub SetDate(dDate As Date, Optional bIsLastDay As Boolean = False, Optional bReloadIfSame As Boolean = True, Optional bReloadIfInRange As Boolean = True, Optional bUpdateImmediately As Boolean = False)
        If dDate <> Nothing Then

            ' With bReloadIfInRange False and a period from the 1st to the 14th, a dDate of the
            ' 10th returns without touching the board.
            If Not bReloadIfInRange And dDate >= LCB.PeriodStart And dDate <= LCB.PeriodEnd Then
                ' Don't reload if date is already in period
                Exit Sub
            ElseIf Not bReloadIfSame And Not bIsLastDay And dDate = LCB.PeriodStart Then
                ' Don't reload if new date is same as current
                Exit Sub
            ElseIf Not bReloadIfSame And (bIsLastDay) And dDate = LCB.PeriodEnd Then
                ' Don't reload if new date is same as current last day
                Exit Sub
            End If

            If bIsLastDay Then
                ' Starts the day after dDate and shifts back by the period length, so the period
                ' ends on dDate. For a 14-day view counted in plain days, a dDate of the 20th
                ' gives the 7th to the 20th.
                DateShift(dDate.AddDays(1), -1 * LCB.PeriodLength, LCB.PeriodLength, True, bUpdateImmediately)
            Else
                DateShift(dDate, 0, LCB.PeriodLength, True, bUpdateImmediately)
            End If
        End If
    End Sub


    ''' <summary>
    ''' A header refresh always forces a row refresh as well. The board is hidden while rows or
    ''' tasks rebuild and shown again before the legend is refreshed.
    ''' </summary>
    Public Sub UpdateBoard(Optional bRefreshHeader As Boolean = True, Optional bRefreshRows As Boolean = True, Optional bRefreshTasks As Boolean = True, Optional bRefreshLegend As Boolean = True, Optional bCloseJobInfo As Boolean = True)
        On Error GoTo L0

        ' Closes the date and task popups but leaves the search panel open.
        CloseAllPopups(False)
        ' Date navigation is disabled during the refresh so no new shift starts halfway through.
        panDateNav.Enabled = False

        If bRefreshHeader Then LCB.RefreshHeader()

        If bRefreshHeader Or bRefreshRows Then
            Board.Visible = False
            LCB.RefreshRows()
        End If

        If bRefreshTasks Then
            Board.Visible = False
            LCB.RefreshTasks()
        End If

        Board.Visible = True

        If bRefreshLegend Then LCB.RefreshLegend()

        ' These old values are what DateShift and tmrRefreshBoard_Tick compare against to decide
        ' whether the header and rows need rebuilding.
        LCB.OldPeriodStart = LCB.PeriodStart
        LCB.OldPeriodEnd = LCB.PeriodEnd

        panDateNav.Enabled = True
        ' Scheduling from the button is offered only while the board has at least one row.
        butSchedule.Enabled = Board.RowCount > 0

        GC.Collect()
' L0 is reached on success as well, so the two lines after the error check always restore
' navigation and board visibility, even after a failure midway.
L0:
        If Err.Number <> 0 Then cConverter.ShowError(Err, "UpdateBoard")
        panDateNav.Enabled = True
        Board.Visible = True
    End Sub

#End Region


#Region " Close Popups "

    Private Sub CloseTaskInfo()
        tmrClosePopupInfo.Enabled = False
        tmrCloseTooltip.Enabled = False
        panTaskInfo.Visible = False
    End Sub

    Private Sub CloseDateDisplay()
        panSelDate.Visible = False
    End Sub

    ''' <summary>
    ''' Slides the panel to the client width, which puts it out of view, with the results list
    ''' hidden during the animation. bReset also clears the search text and results.
    ''' </summary>
    Private Sub CloseRightPanel(Optional bReset As Boolean = False)
        panSearchResults.Visible = False
        Easing(panRight, EasingEffect.Right, Me.ClientRectangle.Width, 2, 2, 0)
        panSearchResults.Visible = True
        FO.SearchPanelOpened = False

        If bReset Then
            txtSearch.Text = ""
            LCB.ClearSearchResults("")
        End If
    End Sub

    ''' <summary>
    ''' By default this also closes the search panel; UpdateBoard passes False to keep it open
    ''' across refreshes.
    ''' </summary>
    Private Sub CloseAllPopups(Optional bCloseRightPanel As Boolean = True)
        CloseDateDisplay()
        CloseTaskInfo()
        If bCloseRightPanel Then CloseRightPanel()
    End Sub

#End Region


#Region " Flag Context Menus "

    ''' <summary>
    ''' Does nothing when the info popup setting is off. LCB.SetTaskInfo fills the popup, and each
    ''' section is then shown only if it has content.
    ''' </summary>
    Private Sub ShowTaskInfo(ByRef oTaskElement As TaskElement)
        On Error GoTo L0

        If Not LCB.Settings.ShowInfoPopup Then Exit Sub
        CloseTaskInfo()

        LCB.SetTaskInfo(oTaskElement)

        ' A positive Tag on panInfoMid after SetTaskInfo means the info section has something to
        ' show.
        Dim bHasInfo As Boolean = panInfoMid.Tag > 0
        Dim bHasFlag1 As Boolean = oTaskElement.FlagText(1) <> ""
        Dim bHasFlag2 As Boolean = oTaskElement.FlagText(2) <> ""

        panInfoMid.Visible = bHasInfo
        panFlagTop.Visible = bHasFlag1
        panFlagBottom.Visible = bHasFlag2

        ' The height is stacked section by section. With no info section, panInfoMid.Top at 30 and
        ' both flag panels 20 high, the height ends at 70 unless notes follow.
        Dim iCurrBottom As Integer = IIf(bHasInfo, panInfoMid.Bottom, panInfoMid.Top)
        If bHasFlag1 Then iCurrBottom = iCurrBottom + panFlagTop.Height
        If bHasFlag2 Then iCurrBottom = iCurrBottom + panFlagBottom.Height
        If lblInfoNotes.Text = "" Then
            panTaskInfo.Height = iCurrBottom
        Else
            ' Notes sit 4 scaled pixels below the last section, and the popup ends 6 scaled pixels
            ' below them.
            lblInfoNotes.Top = iCurrBottom + (4 * DPIScale)
            panTaskInfo.Height = lblInfoNotes.Bottom + (6 * DPIScale)
        End If

        Dim iRight As Integer = Me.ClientRectangle.Right
        Dim iBottom As Integer = Me.ClientRectangle.Bottom
        Dim iLeft As Integer = AbsoluteX(oTaskElement, False)
        Dim iTop As Integer = AbsoluteY(oTaskElement, False)

        ' Placed under the element and moved left if it passes the right edge. With the element at
        ' top 500 and 20 high, a 150-high popup and a client bottom of 600, the bottom would be
        ' 670, so the popup flips above to 350.
        With panTaskInfo
            .Left = iLeft
            If .Right > iRight Then .Left = iRight - .Width
            .Top = iTop + oTaskElement.Height
            If .Bottom > iBottom Then .Top = iTop - .Height

            .BringToFront()
            .Visible = True
        End With

        ' The tick of tmrCloseTooltip closes the popup, and CloseTaskInfo stops that timer again.
        tmrCloseTooltip.Enabled = True

L0:
        ' On error the popup is closed so a half-built popup is not left on screen.
        If Err.Number <> 0 Then cConverter.ShowError(Err, "") : CloseTaskInfo()
    End Sub

    ''' <summary>
    ''' With bUpdateTableOnly the flag table is reloaded and the menus are left alone; they are
    ''' rebuilt the next time ShowTaskContextMenu calls this.
    ''' </summary>
    Public Sub UpdateTaskFlagsMenu(Optional bUpdateTableOnly As Boolean = False)
        If FlagsTable Is Nothing Or bUpdateTableOnly Then
            FlagsTable = DBM.OpenTable("*", "LoanCarsFlags", "", "Label")
        End If

        If Not bUpdateTableOnly Then
            FlagTopMenuItem.DropDownItems.Clear()
            FlagBottomMenuItem.DropDownItems.Clear()

            Dim menuItem As ToolStripItem
            For Each dr As DataRow In FlagsTable.Rows
                ' One 16-pixel square in the flag colour serves as the icon for both the top and
                ' bottom entries.
                Dim iconImg As Bitmap = New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(iconImg), br As New SolidBrush(PBFunc.GetFlagColour(cConverter.ToStr(dr("Color"))))
                    g.FillRectangle(br, 0, 0, 16, 16)
                End Using

                ' Each entry carries the flag ID in its Tag and a name made unique by that ID. Top
                ' entries call FlagTask with slot 1 and bottom entries with slot 2.
                menuItem = New ToolStripMenuItem(cConverter.ToStr(dr("Label")), iconImg, AddressOf FlagTopSubMenuItem_Click,
                                                 "FlagTopSubMenuItem" & cConverter.ToLng(dr("ID")))
                menuItem.Tag = cConverter.ToLng(dr("ID"))
                FlagTopMenuItem.DropDownItems.Add(menuItem)

                menuItem = New ToolStripMenuItem(cConverter.ToStr(dr("Label")), iconImg, AddressOf FlagBottomSubMenuItem_Click,
                                                 "FlagBottomSubMenuItem" & cConverter.ToLng(dr("ID")))
                menuItem.Tag = cConverter.ToLng(dr("ID"))
                FlagBottomMenuItem.DropDownItems.Add(menuItem)
            Next

            ' A Remove entry with Tag 0 is added only when the selected task already has a flag in
            ' that slot.
            If LCB.SelectedTaskElement.FlagID(1) > 0 Then
                menuItem = New ToolStripMenuItem(Translate("Remove"), My.Resources.cancel,
                                             AddressOf FlagTopSubMenuItem_Click, "FlagTopRemove")
                menuItem.Tag = 0
                FlagTopMenuItem.DropDownItems.Add(menuItem)
            End If

            If LCB.SelectedTaskElement.FlagID(2) > 0 Then
                menuItem = New ToolStripMenuItem(Translate("Remove"), My.Resources.cancel, AddressOf FlagBottomSubMenuItem_Click, "FlagBottomRemove")
                menuItem.Tag = 0
                FlagBottomMenuItem.DropDownItems.Add(menuItem)
            End If

            ' A slot menu with no entries is hidden, for example when the table is empty and the
            ' task has no flag there.
            FlagTopMenuItem.Visible = FlagTopMenuItem.HasDropDownItems
            FlagBottomMenuItem.Visible = FlagBottomMenuItem.HasDropDownItems
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The slide-in runs only while the panel sits past the right edge, so pressing Search while it
    ''' is already open just refocuses the search box.
    ''' </summary>
    Private Sub ShowSearchPopup()
        CloseAllPopups(False)
        FO.SearchPanelOpened = True

        If panRight.Left >= Me.ClientRectangle.Width Then
            With panRight
                .BringToFront()
                .Visible = True
            End With

            panSearchResults.Visible = False
            Easing(panRight, EasingEffect.Left, Me.ClientRectangle.Width - panRight.Width, 1, 1, 0)
            panSearchResults.Visible = True
        End If

        txtSearch.Focus()
    End Sub


#Region " Menus "

    ''' <summary>
    ''' Clearing the active row and column means bookings started from this button get no preset car
    ''' or pickup date.
    ''' </summary>
    Private Sub butSchedule_Click(sender As Object, e As EventArgs) Handles butSchedule.Click
        ActiveRow = Nothing
        ActiveRowColumn = Nothing

        MenuSchedule.Show(butSchedule, New Point(0, butSchedule.Height))
    End Sub

    ''' <summary>
    ''' The menu item's Tag gives the task ID. The car and pickup date come from the last board
    ''' mouse-up, if one was recorded.
    ''' </summary>
    Private Sub ScheduleItem_Click(sender As Object, e As EventArgs) Handles ScheduleItemDetail.Click, ScheduleItemService.Click, ScheduleItemUnavailable.Click, ScheduleItemLoaned.Click
        Dim dataDict As New Dictionary(Of String, String)
        Dim iTaskID As Long = cConverter.ToInt(sender.Tag)

        dataDict("TaskID") = iTaskID
        If ActiveRow IsNot Nothing Then dataDict("LoanCarID") = ActiveRow.ID
        If ActiveRowColumn IsNot Nothing Then dataDict("DatePickup") = ActiveRowColumn.DayDate

        ' Task ID 1 is edited in fLoanCarBooking and every other ID in fLoanCarBooking2. A
        ' positive return refreshes rows, tasks and legend but not the header.
        If iTaskID = 1 Then
            If fLoanCarBooking.Edit(0, Me, dataDict, Nothing) > 0 Then
                UpdateBoard(False, True, True, True, True)
            End If
        Else
            If fLoanCarBooking2.Edit(0, Me, dataDict, Nothing) > 0 Then
                UpdateBoard(False, True, True, True, True)
            End If
        End If

    End Sub

    Private Sub butManageLoanCars_Click(sender As Object, e As EventArgs) Handles butManageLoanCars.Click
        ' The board is refreshed only when the car dialog returns OK.
        If fLoanCars.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then UpdateBoard(False, True, True, True, True)
    End Sub

#End Region


#Region " Top Panel "

#Region " Date Navigation "

    ''' <summary>
    ''' The period buttons always move 7 days, whatever the view length.
    ''' </summary>
    Private Sub butBackPeriodMouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles butBackPeriod.MouseUp
        DateShift(LCB.PeriodStart, -7, LCB.PeriodLength)
    End Sub

    Private Sub butBackDay_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles butBackDay.MouseUp
        DateShift(LCB.PeriodStart, -1, LCB.PeriodLength)
    End Sub

    Private Sub butToday_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles butToday.MouseUp
        ' Starts from yesterday and shifts forward one day, so GetWorkDates decides which day
        ' today's period opens on.
        DateShift(Now.AddDays(-1), 1, LCB.PeriodLength)
    End Sub

    Private Sub butNextDay_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles butNextDay.MouseUp
        DateShift(LCB.PeriodStart, 1, LCB.PeriodLength)
    End Sub

    Private Sub butNextPeriod_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles butNextPeriod.MouseUp
        DateShift(LCB.PeriodStart, 7, LCB.PeriodLength)
    End Sub

    Private Sub butChangeView_Click(sender As System.Object, e As System.EventArgs) Handles butChangeView.Click
        ViewMenu.Show(butChangeView, 0, butChangeView.Bottom)
    End Sub

    ''' <summary>
    ''' Each view item's Tag holds the day count passed to ChangeView.
    ''' </summary>
    Private Sub ViewMenuItem(sender As Object, e As EventArgs) Handles View1WMenuItem.Click, View3WMenuItem.Click, View2WMenuItem.Click, View4WMenuItem.Click
        Dim iViewDays As Integer = cConverter.ToInt(sender.tag)
        ChangeView(iViewDays)
    End Sub

#End Region

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        UpdateBoard()
    End Sub

    Private Sub butSearch_Click(sender As Object, e As EventArgs) Handles butSearch.Click
        If FO.SearchPanelOpened Then
            CloseRightPanel()
        Else
            ShowSearchPopup()
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs the search on the current text, and Escape slides the panel away.
        If e.KeyCode = Keys.Enter Then LCB.SearchBoard(txtSearch.Text)
        If e.KeyCode = Keys.Escape Then CloseRightPanel()
    End Sub

    Public Sub SearchTile_Click(SourceTile As SearchTile)

        ' Tiles with an ID of 0 or less do nothing.
        If SourceTile.ID > 0 Then LCB.HighlightTask(SourceTile.ID, Nothing, True)

    End Sub

    Private Sub panSelDate_Click(sender As Object, e As EventArgs) Handles panSelDate.Click, lblSelDaysDiff.Click, lblSelDate.Click
        CloseDateDisplay()
    End Sub

#End Region

#Region " Board "

    Private Sub Board_Load(sender As Object, e As System.EventArgs) Handles Board.Load

    End Sub

    ''' <summary>
    ''' Any mouse-down on a row closes the search panel.
    ''' </summary>
    Private Sub Board_Row_MouseDown(ByVal SourceRow As Row, ByVal SourceRowColumn As RowColumn, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Board.Row_MouseDown
        CloseRightPanel()
    End Sub

    ''' <summary>
    ''' The row and column are recorded for every button. A right-click with "F" access opens the
    ''' schedule menu at the click point within the column.
    ''' </summary>
    Private Sub Board_Row_MouseUp(SourceRow As Row, SourceRowColumn As RowColumn, e As MouseEventArgs) Handles Board.Row_MouseUp
        ActiveRow = SourceRow
        ActiveRowColumn = SourceRowColumn

        If e.Button = Windows.Forms.MouseButtons.Right And UserAccess = "F" Then
            Me.MenuSchedule.Show(SourceRowColumn, e.X, e.Y)
        End If


    End Sub

    ''' <summary>
    ''' Loads the booking row. If it exists, moves the pickup to the drop point, keeps the booking's
    ''' length, validates the result and saves it.
    ''' </summary>
    Private Sub Board_Row_TaskDrop(ByVal SourceTaskElement As TaskElement, ByVal TargetRowColumn As RowColumn, ByVal DroppedPos As System.Decimal) Handles Board.Row_TaskDrop
        Dim dr As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "LoanCarsBoard", "ID=" & SourceTaskElement.ID, ""), "", "")
        If dr IsNot Nothing Then
            ' The drop time is the column start plus the column hours times DroppedPos. A column
            ' starting at 08:00 with 10 hours and a DroppedPos of 0.25 gives 10:30.
            Dim TargetDateStart As Date = Header.ColumnInfo(TargetRowColumn.DayDate)("StartTime")
            Dim TargetDateTime As Date = TargetDateStart.AddHours(TargetRowColumn.Hours * DroppedPos)
            Dim dtPickup As Date = dr("DateTimePickup")
            Dim dtReturn As Date = dr("DateTimeReturn")
            Dim dTotalDays As Double = GetTotalDaysInRange(dtPickup, dtReturn, True)

            ' For multi-day bookings the day count is kept and the original return time is reused.
            ' A 3-day booking dropped on the 5th returns on the 7th.
            If dTotalDays > 1 Then
                dtPickup = JoinDateTime(TargetRowColumn.DayDate, TargetDateTime, False)
                dtReturn = JoinDateTime(dtPickup.AddDays(dTotalDays - 1), dtReturn, False)
            Else
                ' For single-day bookings the length in hours is kept. A 3.5-hour booking dropped
                ' at 10:30 returns at 14:00.
                Dim iPickupTotalHours As Double = TimeDifference(dr("DateTimePickup"), dr("DateTimeReturn"), False).TotalHours
                dtPickup = JoinDateTime(TargetRowColumn.DayDate, TargetDateTime, False)
                dtReturn = JoinDateTime(dtPickup, dtPickup.AddHours(iPickupTotalHours), False)
            End If

            ' Nothing is saved unless LCB.ValidateSchedule accepts the new times for the target
            ' car. After a save that updates at least one row, only the tasks are redrawn.
            If LCB.ValidateSchedule(TargetRowColumn.ParentID, SourceTaskElement.TaskID, dtPickup, dtReturn, SourceTaskElement.ID, 0, True) Then
                'Save to database
                Dim dataDict As New Dictionary(Of String, String)
                dataDict("LoanCarID") = TargetRowColumn.ParentID
                dataDict("DateTimePickup") = cConverter.ToDateStr(dtPickup, "yyyy-MM-dd HH:mm:ss")
                dataDict("DatePickup") = cConverter.ToDateStr(dtPickup, "yyyy-MM-dd")
                dataDict("DateTimeReturn") = cConverter.ToDateStr(dtReturn, "yyyy-MM-dd HH:mm:ss")
                dataDict("DateReturn") = cConverter.ToDateStr(dtReturn, "yyyy-MM-dd")

                If DBM.UpdateRSRow("ID=" & SourceTaskElement.ID, "LoanCarsBoard", dataDict, False, True) > 0 Then UpdateBoard(False, False, True, False)
            End If
        End If
    End Sub

    Private Sub Board_RowTitle_MouseDown(ByVal SourceRow As Row, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Board.RowTitle_MouseDown
        LCB.SelectedRow = SourceRow

        CloseRightPanel()

    End Sub

    ''' <summary>
    ''' The editor fills dataDict with the saved values, and an empty dictionary is treated as
    ''' nothing saved.
    ''' </summary>
    Private Sub Board_Task_DoubleClick(ByVal SourceTaskElement As TaskElement, ByVal e As System.EventArgs) Handles Board.Task_DoubleClick
        Dim iOldLoanCarsID As Long = SourceTaskElement.ParentID

        Dim dataDict As New Dictionary(Of String, String)
        If SourceTaskElement.TaskID = 1 Then
            fLoanCarBooking.Edit(SourceTaskElement.ID, Me, Nothing, dataDict)
        Else
            fLoanCarBooking2.Edit(SourceTaskElement.ID, Me, Nothing, dataDict)
        End If

        ' If the car changed, the old car's row is refreshed too, so the booking leaves its former
        ' row.
        If dataDict.Count > 0 Then
            Dim iLoanCarsID As Long = cConverter.ToLng(dataDict("LoanCarID"))
            If iOldLoanCarsID <> iLoanCarsID Then LCB.RefreshRow(Nothing, iOldLoanCarsID, 1, -1)
            LCB.RefreshRow(Nothing, iLoanCarsID, 1, -1)
        End If

    End Sub

    ''' <summary>
    ''' Stopping tmrResetInfo keeps the remembered element. The popup and legend highlight change
    ''' only when a different element is entered.
    ''' </summary>
    Private Sub Board_Task_MouseEnter(ByVal SourceTaskElement As TaskElement, ByVal e As System.EventArgs) Handles Board.Task_MouseEnter
        tmrResetInfo.Enabled = False

        If HoveredTaskElement IsNot SourceTaskElement Then
            HoveredTaskElement = SourceTaskElement
            ShowTaskInfo(SourceTaskElement)
            Legend.HighlightItem(SourceTaskElement.TaskID)
        End If

    End Sub

    ''' <summary>
    ''' Leaving closes the popup and starts tmrResetInfo, whose tick forgets the hovered element.
    ''' Highlighting item 0 clears the legend highlight.
    ''' </summary>
    Private Sub Board_Task_MouseLeave(ByVal SourceTaskElement As TaskElement, ByVal e As System.EventArgs) Handles Board.Task_MouseLeave
        tmrResetInfo.Enabled = True
        CloseTaskInfo()


        Legend.HighlightItem(0)
    End Sub

    ''' <summary>
    ''' The selection is reset to this element on a left click, on an element without a border, or
    ''' on another element while at most one task is selected. A right-click on a bordered element
    ''' within a multi-selection keeps the whole selection.
    ''' </summary>
    Public Sub Board_Task_MouseDown(ByVal SourceTaskElement As TaskElement, ByVal e As MouseEventArgs) Handles Board.Task_MouseDown
        Dim dID As Long = SourceTaskElement.ID

        If e.Button = MouseButtons.Left _
        Or Not SourceTaskElement.Bordered _
        Or (SourceTaskElement IsNot LCB.SelectedTaskElement And LCB.SelectedTasks.Count <= 1) Then
            'Clicked on a control that does not have focus, or there are 1 or less tasks selected
            If LCB.SelectedTasks.Count > 0 Then LCB.DeselectAllTasks()
            LCB.SelectedTaskElement = SourceTaskElement
        End If
    End Sub

    ''' <summary>
    ''' Right-click opens the task menu for the selection set on mouse-down.
    ''' </summary>
    Private Sub Board_Task_MouseUp(ByVal SourceTaskElement As TaskElement, ByVal e As MouseEventArgs) Handles Board.Task_MouseUp
        Dim SenderControl As Control = SourceTaskElement
        SenderControl.BringToFront()

        If e.Button = MouseButtons.Right Then
            ShowTaskContextMenu()
        ElseIf e.Button = MouseButtons.Left Then
            If LCB.Settings.ShowInfoPanel Then
            End If
        End If
    End Sub

#End Region

#Region " Context Menu "

    ''' <summary>
    ''' Only "F" or "L" access opens the menu, and only "F" sees Remove. Job details appear when the
    ''' task has a job, the menu is not opened from the side panel and job access is not "N".
    ''' </summary>
    Private Sub ShowTaskContextMenu(Optional bFromSidePanel As Boolean = False)
        If UserAccess <> "F" And UserAccess <> "L" Then Exit Sub

        Dim bEditAccess As Boolean = LCB.SelectedTaskElement.Completed
        Dim bAllowDelete As Boolean = (UserAccess = "F")

        DetailsToolStripMenuItem.Visible = True
        JobDetailsMenuItem.Visible = (LCB.SelectedTaskElement.JobID > 0 And Not bFromSidePanel And UA.Jobs <> "N")
        MarkAsCompletedMenuItem.Checked = LCB.SelectedTaskElement.Completed

        UpdateTaskFlagsMenu()
        ManageFlagsMenuItem.Enabled = (UA.Management = "F")

        RemoveToolStripMenuItem.Visible = bAllowDelete

        TaskContextMenu.Show(Me, Me.PointToClient(Cursor.Position))
    End Sub

    Private Sub TaskContextMenu_Opened(sender As Object, e As EventArgs) Handles TaskContextMenu.Opened
        TaskMenuDividerRemove.Visible = RemoveToolStripMenuItem.Visible

        ' For an element tagged JobInfo, the matching task is highlighted only if the board
        ' currently holds a task with that ID.
        If LCB.SelectedTaskElement.Tag = "JobInfo" Then
            If Board.GetTasksByID(LCB.SelectedTaskElement.ID, -1, -1, -1).Count > 0 Then LCB.HighlightTask(LCB.SelectedTaskElement.ID, Nothing, False)
        End If

    End Sub

    Private Sub DetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsToolStripMenuItem.Click
        ' Reuses the double-click path, so the same editor choice and row refresh apply.
        Board_Task_DoubleClick(LCB.SelectedTaskElement, Nothing)
    End Sub

    Private Sub JobDetailsMenuItem_Click(sender As Object, e As EventArgs) Handles JobDetailsMenuItem.Click
        If LCB.SelectedTaskElement.JobID > 0 And UA.Jobs <> "N" Then
            ' Tasks are refreshed only when the job form returns a positive value.
            If OpenJobForm(LCB.SelectedTaskElement.JobID, Me, JobStartupTab.Details) > 0 Then LCB.RefreshTasks()
        End If
    End Sub

    Private Sub MarkAsCompletedMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsCompletedMenuItem.Click
        ' The check mark follows the value MarkAsCompleted returns.
        MarkAsCompletedMenuItem.Checked = LCB.MarkAsCompleted()
    End Sub

    Private Sub FlagTopSubMenuItem_Click(sender As Object, e As EventArgs)
        LCB.FlagTask(sender, 1)
    End Sub

    Private Sub FlagBottomSubMenuItem_Click(sender As Object, e As EventArgs)
        LCB.FlagTask(sender, 2)
    End Sub

    Private Sub ManageFlagsMenuItem_Click(sender As Object, e As EventArgs) Handles ManageFlagsMenuItem.Click
        ' Opens the car dialog on its flags tab. Afterwards only the flag table is reloaded, and
        ' the menu is rebuilt when it is next shown.
        fLoanCars.SelectTab(fLoanCars.tabFlags)
        fLoanCars.ShowDialog(Me)

        UpdateTaskFlagsMenu(True)
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        LCB.RemoveTask(LCB.SelectedTaskElement, True, True)
    End Sub

#End Region

    Private Sub tmrClosePopupInfo_Tick(sender As Object, e As EventArgs) Handles tmrClosePopupInfo.Tick
        CloseTaskInfo()
    End Sub

    ''' <summary>
    ''' The timer stops itself so each restart from DateShift leads to exactly one refresh. The
    ''' header and rows rebuild only when the period moved since the last UpdateBoard.
    ''' </summary>
    Private Sub tmrRefreshBoard_Tick(sender As Object, e As EventArgs) Handles tmrRefreshBoard.Tick
        tmrRefreshBoard.Enabled = False

        If LCB.PeriodStart = LCB.OldPeriodStart And LCB.PeriodEnd = LCB.OldPeriodEnd Then
            UpdateBoard(False, False, True, False, True)
        Else
            UpdateBoard(True, True, True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Forgets the hovered element so entering it again shows the popup, then stops the timer until
    ''' the next MouseLeave.
    ''' </summary>
    Private Sub tmrResetInfo_Tick(sender As Object, e As EventArgs) Handles tmrResetInfo.Tick
        HoveredTaskElement = Nothing
        tmrResetInfo.Enabled = False
    End Sub

    Private Sub tmrCloseTooltip_Tick(sender As Object, e As EventArgs) Handles tmrCloseTooltip.Tick
        CloseTaskInfo()
    End Sub

End Class
