' Drives a planning board of employee rows and day columns. It loads display settings, builds
' header columns and employee rows from the database, then fills each day cell with task elements,
' carrying hours that run past earlier days forward as overhang pieces. Menu and drag-drop edits
' (remove, hide, merge, complete, flag, clock time, split unplanned work) write to the Board and
' related tables, then refresh only the affected cells, rows, side panels and daily stats. The
' header must be built before rows, since rows take their dates and column layout from it, and
' rows before tasks. Selection, job highlighting and the job shown in the info panel are held as
' shared state on the class.
Imports PPControls

Public Class cBoard

    ''' <summary>
    ''' Holds every display and behaviour option in one value. LoadSettings fills it, part from the
    ''' Config table and part from the per-user registry key, and the rest of the class reads it
    ''' when rows, tasks and stats are built.
    ''' </summary>
    Public Structure BoardSettingsValues
        Public AnytimeRecording As Boolean
        Public AttendanceRequiredToRecord As Boolean
        Public AutoSizeRows As Boolean
        Public AutoSizeTask As Boolean
        Public DisableEmployeeStats As Boolean
        Public EmployeeNameOnly As Boolean
        ''' <summary>
        ''' Comma-separated employee IDs, placed as they are into a NOT IN (...) clause by
        ''' RefreshRows; an empty string turns the filter off.
        ''' </summary>
        Public HideEmployees As String
        ''' <summary>
        ''' Defaults to "Disabled"; MarkAsCompleted hides a finished task when this is "All", or
        ''' when "Admin" or "Productive" matches the task's kind.
        ''' </summary>
        Public HideTasksOnComplete As String
        Public JobDisplayLimit As Integer
        Public HideNotesIndicator As Boolean
        ''' <summary>
        ''' Minutes between timed board refreshes; InitBoard multiplies it by 60000 for the timer
        ''' interval and turns the timer off at 0 or below.
        ''' </summary>
        Public RefreshTime As Integer
        Public RetainFlagsOnSplitTasks As Boolean
        Public ShowCompletedTasks As Boolean
        Public ShowDailyStats As Boolean
        Public ShowDeptStats As Boolean
        Public ShowJobInfoPanel As Boolean
        Public ShowPhotoPreviews As Boolean
        Public ShowTaskInfoPopup As Boolean
        Public ShrinkToRecordedTime As Boolean
        Public SmallMode As Boolean
        Public TaskLine2 As String
    End Structure

    ''' <summary>
    ''' Board entries for the visible date range, loaded by RefreshTasks in one query and then
    ''' filtered per cell through DataViews, instead of one query per cell.
    ''' </summary>
    Public Property BoardTable As DataTable

    Public Property JobInfoPanelOpened As Boolean
    ''' <summary>
    ''' Job shown in the job info panel; SetJobInfo falls back to it when called without an ID, and
    ''' most edits call SetJobInfo when the job they touched equals it.
    ''' </summary>
    Public Property JobInfoJobID As Long

    Public Property PanelOpened As Boolean
    Public Property PanelFindSQL As String
    Public Property PanelForm As Form

    Public Settings As BoardSettingsValues

    Public Property OverviewJobID As Long = 0
    Public Property SearchPanelOpened As Boolean
    ''' <summary>
    ''' 1-based collection of the dates shown as header columns; RefreshHeader builds one column per
    ''' entry and takes the title month from the first.
    ''' </summary>
    Public Property SelDates As New Collection
    Public Property SelectedRow As Row
    Public Property SelectedTaskElement As TaskElement
    ''' <summary>
    ''' Task elements currently selected; the first item is the merge master in MergeSelectedTasks,
    ''' and remove, hide, flag, workshop and pickup actions work through this collection.
    ''' </summary>
    Public Property SelectedTasks As New Collection

    ''' <summary>
    ''' Range used by ShowStats for employee efficiency targets; board queries are bounded by
    ''' Header.DateStart and Header.DateEnd instead.
    ''' </summary>
    Public Property PeriodStart As Date
    Public Property PeriodEnd As Date
    Public Property PeriodLength As Integer
    Public Property PeriodShrinkToFit As Boolean
    Public Property OldPeriodStart As Date
    Public Property OldPeriodEnd As Date

    ''' <summary>
    ''' Controls of the board form, bound by InitBoard; every refresh method goes through these
    ''' references, so InitBoard must run before them.
    ''' </summary>
    Dim Board As Board
    Dim Header As Header
    Dim Legend As Legend

    ''' <summary>
    ''' Scratch SQL fragments shared by several methods: RefreshRows sets SQLWhere and reuses it for
    ''' its second query, while RefreshRowColumn and DockTask overwrite it, so its value only holds
    ''' within one call.
    ''' </summary>
    Dim SQLSelect As String
    Dim SQLWhere As String

    ''' <summary>
    ''' Job whose elements carry the secondary border. HighlightJobTasks returns early when asked
    ''' for this same job again; RefreshRowColumn and DeselectAllTasks reset it to 0 so the next
    ''' request repaints.
    ''' </summary>
    Dim HighlightedJobID As Long
    ''' <summary>
    ''' Elements given Bordered2 by HighlightJobTasks, kept so those borders can be cleared before
    ''' another job is highlighted.
    ''' </summary>
    Dim JobTasks As New Collection

    ''' <summary>
    ''' Planning access code copied in InitBoard; "F" and "L" are the codes treated as allowed to
    ''' drop and plan tasks.
    ''' </summary>
    Dim UserAccess As String
    ''' <summary>
    ''' Set while a batch of cells is being rebuilt by RefreshTasks, RefreshRow and
    ''' RefreshRowColumns.
    ''' </summary>
    Dim Working As Boolean

    Public Sub New()
        ' Settings are read on construction so they are ready before InitBoard copies them onto
        ' the controls.
        LoadSettings()
    End Sub

    ''' <summary>
    ''' With bRoutineRefresh only the Config-table values are re-read; the per-user registry values
    ''' stay as they were.
    ''' </summary>
    Public Sub LoadSettings(Optional bRoutineRefresh As Boolean = False)
        ' The whole Config table is read once and handed to each DBM lookup below, together with
        ' the key and the default to use.
        Dim tt As DataTable = DBM.OpenTable("*", "Config")
        Settings.AttendanceRequiredToRecord = ToBool(DBM("AttendanceRequiredToRecord", False, tt))
        Settings.AutoSizeTask = ToBool(DBM("AutoSizeTask", True, tt))
        Settings.ShrinkToRecordedTime = ToBool(DBM("ShrinkToRecordedTime", False, tt))
        Settings.JobDisplayLimit = ToInt(DBM("JobDisplayLimit", 20, tt))
        TimeLogMinTime = ToInt(DBM("TimeLogMinTime", 60, tt))
        ' Floored at 60, so a stored 30 is raised to 60.
        If TimeLogMinTime < 60 Then TimeLogMinTime = 60

        ' Registry values below are per user and are read only on a full load.
        If bRoutineRefresh Then Exit Sub

        Settings.AnytimeRecording = ToBool(ReadReg("AnytimeRecording", False, "Software\BririFen 2\Board"))
        Settings.AutoSizeRows = ToBool(ReadReg("AutoSizeRows", True, "Software\BririFen 2\Board"))
        Settings.DisableEmployeeStats = ToBool(ReadReg("DisableEmployeeStats", False, "Software\BririFen 2\Board"))
        Settings.EmployeeNameOnly = ToBool(ReadReg("EmployeeNameOnly", False, "Software\BririFen 2\Board"))
        Settings.HideEmployees = ReadReg("HideEmployees", "", "Software\BririFen 2\Board")
        Settings.HideNotesIndicator = ToBool(ReadReg("HideNotesIndicator", False, "Software\BririFen 2\Board"))
        Settings.HideTasksOnComplete = ToStr(ReadReg("HideTasksOnComplete", "Disabled", "Software\BririFen 2\Board"))
        Settings.RefreshTime = ToInt(ReadReg("RefreshTime", 5, "Software\BririFen 2\Board"))
        Settings.RetainFlagsOnSplitTasks = ToBool(ReadReg("RetainFlagsOnSplitTasks", True, "Software\BririFen 2\Board"))
        ' Set to True regardless of any stored value, so the completed-task filters in
        ' RefreshTasks and RefreshRowColumn are not applied.
        Settings.ShowCompletedTasks = True
        Settings.ShowDailyStats = ToBool(ReadReg("ShowDailyStats", False, "Software\BririFen 2\Board"))
        Settings.ShowDeptStats = ToBool(ReadReg("ShowDeptStats", False, "Software\BririFen 2\Board"))
        Settings.ShowJobInfoPanel = ToBool(ReadReg("ShowJobInfoPanel", True, "Software\BririFen 2\Board"))
        ' The registry value is named ShowPreviews while the field is ShowPhotoPreviews.
        Settings.ShowPhotoPreviews = ToBool(ReadReg("ShowPreviews", True, "Software\BririFen 2\Board"))
        Settings.ShowTaskInfoPopup = ToBool(ReadReg("ShowTaskInfoPopup", True, "Software\BririFen 2\Board"))
        Settings.SmallMode = ToBool(ReadReg("SmallMode", False, "Software\BririFen 2\Board"))
        Settings.TaskLine2 = ToStr(ReadReg("TaskLine2", "Make", "Software\BririFen 2\Board"))
    End Sub

    Public Sub InitBoard()
        ' While Loading is set nothing is bound, and the control references stay unset until a
        ' later call.
        If Loading Then Exit Sub

        ' The three controls are taken from the board form and given the same small-mode setting;
        ' Board gets the header as its parent so the two stay aligned.
        Board = fBoard.Board
        Header = fBoard.Header
        Legend = fBoard.Legend
        Header.SmallMode = Settings.SmallMode
        Board.SmallMode = Settings.SmallMode
        Board.AutoSizeRows = Settings.AutoSizeRows
        Board.ParentHeader = Header
        Board.ShowTimeline = True

        Legend.SmallMode = Settings.SmallMode

        ' Example: a RefreshTime of 5 gives a 300000 ms interval; 0 or a negative value disables
        ' the timer.
        If PB.Settings.RefreshTime > 0 Then
            fBoard.tmrRefresh.Interval = PB.Settings.RefreshTime * 60000
            fBoard.tmrRefresh.Enabled = True
        Else
            fBoard.tmrRefresh.Enabled = False
        End If

        UserAccess = UA.Planning
    End Sub

#Region "Refresh"
    ''' <summary>
    ''' Rebuilds the day columns, or with bUpdateSubTextOnly just recounts the jobs due in and out
    ''' shown under each date, limited to dUpdateThisDateOnly when that date is given.
    ''' </summary>
    Public Sub RefreshHeader(Optional bUpdateSubTextOnly As Boolean = False, Optional dUpdateThisDateOnly As Date = Nothing)
        On Error GoTo ErrorHandler

        Dim dDayDate As Date
        Dim sDay As String = ""
        Dim iCountIn As Integer
        Dim iCountOut As Integer
        Dim i As Integer

        With Header
            If bUpdateSubTextOnly Then 'Refresh sub-text only
                For Each oHC As HeaderColumn In .Columns
                    ' A Nothing date recounts every column; otherwise only the column whose
                    ' DayDate equals it is recounted.
                    If dUpdateThisDateOnly = Nothing Or oHC.DayDate = dUpdateThisDateOnly Then
                        ' Each column costs two RecordCount queries, matching DateIn and DateOut
                        ' against the day's yyyy-MM-dd string.
                        iCountIn = DBM.RecordCount("Jobs", "DateIn='" & ToDateStr(oHC.DayDate, "yyyy-MM-dd") & "'")
                        iCountOut = DBM.RecordCount("Jobs", "DateOut='" & ToDateStr(oHC.DayDate, "yyyy-MM-dd") & "'")
                        oHC.DueInText = iCountIn & " in"
                        oHC.DueOutText = iCountOut & " out"
                    End If
                Next
            Else 'Refresh all columns
                .ClearColumns()
                ' Columns stay hidden from here until ResizeColumns has laid them out.
                .ShowColumns = False
                .ShrinkToFit = PB.PeriodShrinkToFit
                .SmallMode = Settings.SmallMode
                .TitleLabel.Text = ""

                ' With no selected dates the header is left with no columns and a blank title.
                If PB.SelDates.Count > 0 Then
                    .TitleLabel.Text = ToDateStr(PB.SelDates(1), "MMMM yyyy")
                    For i = 1 To PB.SelDates.Count
                        dDayDate = PB.SelDates(i)
                        ' The weekday name is formatted with a fixed culture because it is the key
                        ' handed to Client.WorkFrom and Client.WorkTo for that day's start and
                        ' end.
                        sDay = ToDateStr(dDayDate, "ddd", "en-AU")
                        iCountIn = DBM.RecordCount("Jobs", "DateIn='" & ToDateStr(dDayDate, "yyyy-MM-dd") & "'")
                        iCountOut = DBM.RecordCount("Jobs", "DateOut='" & ToDateStr(dDayDate, "yyyy-MM-dd") & "'")
                        .AddColumn(dDayDate, Client.WorkFrom(sDay), Client.WorkTo(sDay), ToDateStr(dDayDate, "ddd, d MMM"), iCountIn & " in", iCountOut & " out")
                    Next
                End If

                .ResizeColumns()
                .ShowColumns = True
            End If
        End With

ErrorHandler:
        ShowError(Err, "RefreshHeader")
    End Sub

    ''' <summary>
    ''' Rebuilds the employee rows, one per plannable active employee, then hands schedule and leave
    ''' data to the columns. It reads Header.DateStart, DateEnd and ColumnInfo, so RefreshHeader
    ''' must run first, and it clears the rows, so RefreshTasks is needed afterwards.
    ''' </summary>
    Public Sub RefreshRows()
        On Error GoTo ErrorHandler
        StartMeasuringTime("ClearRows")

        Dim dtData As DataTable
        Dim dtCompanyLeave As DataTable
        Dim dr As DataRow
        Dim ri As Row
        Dim sDept As String
        Dim sSubDept As String
        Dim s() As String

        With Board
            .ClearRows()
            .ShrinkToFit = PB.PeriodShrinkToFit
            .SmallMode = Settings.SmallMode

            ' The two subqueries return the ID of an open attendance record (TLAID) and of an open
            ' time log with no board entry (TLTID); they drive the bold title and the block marker
            ' below.
            SQLSelect = "E.*,D.Label AS [Department],E.Class,(SELECT TOP 1 TLA.ID From TimeLogAttendance [TLA] WHERE TLA.EmployeeID=E.ID AND DateEnd IS NULL) AS [TLAID],(SELECT TOP 1 ID FROM TimeLogTasks [TLT] WHERE TLT.EmployeeID=E.ID AND TLT.DateEnd IS NULL AND TLT.BoardID IS NULL) [TLTID]"
            ' Employees listed in HideEmployees are excluded by ID on top of the deleted,
            ' plannable and active filters.
            If Settings.HideEmployees <> "" Then
                SQLWhere = "IsDeleted=0 AND IsPlannable=1 AND IsActive=1 AND NOT E.ID IN (" & Settings.HideEmployees & ")"
            Else
                SQLWhere = "IsDeleted=0 AND IsPlannable=1 AND IsActive=1"
            End If

            ' Row order follows E.Pos, then department label, then employee name.
            For Each dr In DBM.OpenTable(SQLSelect, "Employees E LEFT JOIN Departments D ON E.DeptID=D.ID", SQLWhere, "E.Pos,D.Label,E.Label").Rows
                ri = PBFunc.CreateRow(dr("Label"), dr("ID"), ToDec(dr("Weighting")))
                ri.IsDock = ToBool(dr("IsDock"))
                ' Dock rows take the header's column colours.
                If ri.IsDock Then
                    ri.ColumnColor1 = Header.ColumnColor1
                    ri.ColumnColor2 = Header.ColumnColor2
                End If
                If Not Settings.EmployeeNameOnly Then
                    sDept = ToStr(dr("Department"))
                    sSubDept = ToStr(dr("Class"))
                    ' Only the part of Class before the first " - " is shown; department "Panel"
                    ' with class "A - Senior" gives the subtitle "Panel (A)".
                    If sSubDept <> "" Then
                        s = Split(sSubDept, " - ")
                        sDept = sDept & " (" & s(0) & ")"
                    End If
                    ri.SubTitleText = sDept
                End If
                ' Bold title while the employee has an open attendance record.
                If ToLng(dr("TLAID")) > 0 Then
                    ri.TitleBold = True
                Else
                    ri.TitleBold = False
                End If
                If ToLng(dr("TLTID")) > 0 Then 'Employee has an NC Task running
                    ' The running task's ID, colour and label become the row's block marker, the
                    ' same values ClockOnNCTask sets and ClockOffNCTask clears.
                    Dim dtNonChargeableTask As DataTable = DBM.OpenTable("NCT.*", "TimeLogTasks [TLT] LEFT JOIN NCTasks [NCT] ON TLT.TaskID=NCT.ID", "TLT.ID=" & ToLng(dr("TLTID")), "")
                    If dtNonChargeableTask.Rows.Count = 1 Then
                        ri.BlockTag = ToLng(dtNonChargeableTask.Rows(0)("ID"))
                        ri.BlockColor = ColorTranslator.FromHtml(ToStr(dtNonChargeableTask.Rows(0)("Color")))
                        ri.BlockToolTip = ToStr(dtNonChargeableTask.Rows(0)("Label"))
                    End If
                End If

                .AddRow(ri)
            Next

            ' Company-wide leave carries ParentID '0' and employee leave carries the employee ID;
            ' both are taken over the header's date range and ordered by date then ParentID for
            ' SetColumns.
            dtCompanyLeave = DBM.OpenCustomTable("SELECT CL.DateEntry,CL.Reason,'0' [ParentID] FROM CompanyLeave [CL] WHERE CL.DateEntry BETWEEN '" & Header.DateStart & "' AND '" & Header.DateEnd & "' UNION ALL SELECT EL.DateEntry,EL.Reason,EL.EmployeeID [ParentID] FROM EmployeeLeave [EL] WHERE EL.DateEntry BETWEEN '" & Header.DateStart & "' AND '" & Header.DateEnd & "' ORDER BY DateEntry,ParentID", False)
            ' Start time, end time and hours for all seven weekdays per employee, filtered by the
            ' same SQLWhere as the row query so the two row sets match.
            dtData = DBM.OpenTable("ID,IsDock,SunStartTime,SunEndTime,SunHrs,MonStartTime,MonEndTime,MonHrs,TueStartTime,TueEndTime,TueHrs,WedStartTime,WedEndTime,WedHrs,ThuStartTime,ThuEndTime,ThuHrs,FriStartTime,FriEndTime,FriHrs,SatStartTime,SatEndTime,SatHrs", "Employees [E]", SQLWhere, "")
            .SetColumns(Header.ColumnInfo, dtData, dtCompanyLeave)
            .ResizeAll()
        End With

        StopMeasuringTime("ClearRows")

