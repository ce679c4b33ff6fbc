Imports XsysConverter
Imports XsysConverter.cConverter

Public Class cReports

    ''' <summary>
    ''' Returns one row per job for a vehicle in/out report. bType picks which job date drives the
    ''' filter. A non-empty sWhere replaces the whole default filter, including the status and date
    ''' tests, so dtFrom and dtTo are then ignored. bSkipFigures turns every per-task hours subquery
    ''' into a literal 0.
    ''' </summary>
    Public Function GetVehicleInOut(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal bType As Byte, Optional ByVal sWhere As String = "", Optional ByVal bSkipFigures As Boolean = False) As DataTable
        ' On any runtime error, control jumps to ErrHandler and ShowError is called. The function
        ' then ends without a Return, so the caller receives Nothing and must check for it.
        On Error GoTo ErrHandler

        Dim dtData As New DataTable

        ' Dates are embedded as yyyy-MM-dd text literals and both bounds are inclusive; each date
        ' range in this class is formatted the same way.
        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        Dim sSQL As String = ""
        Dim sFieldFrom As String = ""
        Dim sFieldTo As String = ""

        ' bType must be 0, 1 or 2. sFieldFrom becomes JobDate and is the column the range filters
        ' on, while sFieldTo is shown beside it as DateCustom; for example, bType 1 filters on
        ' DateOut and shows DateOutTarget. Any other value leaves both names empty, the built SQL
        ' cannot run, and the method ends in ErrHandler.
        Select Case bType
            Case 0 'Date In
                sFieldFrom = "J.DateIn"
                sFieldTo = "J.DateOut"
            Case 1 'Date Out 
                sFieldFrom = "J.DateOut"
                sFieldTo = "J.DateOutTarget"
            Case 2 'Date Invoice 
                sFieldFrom = "J.DateOutTarget"
                sFieldTo = "J.DateOut"
        End Select

        ' The inner query Figures computes per-job values keyed by J.ID, and the outer select
        ' joins back to Jobs on that ID for the other job columns. RR and RI accept either of two
        ' task codes, and each hours subquery yields NULL when the job has no matching TaskValues
        ' row. MiscTotal is JobTotal less labour, parts and sublet, floored at 0: 1000-600-300-50
        ' gives 50, but 1000-600-300-150 gives -50 and shows 0. The default filter drops jobs with
        ' status X or N.
        sSQL =
            "SELECT 
                    JobNum,
                    JobType,
                    JobDate,
                    DateIn,
                    DateOut,
                    DateOutTarget,
                    DateCustom,
                    EstimatorName [Estimator],
                    Customer,
                    Rego,
                    (ISNULL(Vehicle,'')+' '+ISNULL(Model,'')) [Vehicle],
                    Colour,
                    Insurer,
                    RR,
                    RI,
                    PAINT,
                    OTHERS,
                    SUBLET,
                    MEC,
                    MISC,
                    DC,
                    LabourTotal,
                    PartsTotal,
                    SubletTotal,
                    (CASE WHEN CalcMiscTotal>0 THEN CalcMiscTotal ELSE 0 END) [MiscTotal], 
                    JobTotal,
                    (CASE WHEN IsNonDrivable=1 THEN 'Y' ELSE '' END) [NonDrivable],
                    (CASE WHEN IsFastTrack=1 THEN 'Y' ELSE '' END) [FastTrack],
                    (CASE WHEN LoanCar=1 THEN 'Y' ELSE '' END) [LoanCar] 
                FROM
                    (SELECT 
                        J.ID [JobID],
                        " & sFieldFrom & " [JobDate], 
                        " & sFieldTo & " [DateCustom], 
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE (TV.TaskCode='RR' OR TV.TaskCode='BDY') AND TV.JobID=J.ID)") &
                        " [RR],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE (TV.TaskCode='RI' OR TV.TaskCode='FRA') AND TV.JobID=J.ID)") &
                        " [RI],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='REF' AND TV.JobID=J.ID)") &
                        " [PAINT],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='OTHER' AND TV.JobID=J.ID)") &
                        " [OTHERS],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='SUBLET' AND TV.JobID=J.ID)") &
                        " [SUBLET],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='MEC' AND TV.JobID=J.ID)") & " [MEC],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='MISC' AND TV.JobID=J.ID)") &
                        " [MISC],
                        " &
                        IIf(bSkipFigures, 0, "(SELECT TV.Hours FROM TaskValues [TV] WHERE TV.TaskCode='DC' AND TV.JobID=J.ID)") & " [DC],
                        (JobTotal-LabourTotal-PartsTotal-SubletTotal) [CalcMiscTotal] 
                    FROM Jobs [J]
                    WHERE " & IIf(sWhere <> "", sWhere, "J.Status<>'X' AND J.Status<>'N' AND " & sFieldFrom & ">='" & dStart & "' AND " & sFieldFrom & "<='" & dEnd & "'") & "
                ) [Figures]
                INNER JOIN Jobs ON Figures.JobID=Jobs.ID"

        dtData = DBM.FillDataTable(sSQL, "VehicleInOut")

        Return dtData

