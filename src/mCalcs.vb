' Time, capacity and payroll-style calculations for employees, departments and jobs, mostly built
' from SQL queries and the client's working-day calendar. The date helpers look up the client's
' per-day dictionaries by the day name that ToDateStr gives for "ddd" under en-AU; employee tables
' use the same name as a column prefix (for example MonHrs). GetEmployeeEfficiencies sits in the
' middle: it calls GetWorkingDaysInRange for the bonus maths, and GetDepartmentCapacity feeds it
' the IDs from GetPlannableEmployeeIDs. RoundAttendance depends on RoundTime, and
' UpdateWorkingHours depends on TimeDifference. StartMeasuringTime and StopMeasuringTime share the
' TimeMeasures dictionary and must be called in that order under the same name.
Imports BririFen.mStructures
Imports XsysConverter.cConverter

Module mCalcs

#Region " Variables "

  ''' <summary>
  ''' Pieces of the employee query. GetEmployeeEfficiencies assigns them just before passing them to
  ''' DBM.OpenTable, and no other member of this module reads them.
  ''' </summary>
  Private SQLSelect As String
  Private SQLFrom As String
  Private SQLWhere As String

#End Region

#Region " Enums "
  ''' <summary>
  ''' Picks which rounding-rule columns (In... or Out...) and which employee shift column
  ''' (...StartTime or ...EndTime) RoundAttendance reads.
  ''' </summary>
  Enum ClockDirection
    ClockIn
    ClockOut
  End Enum
#End Region

#Region " Time calculations "

  ''' <summary>
  ''' Start timestamps keyed by the name given to StartMeasuringTime. StopMeasuringTime turns them
  ''' into elapsed milliseconds in TimeMilliseconds.
  ''' </summary>
  Private TimeMeasures As New Dictionary(Of String, Date)
  Public TimeMilliseconds As New Dictionary(Of String, Long)

  ''' <summary>
  ''' Fills the per-day output dictionaries from three config strings of comma-separated key=value
  ''' pairs, read under sKeyPrefix plus WorkDays, WorkFrom and WorkTo. All six outputs are replaced
  ''' first, so a caller never keeps stale entries. Only keys listed in WorkDays count toward the
  ''' totals. A working day whose key is missing from WorkFrom or WorkTo makes the dictionary lookup
  ''' throw KeyNotFoundException.
  ''' </summary>
  Public Sub UpdateWorkingHours(ByVal rConfig As DataTable, ByVal sKeyPrefix As String, ByRef dWorkDays As Dictionary(Of String, Boolean), ByRef dWorkFrom As Dictionary(Of String, String), ByRef dWorkTo As Dictionary(Of String, String), ByRef dWorkHours As Dictionary(Of String, Double), ByRef dWorkingDays As Decimal, ByRef dWorkingHours As Decimal)

    ' Get work hours per day
    Dim dWorkDaysStr As Dictionary(Of String, String) = New Dictionary(Of String, String)
    dWorkDays = New Dictionary(Of String, Boolean)
    dWorkFrom = New Dictionary(Of String, String)
    dWorkTo = New Dictionary(Of String, String)
    dWorkHours = New Dictionary(Of String, Double)
    dWorkingDays = 0
    dWorkingHours = 0
    DictionaryFromString2(dWorkDaysStr, DBM(sKeyPrefix & "WorkDays", Nothing, rConfig), ",", "=", False, False)
    DictionaryFromString2(dWorkFrom, DBM(sKeyPrefix & "WorkFrom", Nothing, rConfig), ",", "=", False, False)
    DictionaryFromString2(dWorkTo, DBM(sKeyPrefix & "WorkTo", Nothing, rConfig), ",", "=", False, False)
    For Each oItem As KeyValuePair(Of String, String) In dWorkDaysStr
      dWorkDays(oItem.Key) = ToBool(oItem.Value)
      dWorkHours(oItem.Key) = 0
      If ToBool(oItem.Value) Then
        ' Time-only difference. For example, From 07:30 and To 16:00 gives 8.5 hours. An empty
        ' From or To gives zero, and a To earlier than From gives negative hours.
        Dim oThisWorkHours As TimeSpan = TimeDifference(dWorkFrom(oItem.Key), dWorkTo(oItem.Key), True)
        dWorkingDays += 1
        dWorkingHours += oThisWorkHours.TotalHours
        dWorkHours(oItem.Key) = oThisWorkHours.TotalHours
      End If
    Next

  End Sub

  ''' <summary>
  ''' Scales each flagged task amount on locked jobs from the department's total rate down to its
  ''' labour rate, then clears IsJustUpdated so the same row is not scaled twice. For example,
  ''' Amount 150 with TotalRate 75 and LabourRate 60 becomes ROUND(150/75*60,2) = 120.
  ''' </summary>
  Public Sub DeductMaterialFromAmounts(Optional ByVal bOnlyOpenJobs As Boolean = False)

    Dim sInsExc As String = ""
    ' Turns the comma list into quoted SQL literals, trimming each entry and doubling any
    ' apostrophe. For example, "A, B" becomes 'A','B' and excludes jobs from those insurers.
    If InsurerMaterialException <> "" Then
      Dim sParts() As String = Split(InsurerMaterialException, ",")
      For n As Integer = 0 To sParts.Length - 1
        sParts(n) = "'" & Trim(sParts(n)).Replace("'", "''") & "'"
      Next
      sInsExc = " AND J.Insurer NOT IN (" & Join(sParts, ",") & ")"
    End If

    ' The UPDATE ... FROM joins TaskValues to its job, task and department. The status filter is
    ' inserted only when bOnlyOpenJobs is set, and the insurer exclusion is appended last.
    DBM.ExecuteNonQuery("UPDATE TaskValues SET TaskValues.Amount=ROUND((Amount / D.TotalRate) * D.LabourRate,2), TaskValues.IsJustUpdated=0 FROM Jobs [J],Tasks [T],Departments [D] WHERE TaskValues.JobID=J.ID AND J.IsLocked=1 AND " & IIf(bOnlyOpenJobs, "J.Status='O' AND ", "") & "TaskValues.IsJustUpdated=1 AND TaskValues.TaskID=T.ID AND T.DeptID=D.ID " & sInsExc, True, True)
  End Sub

  ''' <summary>
  ''' First gives newly imported jobs one TaskValues row per task that has a DefaultValue above
  ''' zero. It then recalculates Hours for all task values and refreshes the labour and sublet
  ''' totals of locked jobs. The error handler shows any error and resumes at the next statement, so
  ''' the later updates still run after a failed insert.
  ''' </summary>
  Public Sub UpdateTaskValuesData()

    On Error GoTo Err

    Dim rsDefTasks As DataTable = DBM.OpenTable("*", "Tasks", "DefaultValue>0", "")
    If rsDefTasks.Rows.Count > 0 Then
      Dim rsJobCodes As DataTable = DBM.OpenTable("*", "Jobs", "IsJustImported=1", "ID")
      For Each rNew As DataRow In rsJobCodes.Rows
        For Each rDef As DataRow In rsDefTasks.Rows
          ' The task code is quoted with its apostrophes doubled, and the default value is written
          ' as a quoted literal. SyncAmount starts at 0.
          Dim sSQL As String = "INSERT INTO TaskValues (JobID,TaskID,TaskCode,Amount,SyncAmount) VALUES (" & rNew("ID") & "," & rDef("ID") & ",'" & ToStr(rDef("Code")).Replace("'", "''") & "','" & rDef("DefaultValue") & "',0)"
          DBM.ExecuteNonQuery(sSQL, True, True)
        Next
        ' The import flag is cleared per job right after its inserts, so a repeated call does not
        ' add the defaults to jobs already handled.
        DBM.UpdateQuery("Jobs", "IsJustImported=0", "ID=" & rNew("ID"), True, True)
      Next
    Else
      ' With no default tasks there is nothing to insert, so all pending jobs are just marked as
      ' processed.
      DBM.UpdateQuery("Jobs", "IsJustImported=0", "IsJustImported=1", True, True)
    End If

    ' Hours are derived from the amount at the department's labour rate. For example, Amount 120
    ' at rate 60 gives 2.00 hours. This covers every TaskValues row, not only new ones.
    DBM.ExecuteNonQuery("UPDATE TaskValues Set Hours=ROUND(Amount / LabourRate, 2) FROM Tasks,Departments WHERE TaskValues.TaskID= Tasks.ID And Tasks.DeptID = Departments.ID", True, True)
    ' Totals are written only where they differ from the grouped sum. Jobs with no task value in
    ' the listed codes get no TV row, so their LabourTotal is left unchanged.
    DBM.UpdateQuery("Jobs", "LabourTotal=TV.Amount FROM (SELECT JobID,SUM(Amount) [Amount] FROM TaskValues WHERE TaskCode In ('RR','RI','BDY','FRA','REF','MEC','DC') GROUP BY JobID) [TV]", "Jobs.LabourTotal<>TV.Amount AND Jobs.IsLocked=1 AND Jobs.ID=TV.JobID", True, True)
    DBM.UpdateQuery("Jobs", "SubletTotal=TV.Amount FROM (SELECT JobID,SUM(Amount) [Amount] FROM TaskValues WHERE TaskCode='SUBLET' GROUP BY JobID) [TV]", "Jobs.SubletTotal<>TV.Amount AND Jobs.IsLocked=1 AND Jobs.ID=TV.JobID", True, True)

