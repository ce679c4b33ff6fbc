' Prepares the planning board form when it opens, keeps its layout in step with window resizing,
' and saves the chosen period when it closes. The load handler translates the controls, sets
' control visibility from the UA access codes, and restores the period start and length from the
' registry. It then calls ChangeView, which passes through DateShift, and finally calls
' UpdateBoard. DateShift turns a view length into working days and gets the period bounds from
' mCalcs.GetWorkDates. It then refreshes the board at once or starts tmrRefreshBoard so that quick
' clicks are merged. UpdateBoard records OldPeriodStart and OldPeriodEnd after each successful
' refresh, and DateShift compares the next period against them.
Imports XsysConverter

Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    Private Sub fPlanningBoard_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load

        ' Any failure from here on jumps to ErrorHandler, which shows the error, resets the period
        ' to today with two days, and closes the form.
        On Error GoTo ErrorHandler

        Loading = True

        'Translate Controls
        mTranslate.DoTranslation(Me)

        mTranslate.DoTranslation(MoreMenu)
        mTranslate.DoTranslation(TaskContextMenu)
        mTranslate.DoTranslation(EmployeeContextMenu)

        ' PB must exist before the visibility rules below, because they read PB.Settings.
        PB = New cBoard

        'Load last screen position
        LoadFormSplitterPos(Me)

        Loading = False
        Working = True

        ' Together these three styles give double-buffered, owner-drawn painting, which reduces
        ' flicker when the board repaints.
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        'Set Tooltips
        With TooltipControls
            .SetToolTip(butPanel, Translate("Open Planner"))
            .SetToolTip(butMore, Translate("More Options"))
            .SetToolTip(butCapacity, Translate("Department Capacities"))
            .SetToolTip(butTimeClock, Translate("Time Clock"))
            .SetToolTip(butStatistics, Translate("Department Statistics"))
            .SetToolTip(butInOut, Translate("Vehicles In/Out"))
            .SetToolTip(butSendMessage, Translate("Send Message"))
            .SetToolTip(butBackPeriod, Translate("Previous Period"))
            .SetToolTip(butBackDay, Translate("Previous Day"))
            .SetToolTip(butToday, Translate("Today"))
            .SetToolTip(butCalendarDropdown, Translate("Calendar"))
            .SetToolTip(butNextDay, Translate("Next Day"))
            .SetToolTip(butNextPeriod, Translate("Next Period"))
            .SetToolTip(butChangeView, Translate("Change View"))
            .SetToolTip(butSearch, Translate("Search"))
            .SetToolTip(butSync, Translate("Synchronise"))
            .SetToolTip(butRefresh, Translate("Refresh Board"))
            .SetToolTip(butJobDetails, Translate("Job Details"))
            .SetToolTip(butJobNotes, Translate("Job Notes"))
            .SetToolTip(butJobPhotos, Translate("Job Photos"))
            .SetToolTip(butJobFiles, Translate("Job Files"))
            .SetToolTip(butJobStatusReport, Translate("Job Status Report"))
        End With

        'Set access
        UserAccess = UA.Planning

        ' Access codes "F" and "L" grant a feature and "N" denies it. For example, a user with "L"
        ' sees butMore and butCapacity but not SettingsMenuItem, and sees butStatistics only if
        ' ShowDeptStats is set.
        butMore.Visible = ((UserAccess = "F") Or (UserAccess = "L"))
        ' butPanel can only be hidden here, never shown, because its current visibility is ANDed
        ' into the result.
        butPanel.Visible = butPanel.Visible And ((UserAccess = "F") Or (UserAccess = "L"))
        butTimeClock.Visible = (TimeLogEnabled And (UserAccess <> "N"))
        butCapacity.Visible = ((UserAccess = "F") Or (UserAccess = "L"))
        butStatistics.Visible = ((UserAccess = "F") Or PB.Settings.ShowDeptStats)
        butInOut.Visible = ((UserAccess = "F") Or (UA.Reports = "F"))
        butSendMessage.Visible = ((UA.Messaging = "F") Or (UA.Messaging = "L"))
        butSync.Visible = (UA.Synchronise <> "N") And SyncEnabled

        SettingsMenuItem.Visible = (UserAccess = "F")
        SendSMSMenuItem.Visible = (UA.SMS <> "N")
        tblStats.Visible = ((UserAccess = "F") Or PB.Settings.ShowDailyStats)

        butTabJobInfoForms.Enabled = (Client.Features.eForms And (UA.Forms <> "N"))
        butTabForms.Enabled = (Client.Features.eForms And (UA.Forms <> "N"))

        ' Rows can be dragged only by users with full planning access whose UserType is "O" or
        ' "M".
        Board.RowDragDropDisabled = ((UserAccess <> "F") Or ((UserType <> "O") And (UserType <> "M")))

        'Move the button table to the end of all visible controls
        Dim iControlsPos As Integer = 0
        ' Finds the right edge of the rightmost visible button so tblStats sits 10 pixels after
        ' it. For example, a Right of 300 and a table Left of 5 put tblStats at 315.
        For Each cCurr As Control In panButtonTable.Controls
            If cCurr.Visible And cCurr.Right > iControlsPos Then iControlsPos = cCurr.Right
        Next
        tblStats.Left = panButtonTable.Left + iControlsPos + 10

        'Load PP1 filter colour
        FilterMenuItem.BackColor = IIf(PB.Settings.HideEmployees = "", Color.White, Color.LightBlue)
        ShowJobInfoPanelMenuItem.Checked = PB.Settings.ShowJobInfoPanel
        ShowTaskInfoPopupMenuItem.Checked = PB.Settings.ShowTaskInfoPopup
        ShowPreviewPhotosMenuItem.Checked = PB.Settings.ShowPhotoPreviews

        ' The second split panel starts collapsed, and the split fills the client area below
        ' panTop.
        splitMain.Panel2Collapsed = True
        splitMain.Location = New Point(0, panTop.Height)
        splitMain.Size = New Size(ClientRectangle.Width, ClientRectangle.Height - panTop.Height)
        mData.FillList(lstFind, JobSearchFields, "Value", "Key")
        ' Both find lists are filled by FillList just above. An empty list would raise an error
        ' here, which the load handler catches.
        lstFind.SelectedIndex = 0
        lstDTFrom.Value = cConverter.ToDate(ReadReg("FindDateFrom", Now))
        lstDTTo.Value = cConverter.ToDate(ReadReg("FindDateTo", Now))
        lstJobStatus.SelectedIndex = 0

        ' FormClosing stores SelDate as yyyy-MM-dd. If the stored value converts to an empty date,
        ' today is used instead.
        PB.PeriodStart = cConverter.ToDate(ReadReg("SelDate", Now))
        If PB.PeriodStart = Nothing Then PB.PeriodStart = cConverter.ToDate(Now)
        ' DayCount holds the view length in calendar days, for example 14 for two weeks, and
        ' defaults to 2.
        PB.PeriodLength = cConverter.ToInt(ReadReg("DayCount", 2))
        PB.PeriodShrinkToFit = True

        'Set calendar arrow region
        picArrow.Region = mForms.GetRegion(New Bitmap(picArrow.Image), Color.Transparent)

        'Hide date panel
        panSelDate.Top = panTop.Height

        'Set DailyStats title
        lblStatsDeptName.Text = "All"
        ' Department 0 goes with the "All" label set just above.
        FO.DailyStatsDeptID = 0

        'Put statistics below top panel, left aligned
        panStats.Top = panTop.Height - panStats.Height
        ' The stats popup hangs just under panTop, lined up with the screen X of butStatistics.
        panStats.Left = AbsoluteX(butStatistics)
        grdStats.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
        ' Hooks MouseEnter on every control nested in panTaskInfo, but not on panTaskInfo itself.
        HandleEvents(panTaskInfo)
        panRight.Location = New Point(splitMain.Width, panTop.Height)
        ' The base width of 220 is scaled for DPI. For example, DPIScale 1.5 gives 330 pixels.
        panRight.Width = Convert.ToInt32(220 * DPIScale)
        panRight.Height = splitMain.Height - Legend.Height
        picJobInfoMask.Location = panSearchResults.Location
        picJobInfoMask.Size = panSearchResults.Size
        mData.FillList(lstSearchField, JobSearchFields, "Value", "Key")
        lstSearchField.SelectedIndex = 0

        butJobDetails.Enabled = (UA.Jobs <> "N")
        butJobFiles.Enabled = (UA.Jobs <> "N")
        butJobStatusReport.Enabled = (UA.Jobs <> "N")

        ActiveJobInfoTab = butTabJobInfoTasks

        JobTasks.Dock = DockStyle.Fill

        If Client.Features.eForms And UA.Forms <> "N" Then
            ' The embedded browser is created only when eForms is enabled and forms access is not
            ' "N". Otherwise JobInfoWB stays Nothing, which is why FormClosing checks it before
            ' disposing.
            JobInfoWB = Browser.NewEmbedInstance("", AddressOf Browser.CallbackActions)
            JobInfoWB.Dock = DockStyle.Fill
            panJobInfoTabContent.Controls.Add(JobInfoWB)
        End If

        JobTasks.DefaultRowHeight = 35

        'Init board and load default view (2 days)
        PB.InitBoard()
        ' The view length here equals PB.PeriodLength, so DateShift runs with bReloadBoard False
        ' and only works out the period. The full refresh comes from the UpdateBoard call below.
        ChangeView(PB.PeriodLength)

        'Reload board
        UpdateBoard()

        'Set notification indicator
        RefreshNotificationsIndicator()

        Working = False

        ' Set only when loading succeeds, because the error path exits before reaching this line.
        BoardOpened = True

        BringToFront()

        Exit Sub