ErrHandler:
        ShowError(Err, "GetVehiclReportData")
    End Function

    ''' <summary>
    ''' Lists jobs ordered by insurer, then DateIn. By default it filters on DateOut and excludes
    ''' only status X; a non-empty sWhere replaces that filter entirely.
    ''' </summary>
    Public Function GetJobsByDebtor(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal sWhere As String = "") As DataTable
        On Error GoTo ErrHandler

        Dim dtData As New DataTable

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        Dim sSQL As String = ""

        ' TargetCycleTime divides total TaskValues hours by TargetHoursPerVehicle (24 hours over 8
        ' gives 3) and is 0 when there are no hours. ActualCycleTime counts days inclusively
        ' between the first and last Board entry, so work on a single day gives 1; with no Board
        ' rows, both dates and the count are NULL. MiscTotal is derived in the inner query and
        ' floored at 0 in the outer one.
        sSQL = "SELECT JobNum, JobType, DateIn, DateOut, Insurer, Customer, Vehicle, LabourTotal, PartsTotal, SubletTotal, " &
            "(CASE WHEN MiscTotal>0 THEN MiscTotal ELSE 0 END) [MiscTotal], JobTotal, LabourHoursTotal, FirstTaskDate, LastTaskDate, " &
            "(CASE WHEN LabourHoursTotal>0 THEN LabourHoursTotal/" & TargetHoursPerVehicle & " ELSE 0 END) [TargetCycleTime], " &
            "DATEDIFF(day,FirstTaskDate,LastTaskDate)+1 [ActualCycleTime], NonDrivable, FastTrack, LoanCar " &
            "FROM (" &
            "SELECT JobNum, JobType, DateIn, DateOut, Insurer, Customer, (ISNULL(Vehicle,'')+' '+ISNULL(Model,'')) [Vehicle], LabourTotal, " &
            "PartsTotal, SubletTotal, (JobTotal-LabourTotal-PartsTotal-SubletTotal) [MiscTotal], JobTotal, (SELECT SUM(TV.Hours) FROM TaskValues [TV]" &
            " WHERE TV.JobID=Jobs.ID) [LabourHoursTotal], (SELECT MIN(DateEntry) FROM Board [B] WHERE B.JobID=Jobs.ID) [FirstTaskDate], " &
            "(SELECT MAX(DateEntry) FROM Board [B] WHERE B.JobID=Jobs.ID) [LastTaskDate], (CASE WHEN IsNonDrivable=1 THEN 'Y' ELSE '' END) " &
            "[NonDrivable], (CASE WHEN IsFastTrack=1 THEN 'Y' ELSE '' END) [FastTrack], (CASE WHEN LoanCar=1 THEN 'Y' ELSE '' END) [LoanCar] " &
            "FROM Jobs WHERE " & IIf(sWhere <> "", sWhere, "Status<>'X' AND DateOut>='" & dStart & "' AND DateOut<='" & dEnd & "'") & ") Data " &
            "ORDER BY Insurer,DateIn"

        dtData = DBM.FillDataTable(sSQL, "JobsByDebtor")

        Return dtData

ErrHandler:
        ShowError(Err, "GetJobsByDebtor")
    End Function

    ''' <summary>
    ''' Same row selection as GetJobsByDebtor, plus each job's labour cost from time logs and a
    ''' labour margin ratio computed in code afterwards.
    ''' </summary>
    Public Function GetProfitsByDebtor(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal sWhere As String = "") As DataTable
        On Error GoTo ErrHandler

        Dim dtData As New DataTable

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        Dim sSQL As String = ""

        ' Labour cost per job is each time log's hours times the logging employee's HourlyRate,
        ' summed and rounded per job. The LEFT JOIN keeps jobs with no time logs, whose LabourCost
        ' is NULL. LabourMargin is selected from LabourCost only so the column exists; the loop
        ' below overwrites every value.
        sSQL =
            "SElECT
	                ID,
                    JobNum, 
                    JobType, 
                    DateOut, 
                    Insurer, 
                    Customer, 
                    (ISNULL(Vehicle,'')+' '+ISNULL(Model,'')) [Vehicle], 
                    (CASE WHEN IsNonDrivable=1 THEN 'Y' ELSE '' END) [NonDrivable], 
                    (CASE WHEN IsFastTrack=1 THEN 'Y' ELSE '' END) [FastTrack], 
                    JobTotal, 
                    PartsTotal, 
                    SubletTotal, 
                    (CASE WHEN (JobTotal-LabourTotal-PartsTotal-SubletTotal)>0 THEN (JobTotal-LabourTotal-PartsTotal-SubletTotal) ELSE 0 END) [MiscTotal],
                    LabourTotal, 
                    TLT.LabourCost,
                    TLT.LabourCost [LabourMargin]
                FROM
	                Jobs [J]
	                LEFT JOIN (
		                SELECT
			                JobID,
			                ROUND(SUM(Cost),2) [LabourCost]
			                FROM (
				                SELECT
					                TLT.JobID,
					                E.HourlyRate*TLT.Hours [Cost]
				                FROM
					                TimeLogTasks [TLT]
					                INNER JOIN Employees [E] ON TLT.EmployeeID=E.ID
			                ) [A]
		                GROUP BY JobID
	                ) [TLT] ON TLT.JobID=J.ID
                WHERE " & IIf(sWhere <> "", sWhere, "Status<>'X' AND DateOut>='" & dStart & "' AND DateOut<='" & dEnd & "'") &
                "
                ORDER BY Insurer,DateOut"

        dtData = DBM.FillDataTable(sSQL, "ProfitByDebtor")

        'add labour margin
        Dim LabourTotal As Decimal
        Dim LabourCost As Decimal
        ' Margin is 1 minus cost over charged labour: cost 600 against LabourTotal 1000 gives 0.4,
        ' and cost 1200 gives -0.2. When either value is not positive, the margin is 0, which also
        ' avoids dividing by zero.
        For Each row As DataRow In dtData.Rows
            LabourTotal = cConverter.ToDec(row("LabourTotal"))
            LabourCost = cConverter.ToDec(row("LabourCost"))

            If LabourTotal > 0 And LabourCost > 0 Then
                row("LabourMargin") = cConverter.ToDec(1 - (LabourCost / LabourTotal), 2)
            Else
                row("LabourMargin") = 0
            End If
        Next

        Return dtData