ErrorHandler:
        ShowError(Err, "RefreshRows")
    End Sub

    ''' <summary>
    ''' Rebuilds the colour legend from plannable subtasks. The legend's toggle decides the
    ''' department kind: the translated "A" selects administrative departments, anything else
    ''' productive ones.
    ''' </summary>
    Public Sub RefreshLegend(Optional bSetSmallMode As Boolean = True)
        With Legend
            .ClearAll()
            If bSetSmallMode Then .SmallMode = Settings.SmallMode

            Dim dtSubTasks As DataTable = DBM.OpenTable("ST.*", "SubTasks [ST] LEFT JOIN Tasks [T] ON ST.TaskID=T.ID LEFT JOIN Departments [D] ON T.DeptID=D.ID", "ST.IsPlannable=1 AND D.IsAdministrative=" & IIf(.ToggleValue = Translate("A"), "1", "0"), "Pos")
            For Each dr As DataRow In dtSubTasks.Rows
                .AddLegend(ToInt(dr("ID")), PBFunc.GetTaskColor("", 0, dr("Color")), dr("Label"))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Loads every visible board entry for the header's range into BoardTable, then fills each cell
    ''' from filtered views of it. The first column of a row gets no previous entry, so
    ''' RefreshRowColumn looks up the last entry before that date itself; later columns get the
    ''' latest earlier entry from BoardTable, which may carry overhang into the cell.
    ''' </summary>
    Public Sub RefreshTasks()
        Working = True
        Dim sWhere As String = "B.IsHidden=0 AND B.DateEntry BETWEEN '" & Header.DateStart & "' AND '" & Header.DateEnd & "'"
        If Not Settings.ShowCompletedTasks Then sWhere = " AND B.IsCompleted=0"
        BoardTable = PBFunc.GetBoardData(sWhere, "B.EmployeeID,B.DateEntry,B.Pos")

        Dim dvColumnData As DataView
        Dim dtColumnData As DataTable
        Dim drPrevColumnRow As DataRow
        Dim bIsFirstColumn As Boolean
        Dim sDateEntry As String
        For Each r As Row In Board.Rows
            bIsFirstColumn = True
            For Each rc As RowColumn In r.Columns
                sDateEntry = ToDateStr(rc.DayDate, "yyyy-MM-dd")
                ' The cell's entries are the employee's rows for that exact day, in Pos order.
                dvColumnData = New DataView(BoardTable, "EmployeeID=" & r.ID & " And DateEntry='" & sDateEntry & "'", "Pos", DataViewRowState.CurrentRows)
                dtColumnData = dvColumnData.ToTable

                If Not bIsFirstColumn Then
                    ' Ordered by date then position descending, so the last task of the nearest
                    ' earlier day is picked.
                    drPrevColumnRow = DBM.SelectFirstRow(BoardTable, "EmployeeID=" & r.ID & " AND DateEntry<'" & sDateEntry & "'", "DateEntry DESC, Pos DESC")
                Else
                    drPrevColumnRow = Nothing
                End If

                ' Trailing columns are not cascaded, since every column of the row is visited in
                ' turn anyway.
                RefreshRowColumn(rc, False, drPrevColumnRow, dtColumnData)
                bIsFirstColumn = False
            Next
        Next
        Working = False
    End Sub

    ''' <summary>
    ''' Re-fills columns iStartIndex to iEndIndex (1-based, inclusive) of a row, found by ID when no
    ''' row object is passed; -1 as the end means the last column. An unknown row ID does nothing.
    ''' </summary>
    Public Sub RefreshRow(Optional ByRef oRow As Row = Nothing, Optional lRowID As Long = 0, Optional iStartIndex As Integer = 1, Optional iEndIndex As Integer = -1)
        If oRow Is Nothing Then oRow = Board.RowByID(lRowID)
        If oRow Is Nothing Then Exit Sub

        Working = True
        If iEndIndex = -1 Then iEndIndex = oRow.ColumnCount

        ' Each column fetches its own previous entry, so overhang is recalculated from left to
        ' right.
        For i = iStartIndex To iEndIndex
            RefreshRowColumn(oRow.Column(i), False)
        Next
        Working = False
    End Sub

    ''' <summary>
    ''' Refreshes the run of consecutive columns of an employee's row that hold the given board
    ''' entry, such as a task and its overhang pieces on following days, stopping at the first
    ''' column after that run.
    ''' </summary>
    Public Sub RefreshRowColumns(lParentID As Long, lBoardID As Long)
        Dim r As Row = Board.RowByID(lParentID)
        Dim bProcess As Boolean
        Dim oRC As RowColumn
        bProcess = False

        Working = True
        For Each oRC In r.Columns
            If oRC.TaskByID(lBoardID) IsNot Nothing Then
                bProcess = True
                RefreshRowColumn(oRC, False)
            ElseIf bProcess Then
                Exit Sub
            End If
        Next
        Working = False
    End Sub

    ''' <summary>
    ''' Rebuilds one day cell: clears it, adds an overhang piece for the part of the previous entry
    ''' that runs past the working hours up to yesterday, then adds the day's own entries. The
    ''' previous entry and the day's data can be passed in to save queries. Returns True when the
    ''' cell changed enough that later cells may need new overhang; with bRefreshTrailingColumns it
    ''' then cascades rightwards.
    ''' </summary>
    Public Function RefreshRowColumn(ByRef oRowColumn As RowColumn, Optional bRefreshTrailingColumns As Boolean = True, Optional ByRef rPrevColumnRow As DataRow = Nothing, Optional ByRef rColumnData As DataTable = Nothing) As Boolean
        On Error GoTo ErrorHandler

        Dim dtData As New DataTable
        Dim drData As DataRow = Nothing
        Dim sWhere As String = "IsHidden=0"
        Dim lEmployeeID As Long
        Dim sDateEntry As String
        Dim lTaskID As Long
        ' Only planning access "F" or "L" lets tasks be dropped onto the cell or its elements.
        Dim bIsPlannable As Boolean = (UserAccess = "F" Or UserAccess = "L")
        Dim cOrigHrs As Decimal = 0
        Dim cOrigUsed As Decimal = 0
        Dim cNewUsed As Decimal = 0
        Dim cOrigOverhang As Decimal = 0
        Dim cNewOverhang As Decimal = 0
        Dim bRedraw As Boolean = False

        If oRowColumn Is Nothing Then Return False

        If Not Settings.ShowCompletedTasks Then sWhere = " AND IsCompleted=0"

        With oRowColumn
            Application.DoEvents()
            ' Hours, used hours and overhang are captured before ClearAll so the change can be
            ' measured at the end.
            cOrigHrs = .Hours
            cOrigUsed = .UsedHours
            cOrigOverhang = .OverhangHours
            .ClearAll()
            .AllowDrop = bIsPlannable
            lEmployeeID = .ParentID
            sDateEntry = Format(.DayDate, "yyyy-MM-dd")

            'Add overhang from previous shift if any
            If rPrevColumnRow Is Nothing Then
                ' Fetches only the single latest visible entry before this day, by date then
                ' position.
                SQLWhere = sWhere & " AND EmployeeID=" & lEmployeeID & " AND DateEntry<'" & sDateEntry & "'"
                dtData = PBFunc.GetBoardData(SQLWhere, "DateEntry DESC, Pos DESC", "TOP 1")
                If dtData.Rows.Count > 0 Then drData = dtData.Rows(0)
            Else
                drData = rPrevColumnRow
            End If
            If drData IsNot Nothing Then
                Dim te As TaskElement
                Dim dPrevDateEntry As Date
                Dim cPrevOrigWorkHrs As Decimal
                Dim cCurrentWorkHrs As Decimal
                Dim cOverhangHrs As Decimal = 0

                lTaskID = CLng(drData("ID"))
                dPrevDateEntry = drData("DateEntry")
                ' Pos is a fraction of its day's working hours, so Pos times that day's hours is
                ' the start offset, and adding ExpectedHours gives where the task ends, counted
                ' from the start of its own day.
                cPrevOrigWorkHrs = GetWorkingHours(dPrevDateEntry)
                ' Working hours from the entry's day through the day before this cell, which is
                ' how much of that end point the earlier days absorb.
                cCurrentWorkHrs = GetWorkingHours(dPrevDateEntry, .DayDate.AddDays(-1))

                ' Worked example: previous day 8 hours and Pos 0.75, so the task starts at hour 6;
                ' with ExpectedHours 5 it ends at hour 11. If the span up to yesterday holds 8
                ' hours, 3 hours overhang into this cell. An end inside the span gives zero or
                ' less and no piece.
                cOverhangHrs = ToDec(ToDec((drData("Pos") * cPrevOrigWorkHrs) + drData("ExpectedHours"), 3) - cCurrentWorkHrs, 2)
                Dim cExpHrs As Decimal = ToDec(drData("ExpectedHours"))

                ' Remainders of 0.01 hour or less are dropped.
                If cOverhangHrs > 0.01 Then
                    te = PBFunc.CreateTaskElement(lTaskID, drData)
                    te.AllowDrop = bIsPlannable
                    te.Pos = 0
                    ' Icons are hidden on the piece when the entry's own day is on or after the
                    ' header's start date.
                    te.HideIcons = (ToDate(Header.DateStart) <= dPrevDateEntry)
                    ' With the example above, 2 of the 5 hours are hidden before this piece.
                    te.HiddenHoursBefore = cExpHrs - cOverhangHrs
                    ' The piece is capped at the cell's previous total hours; a capped piece loses
                    ' its right bevel.
                    If cOverhangHrs > cOrigHrs Then
                        cOverhangHrs = cOrigHrs
                        te.BevelRight = False
                    End If
                    te.Hours = cOverhangHrs
                    ' HiddenHours is taken after any cap, so capped hours count as hidden.
                    te.HiddenHours = cExpHrs - cOverhangHrs
                    te.Overhang = True
                    .AddTask(te)
                End If
            End If

            If rColumnData Is Nothing Then
                SQLWhere = sWhere & " AND EmployeeID=" & lEmployeeID & " AND DateEntry='" & sDateEntry & "'"
                dtData = PBFunc.GetBoardData(SQLWhere, "Pos", "")
            Else
                dtData = rColumnData
            End If

            If dtData.Rows.Count > 0 Then
                Dim te As TaskElement
                For Each drData In dtData.Rows
                    lTaskID = CLng(drData("ID"))
                    te = PBFunc.CreateTaskElement(lTaskID, drData)
                    te.AllowDrop = bIsPlannable
                    .AddTask(te)
                Next
            End If
            ' Three redraw triggers: the cell is now full (used hours above zero and at least the
            ' old total), it was full before and its used hours changed, or its overhang changed.
            cNewUsed = .UsedHours
            cNewOverhang = .OverhangHours
            ' Example with an 8-hour cell: used hours going from 6 to 9 redraw; going from 5 to 6
            ' does not unless the overhang changed.
            bRedraw = (cNewUsed > 0 And cNewUsed >= cOrigHrs)
            If Not bRedraw Then bRedraw = cOrigUsed >= cOrigHrs And cOrigUsed <> cNewUsed
            If Not bRedraw Then bRedraw = cOrigOverhang <> cNewOverhang
        End With

        ' The cascade stops at the first later column whose own refresh reports no change, or at
        ' the row end.
        If bRefreshTrailingColumns And bRedraw Then
            Dim r As Row = Board.RowByID(oRowColumn.ParentID)
            Dim i As Integer = oRowColumn.Index + 1
            Dim bContinue As Boolean = True
            Do While i <= r.ColumnCount And bContinue
                bContinue = RefreshRowColumn(r.Column(i), False)
                i += 1
            Loop
        End If

        ' Reset so the next HighlightJobTasks call for any job repaints instead of returning
        ' early.
        HighlightedJobID = 0
        Return bRedraw

ErrorHandler:
        ShowError(Err, "RefreshRowColumn ID " & oRowColumn.ParentID)
        Return False
    End Function

    ''' <summary>
    ''' Updates job-level text on every board element of a job in place (fast-track flag, job
    ''' number, vehicle) and re-reads each element's notes, without rebuilding cells; a job with no
    ''' elements on the board reads nothing.
    ''' </summary>
    Public Sub RefreshTasksByJobID(lJobID As Long)
        Dim oJobTasks As New Collection
        Dim dr As DataRow
        oJobTasks = Board.GetTasksByID(, lJobID)

        If oJobTasks.Count > 0 Then
            dr = DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "ID=" & lJobID, ""))

            If dr IsNot Nothing Then
                For Each oTaskElement As TaskElement In oJobTasks
                    oTaskElement.FastTrack = ToBool(dr("IsFastTrack"))
                    oTaskElement.Text1 = ToStr(dr("JobNum"))
                    oTaskElement.Text2 = ToStr(dr("Vehicle"))
                    oTaskElement.Notes = ToStr(DBM.GetFieldValue("Notes", "Board", "ID=" & oTaskElement.ID))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the daily stats labels for the header's first day, and does nothing while the stats
    ''' table is hidden. Errors are skipped: a selected department missing from the capacity
    ''' dictionary raises on lookup and leaves the target at 0.
    ''' </summary>
    Public Sub RefreshDailyStats()
        If Not fBoard.tblStats.Visible Then Exit Sub
        On Error Resume Next

        Dim dic10 As New Dictionary(Of Long, Double)
        Dim dic20 As New Dictionary(Of Long, Double)
        ' Capacity is asked for that one day; the dictionary held in dic10 decides which
        ' departments count towards planned and completed hours, and dic20 gives target hours per
        ' department.
        GetDepartmentCapacity(CDate(Header.DateStart), CDate(Header.DateStart), True, dic20, dic10)

        ' 0 means all departments.
        Dim lDeptID As Long = fBoard.FO.DailyStatsDeptID
        Dim dtData As DataTable
        Dim dr As DataRow
        Dim cTargetHours As Decimal = 0
        Dim cPlannedHours As Decimal = 0
        Dim cCompletedHours As Decimal = 0
        Dim lDeptID2 As Long

        ' Entries of administrative departments are left out.
        dtData = DBM.OpenTable("B.ID,B.DeptID,B.ChargedHours,B.ExpectedHours,B.CompletedHours", "Board [B] INNER JOIN Departments [D] ON B.TaskDeptID=D.ID", "B.DateEntry='" & Header.DateStart & "'" & IIf(lDeptID > 0, " AND B.DeptID=" & lDeptID, "") & " AND D.IsAdministrative=0", "B.EmployeeID,B.DeptID")

        Dim dblTotalHoursExp As Double
        Dim dblTotalHoursComp As Double
        Dim cCompletion As Decimal
        For Each dr In dtData.Rows
            lDeptID2 = ToLng(dr("DeptID"))
            If dic10.ContainsKey(lDeptID2) Then
                cPlannedHours += ToDbl(dr("ChargedHours"))

                dblTotalHoursExp = ToDbl(dr("ExpectedHours"))
                dblTotalHoursComp = ToDbl(dr("CompletedHours"))

                ' Completion is completed over expected hours, capped at 1 and 0 unless both are
                ' positive; completed hours add charged hours times that ratio. Charged 5,
                ' expected 4, completed 3 gives 0.75 and 3.75 hours.
                cCompletion = 0
                If dblTotalHoursComp > 0 And dblTotalHoursExp > 0 Then
                    cCompletion = dblTotalHoursComp / dblTotalHoursExp
                    If cCompletion > 1 Then cCompletion = 1
                End If

                cCompletedHours += ToDec(ToDbl(dr("ChargedHours")) * cCompletion, 2)
            End If
        Next

        ' Target is the sum over all departments, or the selected department's value alone.
        If lDeptID = 0 Then
            For Each oKVP As KeyValuePair(Of Long, Double) In dic20
                cTargetHours += oKVP.Value
            Next
        Else
            cTargetHours = dic20(lDeptID)
        End If

        With fBoard
            .lblStatsDate.Text = ToDateStr(Header.DateStart, "dd MMM")
            .lblStatsTarget.Text = ToDec(cTargetHours, 1)
            .lblStatsPlanned.Text = ToDec(cPlannedHours, 1)
            .lblStatsCompleted.Text = ToDec(cCompletedHours, 1)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Refreshes the daily stats when no dates are given or either affected date is the header's
    ''' start day, the only day the stats cover. With bUseTimer the stats timer is stopped and
    ''' started again, so changes in quick succession lead to one refresh when it fires.
    ''' </summary>
    Public Sub BoardChanged(Optional dAffectedDate1 As Date = Nothing, Optional dAffectedDate2 As Date = Nothing, Optional bUseTimer As Boolean = False)
        If (dAffectedDate1 = Nothing And dAffectedDate2 = Nothing) Or (ToDate(dAffectedDate1, "yyyy-MM-dd") = ToDate(Header.DateStart, "yyyy-MM-dd")) Or (ToDate(dAffectedDate2, "yyyy-MM-dd") = ToDate(Header.DateStart, "yyyy-MM-dd")) Then
            If bUseTimer Then
                fBoard.tmrRefreshDailyStats.Enabled = False
                fBoard.tmrRefreshDailyStats.Enabled = True
            Else
                RefreshDailyStats()
            End If
        End If
    End Sub