ErrorHandler:

        cConverter.ShowError(Err, "fPlanningBoard_Load")
        ' Close raises FormClosing, which writes these defaults (today, 2 days) back to the
        ' registry.
        PB.PeriodStart = cConverter.ToDate(Now)
        PB.PeriodLength = 2
        Close()

    End Sub

    Private Sub fBoard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Masking with Keys.KeyCode removes the modifier bits. Modifiers must be exactly Control,
        ' so Ctrl+F opens the search but Ctrl+Shift+F does not.
        If ((e.KeyCode And Keys.KeyCode) = Keys.F) AndAlso (e.Modifiers = Keys.Control) Then ShowSearchPopup()

    End Sub

    Private Sub fBoard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.SizeChanged

        ' Layout work waits while the user drags the window edge. ResizeEnd clears the flag and
        ' calls this handler once.
        If Not FO.UserResizing Then
            'Center date panel in centre of board
            panSelDate.Left = AbsoluteX(butToday, True) - panSelDate.Width / 2

            'Resize board
            splitMain.Size = New Size(ClientRectangle.Width, ClientRectangle.Height - panTop.Height)
        End If

    End Sub

    Private Sub fBoard_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

        FO.UserResizing = True
        CloseDateDisplay()

    End Sub

    Private Sub fBoard_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Keeps panDateNav at least 10 pixels right of tblStats, then at least 10 pixels left of
        ' panView. The second check wins when both apply. For example, panView.Left 800 and width
        ' 200 give Left 590.
        If panDateNav.Left <= tblStats.Right + 10 Then panDateNav.Left = tblStats.Right + 10

        If panDateNav.Right >= panView.Left + 10 Then panDateNav.Left = panView.Left - panDateNav.Width - 10

    End Sub

    Private Sub fBoard_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        FO.UserResizing = False
        ' Runs the layout that was skipped while UserResizing was True.
        fBoard_SizeChanged(sender, e)

    End Sub

    Private Sub fBoard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing

        SaveFormSplitterPos(Me)

        ' The same registry values read at load time. DayCount is the calendar-day view length
        ' kept in PB.PeriodLength, not the working-day count.
        WriteReg("SelDate", Format(PB.PeriodStart, "yyyy-MM-dd"), "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        WriteReg("DayCount", PB.PeriodLength, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)

        Header.ClearColumns()
        Board.ClearRows()
        Legend.ClearAll()

        ' The panel is closed before PanelOpened is cleared, because ClosePanel runs only while PB
        ' reports it open.
        If PB.PanelOpened Then ClosePanel(True)

        If Not JobInfoWB Is Nothing Then JobInfoWB.Dispose()
        PB.PanelOpened = False
        BoardOpened = False

    End Sub

    Private Sub fBoard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
            Handles Me.FormClosed

        ' The form is disposed and memory collected before the main form is brought back to the
        ' front.
        MyBase.Dispose()
        GC.Collect()

        My.Forms.fMain.BringToFront()

    End Sub

    ''' <summary>
    ''' Recurses depth-first, so a control's children get the handler before the control itself.
    ''' </summary>
    Private Sub HandleEvents(ByRef cControl As Control)

        For Each cCurr As Control In cControl.Controls
            If cCurr.HasChildren Then HandleEvents(cCurr)
            AddHandler cCurr.MouseEnter, AddressOf panInfo_MouseEnter
        Next

    End Sub

    Private Sub ChangeView(ByVal iViewDays As Integer)

        'Set view button text
        If iViewDays < 7 Then
            ' Views shorter than 7 days show a day count, such as "2d", and longer views show
            ' weeks, so 14 becomes "2w".
            butChangeView.Text = iViewDays & Translate("d")
        Else
            butChangeView.Text = (iViewDays / 7) & Translate("w")
        End If

        'Set Hours notation in header
        Header.ShortcutHours = iViewDays > 7

        'Reload board or period stays the same
        DateShift(PB.PeriodStart, 0, iViewDays, iViewDays <> PB.PeriodLength, True)

        ' Hides the date popup after the view change.
        CloseDateDisplay()

    End Sub

    Public Sub DateShift(ByVal dtStartDate As Date, ByVal iShiftDays As Integer, ByVal iPeriodLength As Integer, Optional ByVal bReloadBoard As Boolean = True, Optional ByVal bUpdateImmediately As Boolean = False)

        ' Passes the date through cConverter.ToDate with a yyyy-MM-dd format. A shift of exactly
        ' plus or minus WorkingDays becomes plus or minus 7 calendar days, so with 5 working days
        ' a shift of -5 becomes -7.
        dtStartDate = cConverter.ToDate(dtStartDate, "yyyy-MM-dd")

        'Shift day if shift days is working day count and > 7 (month or more view)
        If iShiftDays = Client.WorkingDays Or iShiftDays = (Client.WorkingDays * -1) Then iShiftDays = IIf(iShiftDays < 0, -7, 7)

        'Convert view into working days
        PB.PeriodLength = iPeriodLength
        ' PB.PeriodLength keeps the calendar length, and only the local value becomes working
        ' days. For example, a 14-day view with 5 working days asks for 10.
        If iPeriodLength >= 7 Then iPeriodLength = (Client.WorkingDays * (iPeriodLength / 7))

        ' The new period start, end and selected dates are read back from PB after this call.
        mCalcs.GetWorkDates(dtStartDate, iShiftDays, iPeriodLength, PB.PeriodStart, PB.PeriodEnd, PB.SelDates, False)

        ' Turning the timer off first means re-enabling it in the deferred branch restarts its
        ' interval, so each quick click pushes the refresh back.
        If bReloadBoard Then

            'Smaller performance if we wait till user stops clicking
            tmrRefreshBoard.Enabled = False

            ' OldPeriodStart is the period from the last successful UpdateBoard. Moving from one
            ' Monday to the next shows "+7 days", and no change shows "+0 days".
            Dim iDiff = DateDiff(DateInterval.Day, PB.OldPeriodStart, PB.PeriodStart)
            If iDiff >= 0 Then
                lblSelDaysDiff.Text = "+" & iDiff & " " & Translate("days")
            Else
                lblSelDaysDiff.Text = iDiff & " " & Translate("days")
            End If

            lblSelDate.Text = cConverter.ToDateStr(PB.PeriodStart, "ddd, dd MMM yyyy", "", Nothing)

            'Close all popups
            CloseDateDisplay()

            'Show date change info
            panSelDate.Visible = True

            ' Lets panSelDate paint before a possibly long refresh starts.
            Application.DoEvents()

            If bUpdateImmediately Then

                ' If the bounds are unchanged, only tasks are reloaded. Otherwise the header, rows
                ' and tasks are rebuilt. Neither case touches the legend or closes job info.
                If (PB.PeriodStart = PB.OldPeriodStart) And (PB.PeriodEnd = PB.OldPeriodEnd) Then

                    UpdateBoard(False, False, True, False, False)

                Else

                    UpdateBoard(True, True, True, False, False)

                End If

            Else

                'Smaller performance if we wait till user stops clicking
                tmrRefreshBoard.Enabled = True

            End If

        End If

    End Sub

    Public Sub SetDate(ByVal dDate As Date, _
                       Optional ByVal bIsLastDay As Boolean = False, _
                       Optional ByVal bReloadIfSame As Boolean = True, _
                       Optional ByVal bReloadIfInRange As Boolean = True, _
                       Optional ByVal bUpdateImmediately As Boolean = False)

        ' The guards return early for an empty date, for a date already inside the period when
        ' bReloadIfInRange is False, and for a date that already matches the start (or the end
        ' when bIsLastDay) when bReloadIfSame is False.
        If dDate = Nothing Then Exit Sub
        If Not bReloadIfInRange And (dDate >= PB.PeriodStart And dDate <= PB.PeriodEnd) Then Exit Sub
        If Not bReloadIfSame And Not bIsLastDay And dDate = PB.PeriodStart Then Exit Sub
        If Not bReloadIfSame And bIsLastDay And dDate = PB.PeriodEnd Then Exit Sub

        If bIsLastDay Then

            ' The day after dDate is shifted back by the view length, which places the period
            ' before that day.
            DateShift(dDate.AddDays(1), -1 * PB.PeriodLength, PB.PeriodLength, True, bUpdateImmediately)

        Else

            DateShift(dDate, 0, PB.PeriodLength, True, bUpdateImmediately)

        End If

    End Sub

    ''' <summary>
    ''' Each flag limits the work done. Rows are also rebuilt whenever the header is, because the
    ''' columns change with the period.
    ''' </summary>
    Public Sub UpdateBoard(Optional ByVal bRefreshHeader As Boolean = True, _
                           Optional ByVal bRefreshRows As Boolean = True, _
                           Optional ByVal bRefreshTasks As Boolean = True, _
                           Optional ByVal bRefreshLegend As Boolean = True, _
                           Optional ByVal bCloseJobInfo As Boolean = True)

        On Error GoTo ErrorHandler

        'Set PP1 filter colour
        FilterMenuItem.BackColor = IIf(PB.Settings.HideEmployees = "", Color.White, Color.LightBlue)

        'Close all popups except the job info panel
        CloseAllPopups(False)

        'Disable date selector
        panDateNav.Enabled = False

        'Update date period labels, currently loading reminder and create header columns
        If bRefreshHeader Then

            PB.RefreshHeader()

        End If

        'Refresh rows
        If bRefreshHeader Or bRefreshRows Then
            ' The board stays hidden during the rebuild and is shown again after the task step,
            ' whichever flags were set.
            Board.Visible = False
            PB.RefreshRows()
        End If

        'Refresh tasks
        If bRefreshTasks Then
            Board.Visible = False
            StartMeasuringTime("RefreshTasks")
            PB.RefreshTasks()
            PB.RefreshDailyStats()
            StopMeasuringTime("RefreshTasks")
        End If
        Board.Visible = True

        'Refresh legend if employees have changed
        If bRefreshLegend Then
            PB.RefreshLegend()
            panRight.Height = splitMain.Height - Legend.Height
        End If

        ' Recorded only on success, so DateShift compares the next period against the last one
        ' actually drawn.
        PB.OldPeriodStart = PB.PeriodStart
        PB.OldPeriodEnd = PB.PeriodEnd

        'Update forms data
        eForms.UpdateFormsData()

        'Update task NC menu
        UpdateTaskNCMenu()

        'Re-enable date selector
        panDateNav.Enabled = True

        GC.Collect()


        Exit Sub

ErrorHandler:

        ' Shows the board and re-enables date navigation again, so an error does not leave the UI
        ' disabled.
        cConverter.ShowError(Err, "UpdateBoard")
        Board.Visible = True
        panDateNav.Enabled = True

    End Sub

    Public Sub UpdateTaskNCMenu()

        ' The submenu is rebuilt from the NCTasks table, ordered by Label, each time this runs.
        NCTaskMenuItem.DropDownItems.Clear()
        Dim tblNC = DBM.OpenTable("*", "NCTasks", "", "Label")

        For Each rowTask As DataRow In tblNC.Rows

            Dim bmpNCTaskImage As New Bitmap(16, 16)
            ' Each item gets a 16x16 colour swatch filled with the HTML colour stored in the row's
            ' Color column.
            Using gfxUC As Graphics = Graphics.FromImage(bmpNCTaskImage), brNC As New SolidBrush(ColorTranslator.FromHtml(cConverter.ToStr(rowTask("Color"))))
                gfxUC.FillRectangle(brNC, 0, 0, 16, 16)
            End Using
            Dim NCTaskItem As New ToolStripMenuItem(cConverter.ToStr(rowTask("Label")),
                                                    bmpNCTaskImage,
                                                    AddressOf NCTaskSubMenuItem_Click,
                                                    "NCTaskSubMenuItem" & cConverter.ToLng(rowTask("ID")))
            ' The row ID appears in both the item name and its Tag, and the Tag is what the shared
            ' click handler can read.
            NCTaskItem.Tag = cConverter.ToLng(rowTask("ID"))
            NCTaskMenuItem.DropDownItems.Add(NCTaskItem)

        Next

    End Sub

    Public Sub UpdateTaskFormsMenu()

        eFormsMenuItem.DropDownItems.Clear()

        Dim kvEnumerator As Dictionary(Of Integer, Object).Enumerator

        ' Keys are form IDs and values are eFormInfo entries for the selected task element.
        Dim dicFormsData = mGlobal.eForms.GetJobFormsData(PB.SelectedTaskElement)

        If dicFormsData.Count <> 0 Then

            kvEnumerator = dicFormsData.GetEnumerator()

            ' The Finally disposes the enumerator even if creating a menu item fails.
            Try

                Do While kvEnumerator.MoveNext()

                    Dim iFormID As Integer = kvEnumerator.Current.Key
                    Dim fiFormData As eFormInfo = kvEnumerator.Current.Value

                    Dim iftiFormsItem = New ToolStripMenuItem(fiFormData.Name,
                                                          Nothing,
                                                          AddressOf FormMenuItem_Click,
                                                          "FormMenuItem" & iFormID)

                    iftiFormsItem.Tag = iFormID
                    ' The icon reflects the form's status as mapped by GetFormStatusIcon.
                    iftiFormsItem.Image = mGlobal.eForms.GetFormStatusIcon(fiFormData.Status)
                    eFormsMenuItem.DropDownItems.Add(iftiFormsItem)

                Loop

            Finally

                kvEnumerator.Dispose()

            End Try

        End If

    End Sub

End Class