ErrHandler:
        ShowError(Err, "GetJobsByDebtor")
    End Function

    ''' <summary>
    ''' Builds a DataSet for one job from four queries, adding JobDetails, JobCosts, JobTasks and
    ''' TimeLogTasks in that order, so consumers can find them at indexes 0 to 3.
    ''' </summary>
    Public Function GetJobStatus(ByVal lJobID As Long) As DataSet
        On Error GoTo ErrHandler

        Dim dsData As New DataSet

        Dim sSQL As String

        'Get Job Info
        Dim dtJobs As New DataTable
        ' EndDate repeats DateOut under a second name. The WHERE on ID returns at most one row.
        sSQL = "Select JobNum, JobType, DateIn, DateOut, Customer [Owner], Rego, ISNULL(Vehicle,'')+' '+ISNULL(Model,'') [Vehicle], Colour, DateOut [EndDate], ID," &
            " (CASE WHEN LoanCar=1 THEN 'Yes' ELSE '' END) [LoanCar] FROM Jobs WHERE ID=" & lJobID
        dtJobs = DBM.FillDataTable(sSQL, "JobDetails")
        dsData.Tables.Add(dtJobs)

        'Get Task Costs Information
        Dim dtCosts As New DataTable
        ' Gives one row per task charged on this job. ChargedHours and ChargedAmount come from
        ' TaskValues, and ClaimedHours sums Board entries for the same job and task. RecordedHours
        ' and CostAmount sum this job's time logs per task, costing each as HourlyRate times
        ' hours. The final WHERE tests columns of left-joined tables, so a task drops out if it
        ' has no TaskValues row, no positive amount, no department, or an administrative one.
        sSQL = "SELECT T.Label [TaskName], A.ChargedAmount, A.ChargedHours, A.ClaimedHours, A.RecordedHours, A.CostAmount " &
            "FROM Tasks [T] LEFT JOIN Departments [D] ON T.DeptID=D.ID " &
            "LEFT JOIN ( SELECT TV.TaskID, TV.Hours [ChargedHours], TV.Amount [ChargedAmount], " &
                "(SELECT SUM(B.ClaimedHours) FROM Board [B] WHERE B.JobID=TV.JobID AND B.TaskID=TV.TaskID GROUP BY B.TaskID) [ClaimedHours], " &
                "A.Hours [RecordedHours], A.Cost [CostAmount] " &
            "FROM TaskValues [TV] LEFT JOIN " &
            "( SELECT TLT.TaskID, SUM(TLT.Hours) [Hours], SUM(E.HourlyRate*TLT.Hours) [Cost] " &
                "FROM TimeLogTasks [TLT] LEFT JOIN Employees [E] ON E.ID=TLT.EmployeeID " &
                "WHERE TLT.JobID=" & lJobID & " GROUP BY TLT.TaskID ) [A] ON A.TaskID=TV.TaskID " &
            "WHERE TV.JobID=" & lJobID & " ) [A] ON T.ID=A.TaskID " &
            "WHERE D.IsAdministrative=0 AND A.ChargedAmount>0"
        dtCosts = DBM.FillDataTable(sSQL, "JobCosts")
        dsData.Tables.Add(dtCosts)

        'Get Task and Hours Information
        Dim dtTasks As New DataTable
        ' Gives one row per Board entry for the job, ordered by date, then board position.
        ' RecordedHours totals the time logs linked through BoardID and is 0 when none exist.
        sSQL = "SELECT E.Label[Employee], ST.Label [TaskName], B.DateEntry, B.ChargedHours, B.ClaimedHours, " &
            "ISNULL((SELECT SUM(Hours) FROM TimeLogTasks [TLT] WHERE TLT.BoardID=B.ID),0) [RecordedHours], " &
            "D.LabourRate [DeptRate], E.HourlyRate [EmployeeRate], B.IsCompleted, B.Notes [TaskNotes] FROM Board [B] " &
            "LEFT JOIN Departments [D] ON B.DeptID = D.ID LEFT JOIN Employees [E] ON B.EmployeeID = E.ID " &
            "LEFT JOIN SubTasks [ST] ON B.SubTaskID = ST.ID " &
            "WHERE B.JobID=" & lJobID & " ORDER BY B.DateEntry,B.Pos"
        dtTasks = DBM.FillDataTable(sSQL, "JobTasks")
        dsData.Tables.Add(dtTasks)

        'Get Time Log Details
        Dim dtTimeLogs As New DataTable
        ' Department here is the logging employee's department, not the task's, and rows come in
        ' start-time order.
        sSQL = "SELECT TL.ID,D.Label AS [DepartmentName],E.Label AS [EmployeeName],ST.Label AS [Task],TL.Description,DateStart,DateEnd," &
            "DateTimeStart,DateTimeEnd,Hours,Minutes " &
            "FROM TimeLogTasks [TL] LEFT JOIN Employees E ON E.ID=TL.EmployeeID LEFT JOIN Departments D ON D.ID=E.DeptID LEFT JOIN SubTasks ST " &
            "ON TL.SubTaskID=ST.ID WHERE JobID=" & lJobID & " ORDER BY DateTimeStart"
        dtTimeLogs = DBM.FillDataTable(sSQL, "TimeLogTasks")
        dsData.Tables.Add(dtTimeLogs)

        Return dsData