#Region "Rows"


    ''' <summary>
    ''' Clears the selection border. Overhang and overrun pieces share their entry's ID, so for them
    ''' every element with that ID is unbordered.
    ''' </summary>
    Public Sub DeselectAllTasks()
        Dim oSelTasks As Collection
        For Each oTaskElement As Object In PB.SelectedTasks
            If oTaskElement.Overhang Or oTaskElement.Overrun Then
                oSelTasks = Board.GetTasksByID(oTaskElement.ID)
                For Each ote As Object In oSelTasks
                    ote.Bordered = False
                Next
            Else
                oTaskElement.Bordered = False
            End If
        Next
        ' Selection and highlight are reset together so the next highlight of any job is not
        ' skipped.
        PB.SelectedTasks = New Collection
        PB.SelectedTaskElement = Nothing
        HighlightedJobID = 0
    End Sub

#End Region

#Region "Task Info"
    ''' <summary>
    ''' Fills the task info popup from the task's job row and time logs: dates, hours, recording
    ''' state, job and vehicle details, flags, notes, loan car and any eForms icons. Errors are
    ''' skipped line by line.
    ''' </summary>
    Public Sub SetTaskInfo(ByRef oSourceTask As TaskElement)
        On Error Resume Next

        ' The left join brings in a loan car booking ID for the job when one exists.
        Dim dt As DataTable = DBM.OpenTable("J.*,B.ID [BoardID]", "Jobs [J] LEFT JOIN LoanCarsBoard [B] ON B.JobID=J.ID", "J.ID=" & oSourceTask.JobID)
        Dim dr As DataRow = dt.Rows(0)
        Dim bIsIn As Boolean = ToBool(dr("IsIn"))
        Dim sVehicle As String = ToStr(dr("Vehicle")) & " " & ToStr(dr("Model")) & " " & ToStr(dr("Badge"))
        Dim sColour As String = ToStr(dr("Colour"))
        ' Total logged hours, and the earliest start of any time log still open for this entry.
        Dim cHours As Decimal = ToDec(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks", "BoardID=" & oSourceTask.ID))
        Dim sDateTimeStart As String = ToStr(DBM.GetFieldValue("MIN(DateTimeStart)", "TimeLogTasks", "DateTimeEnd IS NULL AND BoardID=" & oSourceTask.ID))
        Dim sTimeStarted As String = ""

        With fBoard
            .lblInfoIsIn.BackColor = IIf(bIsIn, Color.White, Color.Transparent)
            .lblInfoDateIn.Text = ToDateStr(dr("DateIn"), "ddd, " & DTShort2)
            .lblInfoDateOut.Text = ToDateStr(dr("DateOut"), "ddd, " & DTShort2)
            .lblInfoDateOut2.Text = ToDateStr(dr("DateOutTarget"), "ddd, " & DTShort2)
            ' When only part of the task is visible, both expected and visible hours are shown, as
            ' "5  (3)".
            If oSourceTask.HoursVisible <> oSourceTask.ExpectedHours Then
                .lblInfoHours.Text = oSourceTask.ExpectedHours & "  (" & oSourceTask.HoursVisible & ")"
            Else
                .lblInfoHours.Text = oSourceTask.Hours
            End If

            ' A running timer adds the time since the open log started: 1.5 logged hours and a
            ' start 45 minutes ago give 2.25 hours, shown after the start time.
            If sDateTimeStart <> "" Then
                Dim cTimeLogged As Double = cHours
                Dim oNow As Object = sDateTimeStart
                Dim oOldTime As Object = Now
                Dim oTS As TimeSpan = TimeDifference(oNow, oOldTime)
                sDateTimeStart = oNow
                cHours = cTimeLogged + oTS.TotalHours
                sTimeStarted = ToDateStr(sDateTimeStart, "h:mmtt").ToLower
            End If

            If cHours > 0 Then
                cHours = ToDec(cHours, 2)
                sTimeStarted = IIf(sTimeStarted <> "", sTimeStarted & ", " & cHours & Translate("hrs"), cHours & Translate("hrs"))
            End If
            .lblInfoRecorded.Text = sTimeStarted
            .lblInfoJobNum.Text = ToStr(dr("JobNum")) & IIf(oSourceTask.FastTrack, " (" & Translate("FT") & ")", "")
            .lblInfoRego.Text = ToStr(dr("Rego"))
            .lblInfoCustomer.Text = ToStr(dr("Customer"))
            .lblInfoVehicle.Text = sVehicle & "  (" & sColour & ")"
            .lblInfoInsurer.Text = ToStr(dr("Insurer"))
            If .lblInfoInsurer.Text = "" Then .lblInfoInsurer.Text = "n/a"
            ' The car icon is coloured only when a booking exists, and shown when the job asks for
            ' a loan car or has a booking.
            .picInfoLoanCar.Image = IIf(ToLng(dr("BoardID")) > 0, My.Resources.car2, My.Resources.car2_gray)
            .picInfoLoanCar.Visible = ToBool(dr("LoanCar")) Or ToLng(dr("BoardID")) > 0

            ' Flag slot 1 fills the top flag and slot 2 the bottom one; an empty flag text leaves
            ' that flag's controls as the previous task left them.
            If oSourceTask.FlagText(1) <> "" Then
                .picFlagTop.BackColor = oSourceTask.FlagColor(1)
                .lblFlagTopLabel.Text = oSourceTask.FlagText(1)
                .lblFlagTopDT.Text = ToDateStr(oSourceTask.FlagDateTime(1), DTShort2 & " h:mm tt")
            End If

            If oSourceTask.FlagText(2) <> "" Then
                .picFlagBottom.BackColor = oSourceTask.FlagColor(2)
                .lblFlagBottomLabel.Text = oSourceTask.FlagText(2)
                .lblFlagBottomDT.Text = ToDateStr(oSourceTask.FlagDateTime(2), DTShort2 & " h:mm tt")
            End If

            .lblInfoNotes.Text = oSourceTask.Notes

        End With

        'SHOW EFORMS IF ANY
        With fBoard.panTaskInfoForms
            ' The forms list shows only when the feature is on, forms access is not "N" and forms
            ' data has been loaded. Each form becomes an auto-sized panel of a status icon with
            ' its name beside it, grey when the form has no status.
            If Client.Features.eForms And UA.Forms <> "N" And eForms.FormsJobsData IsNot Nothing Then
                .Visible = True
                .Controls.Clear()
                Dim dc As Dictionary(Of Integer, Object) = eForms.GetJobFormsData(oSourceTask)
                If dc.Count > 0 Then
                    Dim fi As mStructures.eFormInfo
                    For Each obj As KeyValuePair(Of Integer, Object) In dc
                        fi = CType(obj.Value, mStructures.eFormInfo)

                        Dim picIcon As New PictureBox
                        picIcon.Image = eForms.GetFormStatusIcon(fi.Status)
                        picIcon.SizeMode = PictureBoxSizeMode.AutoSize
                        picIcon.Location = New Point(0, 0)

                        Dim lbl As New Label
                        lbl.Text = fi.Name
                        lbl.ForeColor = IIf(fi.Status <> "", Color.Black, Color.DarkGray)
                        lbl.Font = New Font("Open Sans", 8)
                        lbl.Location = New Point(picIcon.Width, 0)
                        lbl.AutoSize = True

                        Dim pan As New Panel
                        pan.Controls.Add(picIcon)
                        pan.Controls.Add(lbl)
                        pan.AutoSizeMode = AutoSizeMode.GrowAndShrink
                        pan.AutoSize = True

                        .Controls.Add(pan)
                    Next
                End If
            End If
            .AutoSize = True
        End With
    End Sub
#End Region

#Region "Job Info"

    ''' <summary>
    ''' Loads the job info panel for a job, defaulting to the current one. Job details, loan car,
    ''' status and photos are reloaded only for a different job or on full refresh; the planned
    ''' admin, planned productive and unplanned task lists are rebuilt on every call. Returns False
    ''' when there is no job ID or the job row is missing.
    ''' </summary>
    Public Function SetJobInfo(Optional lJobID As Long = 0, Optional bFullRefresh As Boolean = False) As Boolean
        On Error GoTo ErrorHandler

        Dim d As DataRow
        Dim dr As DataRow
        Dim bLocked As Boolean
        Dim bDisableJobPics As Boolean = False
        Dim dt As DataTable
        Dim drBoard As DataTable
        Dim drw() As DataRow
        Dim drT As DataRow
        Dim tt As TaskElement
        Dim r As JobRow
        Dim lbl As Label
        Dim bRedraw As Boolean
        Dim sDateTimeStart As String
        Dim cPlannedHours As Decimal
        Dim col As Collection
        Dim l As Integer

        ' For a Long, Nothing is 0, so an ID of 0 falls back to the current job, and the call
        ' returns False if that is 0 too.
        If lJobID = Nothing Then lJobID = PB.JobInfoJobID
        If lJobID = Nothing Then Return False
        If Not bFullRefresh And lJobID = PB.JobInfoJobID Then
            'IGNORE
        Else
            'GET JOBS BASICS
            PB.JobInfoJobID = lJobID
            d = DBM.SelectFirstRow(DBM.OpenTable("OriginEMS,IsLocked,IsIn,Status,JobNum,EstNum,DateIn,DateOut,DateOutTarget,Customer,(ISNULL(Vehicle,'')+' '+ISNULL(Model,'')) [Vehicle],Rego,LoanCar", "Jobs", "ID=" & lJobID))

            If d Is Nothing Then
                Return False
            End If

            bLocked = ToBool(d("IsLocked"))
            bDisableJobPics = False

            'GET LOAN CAR AND JOB STATUS
            With fBoard
                ' A booking gives the coloured icon, a pickup and return tooltip with car details,
                ' and the booking ID in Tag; without one a grey icon shows only if the job asks
                ' for a loan car.
                dr = DBM.SelectFirstRow(DBM.OpenTable("B.ID [BoardID],B.DateTimePickup,B.DateTimeReturn,LC.*", "LoanCarsBoard [B] LEFT JOIN LoanCars [LC] ON B.LoanCarID=LC.ID", "JobID=" & lJobID, ""))
                If dr IsNot Nothing Then
                    .picJobInfoLoanCar.Image = My.Resources.car2
                    .picJobInfoLoanCar.Visible = True
                    .TooltipControls.SetToolTip(.picJobInfoLoanCar, Translate("Pickup") & "  " & ToDateStr(dr("DateTimePickup"), "dd MMM yyyy, h:mm:ss tt") & vbNewLine & Translate("Return") & "  " & ToDateStr(dr("DateTimeReturn"), "dd MMM yyyy, h:mm:ss tt") & vbNewLine & ToStr(dr("BuildYear")) & " " & ToStr(dr("MakeModel")) & ", " & ToStr(dr("Colour")) & ", " & ToStr(dr("Rego")))
                    .picJobInfoLoanCar.Tag = ToLng(dr("BoardID"))
                Else
                    .picJobInfoLoanCar.Image = My.Resources.car2_gray
                    .picJobInfoLoanCar.Visible = ToBool(d("LoanCar"))
                End If

                Dim lOverhangHours As Integer = 0
                Dim cOverhangDays As Decimal = 0
                Dim sJobStatusIssues As String
                ' Any non-empty issues text shows the alert icon with that text as its tooltip.
                sJobStatusIssues = PBFunc.GetJobStatusIssues(lJobID, ToDate(d("DateOut")), lOverhangHours, cOverhangDays)
                .picJobInfoAlert.Visible = (sJobStatusIssues <> "")
                .TooltipControls.SetToolTip(.picJobInfoAlert, sJobStatusIssues)

                .lblJobInfoJobNum.Text = ToStr(d("JobNum"))

                If ToBool(d("IsIn")) Then
                    .lblJobInfoIsIn.BackColor = COLOR_GREEN
                    .lblJobInfoIsIn.ForeColor = Color.White
                Else
                    .lblJobInfoIsIn.BackColor = Color.White
                    .lblJobInfoIsIn.ForeColor = Color.Gray
                End If

                .lblJobInfoDateIn.Text = ToDateStr(d("DateIn"), DTShort2, , "")
                .lblJobInfoDateOut.Text = ToDateStr(d("DateOut"), DTShort2, , "")
                .lblJobInfoDateOut2.Text = ToDateStr(d("DateOutTarget"), DTShort2, , "")

                .lblJobInfoStatus.Text = JobStatusDictionary(ToStr(d("Status")))
                ' An empty status label falls back to a translated "Unknown".
                If .lblJobInfoStatus.Text = "" Then .lblJobInfoStatus.Text = Translate("Unknown")
                .lblJobInfoStatus.ForeColor = PBFunc.GetJobStatusColour(ToStr(d("Status")))

                .lblJobInfoCustomer.Text = ToStr(d("Customer"))
                .lblJobInfoVehicle.Text = Trim(ToStr(d("Vehicle")))
                .lblJobInfoRego.Text = ToStr(d("Rego"))

                Application.DoEvents()
                ' For locked jobs the image path is checked once; when it is invalid,
                ' JobPhotosDisabled is set and a message is shown if a path is configured.
                If bLocked Then
                    If Not .FO.JobPhotosDisabled Then
                        If Not Sync.ImagePathValid Then
                            .FO.JobPhotosDisabled = True
                            If SyncImagePath <> "" Then
                                Msg(Translate("The image path is inacessible so photos have been temporarily disabled") & ":" & vbNewLine & SyncImagePath, , MsgIcon.Exclamation, , , False)
                            End If
                        End If
                    End If
                End If

                ' Photos are skipped only when the job is locked, photos are disabled and
                ' Sync.IsBigThree is false; otherwise old images are cleared and up to five are
                ' loaded.
                If bLocked And .FO.JobPhotosDisabled And Not Sync.IsBigThree Then
                    .panJobInfoPhotos.Visible = False
                Else
                    For Each picPhoto As PictureBox In .panJobInfoPhotos.Controls
                        If picPhoto.Image IsNot Nothing Then
                            picPhoto.Image = Nothing
                            picPhoto.Invalidate()
                        End If
                    Next

                    col = Sync.GetJobImages(ToStr(d("OriginEMS")), d("EstNum"), d("JobNum"), lJobID, 5, False)
                    For Each picPhoto As PictureBox In .panJobInfoPhotos.Controls
                        ' Each picture box's Tag is its 1-based slot in the returned collection; a
                        ' slot beyond the count stays empty.
                        l = ToInt(picPhoto.Tag)
                        If col.Count >= l Then
                            picPhoto.Image = col(l)
                            bDisableJobPics = True
                        End If
                    Next
                End If

                ' bDisableJobPics is True only when at least one photo was placed, so the panel
                ' shows only then.
                .panJobInfoPhotos.Visible = bDisableJobPics
            End With
        End If

        'LOAD ALL TASK DATA FOR JOB
        dt = Job.GetPlannedTasks(lJobID, "B.DateEntry ASC,B.Pos ASC")
        drBoard = Job.GetTaskValues(lJobID, False, True)

        bRedraw = True
        With fBoard.JobTasks
            .PanelBoard.Visible = False
            .ClearRows()

            'SHOW PLANNED TASKS
            bRedraw = True
            ' bRedraw serves as the pass flag: the first pass lists admin entries (AdminTask=1),
            ' the second productive ones, then the loop exits.
            Do

                drw = dt.Select("AdminTask=" & IIf(bRedraw, "1", "0"))

                r = PBFunc.CreateJobInfoRow(, False)
                lbl = r.AddTitle("Title", IIf(bRedraw, "PLANNED ADMIN TASKS", "PLANNED PRODUCTIVE TASKS"), 200)
                lbl.Font = New Font("Arial Narrow", 11, FontStyle.Bold)
                r.HoverForeColor = lbl.ForeColor
                r.SetHeight = 40
                .AddRow(r)

                For i = 0 To UBound(drw)
                    drT = drw(i)
                    r = PBFunc.CreateJobInfoRow(drT, bRedraw)
                    fBoard.TooltipControls.SetToolTip(r.Titles(2), ToStr(drT("Employee")))
                    ' Entries of inactive employees get red employee labels and faded elements, as
                    ' do hidden entries.
                    If ToBool(drT("EmployeeInactive")) Then
                        r.Titles(2).ForeColor = Color.Red
                        r.Titles(3).ForeColor = Color.Red
                    End If
                    'CREATE TASKELEMENT
                    If bRedraw Then
                        ' Admin elements show a blank first line and the hours as second text;
                        ' productive ones show the hours and then the task name.
                        tt = PBFunc.CreateTaskElement(CLng(drT("ID")), drT, " ", CStr(ToCur(drT("ExpectedHours"), False)))
                    Else
                        tt = PBFunc.CreateTaskElement(CLng(drT("ID")), drT, CStr(ToCur(drT("ExpectedHours"), True)), ToStr(drT("Task")))
                    End If
                    If ToBool(drT("IsHidden")) Or ToBool(drT("EmployeeInactive")) Then tt.Faded = True

                    tt.Tag = "JobInfo"
                    r.TaskPanel.AddTask(tt)

                    'CHECK IF TIMER RUNNING
                    sDateTimeStart = ""
                    ' Recorded time is logged hours plus the elapsed time of any open log; more
                    ' than the expected hours turns the status cell salmon with a tooltip.
                    sDateTimeStart = ToStr(DBM.GetFieldValue("MIN(DateTimeStart)", "TimeLogTasks", "DateTimeEnd IS NULL AND BoardID=" & tt.ID))

                    'CALC HOURS
                    cPlannedHours = 0
                    cPlannedHours = ToDec(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks", "BoardID=" & tt.ID))
                    If sDateTimeStart <> "" Then
                        Dim cTimeLogged As Double = cPlannedHours
                        Dim oNow As Object = sDateTimeStart
                        Dim oOldTime As Object = Now
                        Dim oTS As TimeSpan = TimeDifference(oNow, oOldTime)
                        sDateTimeStart = oNow
                        cPlannedHours = cTimeLogged + oTS.TotalHours
                    End If
                    If cPlannedHours > tt.ExpectedHours Then
                        r.Title("status").BackColor = Color.Salmon
                        fBoard.TooltipControls.SetToolTip(r.Title("status"), Translate("Recorded time exceeds expected hours"))
                    End If

                    .AddRow(r)
                Next
                If bRedraw Then
                    bRedraw = False
                Else
                    Exit Do
                End If
            Loop

            'SHOW UNPLANNED TASKS
            r = PBFunc.CreateJobInfoRow(, False)
            lbl = r.AddTitle("Title", "UNPLANNED TASKS", 200)
            lbl.Font = New Font("Arial Narrow", 11, FontStyle.Bold)
            r.HoverForeColor = lbl.ForeColor
            r.SetHeight = 40
            .AddRow(r)
            ' Each task value with unplanned hours gets a manually built element with ID 0, so
            ' actions that skip IDs of 0 or less pass over it.
            For Each oTaskValue As Object In drBoard.Rows
                Dim cUnplannedHours As Decimal = ToDec(oTaskValue("UnplannedHours"))
                If cUnplannedHours > 0 Then
                    r = PBFunc.CreateJobInfoRow(, False)
                    r.AddTitle("blank", "", 5)
                    tt = PBFunc.CreateTaskElementManually(0, ToLng(oTaskValue("TaskID")), ToLng(oTaskValue("SubTaskID")), lJobID, cUnplannedHours, cUnplannedHours, 0, False, cUnplannedHours, ToStr(oTaskValue("SubTaskName")), PBFunc.GetTaskColor("", 0, ToStr(oTaskValue("Color"))), ToBool(oTaskValue("IsAdministrative")))
                    tt.Tag = "JobInfo"
                    r.TaskPanel.AddTask(tt)
                    .AddRow(r)
                End If
            Next
            .ResizeAll()
            .PanelBoard.Visible = True
        End With

        ' On the forms tab a full refresh reloads the page; otherwise the page's refreshView
        ' script is run.
        If fBoard.ActiveJobInfoTab Is fBoard.butTabJobInfoForms Then
            If bFullRefresh Then
                LoadJobPanelForms()
            Else
                Browser.ExecuteScript(fBoard.JobInfoWB.WB, "refreshView()")
            End If
        End If
        Return True

' Resume Next carries on after the failing statement, so an error shows a message and the rest of
' the panel is still built.
ErrorHandler:
        ShowError(Err, "SetJobInfo")
        Resume Next
    End Function

    ''' <summary>
    ''' Opens the job panel forms page in the embedded browser, passing the client hash and the
    ''' current job ID as query values.
    ''' </summary>
    Public Sub LoadJobPanelForms()
        Dim br As fBrowser = fBoard.JobInfoWB
        Dim dic As New Dictionary(Of String, String)
        dic("client_hash") = Client.Hash
        dic("job_id") = PB.JobInfoJobID
        Dim sURL As String = NetFunctions.PrepareURL("https://forms.example/views/job_panel.php", dic, False)
        br.LoadURL(sURL, "")
        br.Show()
    End Sub

#End Region


#Region "Photos"

    ''' <summary>
    ''' Shows up to two photo thumbnails for a task's job and returns True when at least one was
    ''' shown. Sync jobs are skipped while photos are disabled, and an invalid image path disables
    ''' them.
    ''' </summary>
    Public Function SetPhotoThumbs(ByRef oSourceTask As TaskElement) As Boolean
        On Error GoTo ErrorHandler

        Dim bResult As Boolean = False
        With fBoard
            If oSourceTask.IsSyncJob Then
                If .FO.JobPhotosDisabled Then
                    Exit Function
                Else
                    If Not Sync.ImagePathValid Then
                        .FO.JobPhotosDisabled = True
                        Exit Function
                    End If
                End If
            End If

            Dim dr As DataRow = DBM.SelectFirstRow(DBM.OpenTable("EstNum,JobNum,OriginEMS", "Jobs", "ID=" & oSourceTask.JobID, ""))

            .picVehicle1.Visible = False
            .picVehicle2.Visible = False

            ' Old images are disposed before being replaced, and both boxes stay hidden unless a
            ' new image arrives.
            If .picVehicle1.Image IsNot Nothing Then .picVehicle1.Image.Dispose()
            If .picVehicle2.Image IsNot Nothing Then .picVehicle2.Image.Dispose()

            Dim col As Collection
            If dr IsNot Nothing Then
                col = Sync.GetJobImages(dr("OriginEMS"), dr("EstNum"), dr("JobNum"), oSourceTask.JobID, 2, False)
                If col.Count >= 1 Then
                    .picVehicle1.Image = col.Item(1)
                    .picVehicle1.Visible = True
                    bResult = True
                End If
                If col.Count >= 2 Then
                    .picVehicle2.Image = col.Item(2)
                    .picVehicle2.Visible = True
                    bResult = True
                End If
            End If

        End With

        If Not bResult Then Return False

        Return True

