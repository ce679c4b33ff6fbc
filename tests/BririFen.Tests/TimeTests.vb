''' <summary>The workshop's time jobs behind the licence check: the time clock, the time log, attendance and percentage pay.</summary>
<Collection("Program")>
Public Class TimeTests
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Fx.LogIn()
    End Sub

    ''' <summary>An employee rostered 8:00 to 16:30 (8 hours) every day, saved as fEmployee saves one.</summary>
    Private Shared Function AddEmployee(ByVal sName As String, ByVal sPayType As String) As Long
        Dim d As New Dictionary(Of String, String) From {{"Label", sName}, {"Initials", "T"}, {"DeptID", "0"}, {"WorkingDays", "7"}, {"IsDock", "0"},
            {"PayType", sPayType}, {"HourlyRate", "30"}, {"PayPercentage", "40"}, {"IsPlannable", "1"}}
        For Each sDay In {"Mon", "Tue", "Wed", "Thu", "Fri", "Sat", "Sun"}
            d(sDay & "StartTime") = "1900-01-01 08:00:00" : d(sDay & "EndTime") = "1900-01-01 16:30:00" : d(sDay & "Hrs") = "8"
        Next
        Return DBM.UpdateRSRow("ID=0", "Employees", d, False, True)
    End Function

    ''' <summary>An hourly employee on the workshop's roster, saved by fEmployee's OK as Management → Employees adds one.</summary>
    Private Function AddEmployeeInForm(ByVal sName As String) As Long
        DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Clock Dept"}, {"LabourRate", "80"}}, False, True)
        Dim fe As fEmployee = Global.BririFen.My.MyProject.Forms.fEmployee
        Dim tmr As New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 fe.txtEmployee.Text = sName : fe.txtInitials.Text = "T" : fe.lstDepartments.Text = "Clock Dept"
                                 fe.numWeighting.Value = 1 : fe.CheckBox1.Checked = True : fe.rbPayHourly.Checked = True
                                 Fx.WithBoxesClosed(Function()
                                                        fe.butOk.PerformClick()
                                                        If fe.Visible Then fe.Close()
                                                        Return 0
                                                    End Function)
                             End Sub
        tmr.Start()
        Return fe.Edit(0, Fx.LogIn())
    End Function

    ''' <summary>fTimeClock with the employee's row selected, as a click on it leaves it.</summary>
    Private Function OpenTimeClock(ByVal lEmployeeID As Long) As fTimeClock
        Dim f As New fTimeClock
        f.Show()
        For Each r As DataGridViewRow In f.grdAttendance.Rows
            r.Selected = (CLng(r.Cells("ID").Value) = lEmployeeID)
        Next
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Moves an open log's start back, as if it had been clocked on that long ago.</summary>
    Private Shared Sub StartedAgo(ByVal sTable As String, ByVal lEmployeeID As Long, ByVal ts As TimeSpan)
        Dim s As String = Now.Subtract(ts).ToString("yyyy-MM-dd HH:mm:00") ' on a whole minute, as the clock writes it
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET DateStart='" & s.Substring(0, 10) & "',DateTimeStart='" & s & "'" &
                            If(sTable = "TimeLogAttendance", ",RoundedDateTimeStart='" & s & "'", "") & " WHERE EmployeeID=" & lEmployeeID & " AND DateEnd IS NULL")
    End Sub

    <Fact>
    Public Sub ClockOnThenOffWritesOneAttendanceLogWithItsHours()
        Dim lEmp As Long = AddEmployeeInForm("Clock Attendance")
        Fx.WithBoxesClosed(Function()
                               Dim f As fTimeClock = OpenTimeClock(lEmp)
                               f.butClockOnAttendance.PerformClick()
                               StartedAgo("TimeLogAttendance", lEmp, TimeSpan.FromHours(2))
                               f.butClockOffAttendance.PerformClick()
                               f.Close()
                               Return 0
                           End Function)
        Dim t As DataTable = DBM.OpenTable("*", "TimeLogAttendance", "EmployeeID=" & lEmp)
        Assert.Equal(1, t.Rows.Count)
        Dim r As DataRow = t.Rows(0)
        Dim tsLogged As TimeSpan = CDate(r("DateTimeEnd")) - CDate(r("DateTimeStart"))
        Assert.InRange(tsLogged.TotalHours, 1.98, 2.02)
        Assert.Equal(Math.Round(tsLogged.TotalHours, 2), CDbl(r("Hours")))
        Assert.Equal(CDate(r("DateTimeEnd")).Date, CDate(r("DateEnd")))
    End Sub

    <Fact>
    Public Sub ClockTimeRoundedUpToMidnightFallsOnTheNextDay()
        ' 23:53 on a 15 minute step (7 down) rounds up to the midnight that follows it.
        Assert.Equal(New Date(2024, 3, 5, 0, 0, 0), mCalcs.RoundTime(New Date(2024, 3, 4, 23, 53, 0), 15, 7))
    End Sub

    <Fact>
    Public Sub TaskClockOnThenOffWritesOneTaskLog()
        Dim lEmp As Long = AddEmployee("Clock Task", "H")
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "NCTasks", New Dictionary(Of String, String) From {{"Label", "Workshop cleaning"}, {"Color", "#FF0000"}}, False, True)
        Fx.WithBoxesClosed(Function()
                               Dim f As fTimeClock = OpenTimeClock(lEmp)
                               For Each r As DataGridViewRow In f.grdTasks.Rows
                                   r.Selected = (CLng(r.Cells("ID").Value) = lTask)
                               Next
                               f.butClockOnTask.PerformClick()
                               StartedAgo("TimeLogTasks", lEmp, TimeSpan.FromMinutes(90))
                               f.butClockOffTask.PerformClick()
                               f.Close()
                               Return 0
                           End Function)
        Dim t As DataTable = DBM.OpenTable("*", "TimeLogTasks", "EmployeeID=" & lEmp)
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(lTask, CLng(t.Rows(0)("TaskID")))
        Assert.True(IsDBNull(t.Rows(0)("BoardID")))
        Assert.InRange(CDbl(t.Rows(0)("Minutes")), 89.0, 91.0)
    End Sub

    ''' <summary>
    ''' fMain counts an attendance log left open for two days as invalid; its link opens fTimeLog on
    ''' the invalid records, where the log is edited to a clock off at the rostered 16:30.
    ''' </summary>
    <Fact>
    Public Sub InvalidLogIsCountedAndClosedInTheTimeLog()
        mGlobal.TimeLogEnabled = True
        Dim lEmp As Long = AddEmployee("Clock Invalid", "H")
        Dim sDay As String = Today.AddDays(-2).ToString("yyyy-MM-dd")
        Dim lLog As Long = DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {
            {"EmployeeID", lEmp}, {"DateStart", sDay}, {"DateTimeStart", sDay & " 08:00:00"}, {"RoundedDateTimeStart", sDay & " 08:00:00"}}, False, True)
        ' An older invalid log with a later ID: the link's range still starts on the earliest day.
        Dim sOlder As String = Today.AddDays(-5).ToString("yyyy-MM-dd")
        DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {{"EmployeeID", lEmp}, {"DateStart", sOlder}, {"DateTimeStart", sOlder & " 08:00:00"}}, False, True)
        Dim main As fMain = Global.BririFen.My.MyProject.Forms.fMain
        Dim InvalidCount = Function() As Integer
                               main.RefreshInvalidLogButtons()
                               Return If(main.lnkInvalidAttendanceLogs.Visible, CInt(main.lnkInvalidAttendanceLogs.Text.Split(" "c)(0)), 0)
                           End Function
        Dim iBefore As Integer = InvalidCount()
        Assert.True(iBefore >= 1)

        ' fTimeLog and fTimeLogEdit are dialogs: each is worked once it shows, after its tick returns.
        Dim done As New HashSet(Of Form)
        Dim worker As New Timer With {.Interval = 200}
        AddHandler worker.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If done.Add(f) Then
                                            If TypeOf f Is fTimeLog Then
                                                Dim tl As fTimeLog = f
                                                tl.BeginInvoke(Sub()
                                                                   For Each r As DataGridViewRow In tl.grdTimeLog.Rows
                                                                       r.Selected = (CLng(r.Cells("ID").Value) = lLog)
                                                                   Next
                                                                   tl.butTimeLogEdit.PerformClick()
                                                                   tl.Close()
                                                               End Sub)
                                            ElseIf TypeOf f Is fTimeLogEdit Then
                                                Dim te As fTimeLogEdit = f
                                                te.BeginInvoke(Sub()
                                                                   te.chkClockedOff.Checked = True
                                                                   te.butOK.PerformClick()
                                                                   If te.Visible Then te.Close()
                                                               End Sub)
                                            ElseIf f.Modal Then
                                                Fx.Boxes.Add(f.Text) : f.Close()
                                            End If
                                        End If
                                    Next
                                End Sub
        worker.Start()
        Try
            GetType(fMain).GetMethod("lnkInvalidAttendanceLogs_LinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {Nothing, Nothing})
        Finally
            worker.Stop()
        End Try

        Dim r0 As DataRow = DBM.OpenTable("*", "TimeLogAttendance", "ID=" & lLog).Rows(0)
        Assert.Equal(CDate(sDay & " 16:30:00"), CDate(r0("DateTimeEnd")))
        Assert.Equal(8.5, CDbl(r0("Hours")))
        Assert.Equal(iBefore - 1, InvalidCount())
    End Sub

    ''' <summary>
    ''' Deleting a board task's open log in fTimeLog's Tasks tab clears that board's recording flags.
    ''' </summary>
    <Fact>
    Public Sub DeletedTaskLogClearsItsBoardsRecordingFlags()
        mGlobal.TimeLogEnabled = True
        Dim lEmp As Long = AddEmployee("Clock Delete", "H")
        Dim lBoard As Long
        For i As Integer = 1 To 2 ' the board's ID is not the log's: another task is on the board first
            lBoard = DBM.UpdateRSRow("ID=0", "Board", New Dictionary(Of String, String) From {{"JobID", "0"}, {"TaskID", "0"}, {"SubTaskID", "0"}, {"EmployeeID", lEmp}, {"DateEntry", Today.ToString("yyyy-MM-dd")}}, False, True)
        Next
        ' As TimeLogTask clocks the board's task on, and the board's status is then refreshed.
        Dim lLog As Long = DBM.UpdateRSRow("ID=0", "TimeLogTasks", New Dictionary(Of String, String) From {{"JobID", "0"}, {"EmployeeID", lEmp}, {"BoardID", lBoard}, {"TaskID", "0"}, {"SubTaskID", "0"},
            {"DateStart", Today.ToString("yyyy-MM-dd")}, {"DateTimeStart", Now.ToString("yyyy-MM-dd HH:mm:ss")}, {"Description", "Job"}}, False, True)
        PBFunc.UpdateTaskElementStatus(lBoard, Nothing)
        Dim tl As New fTimeLog
        tl.Show()
        tl.butTabTasks.PerformClick()
        tl.lstDateFrom.Value = Today : tl.lstDateTo.Value = Today.AddDays(1)
        For Each r As DataGridViewRow In tl.grdTimeLog.Rows
            r.Selected = (CLng(r.Cells("ID").Value) = lLog)
        Next
        Fx.WithBoxesClosed(Function()
                               tl.butTimeLogDelete.PerformClick()
                               Return 0
                           End Function, "Yes")
        tl.Close()
        Dim b As DataRow = DBM.OpenTable("IsRecording,IsRecorded", "Board", "ID=" & lBoard).Rows(0)
        Assert.Equal(0, DBM.RecordCount("TimeLogTasks", "ID=" & lLog, True))
        Assert.False(CBool(b("IsRecording")) Or CBool(b("IsRecorded")))
    End Sub

    ''' <summary>
    ''' With a limit of 1 hour, an attendance log clocked on just now is not among fTimeLog's invalid
    ''' records nor counted by fMain's link, however long after midnight; left open 2 hours it is in both.
    ''' </summary>
    <Fact>
    Public Sub OpenLogIsInvalidByTheHoursSinceItsClockOn()
        mGlobal.TimeLogEnabled = True
        Dim lEmp As Long = AddEmployee("Clock Open", "H")
        Dim main As fMain = Global.BririFen.My.MyProject.Forms.fMain
        Dim InvalidCounts = Function() As Integer()
                                Dim tl As New fTimeLog
                                tl.Show()
                                Dim n As Integer = If(tl.lblInvalidRecords.Visible, CInt(tl.lblInvalidRecords.Text.Split(" "c)(0)), 0)
                                tl.Close()
                                main.RefreshInvalidLogButtons()
                                Return {n, If(main.lnkInvalidAttendanceLogs.Visible, CInt(main.lnkInvalidAttendanceLogs.Text.Split(" "c)(0)), 0)}
                            End Function
        Dim iLimit As Integer = mGlobal.InvalidLogHours
        mGlobal.InvalidLogHours = 1
        Try
            Dim aBefore As Integer() = InvalidCounts()
            Fx.WithBoxesClosed(Function()
                                   Dim f As fTimeClock = OpenTimeClock(lEmp)
                                   f.butClockOnAttendance.PerformClick()
                                   f.Close()
                                   Return 0
                               End Function)
            Assert.Equal(aBefore, InvalidCounts())
            StartedAgo("TimeLogAttendance", lEmp, TimeSpan.FromHours(2))
            Assert.Equal({aBefore(0) + 1, aBefore(1) + 1}, InvalidCounts())
        Finally
            mGlobal.InvalidLogHours = iLimit
        End Try
    End Sub

    ''' <summary>
    ''' fAttendance's import, on the day picked with Yesterday (the picker keeps the time of day),
    ''' turns the day's clocked hours into the employee's attendance and pay, and a day of leave
    ''' into the leave's paid hours.
    ''' </summary>
    <Fact>
    Public Sub AttendanceImportRegistersTheClockedHours()
        Dim lEmp As Long = AddEmployee("Clock Import", "H")
        Dim lLeave As Long = AddEmployee("Clock Leave", "H")
        Dim dDay As Date = Today.AddDays(-1)
        Dim s As String = dDay.ToString("yyyy-MM-dd")
        For Each l In {lEmp, lLeave}
            DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {
                {"EmployeeID", l}, {"DateStart", s}, {"DateTimeStart", s & " 08:00:00"}, {"RoundedDateTimeStart", s & " 08:00:00"},
                {"DateEnd", s}, {"DateTimeEnd", s & " 15:30:00"}, {"RoundedDateTimeEnd", s & " 15:30:00"}, {"Hours", "7.5"}, {"RoundedHours", "7.5"}}, False, True)
        Next
        DBM.UpdateRSRow("", "EmployeeLeave", New Dictionary(Of String, String) From {{"EmployeeID", lLeave}, {"DateEntry", s}, {"PaidHours", "8"}, {"Reason", "Sick"}}, True, False)
        Fx.WithBoxesClosed(Function()
                               Dim f As New fAttendance
                               f.Show()
                               ' As wide as the screen, as its default Maximized leaves it where a window manager acts.
                               f.Width = 1280
                               f.butYesterday.PerformClick()
                               f.butAttendanceImport.PerformClick()
                               Application.DoEvents()
                               ' Both grids show their names: the Fill columns get the room left.
                               Assert.InRange(f.grdEmployees.Columns("Employee").Width, 100, 1280)
                               Assert.InRange(f.grdAttendance.Columns("Employee").Width, 100, 1280)
                               f.Close()
                               Return 0
                           End Function)
        Dim r As DataRow = DBM.OpenTable("*", "Attendance", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal(dDay, CDate(r("DateEntry")))
        Assert.Equal(7.5, CDbl(r("RegularHours")))
        Assert.Equal(225.0, CDbl(r("PaidAmount")))
        Assert.Equal(0.5, CDbl(r("UnpaidHours")))
        Assert.True(CBool(DBM.GetFieldValue("IsImported", "TimeLogAttendance", "EmployeeID=" & lEmp)))
        Dim rLeave As DataRow = DBM.OpenTable("*", "Attendance", "EmployeeID=" & lLeave).Rows(0)
        Assert.Equal("Sick", rLeave("AbsentReason"))
        Assert.Equal(8.0, CDbl(rLeave("RegularHours")))
    End Sub

    ''' <summary>
    ''' A second import onto the day (Yes to "Employees Already Rostered") adds one more clocked hour to
    ''' the first import's 8 regular and 2 overtime hours (at 1.5): 8 + 3, paid 240 + 135, super 10%.
    ''' </summary>
    <Fact>
    Public Sub SecondImportKeepsTheFirstImportsOvertime()
        Dim lEmp As Long = AddEmployee("Clock Overtime", "H")
        DBM.ExecuteNonQuery("UPDATE Employees SET SuperPercentage=10 WHERE ID=" & lEmp)
        Dim s As String = Today.AddDays(-1).ToString("yyyy-MM-dd")
        Dim f As New fAttendance
        f.Show()
        For Each sHours In {"10", "1"}
            DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {
                {"EmployeeID", lEmp}, {"DateStart", s}, {"DateEnd", s}, {"Hours", sHours}, {"RoundedHours", sHours}}, False, True)
            f.butYesterday.PerformClick()
            Fx.WithBoxesClosed(Function()
                                   f.butAttendanceImport.PerformClick()
                                   Return 0
                               End Function, "Yes")
        Next
        f.Close()
        Dim r As DataRow = DBM.OpenTable("*", "Attendance", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal({8.0, 3.0, 375.0, 37.5}, {CDbl(r("RegularHours")), CDbl(r("OvertimeHours")), CDbl(r("PaidAmount")), CDbl(r("PaidSuper"))})
    End Sub

    ''' <summary>
    ''' A night shift clocked on yesterday at 20:00 and off after midnight belongs to yesterday: a second
    ''' import onto yesterday adds its 5 hours to the 4 already imported, and marks it imported.
    ''' </summary>
    <Fact>
    Public Sub NightShiftIsImportedOntoTheDayItStarted()
        Dim lEmp As Long = AddEmployee("Clock Night", "H")
        Dim s As String = Today.AddDays(-1).ToString("yyyy-MM-dd")
        Dim lLog As Long
        Dim f As New fAttendance
        f.Show()
        For Each aLog In {({s & " 08:00:00", s & " 12:00:00", "4"}), ({s & " 20:00:00", Today.ToString("yyyy-MM-dd") & " 01:00:00", "5"})}
            lLog = DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {
                {"EmployeeID", lEmp}, {"DateStart", s}, {"DateTimeStart", aLog(0)}, {"RoundedDateTimeStart", aLog(0)},
                {"DateEnd", aLog(1).Substring(0, 10)}, {"DateTimeEnd", aLog(1)}, {"RoundedDateTimeEnd", aLog(1)}, {"Hours", aLog(2)}, {"RoundedHours", aLog(2)}}, False, True)
            f.butYesterday.PerformClick()
            Fx.WithBoxesClosed(Function()
                                   f.butAttendanceImport.PerformClick()
                                   Return 0
                               End Function, "Yes")
        Next
        f.Close()
        Dim r As DataRow = DBM.OpenTable("*", "Attendance", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal(9.0, CDbl(r("RegularHours")) + CDbl(r("OvertimeHours")))
        Assert.True(CBool(DBM.GetFieldValue("IsImported", "TimeLogAttendance", "ID=" & lLog)))
    End Sub

    ''' <summary>
    ''' Break type 2 takes the break as the span from the first clock-in to the last clock-out less the
    ''' clocked hours: 18:00 to 22:00 and 22:30 to 02:30 after midnight are 8 clocked in 8.5, a break of 0.5.
    ''' </summary>
    <Fact>
    Public Sub NightShiftBreakIsTheGapBeforeMidnight()
        Dim lEmp As Long = AddEmployee("Clock Night Break", "H")
        DBM.ExecuteNonQuery("UPDATE Employees SET BreakType=2 WHERE ID=" & lEmp)
        Dim s As String = Today.AddDays(-1).ToString("yyyy-MM-dd")
        For Each aLog In {({s & " 18:00:00", s & " 22:00:00"}), ({s & " 22:30:00", Today.ToString("yyyy-MM-dd") & " 02:30:00"})}
            DBM.UpdateRSRow("ID=0", "TimeLogAttendance", New Dictionary(Of String, String) From {
                {"EmployeeID", lEmp}, {"DateStart", s}, {"DateTimeStart", aLog(0)}, {"RoundedDateTimeStart", aLog(0)},
                {"DateEnd", aLog(1).Substring(0, 10)}, {"DateTimeEnd", aLog(1)}, {"RoundedDateTimeEnd", aLog(1)}, {"Hours", "4"}, {"RoundedHours", "4"}}, False, True)
        Next
        Dim f As New fAttendance
        f.Show()
        f.butYesterday.PerformClick()
        Fx.WithBoxesClosed(Function()
                               f.butAttendanceImport.PerformClick()
                               Return 0
                           End Function, "Yes")
        f.Close()
        Dim r As DataRow = DBM.OpenTable("*", "Attendance", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal(0.5, CDbl(r("BreakHours")))
    End Sub

    ''' <summary>
    ''' An employee's attendance notes (the board's row title → fBoardEmployeeStats) are one a day:
    ''' the note is stored on the day, and a second one on the same day is refused.
    ''' </summary>
    <Fact>
    Public Sub SecondAttendanceNoteOnTheSameDayIsRefused()
        Dim lEmp As Long = AddEmployee("Clock Notes", "H")
        Dim f As New fBoardEmployeeStats, sBoxes As String = ""
        Dim actor As New Timer With {.Interval = 300}
        AddHandler actor.Tick, Sub()
                                   actor.Stop()
                                   For Each sNote In {"Dentist", "Late"}
                                       f.butAttendanceNoteAdd.PerformClick()
                                       f.txtAttendanceNote.Text = sNote
                                       f.butAttendanceNoteSave.PerformClick()
                                   Next
                                   f.Close()
                               End Sub
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As fMsgBox In Application.OpenForms.OfType(Of fMsgBox).ToList
                                        sBoxes &= ProgramFixture.Texts(box) : box.Close()
                                    Next
                                End Sub
        actor.Start() : closer.Start()
        Try
            f.Edit(lEmp, Fx.LogIn(), f.tabAttendanceNotes)
        Finally
            closer.Stop()
        End Try
        Dim t As DataTable = DBM.OpenTable("*", "AttendanceNotes", "EmployeeID=" & lEmp)
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(Today, CDate(t.Rows(0)("DateEntry")))
        Assert.Contains("already exists", sBoxes)
    End Sub

    ''' <summary>
    ''' fPayrollPercentage pays 40% of this week's claimable labour: 2 of the task's 10 hours worth
    ''' 500 give 100 claimed; the employee holds all the task's entitled hours so 400 more is
    ''' claimable on the invoiced job: 40% of 500 is 200.
    ''' </summary>
    <Fact>
    Public Sub PercentagePayRegistersTheClaimedLabour()
        Dim lEmp As Long = AddEmployee("Clock Percentage", "P")
        Dim sToday As String = Today.ToString("yyyy-MM-dd")
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "CLK1"}, {"EstNum", "CLK1"}, {"Status", "C"}, {"Customer", "C"}, {"PayrollFinalised", "0"}, {"DateInvoiced", sToday}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "CLK"}, {"Label", "Clock"}}, False, True)
        DBM.ExecuteNonQuery("INSERT INTO TaskValues (JobID,TaskID,TaskCode,Amount,Hours,SyncAmount) VALUES (" & lJob & "," & lTask & ",'CLK',500,10,0)")
        Dim lBoard As Long = DBM.UpdateRSRow("ID=0", "Board", New Dictionary(Of String, String) From {{"JobID", lJob}, {"TaskID", lTask}, {"SubTaskID", "0"}, {"EmployeeID", lEmp},
            {"DateEntry", sToday}, {"ChargedHours", "2"}, {"EntitledHours", "2"}, {"IsCompleted", "1"}, {"PayrollID", "0"}}, False, True)
        Fx.WithBoxesClosed(Function()
                               Dim f As New fPayrollPercentage
                               f.Show()
                               For Each r As DataGridViewRow In f.grdStaff.Rows
                                   r.Cells("Check").Value = (CLng(r.Cells("ID").Value) = lEmp)
                               Next
                               f.butPayrollAdd.PerformClick()
                               f.Close()
                               Return 0
                           End Function)
        Dim p As DataRow = DBM.OpenTable("*", "PayrollPercentage", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal(100.0, CDbl(p("LabourClaimed")))
        Assert.Equal(400.0, CDbl(p("LabourAdjustment")))
        Assert.Equal(200.0, CDbl(p("PaidAmount")))
        Assert.Equal(CLng(p("ID")), CLng(DBM.GetFieldValue("PayrollID", "Board", "ID=" & lBoard)))
    End Sub

    ''' <summary>
    ''' The run just registered (100 claimed, 400 adjustment, 40%) is the one selected after the add;
    ''' opened with Edit and saved unchanged it keeps its pay of 200, worked on claimed plus adjustment.
    ''' </summary>
    <Fact>
    Public Sub PercentagePayRunSavedUnchangedKeepsItsPay()
        Dim lEmp As Long = AddEmployee("Clock Resave", "P")
        Dim sToday As String = Today.ToString("yyyy-MM-dd")
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "CLK2"}, {"EstNum", "CLK2"}, {"Status", "C"}, {"Customer", "C"}, {"PayrollFinalised", "0"}, {"DateInvoiced", sToday}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "CLK2"}, {"Label", "Clock 2"}}, False, True)
        DBM.ExecuteNonQuery("INSERT INTO TaskValues (JobID,TaskID,TaskCode,Amount,Hours,SyncAmount) VALUES (" & lJob & "," & lTask & ",'CLK2',500,10,0)")
        DBM.UpdateRSRow("ID=0", "Board", New Dictionary(Of String, String) From {{"JobID", lJob}, {"TaskID", lTask}, {"SubTaskID", "0"}, {"EmployeeID", lEmp},
            {"DateEntry", sToday}, {"ChargedHours", "2"}, {"EntitledHours", "2"}, {"IsCompleted", "1"}, {"PayrollID", "0"}}, False, True)
        Dim lSelected As Long
        Fx.WithBoxesClosed(Function()
                               Dim f As New fPayrollPercentage
                               f.Show()
                               For Each r As DataGridViewRow In f.grdStaff.Rows
                                   r.Cells("Check").Value = (CLng(r.Cells("ID").Value) = lEmp)
                               Next
                               f.butPayrollAdd.PerformClick()
                               lSelected = If(f.grdPayroll.SelectedRows.Count = 1, CLng(f.grdPayroll.SelectedRows(0).Cells("ID").Value), 0)
                               f.butPayrollEdit.PerformClick()
                               f.butPayrollSave.PerformClick()
                               f.Close()
                               Return 0
                           End Function)
        Dim p As DataRow = DBM.OpenTable("*", "PayrollPercentage", "EmployeeID=" & lEmp).Rows(0)
        Assert.Equal(CLng(p("ID")), lSelected)
        Assert.Equal(200.0, CDbl(p("PayEntitlement")))
        Assert.Equal(200.0, CDbl(p("PaidAmount")))
    End Sub
End Class