ErrHandler:
        ShowError(Err, "GetJobStatus")
    End Function

    ''' <summary>
    ''' Compares charged and recorded figures per job for jobs with status not X and DateOut in the
    ''' range.
    ''' </summary>
    Public Function GetJobProfits(ByVal dtFrom As Date, ByVal dtTo As Date) As DataTable
        On Error GoTo ErrHandler

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        Dim sSQL As String
        Dim dtJobProfits As New DataTable

        ' Inner S reaches jobs through each time log's Board entry. A log with no BoardID gets a
        ' NULL job and fails the status and date test, so only jobs with at least one board-linked
        ' log appear. Charged totals sum all TaskValues for the job, and recorded totals sum the
        ' logs. ProfitAmount is charged less cost when cost is positive (1500-900 gives 600),
        ' otherwise 0.
        sSQL = "SELECT J.JobNum, J.Customer, (ISNULL(J.Vehicle,'')+' '+ISNULL(J.Model,'')) [Vehicle], J.Colour, J.Rego, ChargedHours, ChargedAmount, " &
            "RecordedHours, CostAmount, " &
            "(CASE WHEN CostAmount>0 THEN ChargedAmount-CostAmount ELSE 0 END) [ProfitAmount] " &
            "FROM Jobs [J], " &
            "( SELECT S.JobID, " &
                "(SELECT SUM(Hours) FROM TaskValues [TV] WHERE TV.JobID=S.JobID) [ChargedHours], " &
                "(SELECT SUM(Amount) FROM TaskValues [TV] WHERE TV.JobID=S.JobID) [ChargedAmount], " &
                "SUM(S.Hours) [RecordedHours], SUM(S.Cost) [CostAmount] " &
                "FROM ( " &
                    "SELECT B.JobID, TLT.Hours, E.HourlyRate, TLT.Hours*E.HourlyRate [Cost] " &
                    "FROM TimeLogTasks [TLT] LEFT JOIN Board [B] ON TLT.BoardID=B.ID " &
                    "LEFT JOIN Employees [E] ON TLT.EmployeeID=E.ID " &
                    "LEFT JOIN Jobs [J] ON B.JobID=J.ID " &
                    "WHERE J.Status<>'X' AND J.DateOut>='" & dStart & "' AND J.DateOut<='" & dEnd & "' " &
                ") [S] " &
            "GROUP BY S.JobID " &
            ") [A] " &
            "WHERE J.ID=A.JobID"

        dtJobProfits = DBM.FillDataTable(sSQL, "JobProfits")

        Return dtJobProfits

ErrHandler:
        ShowError(Err, "GetJobProfits")
    End Function

    ''' <summary>
    ''' Copies the rows from mCalcs.GetEmployeeEfficiencies into a StaffPerformance table under
    ''' report column names; sIDs and both dates are passed straight through.
    ''' </summary>
    Public Function GetStaffPerformance(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal sIDs As String) As DataTable
        On Error GoTo ErrHandler

        Dim dtWork As New DataTable("StaffPerformance")
        Dim dtEmps As New DataTable()
        Dim drWork As DataRow

        Dim nDays As Integer = DateDiff(DateInterval.Day, dtFrom, dtTo)

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        'Build Column Headers
        With dtWork.Columns
            .Add("DepartmentName")
            .Add("EmployeeName")
            .Add("HoursRequired", Type.GetType("System.Double"))
            .Add("HoursClaimed", Type.GetType("System.Double"))
            .Add("TargetEfficiency", Type.GetType("System.Double"))
            dtWork.AcceptChanges()
        End With

        ' If this call returns Nothing, reading Rows below raises an error and the method ends in
        ' ErrHandler.
        dtEmps = mCalcs.GetEmployeeEfficiencies(sIDs, dtFrom, dtTo, False, False)

        If dtEmps.Rows.Count > 0 Then
            For Each row As DataRow In dtEmps.Rows
                drWork = dtWork.NewRow
                drWork("DepartmentName") = row("Department")
                drWork("EmployeeName") = row("Employee")
                drWork("HoursRequired") = row("Required Hours")
                drWork("HoursClaimed") = row("Claimable Hours")
                ' Target Efficiency arrives as a fraction and is multiplied by 100, so 0.875
                ' becomes 87.5.
                drWork("TargetEfficiency") = cConverter.ToDec((row("Target Efficiency") * 100), 2)
                dtWork.Rows.Add(drWork)
            Next
        End If

        Return dtWork

