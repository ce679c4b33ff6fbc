''' <summary>The planning board as fMain's Board button opens it, task details and merge, and the employee form's save.</summary>
<Collection("Program")>
Public Class BoardTests
    ''' <summary>
    ''' The collection's shared fixture, which xUnit passes into the constructor, so every test in
    ''' the "Program" collection works with the same fixture instance and the same logged-in
    ''' program.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub PlanningBoardShowsTheEmployeeRowWithTheTaskInItsDayCell()
        Dim main As fMain = Fx.LogIn()
        ' UpdateRSRow with the criteria "ID=0" is used here to insert a new row, and its returned
        ' Long is taken as the new row's ID, which the employee and task rows below reference as
        ' DeptID.
        Dim lDept As Long = DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Board Dept"}, {"LabourRate", "80"}}, False, True)
        Dim dEmp As New Dictionary(Of String, String) From {{"Label", "Board Tech"}, {"DeptID", lDept}, {"IsPlannable", "1"}}
        ' Every weekday gets 8 hours, so whichever day the board's first column falls on, that
        ' cell shows 8 hours.
        For Each sDay As String In {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
            dEmp(sDay & "Hrs") = "8"
        Next
        Dim lEmp As Long = DBM.UpdateRSRow("ID=0", "Employees", dEmp, False, True)
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "B100"}, {"Vehicle", "Toyota"}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "BDY"}, {"Label", "Body"}, {"DeptID", lDept}}, False, True)
        Dim lSubTask As Long = DBM.UpdateRSRow("ID=0", "SubTasks", New Dictionary(Of String, String) From {{"TaskID", lTask}, {"Label", "Panel"}, {"Color", "#3080E0"}}, False, True)

        ' Opened as fMain's Board button opens it (closed first when the login launched it).
        Fx.WithBoxesClosed(Function()
                               ' Any board already open is closed first, so the button has to open
                               ' it again and the checks below see the board as the button opens
                               ' it.
                               If Application.OpenForms("fBoard") IsNot Nothing Then Application.OpenForms("fBoard").Close()
                               main.butBoard.PerformClick()
                               ' WithBoxesClosed takes a function, so the lambda returns a dummy 0
                               ' that nobody reads.
                               Return 0
                           End Function)
        ' The board is read through the default form instance that My.Forms keeps for fBoard.
        Dim board As fBoard = Global.BririFen.My.MyProject.Forms.fBoard
        Dim oRow As PPControls.Row = board.Board.RowByID(lEmp)
        Assert.Equal("Board Tech", oRow.TitleText)
        ' Column 1 is the day cell every test here uses; its Hours come from the employee's 8
        ' hours for that day.
        Dim oCell As PPControls.RowColumn = oRow.Column(1)
        Assert.Equal(8D, oCell.Hours)

        ' The job's unplanned task as the job panel makes it, placed on that day and drawn again
        ' by the board's Refresh button.
        Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, lTask, lSubTask, lJob, 3, 3, 0, False, "B100", "Panel", Drawing.Color.Blue, False)
        ' ParentID and DayDate place the element in the new employee's row on the day of the
        ' checked cell.
        te.ParentID = lEmp : te.DayDate = oCell.DayDate
        ' AddTaskToBoard returns the ID of the new Board row, which is how the task is found again
        ' after the refresh.
        Dim lBoardID As Long = Fx.WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, 0.25D))
        RefreshBoard(board)

        ' The task is looked up in the rebuilt row and cell, so it is found as the board draws it
        ' after Refresh, not as the element built above.
        Dim oTask As PPControls.TaskElement = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
        Assert.NotNull(oTask)
        Assert.Equal("B100", oTask.Text1)
        Assert.Equal(3D, oTask.Hours)
    End Sub

    <Fact>
    Public Sub TaskDetailsOkStoresTheHoursAndTheNote()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B200", 3D, lEmp, lBoardID)
        ' The menu click below does not return while the details dialog is open. A WinForms timer
        ' still ticks on the UI thread during that time, so it fills in and confirms the dialog.
        Dim tmr As New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 Dim fd As Form = Application.OpenForms("fBoardTaskDetails")
                                 ' Ticks that come before the dialog exists do nothing, and the
                                 ' timer keeps polling until the dialog appears.
                                 If fd Is Nothing Then Exit Sub
                                 ' Stopped before typing, so a later tick cannot fill in the
                                 ' dialog a second time while OK is being handled.
                                 tmr.Stop()
                                 ProgramFixture.Find(fd, "txtExpectedHours").Text = "5"
                                 ProgramFixture.Find(fd, "txtCompletedHours").Text = "2"
                                 ProgramFixture.Find(fd, "txtBoardNotes").Text = "Primer sanded"
                                 Fx.WithBoxesClosed(Function()
                                                        CType(ProgramFixture.Find(fd, "butOk"), Button).PerformClick()
                                                        ' If OK leaves the dialog open, for example after a
                                                        ' validation box, it is closed so that the blocked
                                                        ' menu click can return.
                                                        If Not fd.IsDisposed Then fd.Close()
                                                        Return 0
                                                    End Function)
                             End Sub
        tmr.Start()
        ' The task is clicked and its Details item chosen, as the board's double-click does.
        board.Board_Task_MouseDown(board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        board.DetailsMenuItem.PerformClick()
        ' Stopped again in case the dialog never appeared, so that the timer cannot act on forms
        ' opened by later tests.
        tmr.Stop()

        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Board", "ID=" & lBoardID, ""))
        Assert.Equal(5D, CDec(r("ExpectedHours")))
        Assert.Equal(2D, CDec(r("CompletedHours")))
        Assert.Equal("Primer sanded", r("Notes"))
        CloseBoard(board)
    End Sub

    <Fact>
    Public Sub MergingTheTwoPiecesOfASplitTaskLeavesOneTaskWithTheSummedHours()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B300", 6D, lEmp, lBoardID)
        ' The job ID lets the test count every Board row of the job, which is how the two pieces
        ' of the split are found.
        Dim lJob As Long = CLng(DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID))
        ' The split dialog's OK takes its half-way split; the merge question is answered Yes, any
        ' other question No.
        Dim tmr As New Timer With {.Interval = 250}
        AddHandler tmr.Tick, Sub()
                                 ' The open forms are copied to a list first, because clicking a
                                 ' button can close a form and change Application.OpenForms during
                                 ' the loop.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     If f.Name = "fBoardTaskSplit" Then CType(ProgramFixture.Find(f, "butOk"), Button).PerformClick()
                                     ' The two-argument If returns the first lookup when it is not
                                     ' Nothing. A box with no Yes or No button is therefore
                                     ' answered with its OK button.
                                     If f.Name = "fMsgBox" Then CType(If(ProgramFixture.Find(f, If(ProgramFixture.Texts(f).Contains("merge these tasks"), "btnYes", "btnNo")), ProgramFixture.Find(f, "btnOk")), Button).PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        board.Board_Task_MouseDown(board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        board.SplitMenuItem.PerformClick()
        ' The rows are ordered by ID, so piece 0 is the older row and is used as the drop target.
        Dim lPieces As List(Of Long) = DBM.OpenTable("ID", "Board", "JobID=" & lJob, "ID").Rows.Cast(Of DataRow).Select(Function(x) CLng(x(0))).ToList
        Assert.Equal(2, lPieces.Count)

        ' The second piece is dropped onto the first, as the board's drag and drop does.
        Dim oTarget As PPControls.TaskElement = board.Board.GetTasksByID(lPieces(0))(1)
        Dim oSource As PPControls.TaskElement = board.Board.GetTasksByID(lPieces(1))(1)
        ' OnDragDrop is protected on Control, so it is called by reflection. The DataObject
        ' carries the source element under TaskElement.DragFormat, which runs the target's own
        ' drop handling without a real mouse drag.
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oTarget,
            {New DragEventArgs(New DataObject(PPControls.TaskElement.DragFormat, oSource), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)})
        tmr.Stop()

        Dim dt As DataTable = DBM.OpenTable("ID,ExpectedHours", "Board", "JobID=" & lJob, "")
        Assert.Equal(1, dt.Rows.Count)
        ' The two halves of the 6-hour task, 3 and 3 hours, are merged back into one row of 6
        ' expected hours.
        Assert.Equal(6D, CDec(dt.Rows(0)("ExpectedHours")))
        ' The lookup by -1 and the job ID must find exactly one drawn element of the job after the
        ' merge.
        Assert.Equal(1, board.Board.GetTasksByID(-1, lJob).Count)
        CloseBoard(board)
    End Sub

    ''' <summary>A task given to an employee of weighting 0 (as fEmployee's Weighting box allows) with Auto Size Task on lands on the board at its charged hours.</summary>
    <Fact>
    Public Sub AutoSizedTaskOfAnEmployeeWithZeroWeightingIsAddedToTheBoard()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BW0", 2D, lEmp, lBoardID)
        ' The weighting is set to 0 only after the board and its first task exist, so this is the
        ' only change from the usual setup.
        DBM.ExecuteNonQuery("UPDATE Employees SET Weighting=0 WHERE ID=" & lEmp, True, True)
        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Board", "ID=" & lBoardID, ""))
        ' The element is built from the stored row's task, subtask and job, with 3 hours, on the
        ' same employee and day.
        Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, CLng(r("TaskID")), CLng(r("SubTaskID")), CLng(r("JobID")), 3, 3, 0, False, "BW0", "Spray", Drawing.Color.Orange, False)
        te.ParentID = lEmp : te.DayDate = board.Board.RowByID(lEmp).Column(1).DayDate
        Dim bAutoSize As Boolean = PB.Settings.AutoSizeTask
        ' The global setting is saved before the change and restored in Finally, so later tests
        ' see its old value even if AddTaskToBoard throws.
        PB.Settings.AutoSizeTask = True
        Dim lID As Long
        Try
            lID = Fx.WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, 0D))
        Finally
            PB.Settings.AutoSizeTask = bAutoSize
        End Try
        Assert.True(lID > 0)
        ' With a weighting of 0, the stored expected hours must still equal the 3 hours the
        ' element was given.
        Assert.Equal(3D, CDec(DBM.GetFieldValue("ExpectedHours", "Board", "ID=" & lID)))
        CloseBoard(board)
    End Sub

    ''' <summary>Splitting half-way a task with completed hours but none claimed (as Shrink to Recorded Time leaves one) writes no negative claimed or entitled hours.</summary>
    <Fact>
    Public Sub SplittingACompletedUnclaimedTaskWritesNoNegativeClaimedHours()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BS1", 6D, lEmp, lBoardID)
        Dim lJob As Long = CLng(DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID))
        ' 5 of the 6 hours are marked completed, while the claimed hours keep whatever the fixture
        ' stored.
        DBM.ExecuteNonQuery("UPDATE Board SET CompletedHours=5 WHERE ID=" & lBoardID, True, True)
        Dim tmr As New Timer With {.Interval = 250}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     If f.Name = "fBoardTaskSplit" Then CType(ProgramFixture.Find(f, "butOk"), Button).PerformClick()
                                     ' Every message box is answered No, or OK when it has no No
                                     ' button, so the split goes ahead without merging.
                                     If f.Name = "fMsgBox" Then CType(If(ProgramFixture.Find(f, "btnNo"), ProgramFixture.Find(f, "btnOk")), Button).PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        board.Board_Task_MouseDown(board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        board.SplitMenuItem.PerformClick()
        tmr.Stop()

        Dim dt As DataTable = DBM.OpenTable("ClaimedHours,EntitledHours", "Board", "JobID=" & lJob, "ID")
        Assert.Equal(2, dt.Rows.Count)
        ' Both pieces are checked, because either side of the half-way split could end up with
        ' negative hours.
        For Each r As DataRow In dt.Rows
            Assert.Equal(0D, CDec(r("ClaimedHours")))
            Assert.Equal(0D, CDec(r("EntitledHours")))
        Next
        CloseBoard(board)
    End Sub

    <Fact>
    Public Sub EmployeeFormSaveWritesTheEmployeeRow()
        Dim main As fMain = Fx.LogIn()
        ' The department is found again by its label, both by the form's list and by the final
        ' assertion, so the returned ID is not kept.
        DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Paint Shop"}, {"LabourRate", "80"}}, False, True)
        Dim fe As fEmployee = Global.BririFen.My.MyProject.Forms.fEmployee
        Dim tmr As New Timer With {.Interval = 300}
        ' The tick does not wait for the form to appear; it acts on the first tick, 300 ms after
        ' Edit starts showing the form.
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 fe.txtEmployee.Text = "Dana Lee" : fe.txtInitials.Text = "DL" : fe.lstDepartments.Text = "Paint Shop"
                                 fe.numWeighting.Value = 1 : fe.CheckBox1.Checked = True : fe.chkIsPlannable.Checked = True : fe.rbPayHourly.Checked = True
                                 Fx.WithBoxesClosed(Function()
                                                        fe.butOk.PerformClick()
                                                        ' If OK leaves the form visible, it is closed so
                                                        ' that Edit can return.
                                                        If fe.Visible Then fe.Close()
                                                        Return 0
                                                    End Function)
                             End Sub
        tmr.Start()
        ' Edit is called with 0 and returns the ID of the saved Employees row. It only returns
        ' once the timer has saved and closed the form.
        Dim lID As Long = fe.Edit(0, main)

        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Employees", "ID=" & lID, ""))
        Assert.NotNull(r)
        Assert.Equal("Dana Lee", r("Label"))
        ' DeptID must point at the department whose label was chosen in the list.
        Assert.Equal("Paint Shop", DBM.GetFieldValue("Label", "Departments", "ID=" & r("DeptID")))
        Assert.True(CBool(r("IsActive")) And CBool(r("IsPlannable")))
        ' The Hourly pay option is expected to store "H".
        Assert.Equal("H", r("PayType"))
        ' The roster starts from the workshop's hours: Monday 08:00 to 16:30.
        Assert.Equal(8.5, CDbl(r("MonHrs")))
    End Sub

    ''' <summary>A job without a date out (as fJob's Save leaves a new one) shows its status in the job info panel, no error box.</summary>
    <Fact>
    Public Sub ClickedTaskOfAJobWithoutDateOutShowsItsJobInfo()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B400", 2D, lEmp, lBoardID)
        ' The info panel is switched on, so the mouse-up below fills it in.
        PB.Settings.ShowJobInfoPanel = True
        ' The number of boxes shown so far; skipping these later leaves only the boxes raised by
        ' the click.
        Dim n As Integer = Fx.Boxes.Count
        Dim te As PPControls.TaskElement = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
        ' The task is clicked: its mouse-up, as a left click on the board raises it.
        Dim a As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' OnMouseUp is protected on Control, so it is called by reflection with a left-button
        ' click at 5,5.
        Fx.WithBoxesClosed(Function() GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(te, {a}))

        ' The sequence comparison against an empty array requires that no box at all was shown
        ' during the click.
        Assert.Equal(Of String)({}, Fx.Boxes.Skip(n))
        Assert.Equal("B400", board.lblJobInfoJobNum.Text)
        ' The job has no hours of its own, so the 2 planned hours exceed them.
        Assert.Equal("Planned hours exceeds job hours!", board.TooltipControls.GetToolTip(board.picJobInfoAlert))
        CloseBoard(board)
    End Sub

    <Fact>
    Public Sub BoardFindByVehicleListsOnlyJobsOfTheChosenStatus()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B400", 2D, lEmp, lBoardID)
        ' The two jobs share vehicle and model and differ only in status, so only the open one may
        ' be listed.
        Dim lOpen As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "B401"}, {"Vehicle", "Ford"}, {"Model", "Ranger B4"}, {"Status", "O"}}, False, True)
        DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "B402"}, {"Vehicle", "Ford"}, {"Model", "Ranger B4"}, {"Status", "C"}}, False, True)
        board.butPanel.PerformClick()
        board.lstFind.SelectedValue = "Vehicle"
        ' The status filter is set by its displayed text.
        board.lstJobStatus.Text = "Open"
        board.txtFind.Text = "Ranger B4"
        board.butFind.PerformClick()
        ' The jobs panel's board must hold exactly the open job's ID.
        Assert.Equal({lOpen}, Global.BririFen.My.MyProject.Forms.fBoardJobs.JobBoard.Rows.Select(Function(r) r.ID).ToArray())
        CloseBoard(board)
    End Sub

    ''' <summary>Today, clicked as Mono's mouse and the keyboard click it (plain EventArgs), brings the board back to today's period.</summary>
    <Fact>
    Public Sub TodayButtonBringsTheBoardBackToTodaysPeriod()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B600", 2D, lEmp, lBoardID)
        ' The period start that BoardWithTask leaves is the baseline that Today must return to.
        Dim dtStart As Date = PB.PeriodStart
        ' The period is shifted by 7 days and then drawn again.
        board.DateShift(dtStart, 7, PB.PeriodLength, True, False)
        Assert.NotEqual(dtStart, PB.PeriodStart)
        ' PerformClick raises Click with plain EventArgs and not MouseEventArgs.
        board.butToday.PerformClick()
        Assert.Equal(dtStart, PB.PeriodStart)
        CloseBoard(board)
    End Sub

    ''' <summary>The Tracker panel sorted by its TrackMyCar header still lists the jobs.</summary>
    <Fact>
    Public Sub TrackerSortedByTrackMyCarListsTheJobs()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("B500", 2D, lEmp, lBoardID)
        board.butPanel.PerformClick()
        board.butTabTracker.PerformClick()
        Dim jb As PPControls.JobBoard = Global.BririFen.My.MyProject.Forms.fBoardTracker.JobBoard
        ' The header is matched against Translate's text for the key, the same text the label
        ' shows.
        Dim tmc As Label = jb.Titles.Cast(Of Label).First(Function(l) l.Text = Translate("TrackMyCar"))
        ' OnClick is protected, so the header's click is raised by reflection with plain
        ' EventArgs, as a real click on the label would raise it.
        GetType(Label).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tmc, {EventArgs.Empty})
        Dim lJob As Long = CLng(DBM.GetFieldValue("ID", "Jobs", "JobNum='B500'"))
        ' The tracker rows must still include the job of this test's task after the sort.
        Assert.Contains(jb.Rows, Function(r) CLng(r.ID) = lJob)
        CloseBoard(board)
    End Sub

    ''' <summary>The Job Overview of a task's menu, sorted by a click on its Date / Time header, lists the later task first.</summary>
    <Fact>
    Public Sub JobOverviewSortedByDateListsTheLaterTaskFirst()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BO1", 2D, lEmp, lBoardID)
        ' The second task is one day later on the same row, so the two tasks differ by date.
        Dim lLater As Long = AddNextDayTask(lEmp, lBoardID, 2D)
        board.Board_Task_MouseDown(board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Fx.WithBoxesClosed(Function()
                               board.JobOverviewMenuItem.PerformClick()
                               Return 0
                           End Function)
        Dim jb As PPControls.JobBoard = Global.BririFen.My.MyProject.Forms.fBoardJobOverview.JobBoard
        ' Before any sort, the first task is listed first.
        Assert.Equal({lBoardID, lLater}, jb.Rows.Select(Function(x) CLng(x.ID)).ToArray())
        ' Clicking the DateEntry header sorts by date, and the assertion after it expects the
        ' later task to come first.
        GetType(Label).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(jb.GetLabelByKey("DateEntry"), {EventArgs.Empty})
        Assert.Equal({lLater, lBoardID}, jb.Rows.Select(Function(x) CLng(x.ID)).ToArray())
        CloseBoard(board)
    End Sub

    ''' <summary>In Workshop on tasks of two jobs offers each job's TrackMyCar message once.</summary>
    <Fact>
    Public Sub InWorkshopOnTwoJobsOffersEachJobsTrackMyCarMessage()
        Dim lEmp2, lBoard2, lEmp1, lBoard1 As Long
        Fx.BoardWithTask("IW2", 2D, lEmp2, lBoard2)
        Dim board As fBoard = Fx.BoardWithTask("IW1", 2D, lEmp1, lBoard1)
        ' bRule checks ContainsKey first, so reading a rule that was never set gives False instead
        ' of a missing-key error.
        Dim bTmc As Boolean = mGlobal.Client.Features.TrackMyCar, bRule As Boolean = mGlobal.AutoNotify.ContainsKey("TMC_Access") AndAlso mGlobal.AutoNotify("TMC_Access")
        mGlobal.Client.Features.TrackMyCar = True
        mGlobal.AutoNotify("TMC_Access") = True : mGlobal.AutoEmailCustomer("TMC_Access") = True
        ' Only customer email stays on, so each job can raise just one TrackMyCar message.
        mGlobal.AutoSMSCustomer("TMC_Access") = False : mGlobal.AutoSMSAssessor("TMC_Access") = False : mGlobal.AutoEmailAssessor("TMC_Access") = False
        mGlobal.AutoMessage("TMC_Access") = "Job [jobnum] in"
        ' InitMessaging is called again after the email settings change, here and after they are
        ' cleared in Finally.
        mGlobal.EmailServer = "mail.test" : mGlobal.EmailPort = "25" : mGlobal.EmailAddress = "shop@mail.test" : Messaging.InitMessaging()
        Dim n As Integer = Fx.Boxes.Count
        Try
            ' IW2's task is clicked, then IW1's added as a Ctrl+click adds it (bordered, selected last).
            board.Board_Task_MouseDown(board.Board.RowByID(lEmp2).Column(1).TaskByID(lBoard2), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Dim te1 As PPControls.TaskElement = board.Board.RowByID(lEmp1).Column(1).TaskByID(lBoard1)
            ' This copies what a Ctrl+click does: the element gets a border, joins the selection
            ' and becomes the last selected element.
            te1.Bordered = True : PB.SelectedTasks.Add(te1) : PB.SelectedTaskElement = te1
            Fx.WithBoxesClosed(Function()
                                   board.InWorkshopMenuItem.PerformClick()
                                   Return 0
                               End Function)
        Finally
            mGlobal.Client.Features.TrackMyCar = bTmc : mGlobal.AutoNotify("TMC_Access") = bRule
            mGlobal.EmailServer = "" : mGlobal.EmailAddress = "" : Messaging.InitMessaging()
        End Try
        ' Each box shown is reduced to its "Job IWn in" part and sorted, so the assertion ignores
        ' the order of the boxes. An extra box for either job would make the sequence longer and
        ' fail.
        Dim shown = Fx.Boxes.Skip(n).Select(Function(s) Text.RegularExpressions.Regex.Match(s, "Job IW\d in").Value).OrderBy(Function(s) s)
        Assert.Equal({"Job IW1 in", "Job IW2 in"}, shown)
        CloseBoard(board)
    End Sub

    ''' <summary>With the Dock panel open, Delete Selected Tasks on two tasks of one job removes both.</summary>
    <Fact>
    Public Sub DeleteSelectedTasksOfOneJobWithTheDockOpenRemovesBoth()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BD4", 2D, lEmp, lBoardID)
        Dim lJob As Long = CLng(DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID))
        AddNextDayTask(lEmp, lBoardID, 2D)
        RefreshBoard(board)
        board.butPanel.PerformClick()
        board.butTabDock.PerformClick()
        ' The first task is clicked and the second added as a Ctrl+click adds it.
        board.Board_Task_MouseDown(board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' The job's only other drawn element is the next-day task added above.
        Dim te2 As PPControls.TaskElement = board.Board.GetTasksByID(-1, lJob).Cast(Of PPControls.TaskElement).First(Function(x) x.ID <> lBoardID)
        te2.Bordered = True : PB.SelectedTasks.Add(te2) : PB.SelectedTaskElement = te2
        Fx.WithBoxesClosed(Function()
                               board.DeleteSelectedTasksMenuItem.PerformClick()
                               Return 0
                           End Function, "Yes")
        ' No Board row of the job may remain.
        Assert.Equal(0, DBM.RecordCount("Board", "JobID=" & lJob))
        CloseBoard(board)
    End Sub

    ''' <summary>A job with a booked loan car shows the loan car icon in the job info panel.</summary>
    <Fact>
    Public Sub ClickedTaskOfAJobWithABookedLoanCarShowsTheLoanCarIcon()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BL13", 2D, lEmp, lBoardID)
        Dim lCar As Long = DBM.UpdateRSRow("ID=0", "LoanCars", New Dictionary(Of String, String) From {{"MakeModel", "Corolla"}, {"BuildYear", "2019"}, {"Colour", "White"}, {"Rego", "LC13"}}, False, True)
        ' The date is kept as yyyy-MM-dd text so it can be joined with the times into pickup and
        ' return values.
        Dim sDay As String = Now.ToString("yyyy-MM-dd")
        ' The booking runs today from 09:00 to 15:00 for the job of the clicked task.
        DBM.UpdateRSRow("ID=0", "LoanCarsBoard", New Dictionary(Of String, String) From {{"TaskID", "1"}, {"LoanCarID", lCar}, {"JobID", DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID)},
            {"DateTimePickup", sDay & " 09:00:00"}, {"DatePickup", sDay}, {"DateTimeReturn", sDay & " 15:00:00"}, {"DateReturn", sDay}}, False, True)
        PB.Settings.ShowJobInfoPanel = True
        Dim te As PPControls.TaskElement = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
        Fx.WithBoxesClosed(Function() GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(te, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)}))

        Assert.Equal("BL13", board.lblJobInfoJobNum.Text)
        Assert.True(board.picJobInfoLoanCar.Visible)
        CloseBoard(board)
    End Sub

    ''' <summary>Delete All Tasks for This Day on a day that holds the overhang of an earlier day's long task keeps that task.</summary>
    <Fact>
    Public Sub DeletingTheTasksOfADayKeepsTheEarlierDaysTaskThatOverhangsIt()
        Dim lEmp, lLong As Long
        ' A 12-hour task is long enough to reach into the next day's column, as the overhang
        ' assertion checks.
        Dim board As fBoard = Fx.BoardWithTask("BH15", 12D, lEmp, lLong)
        ' The next-day task starts 0.9 hours into its day, after the overhanging part.
        Dim lNext As Long = AddNextDayTask(lEmp, lLong, 1D, 0.9D)
        RefreshBoard(board)
        Dim rc As PPControls.RowColumn = board.Board.RowByID(lEmp).Column(2)
        ' This is a precondition: column 2 must draw the long task as an overhang.
        Assert.True(rc.TaskByID(lLong).Overhang)
        ' Clicking the next-day task picks the day in column 2 for the menu item.
        board.Board_Task_MouseDown(rc.TaskByID(lNext), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Fx.WithBoxesClosed(Function()
                               board.DeleteTasksForThisDayMenuItem.PerformClick()
                               Return 0
                           End Function, "Yes")
        ' Only the task that starts on that day is deleted.
        Assert.Equal(0, DBM.RecordCount("Board", "ID=" & lNext))
        Assert.Equal(1, DBM.RecordCount("Board", "ID=" & lLong))
        CloseBoard(board)
    End Sub

    ''' <summary>Cancel at the merged status question (one task completed, the other not) answers Cancel and merges nothing.</summary>
    <Fact>
    Public Sub CancelAtTheMergedStatusQuestionAnswersCancel()
        Dim lEmp, lBoardID As Long
        Dim board As fBoard = Fx.BoardWithTask("BM17", 2D, lEmp, lBoardID)
        Dim lJob As Long = CLng(DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID))
        Dim lOther As Long = AddNextDayTask(lEmp, lBoardID, 2D)
        ' One task is completed and the other is not, so the merge has a status question to ask.
        DBM.ExecuteNonQuery("UPDATE Board SET IsCompleted=1,CompletedHours=2 WHERE ID=" & lOther, True, True)
        RefreshBoard(board)
        ' The merge question is answered Yes, the status question Cancel.
        Dim tmr As New Timer With {.Interval = 250}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     ' The merge question is answered Yes and every other box
                                     ' Cancel.
                                     If f.Name = "fMsgBox" Then CType(ProgramFixture.Find(f, If(ProgramFixture.Texts(f).Contains("merge these tasks"), "btnYes", "btnCancel")), Button).PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        ' WantToMergeTasks is called directly, with the completed task first and the open one
        ' second, and its answer is returned as text.
        Dim sResult As String = PB.WantToMergeTasks(board.Board.GetTasksByID(lOther)(1), board.Board.GetTasksByID(lBoardID)(1))
        tmr.Stop()
        Assert.Equal("Cancel", sResult)
        ' Both rows remain, so nothing was merged.
        Assert.Equal(2, DBM.RecordCount("Board", "JobID=" & lJob))
        CloseBoard(board)
    End Sub

    ''' <summary>Adds a task of dHours of lBoardID's job and subtask, starting dStart hours into the next day of the
    ''' employee's row; returns its Board ID.</summary>
    Private Function AddNextDayTask(ByVal lEmp As Long, ByVal lBoardID As Long, ByVal dHours As Decimal, Optional ByVal dStart As Decimal = 0D) As Long
        ' The new task copies its task, subtask and job from this stored row.
        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Board", "ID=" & lBoardID, ""))
        Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, CLng(r("TaskID")), CLng(r("SubTaskID")), CLng(r("JobID")), dHours, dHours, 0, False, DBM.GetFieldValue("JobNum", "Jobs", "ID=" & r("JobID")), "Spray", Drawing.Color.Orange, False)
        ' The day comes from the stored DateEntry plus one day, which is the next column of the
        ' row.
        te.ParentID = lEmp : te.DayDate = CDate(r("DateEntry")).AddDays(1)
        ' dStart goes to AddTaskToBoard as the starting offset, and the new Board ID is returned.
        Return Fx.WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, dStart))
    End Function

    ''' <summary>Clicks the board's Refresh, answering any box it shows.</summary>
    Private Sub RefreshBoard(ByVal board As fBoard)
        Fx.WithBoxesClosed(Function()
                               board.butRefresh.PerformClick()
                               Return 0
                           End Function)
    End Sub

    ''' <summary>Closes the board, answering any box its closing shows.</summary>
    Private Sub CloseBoard(ByVal board As fBoard)
        Fx.WithBoxesClosed(Function()
                               board.Close()
                               Return 0
                           End Function)
    End Sub
End Class