' This label is also reached by normal fall-through. Err.Number is then 0, so nothing is shown.
Err:
    If Err.Number <> 0 Then
      ShowError(Err, "")
      Resume Next
    End If
    On Error GoTo 0
  End Sub

  ''' <summary>
  ''' Returns a comma-separated ID list of employees that are not deleted, are active and plannable,
  ''' and are not dock, ordered by DeptID. When asked, the IDs in PB.Settings.HideEmployees are
  ''' excluded. That setting is inserted into NOT IN as it stands, so it must already be a
  ''' comma-separated ID list.
  ''' </summary>
  Public Function GetPlannableEmployeeIDs(ByVal bExcludeHiddenEmployees As Boolean) As String

    Dim sWhere As String = "E.IsDeleted=0 AND E.IsActive=1 AND E.IsPlannable=1 AND E.IsDock=0 "
    If bExcludeHiddenEmployees And PB.Settings.HideEmployees <> "" Then
      sWhere &= " AND NOT E.ID IN (" & PB.Settings.HideEmployees & ")"
    End If

    Dim rEmployees As DataTable = DBM.OpenTable("ID", "Employees [E]", sWhere, "DeptID")
    GetPlannableEmployeeIDs = StringFromColumn(rEmployees, "ID", ",")

  End Function

  ''' <summary>
  ''' Builds one row per employee with department data and attendance sums for the date range, then
  ''' appends the computed hour, money and ratio columns. Reversed dates are swapped. An empty
  ''' sEmployeeIDs falls back to the plannable-employee filter, without the hidden-employee
  ''' exclusion. Ratios stay 0 whenever their divisor or dividend is not positive. The error handler
  ''' shows any error and resumes at the next statement.
  ''' </summary>
  Public Function GetEmployeeEfficiencies(ByVal sEmployeeIDs As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal bIncludeTimelog As Boolean, Optional ByVal bSortByDepartment As Boolean = False) As DataTable

    On Error GoTo Err

    If dtFrom > dtTo Then
      Dim dtOverflow As Date = dtFrom
      dtFrom = dtTo
      dtTo = dtOverflow
    End If

    Dim sDateFrom As String = Format(dtFrom, "yyyy-MM-dd")
    Dim sDateTo As String = Format(dtTo, "yyyy-MM-dd")

    SQLSelect = "E.*,D.ID [Department ID],D.Label [Department],D.LabourRate [Department Rate],A.*"
    ' Attendance is summed per employee inside the subquery, so the LEFT JOIN keeps employees with
    ' no attendance and leaves their sums NULL.
    SQLFrom = "Employees E " &
              "LEFT JOIN Departments D ON E.DeptID=D.ID " &
              "LEFT JOIN ( SELECT EmployeeID, SUM(RosteredHours) [RosteredHours], SUM(RequiredHours) [RequiredHours], SUM(RegularHours) [RegularHours], SUM(OvertimeHours) [OvertimeHours], SUM(PaidHours) [PaidHours], SUM(PaidAmount) [PaidAmount], SUM(PaidSuper) [PaidSuper] FROM Attendance WHERE DateEntry>='" & sDateFrom & "' AND DateEntry<='" & sDateTo & "' GROUP BY Attendance.EmployeeID ) A ON E.ID=A.EmployeeID "
    ' A non-empty ID list is inserted into the IN clause as it stands.
    SQLWhere = IIf(sEmployeeIDs = "",
                  "E.IsDeleted=0 AND E.IsPlannable=1 AND E.IsActive=1 AND E.IsDock=0",
                  "E.ID IN (" & sEmployeeIDs & ")")

    Dim rEmployees As DataTable = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, IIf(bSortByDepartment, "D.ID,E.Label", "E.Label"))
    With rEmployees.Columns
      ' The employee name column is renamed Employee; the department label is already aliased as
      ' Department.
      .Item("Label").ColumnName = "Employee"
      .Add("Labour Wage", GetType(Double))
      .Add("Labour Cost", GetType(Double))
      .Add("Labour Produced", GetType(Double))
      .Add("Labour Margin", GetType(Double))
      .Add("Expected Hours", GetType(Double))
      .Add("Planned Hours", GetType(Double))
      .Add("Planned Chargeable Hours", GetType(Double))
      .Add("Required Hours", GetType(Double))
      .Add("Chargeable Hours", GetType(Double))
      .Add("Completed Hours", GetType(Double))
      .Add("Claimable Hours", GetType(Double))
      .Add("Hours For Bonus", GetType(Double))
      .Add("Bonus Hours", GetType(Double))
      .Add("Target Income", GetType(Double))
      .Add("Target vs Produced", GetType(Double))
      .Add("Attendance", GetType(Double))
      .Add("Completed Ratio", GetType(Double))
      .Add("Planned Productivity", GetType(Double))
      .Add("Target Efficiency", GetType(Double))
      .Add("Industry Efficiency", GetType(Double))
      If bIncludeTimelog Then
        .Add("TimeLog Attendance Hours", GetType(Double))
        .Add("TimeLog Task Hours", GetType(Double))
        .Add("TimeLog Attendance %", GetType(Double))
        .Add("TimeLog Task %", GetType(Double))
        .Add("TimeLog Productivity", GetType(Double))
        .Add("TimeLog Efficiency", GetType(Double))
      End If
    End With

    ' Marks the loaded rows as unchanged, so the values written in the loop below are their only
    ' pending changes.
    rEmployees.AcceptChanges()
    For Each rItem As DataRow In rEmployees.Rows

      Dim lEmployeeID As Long = ToLng(rItem("ID"))
      Dim lDeptID As Long = ToLng(rItem("Department ID"))
      Dim dHourlyRate As Decimal = ToDec(rItem("HourlyRate"), -1)
      Dim dDeptRate As Decimal = ToDec(rItem("Department Rate"), -1)
      Dim dReqHoursPerWeek As Decimal = ToDec(rItem("ReqHoursPerWeek"), -1)
      Dim dReqHoursForBonus As Decimal = ToDec(rItem("ReqHoursForBonus"), -1)
      Dim dBonusHourlyRate As Decimal = ToDec(rItem("BonusHourlyRate"), -1)
      Dim iWorkingDays As Integer = ToInt(rItem("WorkingDays"))
      ' The summed RosteredHours from attendance serve as the working hours that paid hours are
      ' compared against in the bonus calculation.
      Dim dWorkingHours As Decimal = ToDec(rItem("RosteredHours"), -1)
      Dim dRequiredHours As Decimal = ToDec(rItem("RequiredHours"), -1)
      Dim dPaidHours As Decimal = ToDec(rItem("PaidHours"), -1)
      Dim dPaidAmount As Decimal = ToDec(rItem("PaidAmount"), -1)
      Dim dPaidSuper As Decimal = ToDec(rItem("PaidSuper"), -1)
      Dim dExpectedHours As Decimal = 0
      Dim dPlannedHours As Decimal = 0
      Dim dChargeableHours As Decimal = 0
      Dim dAttendance As Decimal = 0
      Dim dPlannedChargeableHours As Decimal = 0
      Dim dCompletedHours As Decimal = 0
      Dim dClaimableHours As Decimal = 0
      Dim dHoursForBonus As Decimal = 0
      Dim dBonusHours As Decimal = 0
      Dim dIndusEff As Decimal = 0
      Dim dTargetIncome As Decimal = 0
      Dim dLabourProduced As Decimal = 0
      Dim dLabourMargin As Decimal = 0
      Dim dTargetProduced As Decimal = 0
      Dim dCompletedRatio As Decimal = 0
      Dim dPlannedProductivity As Decimal = 0
      Dim dTargetEff As Decimal = 0

      Dim dTimelogAttendanceHours As Decimal = 0
      Dim dTimelogTaskHours As Decimal = 0
      Dim dTimelogAttPercent As Decimal = 0
      Dim dTimelogTaskPercent As Decimal = 0
      Dim dTimelogProductivity As Decimal = 0
      Dim dTimelogEfficiency As Decimal = 0

      ' Expected
      Dim dtDay As Date = dtFrom
      ' Leave dates for the range are the company-wide dates plus this employee's own. They are
      ' fetched once per employee and then checked day by day.
      Dim rHolidays As DataTable = DBM.OpenCustomTable("SELECT DISTINCT DateEntry FROM (SELECT DateEntry FROM CompanyLeave UNION SELECT DateEntry FROM EmployeeLeave WHERE EmployeeID=" & lEmployeeID & ") [A] WHERE A.DateEntry BETWEEN '" & sDateFrom & "' AND '" & sDateTo & "'", True)
      While dtDay <= dtTo
        Dim sDay As String = ToDateStr(dtDay, "ddd", "en-AU", Nothing)
        ' A day counts when the employee's hours column for that weekday is positive and the date
        ' is not leave. For example, a Mon–Sun range with MonHrs..FriHrs = 8 and company leave on
        ' Wednesday gives 32.
        If ToDec(rItem.Item(sDay & "Hrs"), -1) > 0 Then
          If Not DBM.ExistsInTable(rHolidays, "DateEntry='" & ToDateStr(dtDay, "yyyy-MM-dd", "", Nothing) & "'") Then
            dExpectedHours += ToDec(rItem(sDay & "Hrs"), -1)
          End If
        End If
        dtDay = dtDay.AddDays(1)
      End While
      ' The expected hours are then scaled by the employee's Weighting. For example, 32 × 0.5 =
      ' 16.
      dExpectedHours *= ToDec(rItem("Weighting"), -1)

      ' Planned & Completed
      Dim rBoard As DataTable = DBM.OpenTable("SUM(B.ChargedHours),SUM(B.ExpectedHours),SUM(B.CompletedHours),SUM(B.EntitledHours),SUM(B.EntitledHours*D.LabourRate)", "Board [B] LEFT JOIN Departments [D] ON B.TaskDeptID=D.ID", "B.EmployeeID=" & lEmployeeID & " AND B.DateEntry>='" & sDateFrom & "' AND B.DateEntry<='" & sDateTo & "'", "")
      If rBoard.Rows.Count = 1 Then
        dPlannedChargeableHours = ToDec(rBoard.Rows(0)(0), 2)
        dPlannedHours = ToDec(rBoard.Rows(0)(1), 2)
        dCompletedHours = ToDec(rBoard.Rows(0)(2), 2)
        dClaimableHours = ToDec(rBoard.Rows(0)(3), 2)
        dLabourProduced = ToDec(rBoard.Rows(0)(4), 2)
      End If

      ' Efficiencies
      If dReqHoursForBonus > 0 And dClaimableHours > 0 Then
        Dim iTotalDays As Integer = GetWorkingDaysInRange(dtFrom, dtTo)
        Dim dWorkDaysInPeriod As Decimal = 0
        ' The employee's day count is scaled up to the client's only when the client works more
        ' days, the range is longer than the employee's days, and the employee has days at all.
        ' Otherwise the employee's own count is used.
        If Client.WorkingDays > iWorkingDays And iTotalDays > iWorkingDays And iWorkingDays > 0 Then
          dWorkDaysInPeriod = iWorkingDays * (Client.WorkingDays / iWorkingDays)
        Else
          dWorkDaysInPeriod = iWorkingDays
        End If
        If dWorkDaysInPeriod > 0 Then
          dHoursForBonus = ToDec((dReqHoursForBonus / dWorkDaysInPeriod) * iTotalDays, 2)
        End If
        ' Paid hours beyond rostered hours raise the requirement in proportion. For example, 80
        ' paid over 76 rostered scales 76 to 80.00. With nothing rostered, the paid hours are
        ' added instead.
        If dPaidHours > dWorkingHours Then
          If dWorkingHours > 0 Then
            Dim dWorkingFactor As Decimal = dPaidHours / dWorkingHours
            dHoursForBonus = ToDec(dHoursForBonus * dWorkingFactor, 2)
          Else
            dHoursForBonus += dPaidHours
          End If
        End If
        ' This can be negative when claimable hours fall short, which then makes the bonus amount
        ' dIndusEff negative too.
        dBonusHours = dClaimableHours - dHoursForBonus
        dIndusEff = ToDec(dBonusHours * dBonusHourlyRate, 3)
      End If
      ' Completed Ratio and Planned Productivity are the same quotient. Only the ratio is capped
      ' at 1 further down.
      If dCompletedHours > 0 And dPlannedHours > 0 Then
        dCompletedRatio = ToDec(dCompletedHours / dPlannedHours, 3)
      End If
      If dRequiredHours > 0 And dExpectedHours > 0 Then
        dAttendance = ToDec(dRequiredHours / dExpectedHours, 3)
      End If
      If dCompletedHours > 0 And dPlannedHours > 0 Then
        dPlannedProductivity = ToDec(dCompletedHours / dPlannedHours, 3)
      End If

      If dClaimableHours > 0 And dRequiredHours > 0 Then
        dTargetEff = ToDec(dClaimableHours / dRequiredHours, 3)
      End If

      If dPaidAmount > 0 And dLabourProduced > 0 Then
        ' Margin = 1 − (paid amount + bonus + super when IncludeSuperInCosts) / labour produced.
        ' For example, 2000 paid, 100 bonus, no super and 3000 produced gives 0.300.
        dLabourMargin = ToDec(1 - ((dPaidAmount + dIndusEff + (IIf(IncludeSuperInCosts, dPaidSuper, 0))) / dLabourProduced), 3)
      End If

      If dCompletedRatio > 1 Then dCompletedRatio = 1
      ' Chargeable hours are the planned chargeable hours scaled by the capped completion ratio.
      ' For example, 20 × 0.9 = 18.00.
      dChargeableHours = ToDec(dPlannedChargeableHours * dCompletedRatio, 2)
      ' Target income is the required hours at the department rate. For example, 38 × 60 =
      ' 2280.00.
      dTargetIncome = ToDec(dRequiredHours * dDeptRate, 2)
      If dLabourProduced > 0 And dTargetIncome > 0 Then
        dTargetProduced = ToDec(dLabourProduced / dTargetIncome, 3)
      End If

      If bIncludeTimelog Then

        Dim dBreakMinHours As Double = ToDbl(rItem("MinHoursForBreak"), -1)
        Dim dBreakHours As Decimal = ToDec(rItem("BreakHours"), -1)

        ' Attendance hours from the time log are computed only when both break settings are
        ' positive. Otherwise they stay 0, and so do the three ratios that depend on them.
        If dBreakMinHours > 0 And dBreakHours > 0 Then
          ' The GROUP BY is appended to the where string to give per-day totals. Only entries that
          ' start and end inside the range are counted.
          Dim rsTimeLogDays As DataTable = DBM.OpenTable("DateStart,SUM(Hours) as TotalHours,SUM(Minutes) as TotalMinutes", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND DateStart>='" & sDateFrom & "' AND DateEnd<='" & sDateTo & "' GROUP BY DateStart", "DateStart")

          dTimelogAttendanceHours = 0
          dTimelogTaskHours = 0
          For Each rDay As DataRow In rsTimeLogDays.Rows
            dTimelogAttendanceHours += rDay("TotalHours")
            ' Each day longer than MinHoursForBreak loses one break. For example, 9 hours with a
            ' minimum of 5 and a break of 0.5 counts as 8.5.
            If rDay("TotalHours") > dBreakMinHours Then
              dTimelogAttendanceHours -= dBreakHours
            End If
          Next
        End If

        ' Task hours are read whatever the break settings are.
        dTimelogTaskHours = ToDec(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks", "EmployeeID=" & lEmployeeID & " AND DateStart>='" & sDateFrom & "' AND DateEnd<='" & sDateTo & "'", ""), 2)

        If dTimelogAttendanceHours > 0 And dExpectedHours > 0 Then
          dTimelogAttPercent = ToDec(dTimelogAttendanceHours / dExpectedHours, 3)
        End If

        If dTimelogTaskHours > 0 And dTimelogAttendanceHours > 0 Then
          dTimelogTaskPercent = ToDec(dTimelogTaskHours / dTimelogAttendanceHours, 3)
        End If

        If dCompletedHours > 0 And dTimelogAttendanceHours > 0 Then
          dTimelogProductivity = ToDec(dCompletedHours / dTimelogAttendanceHours, 3)
        End If

        If dClaimableHours > 0 And dTimelogTaskHours > 0 Then
          dTimelogEfficiency = ToDec(dClaimableHours / dTimelogTaskHours, 3)
        End If

      End If

      ' Labour Wage leaves out super, while Labour Cost adds it without checking
      ' IncludeSuperInCosts.
      rItem.Item("Labour Wage") = (dPaidAmount + dIndusEff)
      rItem.Item("Labour Cost") = dPaidAmount + dIndusEff + dPaidSuper
      rItem.Item("Labour Produced") = dLabourProduced
      rItem.Item("Labour Margin") = dLabourMargin
      rItem.Item("Expected Hours") = dExpectedHours
      rItem.Item("Planned Chargeable Hours") = dPlannedChargeableHours
      rItem.Item("Planned Hours") = dPlannedHours
      rItem.Item("Required Hours") = dRequiredHours
      rItem.Item("Chargeable Hours") = dChargeableHours
      rItem.Item("Completed Hours") = dCompletedHours
      rItem.Item("Claimable Hours") = dClaimableHours
      rItem.Item("Hours For Bonus") = dHoursForBonus
      rItem.Item("Bonus Hours") = dBonusHours
      rItem.Item("Target Income") = dTargetIncome
      rItem.Item("Target vs Produced") = dTargetProduced
      rItem.Item("Attendance") = dAttendance
      rItem.Item("Completed Ratio") = dCompletedRatio
      rItem.Item("Planned Productivity") = dPlannedProductivity
      rItem.Item("Target Efficiency") = dTargetEff

      If bIncludeTimelog Then
        rItem.Item("TimeLog Attendance Hours") = dTimelogAttendanceHours
        rItem.Item("TimeLog Task Hours") = dTimelogTaskHours
        rItem.Item("TimeLog Attendance %") = dTimelogAttPercent
        rItem.Item("TimeLog Task %") = dTimelogTaskPercent
        rItem.Item("TimeLog Productivity") = dTimelogProductivity
        rItem.Item("TimeLog Efficiency") = dTimelogEfficiency
      End If

    Next

    ' Returns before the handler. After a handled error, Resume Next continues the loop from the
    ' statement after the failure.
    Return rEmployees
Err:
    If Err.Number <> 0 Then
      ShowError(Err, "")
      Resume Next
    End If
    On Error GoTo 0
  End Function

  ''' <summary>
  ''' Each department in scope starts at 0 and then accumulates the Expected Hours of its employees
  ''' over the range. The free-hours figure is therefore total expected hours, with no planned work
  ''' deducted. The used-hours dictionary is recreated and zeroed only when the caller passes a
  ''' non-Nothing instance.
  ''' </summary>
  Public Sub GetDepartmentCapacity(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal bExcludeHiddenEmployees As Boolean, ByRef dDeptFreeHours As Dictionary(Of Long, Double), Optional ByRef dDeptUsedHours As Dictionary(Of Long, Double) = Nothing, Optional ByVal sDeptIDs As String = "")

    dDeptFreeHours = New Dictionary(Of Long, Double)
    If dDeptUsedHours IsNot Nothing Then dDeptUsedHours = New Dictionary(Of Long, Double)
    Dim sEmployeeIDs As String = GetPlannableEmployeeIDs(bExcludeHiddenEmployees)
    Dim rDepartments As DataTable
    If sDeptIDs <> "" Then
      rDepartments = DBM.OpenTable("*", "Departments", "ID IN (" & sDeptIDs & ")", "")
    Else
      ' Without an explicit list, the departments are the non-administrative ones that have a
      ' plannable employee. An empty employee list becomes IN (NULL), which matches no rows and
      ' leaves the dictionaries empty.
      rDepartments = DBM.OpenTable("*", "Departments [D]", "D.IsAdministrative=0 AND D.ID IN (SELECT DISTINCT E.DeptID FROM Employees [E] WHERE E.ID IN (" & IIf(sEmployeeIDs = "", "NULL", sEmployeeIDs) & "))", "")
    End If
    Dim rEmployees As DataTable = GetEmployeeEfficiencies(sEmployeeIDs, dtFrom, dtTo, False, False)

    Dim lDeptID As Long
    For Each rItem In rDepartments.Rows
      lDeptID = rItem("ID")
      dDeptFreeHours(lDeptID) = 0
      If dDeptUsedHours IsNot Nothing Then
        dDeptUsedHours(lDeptID) = 0
      End If
    Next

    For Each rItem In rEmployees.Rows
      lDeptID = ToLng(rItem("DeptID"))
      ' Employees whose department is out of scope, for example outside a given sDeptIDs, are
      ' skipped.
      If dDeptFreeHours.ContainsKey(lDeptID) Then
        dDeptFreeHours(lDeptID) += ToDbl(rItem("Expected Hours"), -1)
      End If
    Next

  End Sub

#End Region

#Region " Dates "

  ''' <summary>
  ''' Starts at dtBaseDate + iShiftDays and collects iPeriodLength working days; with
  ''' bIncludeNonWorkingDays set, any day counts. For example, base Friday, shift 1 and length 3 on
  ''' a Mon–Fri week give Monday to Wednesday. The actual first and last dates collected are
  ''' returned as start and end. If no day is collected, the Item(1) lookup fails, the handler shows
  ''' the error, and the ByRef outputs are left unassigned.
  ''' </summary>
  Public Sub GetWorkDates(ByVal dtBaseDate As Date, ByVal iShiftDays As Integer, ByVal iPeriodLength As Integer, Optional ByRef ReturnStartDate As Date = Nothing, Optional ByRef ReturnEndDate As Date = Nothing, Optional ByRef ReturnSelDates As Collection = Nothing, Optional ByVal bIncludeNonWorkingDays As Boolean = False)

    On Error GoTo Err

    Dim dtCalcFrom As Date
    Dim dtCalcTo As Date
    Dim dtSelDate As Date
    Dim colSelDates As New Collection
    Dim colSelDatesReversed As New Collection
    Dim sDay As String
    Dim iDayCount As Integer
    Dim iCount As Integer
    Dim iNumDays As Integer = 0
    Dim iStep As Integer
    Dim bNegativeShift As Boolean = False

    ' Shift date by the given number of days
    dtCalcFrom = dtBaseDate.AddDays(iShiftDays)
    dtCalcTo = dtCalcFrom.AddDays(iPeriodLength - 1)

    ' Collect available days
    iDayCount = 0
    iStep = 0
    dtSelDate = dtCalcFrom
    ' A negative shift that lands on a non-working day is handled in one of two ways. A shift of
    ' -1 walks back to the previous working day; for example, Monday shifted to Sunday becomes
    ' Friday. Any other negative shift scans backward from the period's end.
    If iShiftDays < 0 Then

      ' Get 1st previous working day
      sDay = ToDateStr(dtSelDate, "ddd", "en-AU", Nothing)
      If Client.WorkDays.Item(sDay) Or bIncludeNonWorkingDays Then
        dtSelDate = dtCalcFrom
      Else
        If iShiftDays = -1 Then
          dtSelDate = dtCalcFrom
          While iNumDays < 7
            dtSelDate = dtSelDate.AddDays(-1)
            sDay = ToDateStr(dtSelDate, "ddd", "en-AU", Nothing)
            If Client.WorkDays.Item(sDay) Then Exit While
            iNumDays += 1
          End While
        Else
          ' Start from last day and go up
          dtSelDate = dtCalcTo
          bNegativeShift = True
        End If
      End If

    End If

    ' Scan for working days up to the 7th consecutive non-working day or if iPeriodLength reached
    iNumDays = 0
    ' A step of 0 on the first pass makes the start date itself the first day checked. Later
    ' passes move one day forward, or backward for bNegativeShift.
    While iCount < iPeriodLength
      dtSelDate = dtSelDate.AddDays(iStep)
      sDay = ToDateStr(dtSelDate, "ddd", "en-AU", Nothing)
      If Client.WorkDays.Item(sDay) Or bIncludeNonWorkingDays Then
        iNumDays = 0
        ' WorkDay encountered
        colSelDates.Add(dtSelDate)
        iCount += 1
      Else
        ' The counter resets on every working day. The eighth consecutive non-working day ends the
        ' scan, so fewer than iPeriodLength dates may be returned.
        If iNumDays < 7 Then
          iNumDays += 1
        Else
          Exit While
        End If
      End If
      If bNegativeShift Then
        iStep = -1
      Else
        iStep = 1
      End If
    End While

    ' The backward scan collected dates newest first, so they are reversed to give an ascending
    ' collection.
    If bNegativeShift Then
      ' Reverse selected dates collection
      iCount = colSelDates.Count
      While iCount >= 1
        colSelDatesReversed.Add(colSelDates(iCount))
        iCount -= 1
      End While
    Else
      colSelDatesReversed = colSelDates
    End If

    dtSelDate = colSelDatesReversed.Item(1)
    If dtSelDate <> dtCalcFrom Then dtCalcFrom = dtSelDate
    dtSelDate = colSelDatesReversed.Item(colSelDatesReversed.Count)
    If dtSelDate <> dtCalcTo Then dtCalcTo = dtSelDate

    ReturnStartDate = dtCalcFrom
    ReturnEndDate = dtCalcTo
    ReturnSelDates = colSelDatesReversed