ErrHandler:
        ShowError(Err, "GetStaffPerformance")
    End Function

    ''' <summary>
    ''' Returns two tables: Productivity, with one row per employee from
    ''' mCalcs.GetEmployeeEfficiencies, then a one-row count of distinct jobs worked.
    ''' </summary>
    Public Function GetEfficiencyReport(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal sIDs As String) As DataSet
        On Error GoTo ErrHandler

        Dim dsData As New DataSet

        Dim dtWork As New DataTable("Productivity")
        Dim dtEmps As New DataTable
        Dim drWork As DataRow

        Dim nDays As Integer = DateDiff(DateInterval.Day, dtFrom, dtTo)

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        With dtWork.Columns
            .Add("EmployeeName")
            .Add("DepartmentName")
            .Add("LabourCost", Type.GetType("System.Double"))
            .Add("LabourProduced", Type.GetType("System.Double"))
            .Add("LabourMargin", Type.GetType("System.Double"))
            .Add("TargetLabour", Type.GetType("System.Double"))
            .Add("TargetVsProduced", Type.GetType("System.Double"))
            .Add("HoursRequired", Type.GetType("System.Double"))
            .Add("HoursClaimed", Type.GetType("System.Double"))
            .Add("TargetEfficiency", Type.GetType("System.Double"))
            dtWork.AcceptChanges()
        End With

        dtEmps = mCalcs.GetEmployeeEfficiencies(sIDs, dtFrom, dtTo, False, False)

        If dtEmps.Rows.Count > 0 Then
            For Each row As DataRow In dtEmps.Rows
                drWork = dtWork.NewRow
                drWork("EmployeeName") = row("Employee")
                drWork("DepartmentName") = row("Department")
                drWork("LabourCost") = row("Labour Cost")
                drWork("LabourProduced") = row("Labour Produced")
                ' Ratio columns are multiplied by 100 into percentages, as TargetEfficiency is;
                ' money and hours columns are copied unchanged.
                drWork("LabourMargin") = cConverter.ToDec((row("Labour Margin") * 100), 2)
                drWork("TargetLabour") = row("Target Income")
                drWork("TargetVsProduced") = cConverter.ToDec((row("Target vs Produced") * 100), 2)
                drWork("HoursRequired") = row("Required Hours")
                drWork("HoursClaimed") = row("Claimable Hours")
                drWork("TargetEfficiency") = cConverter.ToDec((row("Target Efficiency") * 100), 2)
                dtWork.Rows.Add(drWork)
            Next
        End If

        dsData.Tables.Add(dtWork)

        Dim dtSummary As New DataTable
        ' Counts distinct jobs with a Board entry for any listed employee within the range. sIDs
        ' goes inside IN (...), so it must be a non-empty comma-separated list of IDs.
        Dim sSQL As String = "SELECT COUNT(JobID) AS Cnt FROM (SELECT DISTINCT JobID FROM Board WHERE EmployeeID IN (" & sIDs & ") AND DateEntry>='" & dStart & "' AND DateEntry<='" & dEnd & "') Jobs"
        dtSummary = DBM.FillDataTable(sSQL, "ProductivitySummary")

        dsData.Tables.Add(dtSummary)

        Return dsData