ErrorHandler:
        ShowError(Err, "SetPhotoThumbs")
        Return False
    End Function

#End Region

#Region "Job Allocation Stats"
    ''' <summary>
    ''' Builds the department allocation grid: charged hours and labour from elements on the board,
    ''' targets from employee efficiencies over PeriodStart to PeriodEnd, one row per
    ''' non-administrative department with charged hours plus a totals row, then slides the panel
    ''' down below the header.
    ''' </summary>
    Public Sub ShowStats()
        On Error GoTo ErrorHandler

        Dim dr As DataRow
        Dim dt As DataTable
        ' The 0.1 literals create numeric columns that are filled in below.
        dt = DBM.OpenTable("ID [DeptID],Label [Department],0.1 [Charged Hours],0.1 [Target Hours],0.1 [Hours Variance],0.1 [Charged Labour],0.1 [Target Labour],0.1 [Labour Variance]", "Departments", "IsAdministrative=0", "ID")

        Dim cMaxHeight As Double
        If dt.Rows.Count > 0 Then
            Dim sDeptIDs As String = StringFromColumn(dt, "DeptID")
            Dim lDeptID As Long
            Dim dtBoard As DataTable
            Dim drBoard As DataRow
            Dim dicDeptChargedHours As New Dictionary(Of Long, Decimal)
            Dim dicDeptChargedRate As New Dictionary(Of Long, Decimal)
            Dim dicTargetHours As New Dictionary(Of Long, Decimal)
            Dim dicTargetRate As New Dictionary(Of Long, Decimal)
            Dim dblHoursUsed As Double = 0
            Dim dblDepartmentRate As Double = 0
            Dim dblCalcAmt As Double = 0
            ' Every department starts at zero so the additions below never meet a missing key for
            ' listed departments.
            For Each dr In dt.Rows
                lDeptID = ToLng(dr("DeptID"))
                dicDeptChargedHours(lDeptID) = 0
                dicDeptChargedRate(lDeptID) = 0
                dicTargetHours(lDeptID) = 0
                dicTargetRate(lDeptID) = 0
            Next

            dtBoard = DBM.OpenTable("T.ID [TaskID],D.ID [DeptID],D.LabourRate", "Tasks [T] LEFT JOIN Departments [D] ON T.DeptID=D.ID", "D.ID IN (" & sDeptIDs & ")")
            For Each oRow As Row In Board.Rows
                For Each oRowColumn As RowColumn In oRow.Columns
                    For Each oTaskElement As TaskElement In oRowColumn.Tasks
                        drBoard = DBM.SelectFirstRow(dtBoard, "TaskID=" & oTaskElement.ParentTaskID)
                        If drBoard IsNot Nothing Then
                            lDeptID = ToLng(drBoard("DeptID"))
                            ' Charged hours scale the visible hours by actual over expected:
                            ' actual 6, expected 8 and 4 visible hours give 3 hours, and at a rate
                            ' of 100 a charged labour of 300.
                            If oTaskElement.ActualHours > 0 And oTaskElement.ExpectedHours > 0 Then
                                dblHoursUsed = (oTaskElement.ActualHours / oTaskElement.ExpectedHours) * oTaskElement.HoursVisible
                                dblDepartmentRate = ToDbl(drBoard("LabourRate"))
                                dicDeptChargedHours(lDeptID) += dblHoursUsed
                                dicDeptChargedRate(lDeptID) += dblHoursUsed * dblDepartmentRate
                            Else
                                ' An element with zero actual or expected hours prompts for
                                ' removal, without refreshing during the loop.
                                If Msg(Translate("There is an invalid task on the board with no hours") & " (Job " & oTaskElement.Text1 & ")" & vbNewLine & Translate("Do you want to remove it") & "?", , MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes") Then
                                    RemoveTask(oTaskElement, False, True)
                                End If
                            End If
                        End If
                    Next
                Next
            Next

            ' Targets come from active employees of those departments, summed per department as
            ' expected hours and as hours times the department rate.
            Dim sTaskedEmployees As String = StringFromColumn(DBM.OpenTable("ID", "Employees", "IsDeleted=0 AND IsActive=1 AND DeptID IN (" & sDeptIDs & ")"), "ID")
            If sTaskedEmployees <> "" Then
                For Each dr In GetEmployeeEfficiencies(sTaskedEmployees, PeriodStart, PeriodEnd, True, True).Rows
                    lDeptID = ToLng(dr("DeptID"))
                    dblHoursUsed = CDbl(ToDec(dr("Expected Hours")))
                    dblDepartmentRate = CDbl(ToDec(dr("Department Rate")))
                    dblCalcAmt = ToDec(dblDepartmentRate * dblHoursUsed, 2)
                    dicTargetHours(lDeptID) += dblHoursUsed
                    dicTargetRate(lDeptID) += dblCalcAmt
                Next
            End If

            Dim cchr As Decimal = 0
            Dim ccr As Decimal = 0
            Dim ctr As Decimal = 0
            Dim ccr2 As Decimal = 0
            ' Runs backwards so removing a row does not shift rows still to visit; departments
            ' with no charged hours are dropped.
            For i = dt.Rows.Count - 1 To 0 Step -1
                dr = dt.Rows(i)
                lDeptID = ToLng(dr("DeptID"))
                If dicDeptChargedHours.ContainsKey(lDeptID) Then
                    If dicDeptChargedHours(lDeptID) > 0 Then
                        dr("Charged Hours") = dicDeptChargedHours(lDeptID)
                        dr("Target Hours") = dicTargetHours(lDeptID)
                        dr("Hours Variance") = dicDeptChargedHours(lDeptID) - dicTargetHours(lDeptID)
                        dr("Charged Labour") = dicDeptChargedRate(lDeptID)
                        dr("Target Labour") = dicTargetRate(lDeptID)
                        dr("Labour Variance") = dicDeptChargedRate(lDeptID) - dicTargetRate(lDeptID)

                        cchr += dicDeptChargedHours(lDeptID)
                        ctr += dicTargetHours(lDeptID)
                        ccr += dicDeptChargedRate(lDeptID)
                        ccr2 += dicTargetRate(lDeptID)
                    Else
                        dt.Rows.Remove(dr)
                    End If
                Else
                    dt.Rows.Remove(dr)
                End If
            Next

            ' The totals row has no department ID or name.
            dr = dt.NewRow
            dr("Charged Hours") = cchr
            dr("Target Hours") = ctr
            dr("Hours Variance") = cchr - ctr
            dr("Charged Labour") = ccr
            dr("Target Labour") = ccr2
            dr("Labour Variance") = ccr - ccr2
            dt.Rows.Add(dr)

            Dim cls As DataGridViewColumnCollection = fBoard.grdStats.Columns
            LoadDataGrid(fBoard.grdStats, dt, True, , , , , True)

            If cls.Count > 0 Then
                FormatColumn(cls("Department"), , , , , Translate("Department"))
                FormatColumn(cls("Charged Hours"), 70, "0.##;-0.##;#", , , Translate("Charged Hours"))
                FormatColumn(cls("Target Hours"), 70, "0.##;-0.##;#", , , Translate("Target Hours"))
                FormatColumn(cls("Hours Variance"), 70, "0.##;-0.##;#", , , Translate("Hours Variance"))
                FormatColumn(cls("Charged Labour"), 70, FMTCurrency, , , Translate("Charged Labour"))
                FormatColumn(cls("Target Labour"), 70, FMTCurrency, , , Translate("Target Labour"))
                FormatColumn(cls("Labour Variance"), 70, FMTCurrency, , , Translate("Labour Variance"))
                cls("DeptID").Visible = False
            End If
        End If

        fBoard.grdStats.Visible = True

        cMaxHeight = 0

        With fBoard.panStats
            ' Grid height is row count times row height (30 when empty) plus padding, column
            ' headers, the close label and a DPI-scaled margin.
            cMaxHeight = fBoard.grdStats.RowCount * fBoard.grdStats.RowTemplate.Height
            If cMaxHeight = 0 Then cMaxHeight = 30
            .Height = .Padding.Top + .Padding.Bottom + cMaxHeight + fBoard.grdStats.ColumnHeadersHeight + fBoard.lblStatsClickToClose.Height + (2 * DPIScale)
            .Visible = True

            Easing(fBoard.panStats, EasingEffect.Down, Header.Height - 1)

            .Select()
        End With

ErrorHandler:
        ShowError(Err, "ShowStats")
    End Sub

#End Region

#Region "Drag and Drop"

    ''' <summary>
    ''' Decides whether a task may be dropped on another task or on a cell, asking the user where a
    ''' drop is allowed but unusual. Requires planning access "F" or "L". Tasks from a job panel
    ''' have no source date; board tasks cannot be dropped on themselves or on their own spot, and
    ''' while recording time cannot change employee or day.
    ''' </summary>
    Public Function ValidDrop(ByRef oSourceTask As TaskElement, Optional ByRef oTargetTask As TaskElement = Nothing, Optional ByRef oTargetRowColumn As RowColumn = Nothing, Optional dDroppedPos As Decimal = -1) As Boolean
        If Not (UserAccess = "F" Or UserAccess = "L") Then
            Msg(Translate("You must have full access permissions to perform this action") & "!", Translate("Unauthorised Access"), MsgIcon.Exclamation)
            Return False
        End If

        Dim dSourceDate As Date = Nothing
        Dim dTargetDate As Date = Nothing

        With oSourceTask
            If TypeOf .Parent Is JobRowColumn Then
                If oTargetTask IsNot Nothing Then
                    dTargetDate = oTargetTask.DayDate
                ElseIf oTargetRowColumn IsNot Nothing Then
                    dTargetDate = oTargetRowColumn.DayDate
                Else
                    Return False
                End If
            ElseIf TypeOf .Parent Is RowColumn Then
                Dim rc As RowColumn = .Parent
                dSourceDate = oSourceTask.DayDate
                If oTargetTask IsNot Nothing Then
                    If oSourceTask.ID = oTargetTask.ID Then Return False
                    dTargetDate = oTargetTask.DayDate

                    If oSourceTask.TimeRecording Then
                        If (oSourceTask.ParentID <> oTargetTask.ParentID) Or (oSourceTask.DayDate <> oTargetTask.DayDate) Then
                            Msg(Translate("To perform this action, you must first stop time recording for this task") & "!", Translate("Invalid Action"), MsgIcon.Exclamation)
                            Return False
                        End If
                    End If
                ElseIf oTargetRowColumn IsNot Nothing Then
                    ' Dropping into its own cell at the position it already has is no move.
                    If rc Is oTargetRowColumn And .Pos = dDroppedPos Then
                        Return False
                    Else
                        dTargetDate = oTargetRowColumn.DayDate
                        If oSourceTask.TimeRecording Then
                            If oSourceTask.ParentID <> oTargetRowColumn.ParentID Then
                                Msg(Translate("To perform this action, you must first stop time recording for this task") & "!", Translate("Invalid Action"), MsgIcon.Exclamation)
                                Return False
                            ElseIf oSourceTask.DayDate <> oTargetRowColumn.DayDate Then
                                Msg(Translate("To perform this action, you must first stop time recording for this task") & "!", Translate("Invalid Action"), MsgIcon.Exclamation)
                                Return False
                            End If
                        End If
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End With

        'Check if attempting to drop past Date Out
        If oSourceTask.JobID > 0 Then
            ' Date Out is checked for job-panel tasks and for board tasks moved to a later day;
            ' moves to the same or an earlier day skip the check.
            If dSourceDate = Nothing OrElse dTargetDate > dSourceDate Then
                Dim sDateOut As String = ToStr(DBM.GetFieldValue("DateOut", "Jobs", "ID=" & oSourceTask.JobID))
                If sDateOut <> "" Then
                    Dim dDateOut As Date = ToDate(sDateOut, "yyyy-MM-dd")
                    If dTargetDate > dDateOut Then
                        If Msg(Translate("You are placing this task past the job's Date Out:") & " " & ToDateStr(dDateOut, "dd MMM yyyy") & vbNewLine & Translate("Do you really want to put this task here") & "?", Translate("Past Date Out"), MsgIcon.Question, Translate("Yes|No")) <> Translate("Yes") Then Return False
                    End If
                End If
            End If
        End If

        'Target Rowcolumn is NOT a WorkDay
        If oTargetRowColumn IsNot Nothing Then
            ' A blocked day, where the employee is marked absent, needs confirmation.
            If oTargetRowColumn.BlockDay Then
                If Msg(Translate("You are placing a task on a blocked day where the employee is marked as absent") & "!" & vbNewLine & Translate("Do you really want to put this task here") & "?", Translate("Blocked Day"), MsgIcon.Question, Translate("Yes|No")) <> Translate("Yes") Then Return False
            End If
        End If

        Return True
    End Function

#End Region

#Region "Tasks - General"

    ''' <summary>
    ''' Deletes one entry and refreshes. An overhang piece refreshes the whole row because its entry
    ''' spans several columns; otherwise its cell is refreshed, cascading to later cells. Job-panel
    ''' tasks refresh the panels, job info and stats even when bDoRefresh is False.
    ''' </summary>
    Public Sub RemoveTask(ByRef oTaskElement As TaskElement, Optional bShowConfirm As Boolean = True, Optional bDoRefresh As Boolean = True)
        If TypeOf oTaskElement.Parent Is RowColumn Then
            Dim rc As RowColumn = CType(oTaskElement.Parent, RowColumn)
            If PBFunc.DeleteTaskFromBoard(oTaskElement, bShowConfirm) And bDoRefresh Then
                If oTaskElement.Overhang Then
                    RefreshRow(, rc.ParentID)
                Else
                    RefreshRowColumn(rc)
                End If
            End If
        ElseIf TypeOf oTaskElement.Parent Is JobRowColumn Then
            PBFunc.DeleteTaskFromBoard(oTaskElement, bShowConfirm)
            bDoRefresh = True
        End If

        If bDoRefresh Then
            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then
                fBoardJobs.RefreshJobRow(, oTaskElement.JobID)
                If oTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
            ElseIf PB.PanelOpened And PB.PanelForm Is fBoardDock Then
                fBoardDock.RefreshJobRow(oTaskElement.ID, , oTaskElement.JobID)
            End If

            If oTaskElement.JobID = PB.JobInfoJobID Then PB.SetJobInfo(, True)
            PB.BoardChanged(oTaskElement.DayDate)
        End If
    End Sub

    ''' <summary>
    ''' Deletes all selected entries after one confirmation. Affected rows, cells and jobs are
    ''' collected first so each is refreshed once after all deletions, then their time logs are
    ''' deleted in one call. Elements with ID 0 or less are skipped.
    ''' </summary>
    Public Sub RemoveSelectedTasks()
        Dim iCount As Integer = PB.SelectedTasks.Count
        If iCount <= 0 Then Exit Sub

        If Msg(Translate("Delete the selected") & " " & iCount & " " & Translate("tasks") & "?", Translate("Delete Selected Tasks"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub

        'Remove tasks from board
        Dim cRows As New Collection
        Dim cRowColumns As New Collection
        Dim cJobs As New Collection
        Dim cDockRows As New Collection
        Dim cDockJobs As New Collection
        Dim cRemovedJobs As New Dictionary(Of Long, Long)

        Dim oTaskElement As TaskElement
        Dim lBoardID As Long
        Dim lParentID As Long
        Dim sParent As String
        Dim lJobID As Long
        Dim sDeleteIDs As String = ""

        For Each oTaskElement In PB.SelectedTasks
            If oTaskElement.ID <= 0 Then Continue For

            lBoardID = oTaskElement.ID
            sDeleteIDs &= lBoardID & ","
            lParentID = oTaskElement.ParentID
            sParent = oTaskElement.Parent.Name
            lJobID = oTaskElement.JobID

            ' Overhang and overrun pieces need their whole row; others need only their cell,
            ' unless their row is already queued.
            If oTaskElement.Overhang Or oTaskElement.Overrun Then
                If Not cRows.Contains(lParentID) Then cRows.Add(lParentID, lParentID)
            Else
                If Not cRows.Contains(lParentID) And Not cRowColumns.Contains(sParent) Then cRowColumns.Add(sParent, sParent)
            End If

            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then
                If Not cJobs.Contains(lJobID) Then cJobs.Add(lJobID, lJobID)
            ElseIf PB.PanelOpened And PB.PanelForm Is fBoardDock Then
                cDockRows.Add(lBoardID, lBoardID)
                ' One job entry per row, in step with cDockRows; a job's ID is its key only once.
                If Not cDockJobs.Contains(lJobID) Then cDockJobs.Add(lJobID, lJobID) Else cDockJobs.Add(lJobID)
            End If

            RemoveTask(oTaskElement, False, False)
            cRemovedJobs(lJobID) = lJobID
        Next

        ' Refresh order: rows, then cells looked up by control name, then job rows and the dock,
        ' then job info and stats.
        For i = 1 To cRows.Count : RefreshRow(, ToLng(cRows(i))) : Next
        For i = 1 To cRowColumns.Count : RefreshRowColumn(Board.ColumnByName(cRowColumns(i))) : Next
        For i = 1 To cJobs.Count : fBoardJobs.RefreshJobRow(, ToLng(cJobs(i))) : Next
        If cDockJobs.Contains(PB.OverviewJobID) Then fBoardJobOverview.RefreshCurrentView()
        For i = 1 To cDockRows.Count : fBoardDock.RefreshJobRow(ToLng(cDockRows(i)), , ToLng(cDockJobs(i))) : Next

        If cRemovedJobs.ContainsKey(PB.JobInfoJobID) Then PB.SetJobInfo()
        PB.BoardChanged()
        TrimEnd(sDeleteIDs, ",")
        PBFunc.DeleteTaskTimeLogs(sDeleteIDs)
    End Sub

    ''' <summary>
    ''' Deletes a job's entries: admin only, productive only, or all. The count in the prompt is
    ''' compared with the rows actually deleted and a mismatch is reported. Time logs go too, and
    ''' elements are removed from the board without rebuilding cells.
    ''' </summary>
    Public Sub RemoveTasksForThisJob(Optional bAdminOnly As Boolean = False, Optional bProductiveOnly As Boolean = False)
        Dim lJobID As Long = PB.SelectedTaskElement.JobID
        Dim dDayDate As Date = PB.SelectedTaskElement.DayDate
        Dim iCount As Integer
        Dim iResult As Integer
        Dim sTables As String = "Board [B] LEFT JOIN Tasks [T] ON T.ID=B.TaskID LEFT JOIN Departments [D] ON D.ID=T.DeptID"
        Dim sWhere As String
        Dim sType As String

        If bAdminOnly Then
            sWhere = "D.IsAdministrative=1 AND B.JobID=" & lJobID
            sType = Translate("admin tasks for job")
        ElseIf bProductiveOnly Then
            sWhere = "D.IsAdministrative=0 AND B.JobID=" & lJobID
            sType = Translate("productive tasks for job")
        Else
            sWhere = "JobID=" & lJobID
            sType = Translate("tasks for job")
        End If

        iCount = DBM.RecordCount(sTables, sWhere)
        If iCount <= 0 Then Exit Sub

        Dim sJobNum As String = DBM.GetFieldValue("JobNum", "Jobs", "ID=" & lJobID)
        If Msg(Translate("Delete all") & " " & iCount & " " & sType & " " & sJobNum & "?", Translate("Delete Job Tasks"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub

        Dim sDeleteIDs As String = StringFromColumn(DBM.OpenTable("B.ID", sTables, sWhere), "ID")

        iResult = DBM.ExecuteNonQuery("DELETE FROM Board WHERE ID IN (" & sDeleteIDs & ")")
        If iResult <> iCount Then
            Msg(Translate("There was a problem removing all tasks for this job") & "!" & vbNewLine & Translate("A total of") & " " & iResult & " " & Translate("of") & " " & iCount & " " & Translate("tasks were deleted"), Translate("Removal Issue"), MsgIcon.Exclamation)
        End If

        PBFunc.DeleteTaskTimeLogs(sDeleteIDs)

        'Remove tasks from board control
        Dim sTaskIDs() As String = Split(sDeleteIDs, ",")
        For i = 0 To UBound(sTaskIDs)
            Board.RemoveTaskByID(ToLng(sTaskIDs(i)))
        Next

        If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then
            fBoardJobs.RefreshJobRow(, lJobID)
            If lJobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
        ElseIf PB.PanelOpened And PB.PanelForm Is fBoardDock Then
            fBoardDock.RefreshJobRow(0, , lJobID)
        End If
        If lJobID = PB.JobInfoJobID Then PB.SetJobInfo()
        PB.BoardChanged(dDayDate)
        UpdateJobEventStatus(lJobID, True, False)
    End Sub

    ''' <summary>
    ''' Deletes every entry that starts in the selected task's cell, refreshing panels per task and
    ''' the cell once at the end.
    ''' </summary>
    Public Sub RemoveTasksForThisDay()
        Dim rc As RowColumn = PB.SelectedTaskElement.Parent
        ' Overhang pieces belong to an earlier day, so they are neither counted nor deleted here.
        Dim iCount As Integer = rc.Tasks.Cast(Of TaskElement).Count(Function(t) Not t.Overhang)
        If iCount <= 0 Then Exit Sub

        Dim sEmployee As String = DBM.GetFieldValue("Label", "Employees", "ID=" & rc.ParentID)
        If Msg(Translate("Delete all") & " " & iCount & " " & Translate("tasks within this day for") & " " & sEmployee & "?", Translate("Delete Tasks"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub

        Dim sDeleteIDs As String = ""
        Dim oTaskElement As TaskElement
        Dim bRefreshJobInfo As Boolean
        For Each oTaskElement In rc.Tasks
            If oTaskElement.Overhang Then Continue For
            sDeleteIDs &= oTaskElement.ID & ","
            PBFunc.DeleteTaskFromBoard(oTaskElement, False)
            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then
                fBoardJobs.RefreshJobRow(, oTaskElement.JobID)
                If oTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
            ElseIf PB.PanelOpened And PB.PanelForm Is fBoardDock Then
                fBoardDock.RefreshJobRow(oTaskElement.ID, , oTaskElement.JobID)
            End If
            If oTaskElement.JobID = PB.JobInfoJobID Then bRefreshJobInfo = True
        Next

        TrimEnd(sDeleteIDs, ",")
        PBFunc.DeleteTaskTimeLogs(sDeleteIDs)
        ' The cell refresh cascades to later cells that held overhang from the deleted entries.
        RefreshRowColumn(rc)
        If bRefreshJobInfo Then PB.SetJobInfo()
        PB.BoardChanged(rc.DayDate)
    End Sub

    ''' <summary>
    ''' Hides an entry by setting IsHidden, which the board queries filter out, and removes its
    ''' element; cells are not rebuilt.
    ''' </summary>
    Public Sub HideTask(ByRef oTaskElement As TaskElement, Optional bShowConfirm As Boolean = True)
        If bShowConfirm Then
            If Msg(Translate("Do you want to hide this") & " '" & DBM.GetFieldValue("Label", "SubTasks", "ID=" & oTaskElement.TaskID) & "' " & Translate("task") & "?", Translate("Hide Task"), MsgIcon.Question, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub
        End If

        Dim lJobID As Long = oTaskElement.JobID

        DBM.Execute("UPDATE Board SET IsHidden=1 WHERE ID=" & oTaskElement.ID)

        Board.RemoveTaskByID(oTaskElement.ID)

        If PB.JobInfoJobID = lJobID Then PB.SetJobInfo()
    End Sub

    ''' <summary>
    ''' Same as HideTask for every selected entry, with one confirmation and one update statement.
    ''' </summary>
    Public Sub HideSelectedTasks(Optional bShowConfirm As Boolean = True)
        Dim iCount As Integer = PB.SelectedTasks.Count
        If iCount <= 0 Then Exit Sub

        If bShowConfirm Then
            If Msg(Translate("Hide the selected") & " " & iCount & " " & Translate("tasks") & "?", Translate("Hide Tasks"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub
        End If

        Dim sHideIDs As String = ""
        Dim bJobRefresh As Boolean = False

        For Each ote As TaskElement In PB.SelectedTasks
            sHideIDs &= ote.ID & ","
            If PB.JobInfoJobID = ote.JobID Then bJobRefresh = True
            Board.RemoveTaskByID(ote.ID)
        Next

        TrimEnd(sHideIDs, ",")

        DBM.Execute("UPDATE Board SET IsHidden=1 WHERE ID IN (" & sHideIDs & ")")

        If bJobRefresh Then PB.SetJobInfo()
    End Sub

    ''' <summary>
    ''' Hides every entry of the selected task's job, including ones outside the visible range.
    ''' </summary>
    Public Sub HideTasksForThisJob(Optional bShowConfirm As Boolean = True)
        Dim lJobID As Long = PB.SelectedTaskElement.JobID

        If DBM.RecordCount("Board", "JobID=" & lJobID) <= 0 Then Exit Sub
        If bShowConfirm Then
            If Msg(Translate("Hide all tasks for this job") & "?", Translate("Hide Tasks"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub
        End If

        DBM.Execute("UPDATE Board SET IsHidden=1 WHERE JobID=" & lJobID)

        For Each oTaskElement As TaskElement In Board.GetTasksByID(, lJobID)
            Board.RemoveTaskByID(oTaskElement.ID)
        Next

        If PB.JobInfoJobID = lJobID Then PB.SetJobInfo()
    End Sub

#End Region

#Region "Admin - General"
    ''' <summary>
    ''' Moves the board to an entry's day and selects it by simulating a left mouse down on its
    ''' first element, optionally flashing it; an element is created from the board ID when none is
    ''' passed.
    ''' </summary>
    Public Sub HighlightTask(lBoardID As Long, Optional ByRef oTaskElement As TaskElement = Nothing, Optional bFlash As Boolean = True)
        Dim oTE As TaskElement
        If oTaskElement Is Nothing Then
            oTE = PBFunc.CreateTaskElement(lBoardID)
        Else
            oTE = oTaskElement
        End If
        If oTE Is Nothing Then Exit Sub

        Dim cRows As New Collection
        Dim me2 As MouseEventArgs = New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)

        fBoard.SetDate(oTE.DayDate)
        cRows = fBoard.Board.GetTasksByID(lBoardID)

        If cRows.Count > 0 Then
            fBoard.Board_Task_MouseDown(CType(cRows(1), TaskElement), me2)
            If bFlash Then cRows(1).Flash()
        End If
    End Sub

    ''' <summary>
    ''' Puts the secondary border on every element of a job. Without bAllowMultipleJobs the previous
    ''' job's borders are cleared first and HighlightedJobID is set, so a repeat call for the same
    ''' job returns early unless bIgnoreIDCheck. A job ID of 0 only clears.
    ''' </summary>
    Public Sub HighlightJobTasks(lJobID As Long, Optional bDeselectAllTasks As Boolean = True, Optional bIgnoreIDCheck As Boolean = False, Optional bAllowMultipleJobs As Boolean = False)
        If Not bIgnoreIDCheck And lJobID > 0 And lJobID = HighlightedJobID Then Exit Sub
        If bDeselectAllTasks Then DeselectAllTasks()

        If Not bAllowMultipleJobs Then
            For Each oTE As TaskElement In JobTasks
                oTE.Bordered2 = False
            Next
            JobTasks = New Collection
            HighlightedJobID = 0
        End If

        If lJobID = 0 Then Exit Sub

        For Each r As Row In Board.Rows
            For Each rc As RowColumn In r.Columns
                For Each oTE As TaskElement In rc.Tasks
                    If oTE.JobID = lJobID Then
                        JobTasks.Add(oTE)
                        oTE.Bordered2 = True
                    End If
                Next
            Next
        Next

        If Not bAllowMultipleJobs Then HighlightedJobID = lJobID
    End Sub

    ''' <summary>
    ''' Highlights every job matching a WHERE clause on Jobs, adding them one by one in multiple-job
    ''' mode with the repeat check bypassed.
    ''' </summary>
    Public Sub HighlightJobTasksByCriteria(sWhere As String)
        Dim dt As DataTable = DBM.OpenTable("ID", "Jobs", sWhere)
        Dim lJobID As Long

        DeselectAllTasks()

        For Each oTE As TaskElement In JobTasks
            oTE.Bordered2 = False
        Next

        For Each dr As DataRow In dt.Rows
            lJobID = ToLng(dr("ID"))
            HighlightJobTasks(lJobID, False, True, True)
        Next
    End Sub

    ''' <summary>
    ''' Asks whether to merge and returns "Yes", "No" or "Cancel". The target is put first in the
    ''' selection, so it becomes the merge master. When completion differs, the user's Completed or
    ''' Incomplete choice is passed on as the status; otherwise the Yes answer is passed, and status
    ''' is worked out from hours.
    ''' </summary>
    Public Function WantToMergeTasks(ByRef SourceTaskElement As TaskElement, ByRef TargetTaskElement As TaskElement) As String
        Dim sResult As String
        sResult = Msg(Translate("Would you Like to merge these tasks together") & "?", Translate("Merge Tasks"), MsgIcon.Question, Translate("Yes|No") & "|" & Translate("Cancel"))

        If sResult = Translate("Yes") Then
            If SourceTaskElement.Completed <> TargetTaskElement.Completed Then
                sResult = Msg(Translate("One of the tasks Is marked completed whilst the other isn't.") & vbNewLine & Translate("What status would you like to make the merged task") & "?", Translate("Merged Task Status"), MsgIcon.Question, Translate("Completed") & "|" & Translate("Incomplete") & "|" & Translate("Cancel"))
                If sResult = Translate("Cancel") Then Return "Cancel"
            End If

            PB.SelectedTasks = New Collection
            PB.SelectedTasks.Add(TargetTaskElement)
            PB.SelectedTasks.Add(SourceTaskElement)
            MergeSelectedTasks(False, sResult)
            Return "Yes"
        ElseIf sResult = Translate("No") Then
            Return "No"
        Else
            Return "Cancel"
        End If
    End Function

    ''' <summary>
    ''' Merges every selected entry into the first: hours are summed from the database rows,
    ''' recalculated from charged hours and the employee's weighting unless the master is adjusted,
    ''' saved on the master, time logs moved to it, the others removed, and later tasks shifted.
    ''' </summary>
    Public Sub MergeSelectedTasks(Optional bMsgPrompt As Boolean = True, Optional sStatusAction As String = "")
        On Error GoTo ErrorHandler
        If PB.SelectedTasks.Count < 1 Then Exit Sub
        If bMsgPrompt Then
            If Msg(Translate("Do you want to merge the") & " " & PB.SelectedTasks.Count & " " & Translate("tasks") & "?", Translate("Merge Tasks"), MsgIcon.Question, Translate("Yes|No")) = Translate("No") Then Exit Sub
        End If

        Dim oTaskElement As New TaskElement
        Dim dt As DataTable
        Dim dr As DataRow = Nothing, dr2 As DataRow = Nothing
        Dim i As Integer
        Dim sCIDs As String = ""

        oTaskElement = PB.SelectedTasks(1)
        dt = DBM.OpenTable("*", "Board", "ID=" & oTaskElement.ID)
        If dt.Rows.Count < 1 Then Exit Sub
        dr = dt.Rows(0)

        Dim lMasterID As Long = ToLng(dr("ID"))
        Dim lEmployeeID As Long = ToLng(dr("EmployeeID"))
        Dim lJobID As Long = ToLng(dr("JobID"))
        Dim cChHours As Decimal = ToDbl(dr("ChargedHours"))
        Dim cExHours As Decimal = ToDbl(dr("ExpectedHours"))
        Dim cClaHours As Decimal = ToDbl(dr("ClaimableHours"))
        Dim cCmHours As Decimal = ToDbl(dr("CompletedHours"))
        Dim cClaimedHours As Decimal = ToDbl(dr("ClaimedHours"))
        Dim cEntitledHours As Decimal = ToDbl(dr("EntitledHours"))
        Dim cClaimHrs As Decimal = 0
        Dim dcEmpWeight As Decimal = 0
        Dim cmv As Dictionary(Of String, String)
        Dim lResult As Long

        ' IDs of the second to last selected entries, joined with commas.
        For i = 2 To PB.SelectedTasks.Count
            oTaskElement = PB.SelectedTasks(i)
            sCIDs &= oTaskElement.ID & ","
        Next

        TrimEnd(sCIDs, ",")
        dt = DBM.OpenTable("*", "Board", "ID IN (" & sCIDs & ")")
        If dt.Rows.Count < 1 Then Exit Sub

        For Each dr2 In dt.Rows
            cChHours += ToDbl(dr2("ChargedHours"))
            cExHours += ToDbl(dr2("ExpectedHours"))
            cClaHours += ToDbl(dr2("ClaimableHours"))
            cClaimedHours += ToDbl(dr2("ClaimedHours"))
            cCmHours += ToDbl(dr2("CompletedHours"))
            ' When merging as completed, the merged rows' claimable hours count as entitled hours.
            If sStatusAction = Translate("Completed") Then
                cEntitledHours += ToDbl(dr2("ClaimableHours"))
            Else
                cEntitledHours += ToDbl(dr2("EntitledHours"))
            End If
        Next

        cmv = New Dictionary(Of String, String)

        ' Worked example, weighting 1.5, summed charged 6, expected 6, completed 4: ratio 4/6 ≈
        ' 0.667, expected 6/1.5 = 4, completed ≈ 2.67, claimed ≈ 4. A weighting of 0 ends the
        ' merge with nothing saved.
        If Not ToBool(dr("IsAdjusted")) Then
            dcEmpWeight = ToDec(DBM.GetFieldValue("Weighting", "Employees", "ID=" & lEmployeeID))
            If dcEmpWeight = 0 Then
                Exit Sub
            ElseIf sStatusAction = Translate("Completed") Then
                cClaimHrs = 1
            Else
                cClaimHrs = ToDec(cCmHours / cExHours)
            End If
            cExHours = ToDec(cChHours / dcEmpWeight, 2)
            cCmHours = ToDec(cExHours * cClaimHrs, 2)
            cClaimedHours = ToDec(cChHours * cClaimHrs, 2)
        End If

        cmv("ChargedHours") = cChHours
        cmv("ExpectedHours") = cExHours
        cmv("ClaimableHours") = cClaHours
        cmv("ClaimedHours") = cClaimedHours
        cmv("EntitledHours") = cEntitledHours

        ' A ratio of 1 or the Completed choice marks the master completed, with completed hours
        ' equal to expected hours and its existing completion date kept, or today's.
        If cClaimHrs = 1 Or sStatusAction = Translate("Completed") Then
            cmv("CompletedHours") = cExHours
            cmv("IsCompleted") = 1
            cmv("DateCompleted") = ToDateStr(dr("DateCompleted"), "yyyy-MM-dd", , ToDateStr(Now, "yyyy-MM-dd"))
        Else
            cmv("CompletedHours") = cCmHours
            cmv("IsCompleted") = 0
            cmv("DateCompleted") = "NULL"
        End If

        lResult = DBM.UpdateRSRow("ID=" & lMasterID, "Board", cmv)

        ' UpdateRSRow returning the master ID is taken as success.
        If lResult = lMasterID Then
            'Update TimeLogTasks to use new ID
            DBM.Execute("UPDATE TimeLogTasks SET BoardID=" & lMasterID & " WHERE BoardID IN (" & sCIDs & ")", True)
            ' Recording and recorded flags are recomputed on the master from the time logs it now
            ' owns.
            DBM.ExecuteNonQuery("UPDATE Board SET IsRecording=(CASE WHEN (SELECT COUNT(*) From TimeLogTasks WHERE BoardID=Board.ID AND DateTimeEnd IS NULL)>0 THEN '1' ELSE '0' END) WHERE ID=" & lMasterID, True)
            DBM.ExecuteNonQuery("UPDATE Board SET IsRecorded=(CASE WHEN (SELECT COUNT(*) FROM TimeLogTasks WHERE BoardID=Board.ID)>0 THEN '1' ELSE '0' END) WHERE ID=" & lMasterID, True)

            'Remove merged tasks
            Dim bDoRefresh As Boolean = False
            ' Removed from last to second; only entries on another employee's row refresh on their
            ' own, as the master's row is refreshed in full below.
            For i = PB.SelectedTasks.Count To 2 Step -1
                oTaskElement = PB.SelectedTasks(i)
                bDoRefresh = oTaskElement.ParentID <> lEmployeeID
                RemoveTask(oTaskElement, False, bDoRefresh)
            Next

            'Update master TaskElement
            cmv("ID") = lResult
            cmv("EmployeeID") = lEmployeeID
            cmv("DateEntry") = Format(dr("DateEntry"), "yyyy-MM-dd")
            cmv("Pos") = dr("Pos")
            PBFunc.ShiftTasksForward(cmv)

            oTaskElement = PB.SelectedTasks(1)

            RefreshRow(, lEmployeeID)
            If oTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
            If oTaskElement.JobID = PB.JobInfoJobID Then PB.SetJobInfo()
            PB.BoardChanged()

            If PB.PanelOpened And PB.PanelForm Is fBoardDock Then
                For Each oTaskElement In PB.SelectedTasks
                    fBoardDock.RefreshJobRow(oTaskElement.ID, , lJobID)
                Next
            End If
            HighlightJobTasks(lJobID)
        Else
            Msg(Translate("There was a problem merging the selected tasks! Please re-check the original task values to ensure its accuracy."), Translate("Merge Error"), MsgIcon.Critical)
        End If

ErrorHandler:
        ShowError(Err, "MergeSelectedTasks")
    End Sub

    ''' <summary>
    ''' Opens the task detail editor and refreshes what the edit touched. Expected hours read
    ''' beforehand decide whether later tasks are shifted and cells rebuilt, or only the columns
    ''' holding this entry refreshed. Job-panel elements (Tag "JobInfo") skip the board refresh.
    ''' </summary>
    Public Sub OpenTaskDetails()
        Dim sExHours As Decimal = ToDec(DBM.GetFieldValue("ExpectedHours", "Board", "ID=" & PB.SelectedTaskElement.ID))
        Dim dld As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim lBoardID As Long = fBoardTaskDetails.Edit(PB.SelectedTaskElement.ID, , dld)
        If lBoardID > 0 Then

            UpdateJobEventStatus(PB.SelectedTaskElement.JobID, True, False)

            If dld.ContainsKey("IsHidden") Then
                ' An edit that hid the entry removes its element.
                If CDbl(dld("IsHidden")) = 1 Then Board.RemoveTaskByID(lBoardID)
            End If

            If PB.SelectedTaskElement.Tag <> "JobInfo" Then
                If dld.ContainsKey("ExpectedHours") Then
                    If sExHours <> ToDec(dld("ExpectedHours")) Then
                        PBFunc.ShiftTasksForward(dld)
                        If PB.SelectedTaskElement.Overhang Then
                            RefreshRow(, PB.SelectedTaskElement.ParentID)
                        Else
                            RefreshRowColumn(DirectCast(PB.SelectedTaskElement.Parent, RowColumn))
                        End If
                        If PB.SelectedTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
                    Else
                        RefreshRowColumns(PB.SelectedTaskElement.ParentID, lBoardID)
                    End If
                Else
                    RefreshRowColumns(PB.SelectedTaskElement.ParentID, lBoardID)
                End If
            End If

            If PB.SelectedTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
            If PB.SelectedTaskElement.JobID = PB.JobInfoJobID Then PB.SetJobInfo()
            PB.BoardChanged(PB.SelectedTaskElement.DayDate)
        End If
    End Sub

    ''' <summary>
    ''' Opens the job form and, when it returns a positive ID with the board open, refreshes job
    ''' text on elements, the header in/out counts, job info and the panel filter; returns True in
    ''' that case.
    ''' </summary>
    Public Function OpenJobDetails(lJobID As Long, oStartupTab As JobStartupTab) As Boolean
        Dim lResult As Long = OpenJobForm(lJobID, fBoard, oStartupTab)

        If lResult > 0 Then
            If BoardOpened Then
                RefreshTasksByJobID(lJobID)
                RefreshHeader(True)
                If lJobID = PB.JobInfoJobID Then PB.SetJobInfo(, True)
                If PB.PanelOpened Then fBoard.FilterPanelView()
            End If
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Unless UA.Management is "F", the employee's PIN must be accepted first.
    ''' </summary>
    Public Sub OpenEmployeeDetails()
        If UA.Management <> "F" Then
            If Not fBoardPin.PinAccepted(PB.SelectedRow.ID, fBoard) Then Exit Sub
        End If
        fBoardEmployeeStats.Edit(PB.SelectedRow.ID, fBoard)
    End Sub

    Public Sub OpenEmployeeAttendanceNotes()
        If UA.Management <> "F" Then
            If Not fBoardPin.PinAccepted(PB.SelectedRow.ID, fBoard) Then Exit Sub
        End If
        fBoardEmployeeStats.Edit(PB.SelectedRow.ID, fBoard, fBoardEmployeeStats.tabAttendanceNotes)
    End Sub

    ''' <summary>
    ''' "ON" starts attendance and any other value stops it; a PIN is needed unless UA.Attendance is
    ''' "F".
    ''' </summary>
    Public Sub ClockAttendance(ByRef oRow As Row, Optional sClockType As String = "ON")
        If UA.Attendance <> "F" Then
            If Not fBoardPin.PinAccepted(oRow.ID, fBoard) Then Exit Sub
        End If
        PBFunc.TimeLogAttendance(oRow.ID, oRow, IIf(sClockType = "ON", "START", "STOP"))
    End Sub

    ''' <summary>
    ''' "ON" starts the selected entry's time log, any other value stops it; job views showing it
    ''' are then refreshed.
    ''' </summary>
    Public Sub ClockTask(sClockType As String)
        If UA.TimeLog <> "F" Then
            If Not fBoardPin.PinAccepted(PB.SelectedTaskElement.ParentID, fBoard) Then Exit Sub
        End If
        PBFunc.TimeLogTask(PB.SelectedTaskElement, IIf(sClockType = "ON", "START", "STOP"))
        If PB.SelectedTaskElement.JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
        If PB.SelectedTaskElement.JobID = PB.JobInfoJobID Then PB.SetJobInfo()
    End Sub

    ''' <summary>
    ''' On a positive time log ID the row's block marker is set from the non-chargeable task,
    ''' matching what RefreshRows shows for a running one.
    ''' </summary>
    Public Sub ClockOnNCTask(lTaskID As Long, ByRef oRow As Row)
        If UA.TimeLog <> "F" Then
            If Not fBoardPin.PinAccepted(oRow.ID, fBoard) Then Exit Sub
        End If
        Dim lTimeLogID As Long = PBFunc.TimeLogNCTask(oRow.ID, lTaskID, "START")
        If lTimeLogID > 0 Then
            Dim dt As DataTable = DBM.OpenTable("*", "NCTasks", "ID=" & lTaskID)
            If dt.Rows.Count = 1 Then
                oRow.BlockTag = ToLng(dt.Rows(0)("ID"))
                oRow.BlockColor = ColorTranslator.FromHtml(ToStr(dt.Rows(0)("Color")))
                oRow.BlockToolTip = ToStr(dt.Rows(0)("Label"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stopping uses the task ID held in the row's BlockTag; on success the marker is cleared.
    ''' </summary>
    Public Sub ClockOffNCTask(ByRef oRow As Row)
        If UA.TimeLog <> "F" Then
            If Not fBoardPin.PinAccepted(oRow.ID, fBoard) Then Exit Sub
        End If
        If PBFunc.TimeLogNCTask(oRow.ID, ToLng(oRow.BlockTag), "STOP") > 0 Then
            oRow.BlockTag = ""
            oRow.BlockColor = Color.Transparent
            oRow.BlockToolTip = ""
        End If
    End Sub

    ''' <summary>
    ''' Marks the selected entry complete: completed hours take expected hours, claimed takes
    ''' charged, entitled takes claimable, dated today. Refused while its time is recording.
    ''' </summary>
    Public Sub MarkAsCompleted()
        Dim oTE As TaskElement = PB.SelectedTaskElement
        If Not (UserAccess = "F" Or UserAccess = "L") Then
            If Not fBoardPin.PinAccepted(oTE.ParentID, fBoard) Then Exit Sub
        End If
        With oTE
            'Check if still set to record time
            If .TimeRecording Then
                Msg(Translate("Stop time recording before marking the task as completed") & "!", Translate("Cannot Complete Task"), MsgIcon.Exclamation)
                Exit Sub
            End If

            Dim dt As DataTable = DBM.OpenTable("*", "Board", "ID=" & .ID)
            If dt.Rows.Count = 1 Then
                Dim dic1 As New Dictionary(Of String, String)
                Dim lJobID As Long
                dic1 = DictionaryFromRSRow(dt)
                lJobID = ToLng(dic1("JobID"))

                'DO NOT MOVE TO ARRAY!!
                Dim dic2 As New Dictionary(Of String, String)
                dic2("CompletedHours") = dic1("ExpectedHours")
                dic2("ClaimedHours") = dic1("ChargedHours")
                dic2("EntitledHours") = dic1("ClaimableHours")
                dic2("DateCompleted") = ToDateStr(Now, "yyyy-MM-dd")
                dic2("IsCompleted") = "1"


                .IsAdministrative = PBFunc.IsAdminTask(.ID)
                ' Hide on complete: "All" hides any task, "Admin" only admin tasks, "Productive"
                ' only productive ones.
                If PB.Settings.HideTasksOnComplete = "All" Then
                    dic2("IsHidden") = 1
                ElseIf PB.Settings.HideTasksOnComplete = "Admin" And .IsAdministrative Then
                    dic2("IsHidden") = 1
                ElseIf PB.Settings.HideTasksOnComplete = "Productive" And Not .IsAdministrative Then
                    dic2("IsHidden") = 1
                End If

                'SHRINK TASK TO RECORDED TIME (IF APPLICABLE)
                Dim bRefreshRowCol As Boolean
                ' Shrinks to recorded time when more than 0.25 and less than the expected hours
                ' were recorded: expected 3 with 2.5 recorded becomes 2.5 expected and completed,
                ' flagged adjusted and shrunk, and the row is refreshed as later tasks move.
                If Settings.ShrinkToRecordedTime Then
                    Dim dblRecordedTime As Decimal = ToDec(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks", "BoardID=" & .ID))
                    If dblRecordedTime > 0.25 And dblRecordedTime < .ExpectedHours Then
                        dic2("ExpectedHours") = dblRecordedTime
                        dic2("CompletedHours") = dblRecordedTime
                        dic2("IsAdjusted") = 1
                        dic2("IsShrunk") = 1
                        .ExpectedHours = dblRecordedTime
                        bRefreshRowCol = True
                    End If
                End If

                ' A hidden entry's element is removed; otherwise its status is updated in place.
                If DBM.UpdateRSRow("ID=" & .ID, "Board", dic2) > 0 Then
                    If dic2.ContainsKey("IsHidden") Then
                        If CDbl(dic2("IsHidden")) = 1 Then Board.RemoveTaskByID(.ID)
                    Else
                        PBFunc.UpdateTaskElementStatus(.ID, PB.SelectedTaskElement)
                    End If

                    If bRefreshRowCol Then PB.RefreshRow(, .ParentID)
                    If .JobID = PB.OverviewJobID Then fBoardJobOverview.RefreshCurrentView()
                    If .JobID = PB.JobInfoJobID Then PB.SetJobInfo()
                    PB.BoardChanged(PB.SelectedTaskElement.DayDate)
                    UpdateJobEventStatus(lJobID, True, False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets or clears flag slot bPosition (1 top, 2 bottom, as in the task popup) on every selected
    ''' entry; the flag ID comes from the menu item's Tag and 0 clears.
    ''' </summary>
    Public Sub FlagTask(sender As Object, bPosition As Byte)
        If UserAccess <> "F" Then
            If Not fBoardPin.PinAccepted(PB.SelectedTaskElement.ParentID, fBoard) Then Exit Sub
        End If
        Dim lJobInfoUpdate As Boolean
        Dim lFlagID As Long = ToLng(DirectCast(sender, ToolStripMenuItem).Tag)

        For Each oTaskElement As TaskElement In PB.SelectedTasks
            If PBFunc.SetFlagTask(oTaskElement.ID, lFlagID, bPosition, "Board") > 0 Then
                If lFlagID > 0 Then
                    ' The column name is built per slot, such as Flag2DateTime, and the join uses
                    ' the matching Flag2ID.
                    Dim sTitle As String = "Flag" & bPosition & "DateTime"
                    Dim dt As DataTable = DBM.OpenTable("Board." & sTitle & ",Flags.*", "Board INNER JOIN Flags ON Board.Flag" & bPosition & "ID=Flags.ID", "Board.ID=" & oTaskElement.ID)
                    If dt.Rows.Count = 1 Then
                        oTaskElement.FlagID(bPosition) = lFlagID
                        oTaskElement.FlagColor(bPosition) = PBFunc.GetFlagColour(ToStr(dt.Rows(0)("Color")))
                        oTaskElement.FlagText(bPosition) = ToStr(dt.Rows(0)("Label"))
                        oTaskElement.FlagDateTime(bPosition) = ToDate(dt.Rows(0)(sTitle))
                    End If
                Else
                    oTaskElement.FlagID(bPosition) = 0
                    oTaskElement.FlagColor(bPosition) = New Color
                    oTaskElement.FlagText(bPosition) = ""
                    oTaskElement.FlagDateTime(bPosition) = Nothing
                End If

                If oTaskElement.JobID = PB.JobInfoJobID Then lJobInfoUpdate = True
            End If
        Next

        If lJobInfoUpdate Then PB.SetJobInfo()
    End Sub

    ''' <summary>
    ''' Sets each selected job's IsIn; putting a job in also fires TMC_Access when TrackMyCar is
    ''' enabled and the TrackMyCarSMS event has not happened.
    ''' </summary>
    Public Sub InWorkshop(bInWorkshop As Boolean)
        Dim bJobInfoRefreshStatus As Boolean
        For Each oTaskElement As TaskElement In PB.SelectedTasks
            Dim lJobID As Long = oTaskElement.JobID
            DBM.UpdateQuery("Jobs", "IsIn=" & IIf(bInWorkshop, 1, 0), "ID=" & lJobID)
            If Client.Features.TrackMyCar And bInWorkshop Then
                If Not EventStatus(lJobID, "TrackMyCarSMS") Then TriggerEvent("TMC_Access", lJobID)
            End If
            If PB.JobInfoJobID = lJobID Then bJobInfoRefreshStatus = True
        Next
        If bJobInfoRefreshStatus Then PB.SetJobInfo(, True)
    End Sub

    ''' <summary>
    ''' Sets or clears ready for pickup per selected job; setting warns when incomplete entries
    ''' remain, and a No answer skips only that job.
    ''' </summary>
    Public Sub ReadyForPickup(bIsReady As Boolean)
        Dim bJobInfoRefreshStatus As Boolean
        For Each oTaskElement As TaskElement In PB.SelectedTasks
            Dim lJobID As Long = oTaskElement.JobID
            Dim sJobNum As String = DBM.GetFieldValue("JobNum", "Jobs", "ID=" & lJobID)
            If bIsReady Then
                Dim dt As DataTable = DBM.OpenTable("ID", "Board", "JobID=" & lJobID & " AND IsCompleted=0")
                If dt.Rows.Count > 0 Then
                    If Msg(Translate("Not all tasks for this job are marked as completed") & "!" & vbNewLine & Translate("Do you really want to flag this job as ready for pickup") & "?", Translate("Job") & " " & sJobNum, MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Continue For
                End If
                DBM.UpdateQuery("Jobs", "IsReadyForPickup=1,DatePickupReady='" & ToDateStr(Now, "yyyy-MM-dd") & "'", "ID=" & lJobID)
            Else
                If Msg(Translate("Unset this job as ready for pickup") & "?", Translate("Job") & " " & sJobNum, MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Continue For
                DBM.UpdateQuery("Jobs", "IsReadyForPickup=0,DatePickupReady=NULL", "ID=" & lJobID)
            End If
            UpdateJobEventStatus(lJobID, True, False)
            If PB.JobInfoJobID = lJobID Then bJobInfoRefreshStatus = True
        Next
        If bJobInfoRefreshStatus Then PB.SetJobInfo()
    End Sub

    ''' <summary>
    ''' Passes ShiftTasksForward a copy of the entry with ID 0, position 0 and the cell's full hours
    ''' as expected hours, so the shift is measured from the start of the day.
    ''' </summary>
    Public Sub PushForwardFromStartOfDay()
        Dim dt As DataTable = DBM.OpenTable("*", "Board", "ID=" & PB.SelectedTaskElement.ID)
        If dt.Rows.Count = 1 Then

            Dim rc As RowColumn = PB.SelectedTaskElement.Parent
            Dim d As Dictionary(Of String, String) = New Dictionary(Of String, String)

            d = DictionaryFromRSRow(dt)
            d("ID") = 0
            d("DateEntry") = ToDateStr(PB.SelectedTaskElement.DayDate, "yyyy-MM-dd")
            d("Pos") = 0
            d("ExpectedHours") = rc.Hours

            PBFunc.ShiftTasksForward(d)

            ' An overhang piece needs its whole row; otherwise the row is refreshed from this
            ' column on.
            If PB.SelectedTaskElement.Overhang Then
                RefreshRow(, rc.ParentID)
            Else
                RefreshRow(, rc.ParentID, rc.Index)
            End If

            If PB.OverviewJobID > 0 Then fBoardJobOverview.RefreshCurrentView()
            If PB.JobInfoPanelOpened Then PB.SetJobInfo()
            PB.BoardChanged(PB.SelectedTaskElement.DayDate)
        End If
    End Sub

    ''' <summary>
    ''' The shift is measured from this entry's start: an 8-hour day at Pos 0.25 gives 2 hours
    ''' before it and 6 hours passed on as expected hours.
    ''' </summary>
    Public Sub PushForwardFromThisTask()
        Dim dt As DataTable = DBM.OpenTable("*", "Board", "ID=" & PB.SelectedTaskElement.ID)
        If dt.Rows.Count = 1 Then

            Dim rc As RowColumn = PB.SelectedTaskElement.Parent
            Dim d As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Dim cPosHours As Decimal

            d = DictionaryFromRSRow(dt)
            cPosHours = ToDec(CDbl(d("Pos")) * CDbl(rc.Hours), 3)
            d("ExpectedHours") = ToDec(rc.Hours - cPosHours, 2)

            PBFunc.ShiftTasksForward(d)

            If PB.SelectedTaskElement.Overhang Then
                RefreshRow(, rc.ParentID)
            Else
                RefreshRow(, rc.ParentID, rc.Index)
            End If

            If PB.OverviewJobID > 0 Then fBoardJobOverview.RefreshCurrentView()
            If PB.JobInfoPanelOpened Then PB.SetJobInfo()
            PB.BoardChanged(PB.SelectedTaskElement.DayDate)
        End If
    End Sub

    ''' <summary>
    ''' Hands the entry's row to StackTasks, to the left with bStackToLeft, then refreshes the row
    ''' from this column on.
    ''' </summary>
    Public Sub StackTasksBeforeAfterThisTask(Optional bStackToLeft As Boolean = False)
        Dim dt As DataTable = DBM.OpenTable("*", "Board", "ID=" & PB.SelectedTaskElement.ID)
        If dt.Rows.Count = 1 Then

            Dim rc As RowColumn = PB.SelectedTaskElement.Parent
            Dim d As Dictionary(Of String, String) = New Dictionary(Of String, String)

            d = DictionaryFromRSRow(dt)
            PBFunc.StackTasks(d, bStackToLeft)

            RefreshRow(, rc.ParentID, rc.Index)

            If PB.OverviewJobID > 0 Then fBoardJobOverview.RefreshCurrentView()
            If PB.JobInfoPanelOpened Then PB.SetJobInfo()
            PB.BoardChanged(PB.SelectedTaskElement.DayDate)
        End If
    End Sub

    ''' <summary>
    ''' Moves tasks to the dock panel: the selected element, every non-overhang element of its cell,
    ''' or every entry of its job read from the database.
    ''' </summary>
    Public Sub DockTask(Optional bForThisDay As Boolean = False, Optional bForThisJob As Boolean = False)
        On Error GoTo ErrorHandler

        fBoard.OpenPanel("Dock")

        If bForThisDay Then
            Dim rc As RowColumn = Board.RowByID(PB.SelectedTaskElement.ParentID).ColumnByDate(PB.SelectedTaskElement.DayDate)
            Dim ti As TaskElement
            For i = 1 To rc.TaskCount
                ti = rc.Task(i)
                If ti.DayDate = PB.SelectedTaskElement.DayDate And Not ti.Overhang Then
                    fBoardDock.DropTask(ti)
                End If
            Next
        ElseIf bForThisJob Then
            Dim dr As DataRow
            Dim te As TaskElement

            SQLWhere = "JobID=" & PB.SelectedTaskElement.JobID

            For Each dr In PBFunc.GetBoardData(SQLWhere, "DateEntry,Pos").Rows
                te = PBFunc.CreateTaskElement(CLng(dr("ID")), dr)
                fBoardDock.DropTask(te)
            Next
        Else
            fBoardDock.DropTask(PB.SelectedTaskElement)
        End If

ErrorHandler:
        ShowError(Err, "DockTask")
    End Sub

#End Region

#Region "Admin - Board Search"

    ''' <summary>
    ''' Lists up to 100 jobs matching the search as tiles with their task counts, highest job number
    ''' first.
    ''' </summary>
    Public Sub SearchBoard(sSearchQuery As String, Optional sSearchField As String = "Any Field")
        On Error GoTo ErrorHandler

        Dim dr As DataRow
        Dim oST As SearchTile
        Dim cCol1 As Color = Color.White

        SQLWhere = GetJobSearchQuery(sSearchField, sSearchQuery, , , "J.")
        SQLSelect = "TOP 100 J.ID,J.JobNum,J.Customer,J.Rego,(ISNULL(J.Vehicle,'')+' '+ISNULL(J.Model,'')) [Vehicle],(SELECT COUNT(*) FROM Board [B] WHERE B.JobID=J.ID) [TaskCount]"

        Dim dt As DataTable = DBM.OpenTable(SQLSelect, "Jobs [J]", SQLWhere, "J.JobNum DESC")
        With fBoard
            PB.ClearSearchResults(Translate("Searching, please wait"))

            If dt.Rows.Count > 0 Then

                ' Added in reverse because a later-added Top-docked control sits above earlier
                ' ones, which leaves the first row on top; backgrounds alternate white and white
                ' smoke.
                For i = dt.Rows.Count - 1 To 0 Step -1
                    dr = dt.Rows(i)
                    oST = New SearchTile
                    oST.ID = ToLng(dr("ID"))
                    oST.JobNum = ToStr(dr("JobNum"))
                    oST.Customer = ToStr(dr("Customer"))
                    oST.Rego = ToStr(dr("Rego"))
                    oST.Vehicle = ToStr(dr("Vehicle"))
                    oST.TaskCount = ToInt(dr("TaskCount"))
                    cCol1 = IIf(cCol1 = Color.White, Color.WhiteSmoke, Color.White)
                    oST.BackColor = cCol1
                    oST.HighlightBackColour = COLOR_LIGHTGREEN
                    oST.Dock = DockStyle.Top
                    oST.Padding = New Padding(0, 1, 0, 1)
                    AddHandler oST.TileClicked, AddressOf .SearchTile_Click
                    .panSearchResults.Controls.Add(oST)
                Next

                ' Exactly 100 rows means the TOP 100 limit may have cut results.
                If dt.Rows.Count = 100 Then
                    .lblSearchStatus.Text = Translate("Showing maximum 100 records")
                Else
                    .lblSearchStatus.Text = dt.Rows.Count & " " & Translate("results")
                End If
                .panSearchResults.Visible = True

            Else
                .lblSearchStatus.Text = Translate("No search results")
            End If

        End With

ErrorHandler:
        ShowError(Err, "SearchBoard")
    End Sub

    ''' <summary>
    ''' Hides and disposes all result tiles, showing sStatusText when given.
    ''' </summary>
    Public Sub ClearSearchResults(Optional sStatusText As String = "")
        On Error Resume Next

        With fBoard
            .panSearchResults.Visible = False

            If sStatusText <> "" Then
                .lblSearchStatus.Text = sStatusText
                .lblSearchStatus.Visible = True
                Application.DoEvents()
            Else
                .lblSearchStatus.Visible = False
            End If

            ' Disposing a control removes it from the collection, so the loop runs backwards.
            For i = .panSearchResults.Controls.Count - 1 To 0 Step -1
                .panSearchResults.Controls(i).Dispose()
            Next

        End With

        System.GC.Collect()
    End Sub

#End Region

#Region "Unplanned Tasks"


    ''' <summary>
    ''' Shows the context menu for an unplanned element. Reverse is offered when the parent task has
    ''' exactly two non-group subtasks and both elements are found; group and ungroup depend on the
    ''' group subtask and on entries already planned.
    ''' </summary>
    Public Sub ShowUnplannedTaskMenu(ByRef oJobBoard As JobBoard, ByRef oUnplannedTask As TaskElement)
        With fBoard
            .ActiveUnplannedTaskElement = oUnplannedTask
            .GroupSubTasksMenuItem.Visible = False
            .UngroupSubTasksMenuItem.Visible = False
            .ActiveUnplannedRelatedTaskElement = Nothing

            Dim iCount As Integer
            Dim lGroupSubTaskID As Long
            If DBM.RecordCount("SubTasks", "IsGroup=0 AND TaskID=" & oUnplannedTask.ParentTaskID) = 2 Then
                Dim oTaskElements As Collection = oJobBoard.GetTasksByID(0, oUnplannedTask.JobID, oUnplannedTask.ParentTaskID)
                If oTaskElements.Count = 2 Then
                    If oTaskElements.Item(1) IsNot oUnplannedTask Then
                        .ActiveUnplannedRelatedTaskElement = oTaskElements.Item(1)
                    Else
                        .ActiveUnplannedRelatedTaskElement = oTaskElements.Item(2)
                    End If
                End If
            End If

            lGroupSubTaskID = ToLng(DBM.GetFieldValue("ID", "SubTasks", "IsGroup=1 AND TaskID=" & oUnplannedTask.ParentTaskID))
            If lGroupSubTaskID > 0 Then
                ' Ungroup shows on the group subtask of a grouped job only when nothing is planned
                ' against it; group shows on other subtasks only when none of them is planned.
                If oUnplannedTask.TaskID = lGroupSubTaskID Then
                    'Flagged to be merged
                    If Job.HasAttribute(oUnplannedTask.JobID, "GROUP_TASK", oUnplannedTask.ParentTaskID) Then
                        iCount = DBM.RecordCount("Board", "JobID=" & oUnplannedTask.JobID & " AND SubTaskID=" & lGroupSubTaskID)
                        .UngroupSubTasksMenuItem.Visible = (iCount = 0)
                    End If
                Else
                    'Can be marked to merge
                    iCount = DBM.RecordCount("Board", "JobID=" & oUnplannedTask.JobID & " AND TaskID=" & oUnplannedTask.ParentTaskID & " AND SubTaskID<>" & lGroupSubTaskID)
                    .GroupSubTasksMenuItem.Visible = (iCount = 0)
                End If
            End If

            .ReverseUnplannedTaskMenuItem.Visible = (.ActiveUnplannedRelatedTaskElement IsNot Nothing)
            ' Delete items are offered only for administrative unplanned tasks.
            .ToolStripSeparator5.Visible = oUnplannedTask.IsAdministrative
            .DeleteUnplannedAdminTasksMenuItem.Visible = oUnplannedTask.IsAdministrative
            .DeleteUnplannedTaskMenuItem.Visible = oUnplannedTask.IsAdministrative
            .MenuUnplannedTask.Show(.ActiveUnplannedTaskElement, 0, .ActiveUnplannedTaskElement.Height)

        End With
    End Sub

    ''' <summary>
    ''' Splits an unplanned element in two using a fraction from the split form; the original keeps
    ''' that share and a new ID-0 element gets the rest. 10 hours at 0.3 leaves 3 here and 7 in the
    ''' new element. A result of 0 or less returns False with no change.
    ''' </summary>
    Public Function SplitUnplannedTask(ByRef oTaskElement As TaskElement) As Boolean
        Dim cUnplannedHours As Decimal
        Dim cMaxHours As Decimal
        Dim lTaskID As Long
        Dim oPercent As Decimal
        Dim cNewHours As Decimal
        With fBoardTaskSplit
            cMaxHours = oTaskElement.Hours
            lTaskID = oTaskElement.TaskID
            oPercent = .LoadForm(cMaxHours, lTaskID, fBoard)
            cUnplannedHours = oPercent
        End With

        If cUnplannedHours > 0 Then
            Dim oTaskElement2 As TaskElement
            Dim oTaskJobRow As JobRow

            With oTaskElement
                cNewHours = .Hours - ToDec(cUnplannedHours * .Hours, 2)
                oTaskJobRow = .Parent.Parent
                oTaskElement2 = PBFunc.CreateTaskElementManually(0, .ParentTaskID, .TaskID, .JobID, cNewHours, cNewHours, 0, False, cNewHours, .Text2, .BaseColor, .IsAdministrative)
                .Hours = .Hours - cNewHours
                .ActualHours = .Hours
                .ExpectedHours = .Hours

                ' In the job info panel the new element gets its own row; in the jobs panel it
                ' goes in at the original's index, in TaskPanel for admin and TaskPanel2 for
                ' productive.
                If oTaskElement.Tag = "JobInfo" Then
                    Dim oJobRow As JobRow = PBFunc.CreateJobInfoRow(, False)
                    oJobRow.AddTitle("blank", "", 5)
                    oJobRow.TaskPanel.AddTask(oTaskElement2)
                    fBoard.JobTasks.AddRow(oJobRow)
                    oTaskElement.Text1 = .Hours
                    oTaskJobRow.TaskPanel.ResizeAll()
                Else
                    oTaskElement.Text1 = .Hours
                    oTaskElement2.Text1 = cNewHours
                    Dim iNewIndex As Integer
                    If oTaskElement.IsAdministrative Then
                        iNewIndex = oTaskJobRow.TaskPanel.TaskIndex(oTaskElement)
                        oTaskJobRow.TaskPanel.AddTask(oTaskElement2, iNewIndex)
                        oTaskJobRow.TaskPanel.ResizeAll()
                    Else
                        iNewIndex = oTaskJobRow.TaskPanel2.TaskIndex(oTaskElement)
                        oTaskJobRow.TaskPanel2.AddTask(oTaskElement2, iNewIndex)
                        oTaskJobRow.TaskPanel2.ResizeAll()
                    End If

                End If
            End With
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Toggles the job's REVERSE_TASK attribute for the parent task, swaps hours and first text
    ''' between the two related elements, then resizes their containers; a failed attribute change
    ''' returns False before anything is swapped.
    ''' </summary>
    Public Function ReverseSplitUnplannedTask(ByRef oTaskElement As TaskElement, ByRef oRelatedTaskElement As TaskElement) As Boolean
        If Job.HasAttribute(oTaskElement.JobID, "REVERSE_TASK", oTaskElement.ParentTaskID) Then
            If Not Job.RemoveAttribute(oTaskElement.JobID, "REVERSE_TASK", oTaskElement.ParentTaskID) Then
                Return False
            End If
        Else
            If Not Job.SetAttribute(oTaskElement.JobID, "REVERSE_TASK", oTaskElement.ParentTaskID) Then
                Return False
            End If
        End If

        Dim cHours As Decimal = oTaskElement.Hours
        Dim sText1 As String = oTaskElement.Text1
        With oTaskElement
            .Hours = oRelatedTaskElement.Hours
            .ActualHours = oRelatedTaskElement.ActualHours
            .ExpectedHours = oRelatedTaskElement.ExpectedHours
            .Text1 = oRelatedTaskElement.Text1
        End With

        With oRelatedTaskElement
            .Hours = cHours
            .ActualHours = cHours
            .ExpectedHours = cHours
            .Text1 = sText1
        End With

        If TypeOf oTaskElement.Parent Is RowColumn Then
            DirectCast(oTaskElement.Parent, RowColumn).ResizeAll()
            DirectCast(oRelatedTaskElement.Parent, RowColumn).ResizeAll()
        ElseIf TypeOf oTaskElement.Parent Is JobRowColumn Then
            DirectCast(oTaskElement.Parent, JobRowColumn).ResizeAll()
            DirectCast(oRelatedTaskElement.Parent, JobRowColumn).ResizeAll()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Sets or removes the job's GROUP_TASK attribute for the parent task and, on success,
    ''' refreshes the jobs panel row and the job info.
    ''' </summary>
    Public Sub GroupUngroupSubTasks(ByRef oTaskElement As TaskElement, Optional bIsGrouping As Boolean = True)
        Dim bResult As Boolean
        If bIsGrouping Then
            bResult = Job.SetAttribute(oTaskElement.JobID, "GROUP_TASK", oTaskElement.ParentTaskID)
        Else
            bResult = Job.RemoveAttribute(oTaskElement.JobID, "GROUP_TASK", oTaskElement.ParentTaskID)
        End If
        If bResult Then
            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRow(, oTaskElement.JobID)
            If PB.JobInfoJobID = oTaskElement.JobID Then PB.SetJobInfo()
        End If
    End Sub

    ''' <summary>
    ''' Cuts a task's unplanned value down to what is planned. Amount-(Amount-X) sets Amount to X,
    ''' so the task value becomes the labour cost and hours of the board's charged hours: at a rate
    ''' of 80 with 5 planned hours, 400 and 5. Rows left at 0.01 or below are deleted, removing a
    ''' task with nothing planned. A missing or zero labour rate returns False.
    ''' </summary>
    Public Function DeleteUnplannedTask(lJobID As Long, lTaskID As Long) As Boolean
        Dim cLabourRate As Decimal
        Dim cUnplannedHours As Decimal
        Dim cLabourCost As Decimal
        Dim sSQL As String
        cLabourRate = ToDec(DBM.GetFieldValue("D.LabourRate", "Tasks [T] LEFT JOIN Departments [D] ON T.DeptID=D.ID", "T.ID=" & lTaskID))
        If cLabourRate > 0 Then
            cUnplannedHours = ToDec(DBM.GetFieldValue("SUM(ChargedHours)", "Board", "JobID=" & lJobID & " AND TaskID=" & lTaskID))
            cLabourCost = ToDec(cLabourRate * cUnplannedHours, 2)
            sSQL = "UPDATE TaskValues SET Amount=Amount-(Amount-" & cLabourCost & "),Hours=Hours-(Hours-" & cUnplannedHours & ") WHERE JobID=" & lJobID & " AND TaskID=" & lTaskID
            DBM.ExecuteNonQuery(sSQL)
            DBM.ExecuteNonQuery("DELETE FROM TaskValues WHERE (Amount<=0.01 OR Hours<=0.01) AND JobID=" & lJobID)
            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRow(, lJobID)
            If PB.JobInfoJobID = lJobID Then PB.SetJobInfo()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The same cut for every administrative task value with unplanned hours, using its
    ''' BoardCharged hours; panels refresh only when at least one was changed, which is also the
    ''' return value.
    ''' </summary>
    Public Function DeleteUnplannedAdminTasks(lJobID As Long) As Boolean
        Dim cUnplannedHours As Decimal
        Dim cLabourCost As Decimal
        Dim dt As DataTable = Job.GetTaskValues(lJobID, False, True, "D.IsAdministrative DESC,ST.Pos")
        Dim sSQL As String
        Dim lTaskID As Long
        Dim bIsRemoved As Boolean
        For Each dr As DataRow In dt.Rows
            If ToBool(dr("IsAdministrative")) Then
                If ToDec(dr("UnplannedHours")) > 0 Then
                    cUnplannedHours = ToDec(dr("BoardCharged"))
                    cLabourCost = cUnplannedHours * ToDec(dr("LabourRate"))
                    lTaskID = ToLng(dr("TaskID"))
                    sSQL = "UPDATE TaskValues SET Amount=Amount-(Amount-" & cLabourCost & "), Hours=Hours-(Hours-" & cUnplannedHours & ") WHERE JobID=" & lJobID & " AND TaskID=" & lTaskID
                    DBM.ExecuteNonQuery(sSQL)
                    bIsRemoved = True
                End If
            End If
        Next
        ' The cleanup runs even when nothing was changed.
        DBM.ExecuteNonQuery("DELETE FROM TaskValues WHERE (Amount<=0.01 OR Hours<=0.01) AND JobID=" & lJobID)
        If bIsRemoved Then
            If PB.PanelOpened And PB.PanelForm Is fBoardJobs Then fBoardJobs.RefreshJobRow(, lJobID)
            If PB.JobInfoJobID = lJobID Then PB.SetJobInfo()
        End If
        Return bIsRemoved
    End Function

#End Region

End Class