Err:
    If Err.Number <> 0 Then ShowError(Err, "")
    On Error GoTo 0
  End Sub

  ''' <summary>
  ''' Sums Client.WorkHours over the client's working days from dtFromDate to dtTodDate inclusive.
  ''' For example, Mon–Wed at 8 hours gives 24, or 16 when bIncludeToDateHours is False. An omitted
  ''' end date gives a single day, and an end before the start gives 0. Only company leave is
  ''' excluded.
  ''' </summary>
  Public Function GetWorkingHours(ByVal dtFromDate As Date, Optional ByVal dtTodDate As Date = Nothing, Optional ByVal bIncludeToDateHours As Boolean = True, Optional ByVal bExcludeHolidays As Boolean = False) As Decimal
    ' An omitted Date parameter is Date.MinValue, which is what Nothing compares equal to here.
    If dtTodDate = Nothing Then dtTodDate = dtFromDate
    Dim dtCalcDate As Date
    Dim sDay As String
    Dim dCount As Decimal = 0
    Dim iDateDiff As Integer = CInt(DateDiff(DateInterval.Day, dtFromDate, dtTodDate))
    Dim i As Integer = 0
    If iDateDiff > 0 And Not bIncludeToDateHours Then iDateDiff -= 1

    Dim rHolidays As DataTable = Nothing
    If bExcludeHolidays Then rHolidays = DBM.OpenCustomTable("Select DISTINCT DateEntry FROM CompanyLeave WHERE DateEntry BETWEEN '" & ToDateStr(dtFromDate, "yyyy-MM-dd", "", Nothing) & "' AND '" & ToDateStr(dtTodDate, "yyyy-MM-dd", "", Nothing) & "'", True)

    While i <= iDateDiff
      dtCalcDate = dtFromDate.AddDays(i)
      sDay = ToDateStr(dtCalcDate, "ddd", "en-AU", Nothing)
      If Client.WorkDays.Item(sDay) Then
        If bExcludeHolidays Then
          If Not DBM.ExistsInTable(rHolidays, "DateEntry='" & ToDateStr(dtCalcDate, "yyyy-MM-dd", "", Nothing) & "'") Then
            dCount += Client.WorkHours.Item(sDay)
          End If
        Else
          dCount += Client.WorkHours.Item(sDay)
        End If
      End If
      i += 1
    End While
    GetWorkingHours = dCount
  End Function

  ''' <summary>
  ''' Calendar day count between the dates at day precision, plus one when inclusive. For example,
  ''' the 1st to the 3rd gives 3. If either date is unset the result is 0, and a reversed range can
  ''' give 0 or less.
  ''' </summary>
  Public Function GetTotalDaysInRange(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal bIncludeFromDate As Boolean = True) As Integer
    GetTotalDaysInRange = 0
    If dtFrom <> Nothing And dtTo <> Nothing Then
      GetTotalDaysInRange = CInt(DateDiff(DateInterval.Day, ToDate(dtFrom, "yyyy-MM-dd"), ToDate(dtTo, "yyyy-MM-dd")))
      If bIncludeFromDate Then GetTotalDaysInRange += 1
    End If
  End Function

  ''' <summary>
  ''' Client working days from dtFrom to dtTo inclusive, minus company-leave rows that fall on a
  ''' working day. For example, a Mon–Sun week with leave on Wednesday gives 4, while leave on a
  ''' Saturday deducts nothing. The leave query has no DISTINCT, so repeated rows for one date are
  ''' each deducted.
  ''' </summary>
  Public Function GetWorkingDaysInRange(ByVal dtFrom As Date, ByVal dtTo As Date) As Integer

    On Error GoTo Err

    Dim iDate As Integer
    Dim dtCalcDate As Date
    Dim sDay As String

    iDate = 0
    dtCalcDate = dtFrom
    While dtCalcDate <= dtTo
      sDay = ToDateStr(dtCalcDate, "ddd", "en-AU", Nothing)
      If Client.WorkDays.Item(sDay) Then iDate += 1
      dtCalcDate = dtCalcDate.AddDays(1)
    End While

    Dim iHoliday As Integer = 0
    With DBM.OpenTable("DateEntry", "CompanyLeave", "DateEntry>='" & ToDateStr(dtFrom, "yyyy-MM-dd", "", Nothing) & "' AND DateEntry<='" & ToDateStr(dtTo, "yyyy-MM-dd", "", Nothing) & "'", "DateEntry")
      For Each oItem As DataRow In .Rows
        sDay = ToDateStr(oItem("DateEntry"), "ddd", "en-AU", Nothing)
        If Client.WorkDays.Item(sDay) Then iHoliday += 1
      Next
    End With
    iDate = iDate - iHoliday
    Return iDate

Err:
    If Err.Number <> 0 Then ShowError(Err, "")
    On Error GoTo 0
  End Function

  ''' <summary>
  ''' The day key uses en-AU names to match the client dictionaries, while DayKeyLocale is formatted
  ''' with an empty culture argument for display. IIf evaluates both branches, so the office and
  ''' production dictionaries must both hold the day key.
  ''' </summary>
  Public Function GetWorkDayInfo(ByVal dtDateTime As Date, Optional ByVal bUseOfficeHours As Boolean = False) As ClientWorkDay
    Dim sDay As String = ToDateStr(dtDateTime, "ddd", "en-AU", Nothing)
    Return New ClientWorkDay With {
      .DayKey = sDay,
      .DayKeyLocale = ToDateStr(dtDateTime, "ddd", "", Nothing),
      .Hours = IIf(bUseOfficeHours, Client.OfficeWorkHours.Item(sDay), Client.WorkHours.Item(sDay)),
      .StartTime = IIf(bUseOfficeHours, Client.OfficeWorkFrom.Item(sDay), Client.WorkFrom.Item(sDay)),
      .EndTime = IIf(bUseOfficeHours, Client.OfficeWorkTo.Item(sDay), Client.WorkTo.Item(sDay)),
      .WorkingDay = IIf(bUseOfficeHours, Client.OfficeWorkDays.Item(sDay), Client.WorkDays.Item(sDay))
    }
  End Function

  ''' <summary>
  ''' Reads the employee's start, end and hours columns for that weekday. An unknown employee yields
  ''' a zero-hour non-working day. Otherwise a day counts as working only when its hours are above
  ''' 0.
  ''' </summary>
  Public Function GetEmployeeWorkHours(ByVal lEmployeeID As Long, ByVal dtDate As Date) As ClientWorkDay
    Dim sDay As String = ToDateStr(dtDate, "ddd", "en-AU", Nothing)
    Dim rItem As DataRow = Nothing
    Dim oWorkDay As New ClientWorkDay
    rItem = DBM.SelectFirstRow(DBM.OpenTable(sDay & "StartTime," & sDay & "EndTime," & sDay & "Hrs", "Employees", "ID=" & lEmployeeID, ""), "", "")
    oWorkDay.DayKey = sDay
    oWorkDay.DayKeyLocale = ToDateStr(dtDate, "ddd", "", Nothing)
    If rItem Is Nothing Then
      oWorkDay.Hours = 0
      oWorkDay.StartTime = Nothing
      oWorkDay.EndTime = Nothing
      oWorkDay.WorkingDay = False
    Else
      oWorkDay.Hours = rItem(sDay & "Hrs")
      oWorkDay.StartTime = ToDate(rItem(sDay & "StartTime"), "")
      oWorkDay.EndTime = ToDate(rItem(sDay & "EndTime"), "")
      oWorkDay.WorkingDay = oWorkDay.Hours > 0
    End If
    Return oWorkDay
  End Function

  ''' <summary>
  ''' True only on a working day whose start and end times bracket the time of day, with both ends
  ''' inclusive. The optional message names the field, says whether office or production hours were
  ''' used, and shows the day's hours or "closed".
  ''' </summary>
  Public Function IsInWorkingHours(ByVal dtDateTime As Date, ByVal bUseOfficeHours As Boolean, Optional ByVal sFieldLabel As String = "", Optional ByVal bShowMsg As Boolean = False) As Boolean
    Dim dtTime As Date = ToDate(dtDateTime, "HH:mm")
    Dim oWorkDay As ClientWorkDay = GetWorkDayInfo(dtDateTime, bUseOfficeHours)
    Dim bResult As Boolean
    If oWorkDay.WorkingDay Then
      If dtTime >= oWorkDay.StartTime And dtTime <= oWorkDay.EndTime Then
        bResult = True
      Else
        bResult = False
      End If
    Else
      bResult = False
    End If
    If Not bResult And bShowMsg Then
      Msg(Translate(sFieldLabel) & " " &
          IIf(bUseOfficeHours,
            Translate("is outside of office hours"),
            Translate("is outside of production hours")) & " " &
          "(" & ToDateStr(dtDateTime, "ddd", "", Nothing) & ", " &
          IIf(oWorkDay.WorkingDay,
            ToDateStr(oWorkDay.StartTime, "HH:mm", "", Nothing) & "-" & ToDateStr(oWorkDay.EndTime, "HH:mm", "", Nothing),
            Translate("closed")) & ")", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
    End If
    Return bResult
  End Function

  ''' <summary>
  ''' Rounds a clock time using the employee's rounding rule. Without a rule, the time is returned
  ''' unchanged. Times at the shift time, or within the buffer on the allowed side of it, snap to
  ''' the shift time. For example, shift 08:00 with InRoundBuffer 10 turns a 07:52 clock-in into
  ''' 08:00, while 07:45 falls to the In rounding columns. Early clock-outs and repeat clock-ins use
  ''' the rule's default rounding.
  ''' </summary>
  Public Function RoundAttendance(ByVal lEmployeeID As Long, ByVal dtDateTime As Date, ByVal oClockDirection As ClockDirection, Optional ByVal lTimeLogID As Long = 0) As Date
    Dim dtReturn As Date
    Dim rSettings As DataTable = DBM.OpenTable("RR.*", "RoundingRules [RR] INNER JOIN Employees [E] ON E.RoundingRuleID=RR.ID", "E.ID=" & lEmployeeID, "")
    If rSettings.Rows.Count > 0 Then

      Dim dtRounded As Date
      Dim sDay As String = ToDateStr(dtDateTime, "ddd", "en-AU", Nothing)
      Dim iRoundMins As Integer = ToInt(rSettings.Rows(0)("DefaultRoundMins"))
      Dim iClockBuffer As Integer = ToInt(rSettings.Rows(0)(IIf(oClockDirection = ClockDirection.ClockIn, "In", "Out") & "RoundBuffer"))
      Dim iRoundMin As Integer = ToInt(rSettings.Rows(0)(IIf(oClockDirection = ClockDirection.ClockIn, "In", "Out") & "RoundMins"))
      Dim iRoundDwn As Integer = ToInt(rSettings.Rows(0)(IIf(oClockDirection = ClockDirection.ClockIn, "In", "Out") & "RoundDown"))

      Dim sFieldName As String = sDay & IIf(oClockDirection = ClockDirection.ClockIn, "Start", "End") & "Time"
      Dim oShift As Object = DBM.GetFieldValue(sFieldName, "Employees", "ID=" & lEmployeeID, "")
      Dim dHours As Double = DBM.GetFieldValue(sDay & "Hrs", "Employees", "ID=" & lEmployeeID, "")

      If ToStr(oShift) = "" Or dHours = 0 Then
        ' With no shift or zero hours that day, only the default rounding applies. The
        ' half-interval is passed as the round-down limit, so 15 minutes gives 7.5, which converts
        ' to Integer 8 under banker's rounding.
        dtRounded = RoundTime(dtDateTime, iRoundMins, IIf(iRoundMins > 0, iRoundMins / 2, 0))
        dtReturn = dtRounded
        Return dtReturn
      End If

      ' Get shift time for given day and employee & convert clock time to time only
      Dim dtShiftTime As Date = ToDate(oShift, "h:mm tt")
      Dim dtClockTime As Date = ToDate(dtDateTime, "HH:mm")
      Dim dtBufferFrom As Date

      Dim bCloseEnough As Boolean = False
      Dim bTooEarly As Boolean = False

      ' Check for previous ClockOut due to rounded daily shift end times e.g. 04:53 PM = 17:00
      Dim rPreviousClockOut As DataTable
      If oClockDirection = ClockDirection.ClockIn Then
        ' For a clock-in, this finds another entry by the same employee that starts earlier the
        ' same day. The current entry is excluded by lTimeLogID.
        rPreviousClockOut = DBM.OpenTable("*", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND ID<>" & lTimeLogID & " AND DateStart='" & ToDateStr(dtDateTime, "yyyy-MM-dd", "", Nothing) & "' AND DateTimeStart<'" & ToDateStr(dtDateTime, "yyyy-MM-dd HH:mm:ss", "", Nothing) & "'", "")
      Else
        rPreviousClockOut = DBM.OpenTable("*", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND ID<>" & lTimeLogID & " AND DateEnd='" & ToDateStr(dtDateTime, "yyyy-MM-dd", "", Nothing) & "' AND DateTimeEnd>'" & ToDateStr(dtDateTime, "yyyy-MM-dd HH:mm:ss", "", Nothing) & "'", "")
      End If

      If oClockDirection = ClockDirection.ClockIn Then

        ' Check if Exact Time
        If dtClockTime = dtShiftTime Then
          bCloseEnough = True

          ' Check if within buffer & previous clockout (asume auto clocked in due to passing daily shift time)
        ElseIf rPreviousClockOut.Rows.Count > 0 Then
          bTooEarly = True

          ' Check if within buffer (not too early)
          ' IN LIVE APP: assume possible auto clockin for < shift & >= (shift-round)
        ElseIf dtClockTime < dtShiftTime AndAlso iClockBuffer > 0 Then
          dtBufferFrom = dtShiftTime.AddMinutes(-1 * iClockBuffer)
          If dtClockTime >= dtBufferFrom And dtClockTime <= dtShiftTime Then
            dtClockTime = dtShiftTime
            bCloseEnough = True
          End If

        End If

      Else

        ' Check if Exact Time
        If dtClockTime = dtShiftTime Then
          bCloseEnough = True

          ' Check if within next buffer
        ElseIf dtClockTime >= dtShiftTime Then
          If iClockBuffer > 0 Then
            dtBufferFrom = dtShiftTime.AddMinutes(iClockBuffer)
            If dtClockTime <= dtBufferFrom And dtClockTime >= dtShiftTime Then
              dtClockTime = dtShiftTime
              bCloseEnough = True
            End If
          End If

        Else
          ' Too early with no previous clock out
          bTooEarly = True
        End If

      End If

      If bTooEarly Then
        ' Apply (always)
        If iRoundMins > 0 Then
          dtReturn = RoundTime(dtDateTime, iRoundMins, CInt(iRoundMins / 2))
        Else
          dtReturn = dtDateTime
        End If
      ElseIf Not bCloseEnough Then
        ' Apply (always)
        dtReturn = RoundTime(dtDateTime, iRoundMin, iRoundDwn)
      Else
        ' The snapped time of day is put back onto the original calendar date.
        dtReturn = New Date(dtDateTime.Year, dtDateTime.Month, dtDateTime.Day, dtClockTime.Hour, dtClockTime.Minute, dtClockTime.Second)
      End If

    Else
      dtReturn = dtDateTime
    End If

    Return dtReturn

  End Function

  ''' <summary>
  ''' Rounds to a multiple of iRoundMins; iRoundDown is how many minutes past the lower multiple
  ''' still round down. For example, with 15 and 7, 08:07 becomes 08:00 and 08:08 becomes 08:15. A
  ''' non-positive iRoundMins skips rounding.
  ''' </summary>
  Public Function RoundTime(dtDateTime As Date, iRoundMins As Integer, iRoundDown As Integer) As Date
    Dim dtRounded As Date = ToDate(dtDateTime, "HH:mm")
    If iRoundMins > 0 Then
      Dim iAdjust As Integer = iRoundMins - iRoundDown
      Dim pTS As TimeSpan
      pTS = TimeSpan.FromMinutes(-1 * CDbl(iRoundMins))
      ' Mod keeps the sign of the non-negative ticks, so the negative divisor still gives the
      ' distance back to the lower multiple, and tsRounded1 is the floor.
      Dim ticksOverflow As Long = dtRounded.Ticks Mod pTS.Ticks
      Dim tsRounded1 As New Date(dtRounded.Ticks - ticksOverflow)
      pTS = TimeSpan.FromMinutes(CDbl(iRoundMins))
      ' This is the distance up to the next multiple, and it is 0 when the time is already on one,
      ' so tsRounded2 is the ceiling.
      Dim ticksUnderflow As Long = ((pTS.Ticks - (dtRounded.Ticks Mod pTS.Ticks)) Mod pTS.Ticks)
      Dim tsRounded2 As New Date(dtRounded.Ticks + ticksUnderflow)
      ' The ceiling is chosen when the time lies after ceiling − (iRoundMins − iRoundDown), which
      ' is the same as after floor + iRoundDown.
      If dtRounded > tsRounded2.AddMinutes(-1 * iAdjust) Then
        dtRounded = tsRounded2
      Else
        dtRounded = tsRounded1
      End If
    End If
    ' The time of day is taken from the rounded value and put on the original date, moved by any
    ' day the rounding crossed. Rounding 23:53 up to the next 00:00 therefore gives 00:00 of the
    ' next day.
    Return New Date(dtDateTime.Year, dtDateTime.Month, dtDateTime.Day, dtRounded.Hour, dtRounded.Minute, dtRounded.Second).AddDays((dtRounded.Date - ToDate(dtDateTime, "HH:mm").Date).Days)
  End Function

  Public Sub StartMeasuringTime(ByVal sFunctionName As String)
    ' Restarting under the same name overwrites the earlier start time.
    TimeMeasures(sFunctionName) = Now
  End Sub

  Public Sub StopMeasuringTime(ByVal sFunctionName As String)
    If TimeMeasures.ContainsKey(sFunctionName) Then
      ' The start entry is kept, so a second stop without a new start measures again from the same
      ' start.
      Dim lMillies As Long = (Now - TimeMeasures(sFunctionName)).TotalMilliseconds
      TimeMilliseconds(sFunctionName) = lMillies
    End If
  End Sub

#End Region

  ''' <summary>
  ''' The difference is End − Start, parsed either as time only (HH:mm) or as full date-time. If
  ''' either value is empty after ToStr the result is zero, and a time-only span crossing midnight
  ''' comes out negative.
  ''' </summary>
  Public Function TimeDifference(ByRef oDTStart As Object, ByRef oDTEnd As Object, Optional ByVal bTimeOnly As Boolean = False) As TimeSpan
    If (ToStr(oDTStart) = "" Or ToStr(oDTEnd) = "") Then
      TimeDifference = TimeSpan.FromTicks(0)
    Else
      TimeDifference = ToDate(oDTEnd, IIf(bTimeOnly, "HH:mm", "yyyy-MM-dd HH:mm:ss")) - ToDate(oDTStart, IIf(bTimeOnly, "HH:mm", "yyyy-MM-dd HH:mm:ss"))
    End If
  End Function

End Module