ErrHandler:
        ShowError(Err, "GetEfficiencyReport")
    End Function

    ''' <summary>
    ''' Reports Board entries for non-administrative departments in the range, either one row per
    ''' entry or, with bSummarised, one row per employee. An empty sIDs includes every employee.
    ''' </summary>
    Public Function GetRecordedEfficiencyReport(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal sIDs As String, Optional ByVal bSummarised As Boolean = False) As DataTable
        On Error GoTo ErrHandler

        Dim dtData As New DataTable

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        'Get Time Log Details
        Dim sSQL As String =
            "SELECT
                    E.ID,
                    D.Label [DepartmentName],
                    E.Label [EmployeeName],
                    E.HourlyRate [EmployeeRate],
                    B.DateEntry,
	                B.Pos,
	                ST.Label [Task],
                    J.JobNum,
                    (B.ChargedHours*D.LabourRate) [LabourCharge],
                    B.ChargedHours [LabourCost],
                    B.ChargedHours [CostEfficiency],
                    B.ExpectedHours,
	                ROUND((SELECT SUM(TLT.Minutes)/60 FROM TimeLogTasks [TLT] WHERE TLT.BoardID=B.ID),2) [RecordedHours],
	                (SELECT COUNT(DISTINCT TLT2.EmployeeID) FROM TimeLogTasks [TLT2] WHERE TLT2.BoardID=B.ID AND TLT2.EmployeeID<>B.EmployeeID) [ForeignTimeRecords],
                    B.ExpectedHours [RecordedEfficiency],
                    B.IsCompleted
                FROM
	                Board [B]
                    INNER JOIN Employees [E] ON B.EmployeeID=E.ID
                    INNER JOIN Departments [D] ON E.DeptID=D.ID
                    INNER JOIN SubTasks [ST] ON B.SubTaskID=ST.ID
                    INNER JOIN Jobs [J] ON B.JobID=J.ID
                WHERE " & IIf(sIDs <> "", "B.EmployeeID IN (" & sIDs & ") AND ", "") & "
                    D.IsAdministrative=0 AND B.DateEntry>='" & dStart & "' AND B.DateEntry<='" & dEnd & "'
                "

        ' The ORDER BY goes only on the detail query because the summarised form nests this text
        ' as a derived table, where SQL Server rejects ORDER BY without TOP.
        If Not bSummarised Then sSQL = sSQL & " ORDER BY D.Label, E.Label, B.DateEntry, B.Pos"

        'if summarised then need sum question to sum hours and eficiency question so only one record is returned
        If bSummarised Then
            ' Groups the detail rows per employee and rate, summing hours and charges. The summed
            ' ratio columns are recomputed in the loop from these totals, so each ratio reflects
            ' the totals rather than a sum of per-entry ratios.
            sSQL = "SELECT
                        ID,
	                    DepartmentName,
                        EmployeeName,
                        EmployeeRate,
	                    SUM(LabourCharge) [LabourCharge],
	                    SUM(LabourCost) [LabourCost],
	                    SUM(CostEfficiency) [CostEfficiency],
	                    SUM(ExpectedHours) [ExpectedHours],
	                    SUM(RecordedHours) [RecordedHours],
	                    SUM(RecordedEfficiency) [RecordedEfficiency]
                    FROM (" & sSQL & ") [Data]
                    GROUP BY
	                    ID, DepartmentName, EmployeeName, EmployeeRate
                    ORDER BY
	                    DepartmentName, EmployeeName"
        End If

        dtData = DBM.FillDataTable(sSQL, "RecordedEfficiency")

        Dim nProducedHours As Decimal
        Dim nRecordedHours As Decimal
        Dim nLabourCharge As Decimal
        Dim nLabourCost As Decimal

        'calculate Labour cost, cost efficiency and reocrded efficiency
        For Each row As DataRow In dtData.Rows
            nProducedHours = cConverter.ToDec(row("RecordedHours"))
            nRecordedHours = cConverter.ToDec(row("ExpectedHours"))
            nLabourCharge = cConverter.ToDec(row("LabourCharge"))
            nLabourCost = cConverter.ToDec(nProducedHours * cConverter.ToDec(row("EmployeeRate")), 2)

            row("LabourCost") = nLabourCost

            If nLabourCharge > 0 And nLabourCost > 0 Then
                row("CostEfficiency") = cConverter.ToDec(1 - (nLabourCost / nLabourCharge), 2)
            Else
                row("CostEfficiency") = 0
            End If

            If nProducedHours > 0 Then
                row("RecordedEfficiency") = cConverter.ToDec(nRecordedHours / nProducedHours, 2)
            Else
                row("RecordedEfficiency") = 0
            End If
        Next

        Return dtData

ErrHandler:
        ShowError(Err, "")
    End Function

    ''' <summary>
    ''' Builds payslip data as PayEmpHeaders from mCalcs.GetEmployeeEfficiencies, then
    ''' PayslipAttendance, then PayslipProduction when bShowProductionData is set, added in that
    ''' order.
    ''' </summary>
    Public Function GetPayReport(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal sIDs As String, ByVal bShowProductionData As Boolean, ByVal bSortByDept As Boolean, ByVal bHideRates As Boolean) As DataSet
      On Error GoTo ErrHandler

      Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
      Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

      Dim sSQL As String
      Dim dsData As New DataSet
      Dim dtPayer As DataTable

      'Get Employee Details
      Dim dtEmps As DataTable = mCalcs.GetEmployeeEfficiencies(sIDs, dtFrom, dtTo, False, bSortByDept)

      'Add Extra Column
      With dtEmps
         ' HideRates is written on every row, so the report can read the flag from any employee
         ' row.
         .Columns.Add("HideRates", Type.GetType("System.Byte"))

         For Each row As DataRow In dtEmps.Rows
            row("HideRates") = IIf(bHideRates, 1, 0)
         Next

         ' These renames need all four columns in the efficiencies table; a missing one raises an
         ' error and the method returns Nothing through ErrHandler.
         .Columns("Claimable Hours").ColumnName = "ProducedHrs"
         .Columns("Hours For Bonus").ColumnName = "HoursForBonus"
         .Columns("Bonus Hours").ColumnName = "BonusHours"
         .Columns("Labour Wage").ColumnName = "LabourWage"
         .TableName = "PayEmpHeaders"
      End With

      dsData.Tables.Add(dtEmps)

      'Get Employee Attendance Data
      sSQL = "SELECT A.DateEntry, A.EmployeeID, A.RosteredHours, A.RegularHours, A.OvertimeHours, " &
         "A.UnpaidHours, A.BreakHours, A.PaidHours, A.PaidAmount, A.PaidSuper, A.AbsentReason FROM Attendance [A] " &
         "WHERE (A.EmployeeID In (" & sIDs & ") AND A.DateEntry>='" & dStart & "' And A.DateEntry<='" & dEnd & "')" &
         "ORDER BY A.EmployeeID, A.DateEntry"

      ' Attendance rows for the listed employees within the range, ordered by employee, then date.
      ' sIDs must be a non-empty ID list for the IN clause.
      dtPayer = New DataTable
      dtPayer = DBM.FillDataTable(sSQL, "PayslipAttendance")
      dsData.Tables.Add(dtPayer)

      'Get Employee Board Data
      If bShowProductionData Then
         Dim dtPayerProduction = New DataTable("PaySlipProduction")

         ' Notes appear only where ChargedHours and ClaimableHours differ. Because the WHERE
         ' filters on Board columns, jobs with no matching Board entry drop out despite the LEFT
         ' JOIN.
         sSQL = "SELECT Board.EmployeeID, Board.DateEntry [TaskDate], Jobs.JobNum, Jobs.JobType, SubTasks.Label [Task], " &
            "IsNull(Jobs.Vehicle,'')+' '+IsNull(Jobs.Model,'') [Vehicle], Board.EntitledHours, Board.DateEntry, " &
            "(CASE WHEN Board.ChargedHours<>Board.ClaimableHours THEN Board.Notes ELSE NULL END) [Notes] " &
            "FROM (Jobs LEFT JOIN Board ON Jobs.ID = Board.JobID LEFT JOIN Tasks ON Board.TaskID = Tasks.ID) " &
            "LEFT JOIN SubTasks ON Board.SubTaskID = SubTasks.ID WHERE (Board.EmployeeID In (" & sIDs &
            ") AND Board.DateEntry>='" & dStart & "' And Board.DateEntry<='" & dEnd & "')ORDER BY Board.EmployeeID, Board.DateEntry, Board.Pos"

         dtPayerProduction = DBM.FillDataTable(sSQL, "PayslipProduction")
         dsData.Tables.Add(dtPayerProduction)
      End If

      Return dsData

ErrHandler:
      ShowError(Err, "GetPayReport")
    End Function

   ''' <summary>
   ''' Returns PayrollPercentage records. With sIDs, these are the records whose IDs are listed;
   ''' otherwise they are every record whose period overlaps the range. The production and per-job
   ''' detail tables are added only when sIDs is given.
   ''' </summary>
   Public Function GetPayPercentageData(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal sIDs As String, Optional ByVal bShowProductionData As Boolean = False, Optional ByVal bSortByDept As Boolean = False) As DataSet
      On Error GoTo ErrHandler

      Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
      Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

      Dim sSQL As String
      Dim dsData As New DataSet

      Dim sWhere As String
      ' The fallback keeps a period that contains dStart, or one that starts on or before dEnd and
      ' either starts within the range or runs to or past dEnd. A period wholly inside the range
      ' matches the second branch through its start date.
      If sIDs <> "" Then
         sWhere = "P.ID IN (" & sIDs & ")"
      Else
         sWhere = "(P.DateFrom<='" & dStart & "' AND P.DateTo>='" & dStart & "') OR 
                      (P.DateFrom<='" & dEnd & "' AND (P.DateFrom>='" & dStart & "' OR P.DateTo>='" & dEnd & "'))"
      End If


      'Get Payroll Details
      Dim dtPercentages As New DataTable("PayrollPercentage")

      ' Rows are ordered by employee, then period end, with department first when bSortByDept is
      ' set. P.ID is selected twice so that both ID and PayrollID columns exist.
      sSQL =
            "SELECT
                    P.ID,
                    P.ID [PayrollID],
                    E.Label AS [Employee],
                    D.Label AS [Department],
                    P.EmployeeID,
                    P.DateFrom,
                    P.DateTo,
                    P.LabourAdjustment,
                    P.LabourClaimed,
                    P.LabourBalance,
                    P.PayPercentage,
                    P.PayEntitlement,
                    P.Adjustment,
                    P.AdjustmentNote,
                    P.PaidAmount,
                    P.SuperPercentage,
                    P.PaidSuper
                FROM
                    PayrollPercentage [P]
                    LEFT JOIN Employees [E] ON P.EmployeeID=E.ID
                    LEFT JOIN Departments [D] ON E.DeptID=D.ID
                WHERE
                    " & sWhere & "
                ORDER BY
                    " & IIf(bSortByDept, "D.Label,", "") & "E.Label,P.DateTo"

      dtPercentages = DBM.FillDataTable(sSQL, "PayrollPercentage")
      dsData.Tables.Add(dtPercentages)

      If bShowProductionData And sIDs <> "" Then
         Dim dtPayerProduction = New DataTable("PayPercentageProduction")
         Dim sPayrollIDs As String = StringFromColumn(dtPercentages, "ID", ",")

         ' Board entries are matched by their PayrollID against sIDs. EntitledLabour prorates the
         ' task's charged amount by entitled hours, so 2 of 8 hours on a 400 task gives 100;
         ' NULLIF makes it NULL rather than failing when the task has 0 hours. The INNER JOIN to
         ' TaskValues drops entries whose task has no value row for the job.
         sSQL = "SELECT
                        B.PayrollID,
                        B.EmployeeID,
                        B.DateEntry [TaskDate],
                        J.JobNum,
                        J.JobType,
                        ST.Label [Task],
                        IsNull(J.Vehicle,'')+' '+IsNull(J.Model,'') [Vehicle],
                        B.EntitledHours,
                        ((B.EntitledHours/NULLIF(TV.Hours,0))*TV.Amount) [EntitledLabour],
                        B.DateEntry,
                        (Case When B.ChargedHours<>B.ClaimableHours Then B.Notes Else NULL End) [Notes]
                    FROM
                        Jobs [J]
                        LEFT JOIN Board [B] ON J.ID=B.JobID
                        LEFT JOIN SubTasks [ST] ON B.SubTaskID = ST.ID
	                    INNER JOIN TaskValues [TV] ON TV.JobID=B.JobID AND TV.TaskID=B.TaskID
                    WHERE
                        B.PayrollID IN (" & sIDs & ")
                    ORDER BY
                        B.EmployeeID, B.DateEntry, B.Pos"

         dtPayerProduction = DBM.FillDataTable(sSQL, "PayPercentageProduction")
         dsData.Tables.Add(dtPayerProduction)
      End If

      If sIDs <> "" Then
         Dim dtData = New DataTable("PayPercentageData")
         Dim sPayrollIDs As String = StringFromColumn(dtPercentages, "ID", ",")

         ' Task shows the task label, or the stored TaskCode when TaskID matches no task; rows are
         ' grouped by PayrollID through the ordering.
         sSQL = "SELECT
                        PD.PayrollID,
                        PD.JobNum,
                        IsNull(J.Vehicle,'')+' '+IsNull(J.Model,'') [Vehicle],
                        COALESCE(T.Label, PD.TaskCode) [Task],
                        PD.LabourClaimed,
                        PD.IsAdjustment
                    FROM
                        PayrollPercentageData [PD]
                        LEFT JOIN Jobs [J] ON PD.JobID=J.ID
                        LEFT JOIN Tasks [T] ON PD.TaskID = T.ID
                    WHERE
                        PD.PayrollID IN (" & sIDs & ")
                    ORDER BY
                        PD.PayrollID"

         dtData = DBM.FillDataTable(sSQL, "PayPercentageData")
         dsData.Tables.Add(dtData)
      End If

      Return dsData

ErrHandler:
      ShowError(Err, "GetPayPercentageData")
   End Function

   ''' <summary>
   ''' Returns time logs for the range, from TimeLogTasks when bForTasks is set or from
   ''' TimeLogAttendance otherwise, with employee and department names joined in.
   ''' </summary>
   Public Function GetTimeLogData(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal bForTasks As Boolean = False) As DataTable
        On Error GoTo ErrHandler

        Dim dtData As New DataTable

        Dim dStart As String = Format(dtFrom, "yyyy-MM-dd")
        Dim dEnd As String = Format(dtTo, "yyyy-MM-dd")

        Dim sFields As String = ""
        Dim sTables As String = ""
        Dim sWhere As String = ""
        Dim sOrder As String = ""

        If bForTasks Then
            ' The task name comes from SubTasks, or from NCTasks joined on TaskID when there is no
            ' subtask. BoardID becomes 0 for logs not tied to a Board entry.
            sFields = "TL.ID,D.Label As [DepartmentName],E.Label As [EmployeeName],COALESCE(ST.Label,NCT.Label) As [Task],TL.Description,DateStart,DateEnd,DateTimeStart,DateTimeEnd,Hours,Minutes,IsNull(BoardID,0) [BoardID]"
            sTables = "TimeLogTasks [TL] " &
                "LEFT JOIN Employees [E] On E.ID=TL.EmployeeID " &
                "LEFT JOIN Departments [D] On D.ID=E.DeptID " &
                "LEFT OUTER JOIN SubTasks [ST] On TL.SubTaskID=ST.ID " &
                "LEFT OUTER JOIN NCTasks [NCT] On TL.TaskID=NCT.ID"
        Else
            sFields = "TL.ID,D.Label As [DepartmentName],E.Label As [EmployeeName],DateStart,DateTimeStart,RoundedDateTimeStart,DateEnd,DateTimeEnd,RoundedDateTimeEnd,DateTimeStart,DateTimeEnd,Hours,RoundedHours,Minutes,RoundedMinutes"
            sTables = "TimeLogAttendance [TL] " &
                "LEFT JOIN Employees [E] On E.ID=TL.EmployeeID " &
                "LEFT JOIN Departments [D] On D.ID=E.DeptID"
        End If

        ' Keeps logs that start and end within the range, plus still-open logs (no DateEnd) that
        ' start within it. A closed log that starts in range but ends after dEnd is excluded.
        sWhere = "(TL.DateStart>='" & dStart & "' AND TL.DateEnd<='" & dEnd & "') OR (TL.DateStart>='" & dStart & "' AND TL.DateStart<='" & dEnd & "' AND TL.DateEnd IS NULL)"
        ' DepartmentName and EmployeeName are select-list aliases, which ORDER BY is allowed to
        ' reference.
        sOrder = "TL.DateTimeStart,DepartmentName,EmployeeName"

        ' Both branches run the same statement text and differ only in the table name passed to
        ' FillDataTable.
        If Not bForTasks Then
            'Get Attendance Time Log Details
            dtData = DBM.FillDataTable("SELECT " & sFields & " FROM " & sTables & " WHERE " & sWhere & " ORDER BY " & sOrder, "TimeLogAttendance")
        Else
            'Get Task Time Log Details
            dtData = DBM.FillDataTable("SELECT " & sFields & " FROM " & sTables & " WHERE " & sWhere & " ORDER BY " & sOrder, "TimeLogTasks")
        End If

        Return dtData

ErrHandler:
        ShowError(Err, "GetTimeLogData")
    End Function
End Class
