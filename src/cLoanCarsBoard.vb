' Drives a loan-car scheduling board: it builds one header column per selected date, one row per
' active loan car, and fills each row's day cells with booking elements read from the
' LoanCarsBoard table joined to jobs and flags. LoadSettings must run before RefreshLegend or any
' colour or label lookup, because it creates the task dictionaries. InitBoard binds the form's
' Board, Header and Legend. RefreshHeader must then run before RefreshRows, since rows take their
' columns and leave range from the header. Every task refresh funnels into RefreshRowColumn, which
' can cascade into the columns after it. Selection, flag, completion and removal actions act on
' every element that shares a booking ID, because a multi-day booking is drawn as several
' elements.
Imports System.Drawing.Color
Imports System.Windows.Forms.ToolStripMenuItem
Imports XsysConverter.cConverter
Imports PPControls
Imports PPControls.Board
Imports PPControls.SearchTile
Imports PPControls.Row
Imports PPControls.FlagElement
Imports PPControls.TaskElement
Imports PPControls.LegendHolder
Imports PPControls.RowColumn
Imports PPControls.CrossHair
Imports System.Windows.Forms.MouseEventArgs

''' <summary>
''' Several methods share state through fields: SQLWhere is rebuilt by each method that queries, and
''' the selection fields are read by the info panel, flag and completion actions.
''' </summary>
Public Class cLoanCarsBoard
    ''' <summary>
    ''' Filled from the current user's registry by LoadSettings; it is empty until that runs.
    ''' </summary>
    Public Settings As LoanCarBoardSettings
    Private _PanelOpened As Boolean
    Public Property PanelOpened() As Boolean
        Get
            PanelOpened = _PanelOpened
        End Get
        Set(ByVal b As Boolean)
            _PanelOpened = b
        End Set
    End Property
    '
    Private _PeriodStart As Date
    Public Property PeriodStart() As Date
        Get
            PeriodStart = _PeriodStart
        End Get
        Set(ByVal dt As Date)
            _PeriodStart = dt
        End Set
    End Property
    '
    Private _PeriodEnd As Date
    Public Property PeriodEnd() As Date
        Get
            PeriodEnd = _PeriodEnd
        End Get
        Set(ByVal dt As Date)
            _PeriodEnd = dt
        End Set
    End Property
    '
    Private _PeriodLength As Integer = 14
    Public Property PeriodLength() As Integer
        Get
            PeriodLength = _PeriodLength
        End Get
        Set(ByVal i As Integer)
            _PeriodLength = i
        End Set
    End Property
    '
    Private _OldPeriodStart As Date
    Public Property OldPeriodStart() As Date
        Get
            OldPeriodStart = _OldPeriodStart
        End Get
        Set(ByVal dt As Date)
            _OldPeriodStart = dt
        End Set
    End Property
    '
    Private _OldPeriodEnd As Date
    Public Property OldPeriodEnd() As Date
        Get
            OldPeriodEnd = _OldPeriodEnd
        End Get
        Set(ByVal dt As Date)
            _OldPeriodEnd = dt
        End Set
    End Property
    '
    Private _SelDates As New Collection
    ''' <summary>
    ''' A 1-based Collection of Dates, one per header column; RefreshHeader titles the header from
    ''' item 1, so it needs at least one date.
    ''' </summary>
    Public Property SelDates() As Collection
        Get
            SelDates = _SelDates
        End Get
        Set(ByVal c As Collection)
            _SelDates = c
        End Set
    End Property
    '
    Private _SelectedRow As Row
    Public Property SelectedRow() As Row
        Get
            SelectedRow = _SelectedRow
        End Get
        Set(ByVal oRow As Row)
            _SelectedRow = oRow
        End Set
    End Property
    '
    Private _SelectedTaskElement As TaskElement
    Public Property SelectedTaskElement() As TaskElement
        Get
            SelectedTaskElement = _SelectedTaskElement
        End Get
        Set(ByVal oTaskElement As TaskElement)
            _SelectedTaskElement = oTaskElement
        End Set
    End Property
    '
    Private _SelectedTasks As New Collection
    ''' <summary>
    ''' Holds the bordered elements; DeselectAllTasks clears their borders and then swaps in a fresh
    ''' Collection instead of emptying this one.
    ''' </summary>
    Public Property SelectedTasks() As Collection
        Get
            SelectedTasks = _SelectedTasks
        End Get
        Set(ByVal c As Collection)
            _SelectedTasks = c
        End Set
    End Property
    '
    Private _SelectedDateTemplateItem As System.Windows.Forms.ToolStripMenuItem
    Public Property SelectedDateTemplateItem() As System.Windows.Forms.ToolStripMenuItem
        Get
            SelectedDateTemplateItem = _SelectedDateTemplateItem
        End Get
        Set(ByVal oItem As System.Windows.Forms.ToolStripMenuItem)
            _SelectedDateTemplateItem = oItem
        End Set
    End Property
    '
    Private Board As PPControls.Board
    Private Header As PPControls.Header
    Private Legend As PPControls.Legend
    '
    Private _TaskLabels As Dictionary(Of Long, String)
    ''' <summary>
    ''' Keyed by task ID; stays Nothing until LoadSettings creates it, and GetTaskLabel and
    ''' RefreshLegend would fail before that.
    ''' </summary>
    Public Property TaskLabels() As Dictionary(Of Long, String)
        Get
            Return _TaskLabels
        End Get
        Set(ByVal dic As Dictionary(Of Long, String))
            _TaskLabels = dic
        End Set
    End Property
    '
    Private _TaskColours As Dictionary(Of Long, Color)
    Public Property TaskColours() As Dictionary(Of Long, Color)
        Get
            Return _TaskColours
        End Get
        Set(ByVal dic As Dictionary(Of Long, Color))
            _TaskColours = dic
        End Set
    End Property
    '
    ' THE SQL FROM USER SELECTION
    Private SQLSelect As String
    ''' <summary>
    ''' Scratch text for query conditions; RefreshRowColumn, ValidateSchedule and SearchBoard each
    ''' overwrite it, so its value does not carry from one call to the next.
    ''' </summary>
    Private SQLWhere As String
    Private LoanCarTaskElements As New Collection
    Private UserAccess As String
    ''' <summary>
    ''' Raised while the refresh loops walk columns and lowered when they finish.
    ''' </summary>
    Private Working As Boolean
    '
    Public Sub LoadSettings()
        ' Each value falls back to its default (5, True, True) when the registry entry is absent,
        ' then passes through the To* converters.
        Settings.RefreshTime = ToInt(ReadReg("RefreshTime", 5, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU))
        Settings.ShowInfoPanel = ToBool(ReadReg("ShowJobInfoPanel", True, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU))
        Settings.ShowInfoPopup = ToBool(ReadReg("ShowTaskInfoPopup", True, "Software\BririFen 2\LoanCars", RegistryRootTypes.HKCU))
        '
        TaskLabels = New Dictionary(Of Long, String)
        TaskLabels(1) = "Loaned"
        TaskLabels(2) = "Detail"
        TaskLabels(3) = "Service"
        TaskLabels(4) = "Unavailable"
        '
        TaskColours = New Dictionary(Of Long, Color)
        ' ID 1 takes a custom HTML colour; the others use the System.Drawing.Color names imported
        ' at the top.
        TaskColours(1) = System.Drawing.ColorTranslator.FromHtml("#eac0ff")
        TaskColours(2) = SkyBlue
        TaskColours(3) = Orange
        TaskColours(4) = Silver
    End Sub
    '
    Public Sub InitBoard()
        ' While Loading is set nothing is bound, so Board, Header and Legend keep whatever they
        ' held before.
        If Not Loading Then
            Board = fLoanCarBoard.Board
            Header = fLoanCarBoard.Header
            Legend = fLoanCarBoard.Legend
            '
            Header.SmallMode = False
            Board.SmallMode = False
            '
            Board.DefaultRowHeight = 50
            ' Linking the board to this header lets RefreshRows take its columns from
            ' Header.ColumnInfo.
            Board.ParentHeader = Header
            Board.ShowTimeline = True
            '
            Legend.SmallMode = False
            '
            UserAccess = UA.LoanCars
        End If
    End Sub
    Public Sub RefreshHeader()
        ' On any failure the error is shown and the sub exits, which can leave the header cleared
        ' with its columns hidden.
        On Error GoTo PROC_ERR
        '
        Dim dt As Date
        Dim s As String = ""
        Dim tsStart As Date
        Dim tsEnd As Date
        Dim i As Integer
        With Header
            .ClearColumns()
            .ShowColumns = False
            ' A call on an empty SelDates fails here and goes straight to PROC_ERR.
            .TitleLabel.Text = ToDateStr(SelDates(1), "MMMM yyyy")
            For i = 1 To SelDates.Count
                dt = SelDates(i)
                ' The short day name, such as "Mon", is the key into the client's office work-day
                ' lookups.
                s = ToDateStr(dt, "ddd")
                If Client.OfficeWorkDays(s) Then
                    tsStart = Client.OfficeWorkFrom(s)
                    tsEnd = Client.OfficeWorkTo(s)
                Else
                    ' Days that are not office days still get a fixed 09:00 to 15:00 span, so
                    ' their column has a time range to lay out.
                    tsStart = "09:00:00"
                    tsEnd = "15:00:00"
                End If
                ' The label format gives, for example, "Mon, 4/3" for 4 March 2024.
                .AddColumn(dt, tsStart, tsEnd, ToDateStr(dt, "ddd, d/M"))
            Next
            ' Columns are sized while hidden and shown only once every column exists.
            .ResizeColumns()
            .ShowColumns = True
        End With
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ShowError(Err, "RefreshHeader")
        Resume PROC_EXIT
    End Sub
    Public Sub RefreshRows()
        On Error GoTo PROC_ERR
        '
        mCalcs.StartMeasuringTime("ClearRows")
        With Board
            .ClearRows()
            '
            Dim rTBL As DataTable
            Dim rREC As DataRow
            Dim r As Row
            ' Each car that is neither deleted nor inactive becomes one row whose ID is the car
            ' ID. RefreshRowColumn later reads it back as ParentID to query that car's bookings.
            For Each rREC In DBM.OpenTable("*", "LoanCars", "IsDeleted=0 AND IsInactive=0", "MakeModel,BuildYear,Rego").Rows
                r = PBFunc.CreateRow(rREC("MakeModel"), rREC("ID"), 1)
                r.IsDock = True
                ' Builds a subtitle such as "ABC123 Blue 2019, Auto" from rego, colour, year and
                ' transmission.
                Dim sTmp As String = ToStr(rREC("Rego")) & " " & ToStr(rREC("Colour")) & " " & ToStr(rREC("BuildYear")) & ", " & ToStr(rREC("Transmission"))
                r.SubTitleText = sTmp
                .AddRow(r)
            Next
            'Holidays & Unavailable
            rTBL = DBM.OpenTable("DateEntry,Reason,'0' [ParentID]", "CompanyLeave", "DateEntry BETWEEN '" & Header.DateStart & "' AND '" & Header.DateEnd & "'", "DateEntry")
            ' Columns come from the header's ColumnInfo, so RefreshHeader must have run first. The
            ' leave rows selected just above, each tagged with ParentID '0', are passed along with
            ' them.
            .SetColumns(Header.ColumnInfo, , rTBL)
            '
            'SHADE & UNSHADE COLUMNS
            Dim rw As Row
            Dim rc As RowColumn
            ' This runs after SetColumns, so every row already has its day columns; GetWorkDayInfo
            ' decides each date separately.
            For Each rw In Board.Rows
                For Each rc In rw.Columns
                    'IF NOT A WORKING DAY SHADE IT TO AVOID DRAGGING ONTO IT
                    If Not GetWorkDayInfo(rc.DayDate).WorkingDay Then
                        rc.ShadeEntireDay = True
                        rc.DragDropDisabled = True
                        rc.AllowDrop = False
                        rc.Refresh()
                    End If
                Next
            Next
            '
            .ResizeAll()
        End With
        ' Skipped when an error jumps to PROC_ERR, so the timer is then left running.
        mCalcs.StopMeasuringTime("ClearRows")
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ShowError(Err, "RefreshRows")
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' Needs keys 1 to 4 in both dictionaries; a missing key raises an error, and this sub has no
    ''' handler for it.
    ''' </summary>
    Public Sub RefreshLegend()
        With Legend
            .ClearAll()
            For l As Integer = 1 To 4
                .AddLegend(l, TaskColours(l), TaskLabels(l))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Trailing refresh is turned off because this loop already visits every later column in each
    ''' row.
    ''' </summary>
    Public Sub RefreshTasks()
        Working = True
        For Each oRow As Row In Board.Rows
            For Each oCol As RowColumn In oRow.Columns
                RefreshRowColumn(oCol, False)
            Next
        Next
        Working = False
    End Sub
    ''' <summary>
    ''' When oRow is Nothing the row is found by lRowID and, being ByRef, is written back to the
    ''' caller. Column indexes are 1-based, and an iEndIndex of -1 means the last column. Each
    ''' column keeps the default trailing cascade.
    ''' </summary>
    Public Sub RefreshRow(Optional ByRef oRow As Row = Nothing,
                          Optional lRowID As Long = 0,
                          Optional iStartIndex As Integer = 1,
                          Optional iEndIndex As Integer = -1)
        'ALLOW PASSING BOTH ROW AND CALL BY ID
        If oRow Is Nothing Then oRow = Board.RowByID(lRowID)
        ' An unknown ID gives Nothing, and the call then does nothing.
        If Not oRow Is Nothing Then
            Working = True
            If iEndIndex = -1 Then iEndIndex = oRow.ColumnCount
            For i = iStartIndex To iEndIndex
                RefreshRowColumn(oRow.Column(i))
            Next
            Working = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds only the contiguous run of columns that hold booking lBoardID. For a booking shown
    ''' in columns 3 to 5, columns 1 and 2 are passed over, 3 to 5 are rebuilt, and the loop exits
    ''' at column 6.
    ''' </summary>
    Public Sub RefreshRowColumns(lParentID As Long, lBoardID As Long)
        Dim r As Row = Board.RowByID(lParentID)
        Dim rc As RowColumn
        Dim bRowFound As Boolean = False
        '
        Working = True
        For Each rc In r.Columns
            If Not rc.TaskByID(lBoardID) Is Nothing Then
                bRowFound = True
                RefreshRowColumn(rc, False)
            Else
                If bRowFound Then Exit For
            End If
        Next
        Working = False
    End Sub
    ''' <summary>
    ''' Rebuilds one day cell. It snapshots the cell's hour counters, clears it, adds at most one
    ''' booking carried over from an earlier day, then adds the bookings picked up on this day.
    ''' Before and after counters decide whether later cells must be rebuilt too, and that decision
    ''' is the return value.
    ''' </summary>
    Public Function RefreshRowColumn(ByRef oRowColumn As RowColumn, Optional bRefreshTrailingColumns As Boolean = True) As Boolean
        On Error GoTo PROC_ERR
        '
        RefreshRowColumn = False
        ' Only access codes "F" and "L" may drop onto the cell and its tasks.
        Dim blnLeaveEnabled As Boolean = (UserAccess = "F" Or UserAccess = "L")
        'IF NO ROWCOLUMN BREAK
        If oRowColumn Is Nothing Then Exit Function
        '
        Dim sglOrigAmount As Decimal
        Dim sglOrigUses As Decimal
        Dim sglOrigOverhang As Decimal
        Dim sglOverhang As Decimal
        Dim sglOverrun As Decimal
        Dim blnMadeChanges As Boolean = False
        '
        With oRowColumn
            ' Lets the UI process pending messages, which keeps the form responsive across long
            ' column loops.
            Application.DoEvents()
            ' Read before ClearAll so they can be compared with the rebuilt values below.
            sglOrigAmount = .Hours
            sglOrigUses = .UsedHours
            sglOrigOverhang = .OverhangHours
            '
            .ClearAll()
            '
            .AllowDrop = blnLeaveEnabled
            '
            'CHECK FOR OVERHANGERS FROM EXISTING JOBS FROM PREVIOUS COLUMN
            Dim rTBL As DataTable
            Dim rREC As DataRow
            '
            Dim iParentID As Long = .ParentID
            Dim sDate As String = Format(.DayDate, "yyyy-MM-dd")
            ' Matches a booking picked up before this date that returns on or after it. For
            ' example, pickup on the 3rd and return on the 6th matches the columns for the 4th,
            ' 5th and 6th. TOP 1 with latest return first keeps only one carried-over booking per
            ' cell.
            SQLWhere = "LoanCarID=" & iParentID & " AND DatePickup<'" & sDate & "' AND DateReturn>='" & sDate & "'"
            rTBL = GetLoanCarBoardData(SQLWhere, "DateTimeReturn DESC", "TOP 1")
            Dim sglCalcHrs As Decimal
            Dim sglTrueCalcHrs As Decimal
            Dim lBoardID As Long
            Dim tTimeSpan As System.TimeSpan
            If rTBL.Rows.Count > 0 Then
                sglTrueCalcHrs = 0
                rREC = rTBL.Rows(0)
                lBoardID = rREC("ID")
                ' sglCalcHrs is the whole booking span; sglTrueCalcHrs becomes the part drawn in
                ' this cell.
                tTimeSpan = TimeDifference(rREC("DateTimePickup"), rREC("DateTimeReturn"), False)
                sglCalcHrs = tTimeSpan.TotalHours
                ' On the return day, the visible part runs from the work-day start to the return
                ' time, for example 08:00 to 11:30 gives 3.5 hours. Days in between take the
                ' cell's full Hours.
                If rREC("DateReturn") = .DayDate Then
                    sglTrueCalcHrs = TimeDifference(GetWorkDayInfo(.DayDate).StartTime, rREC("DateTimeReturn"), True).TotalHours
                Else
                    sglTrueCalcHrs = .Hours
                End If
                ' The 0.01-hour (36-second) threshold drops a carry-over whose return falls at the
                ' very start of the work day.
                If sglTrueCalcHrs > 0.01 Then
                    Dim tsk As TaskElement = CreateLoanCarTaskElement(lBoardID, rREC)
                    ' It started on an earlier day, so it is drawn from the cell's left edge.
                    tsk.Pos = 0
                    ' Only the return day keeps a right bevel; earlier days stay open on the right
                    ' to show the booking continues.
                    If rREC("DateReturn") <> .DayDate Then tsk.BevelRight = False
                    ' The text and icons appear only when this cell is the header's first date;
                    ' later cells show the bar without repeating them.
                    If ToDate(Header.DateStart) < .DayDate Then tsk.Text1 = ""
                    If ToDate(Header.DateStart) <> .DayDate Then tsk.HideIcons = True
                    ' The empty Then branch means flags and the notes indicator stay visible only
                    ' on the return day or the header's last date.
                    If .DayDate = rREC("DateReturn") Or ToDate(Header.DateEnd) = .DayDate Then
                    Else
                        tsk.HideFlags = True
                        tsk.HideNotesIndicator = True
                    End If
                    ' For example, a 50-hour booking with 3.5 visible hours keeps 46.5 as
                    ' HiddenHours.
                    tsk.Hours = sglTrueCalcHrs
                    tsk.HiddenHours = sglCalcHrs - sglTrueCalcHrs
                    tsk.Overhang = True
                    tsk.AllowDrop = blnLeaveEnabled
                    .AddTask(tsk)
                End If
            End If
            '
            'CHECK FOR NEW JOBS FOR THIS COLUMN
            SQLWhere = "LoanCarID=" & iParentID & " AND DatePickup='" & sDate & "'"
            rTBL = GetLoanCarBoardData(SQLWhere, "DateTimePickup", "")
            '
            If rTBL.Rows.Count > 0 Then
                For Each rREC In rTBL.Rows
                    Dim lID As Long = rREC("ID")
                    Dim oTask As PPControls.TaskElement = CreateLoanCarTaskElement(lID, rREC)
                    oTask.AllowDrop = blnLeaveEnabled
                    .AddTask(oTask)
                Next
            End If
            '
            sglOverhang = .UsedHours
            sglOverrun = .OverhangHours
            '
            blnMadeChanges = (sglOverhang > 0 And sglOverhang >= sglOrigAmount)
            If Not blnMadeChanges Then blnMadeChanges = (sglOrigUses >= sglOrigAmount And sglOrigUses <> sglOverhang)
            If Not blnMadeChanges Then blnMadeChanges = (sglOrigOverhang <> sglOverrun)
            '
            Dim r As Row
            Dim iTmp As Integer
            Dim blnRefresh As Boolean
            Dim rc As RowColumn
            ' Walks the following cells one by one, stopping at the row's end or at the first cell
            ' that reports no change. The nested calls pass False, so only this loop drives the
            ' cascade.
            If bRefreshTrailingColumns And blnMadeChanges Then
                r = Board.RowByID(oRowColumn.ParentID)
                iTmp = .Index + 1
                blnRefresh = True
                Do While iTmp <= r.ColumnCount And blnRefresh
                    rc = r.Column(iTmp)
                    blnRefresh = RefreshRowColumn(rc, False)
                    iTmp += 1
                Loop
            End If
            '
        End With
        ' When an error jumps out before this line, the function returns the False set at its
        ' start.
        RefreshRowColumn = blnMadeChanges
PROC_EXIT:
        Exit Function
PROC_ERR:
        ShowError(Err, "RefreshRowColumn ID " & oRowColumn.ParentID)
        Resume PROC_EXIT
    End Function
    ''' <summary>
    ''' sAddToSelect is placed before the column list, for example "TOP 1". Left joins keep bookings
    ''' with no job or flag, and the F1/F2 aliases are the names CreateLoanCarTaskElement reads.
    ''' </summary>
    Public Function GetLoanCarBoardData(sWhere As String, Optional sOrderBy As String = "", Optional sAddToSelect As String = "") As DataTable
        GetLoanCarBoardData = DBM.OpenTable(sAddToSelect & " B.*,J.JobNum,J.Customer,F1.Label [F1Label],F1.Color [F1Color],F2.Label [F2Label],F2.Color [F2Color]",
                                                 "LoanCarsBoard [B] LEFT JOIN Jobs [J] ON B.JobID=J.ID LEFT JOIN LoanCarsFlags [F1] ON B.Flag1ID=F1.ID LEFT JOIN LoanCarsFlags [F2] ON B.Flag2ID=F2.ID", sWhere, sOrderBy)
    End Function
    ''' <summary>
    ''' Uses the given row or loads the booking by ID; being ByRef, a loaded row is written back to
    ''' the caller. It returns Nothing when there is no row and the ID is not positive, or when an
    ''' error occurs.
    ''' </summary>
    Public Function CreateLoanCarTaskElement(lBoardID As Long, Optional ByRef rDataRow As DataRow = Nothing, Optional sText1 As String = "", Optional sText2 As String = "") As TaskElement
        On Error GoTo PROC_ERR
        '
        'IF DATASOURCE OF DATAROW PASSED GET THAT, OTHERWISE LOAD FROM DATABASE
        Dim oTask As TaskElement = Nothing
        If rDataRow Is Nothing And lBoardID > 0 Then
            rDataRow = DBM.SelectFirstRow(GetLoanCarBoardData("B.ID=" & lBoardID))
        End If
        If Not rDataRow Is Nothing Then
            Dim lJobID As Long = rDataRow("JobID")
            Dim lTaskID As Long = ToLng(rDataRow("TaskID"))
            '
            'GET WHAT YOU NEED
            Dim wk As ClientWorkDay = GetWorkDayInfo(ToDate(rDataRow("DatePickup")))
            ' Task IDs without a colour entry fall back to Silver.
            Dim base As Color = LCB.GetTaskColour(lTaskID)
            '
            'CREATE A NEW TASK ELEMENT
            oTask = New TaskElement
            With oTask
                ' AutoRefresh stays off while the properties are set and is switched back on at
                ' the end.
                .AutoRefresh = False
                .ID = lBoardID
                .JobID = lJobID
                .ParentTaskID = 0
                .TaskID = lTaskID
                .DayDate = rDataRow("DatePickup")
                ' This is the whole pickup-to-return span; RefreshRowColumn replaces it with the
                ' visible part on carried-over elements.
                .Hours = TimeDifference(rDataRow("DateTimePickup"), rDataRow("DateTimeReturn")).TotalHours
                .ActualHours = .Hours
                .ClaimableHours = 0
                .Notes = ToStr(rDataRow("Notes"))
                .CompletedHours = 0
                .EntitledHours = 0
                .ExpectedHours = 0
                .DragDropDisabled = True
                ' Only "F" gets interactive elements, while "L" may still drop onto them.
                .Interactive = (UserAccess = "F")

                'THIS ALSO GETS POS VALUE BUT ALSO CALCULATES RIGHT EDGE WHICH IS WHY HOURS AND DRAGDROPDISABLED HAVE TO BE SET ABOVE
                Dim sglPos As Decimal
                ' Pos is the fraction of the work day elapsed at pickup. For example, a 9-hour day
                ' starting at 08:00 with pickup at 10:15 gives 2.25 / 9 = 0.25. A zero-hour day,
                ' or a result outside 0 to 1, gives 0.
                If wk.Hours = 0 Then
                    sglPos = 0
                Else
                    sglPos = TimeDifference(wk.StartTime, rDataRow("DateTimePickup"), True).TotalHours / wk.Hours
                    If (sglPos < 0 Or sglPos > 1) Then sglPos = 0
                End If
                .Pos = sglPos
                .Completed = ToBool(rDataRow("IsCompleted"))
                '
                .FixedHours = True
                .HideNotesIndicator = False
                ' Non-empty sText1 and sText2 replace the job number and customer.
                .Text1 = IIf(sText1 <> "", sText1, ToStr(rDataRow("JobNum")))
                .Text2 = IIf(sText2 <> "", sText2, ToStr(rDataRow("Customer")))
                '
                Dim i As Byte
                ' Each of the two flag slots is filled only when its joined label is non-empty,
                ' reading the F1/F2 aliases and the Flag1/Flag2 columns.
                For i = 1 To 2
                    If ToStr(rDataRow("F" & i & "Label")) <> "" Then
                        .FlagID(i) = ToLng(rDataRow("Flag" & i & "ID"))
                        .FlagColor(i) = PBFunc.GetFlagColour(ToStr(rDataRow("F" & i & "Color")))
                        .FlagText(i) = ToStr(rDataRow("F" & i & "Label"))
                        .FlagDateTime(i) = ToDate(rDataRow("Flag" & i & "DateTime"))
                    End If
                Next
                .BaseColor = base
                .AutoRefresh = True
            End With

        End If
        CreateLoanCarTaskElement = oTask
        '
PROC_EXIT:
        Exit Function
PROC_ERR:
        ShowError(Err, "CreateTaskElement")
        Resume PROC_EXIT
    End Function
    '
    Public Function GetTaskColour(lTaskID As Long) As Color
        If TaskColours.ContainsKey(lTaskID) Then
            GetTaskColour = TaskColours(lTaskID)
        Else
            GetTaskColour = Color.Silver 'THIS IS THE UNAVAILABLE TASK
        End If
    End Function
    '
    Public Function GetTaskLabel(lTaskID As Long) As String
        If TaskLabels.ContainsKey(lTaskID) Then
            GetTaskLabel = TaskLabels(lTaskID)
        Else
            GetTaskLabel = "Unavailable"
        End If
    End Function
    '
    Public Sub SetTaskInfo(ByRef oSourceTask As PPControls.TaskElement)
        On Error Resume Next
        '
        With LCB.SelectedTaskElement
            Dim f As fLoanCarBoard = fLoanCarBoard 'TO SHORTEN CALLS
            Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "LoanCarsBoard", "ID=" & SelectedTaskElement.ID))
            f.lblInfoPickup.Text = ToDateStr(r("DateTimePickup"), "dddd, dd MMM yyyy h:mm tt")
            f.lblInfoReturn.Text = ToDateStr(r("DateTimeReturn"), "dddd, dd MMM yyyy h:mm tt")
            ' The panel tag is reset to 0 and holds the job ID only after that job's row is found.
            f.panInfoMid.Tag = 0
            If SelectedTaskElement.JobID > 0 Then
                r = DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "ID=" & SelectedTaskElement.JobID))
                If Not r Is Nothing Then
                    Dim sVehicle As String = ToStr(r("Vehicle")) & " " & ToStr(r("Model")) & " " & ToStr(r("Badge"))
                    Dim sColour As String = ToStr(r("Colour"))
                    ' Fast-track jobs get a translated "FT" suffix in brackets.
                    f.lblInfoJobNum.Text = ToStr(r("JobNum")) & IIf(ToBool(r("IsFastTrack")), " (" & Translate("FT") & ")", "")
                    f.lblInfoCustomer.Text = ToStr(r("Customer"))
                    f.lblInfoVehicle.Text = sVehicle & "  (" & sColour & ")"
                    f.lblInfoRego.Text = ToStr(r("Rego"))
                    ' The charge shows with the currency prefix only when it is above zero;
                    ' otherwise a dash.
                    f.lblInfoCharge.Text = IIf(ToDec(r("CustomerCharge")) > 0, Currency & ToCur(r("CustomerCharge")), "-")
                    f.panInfoMid.Tag = SelectedTaskElement.JobID
                End If
            End If
            'FLAGS
            If .FlagText(1) <> "" Then
                f.picFlagTop.BackColor = .FlagColor(1)
                f.lblFlagTopLabel.Text = .FlagText(1)
                f.lblFlagTopDT.Text = ToDateStr(.FlagDateTime(1), DTShort2 & " h:mm tt")
            End If
            If .FlagText(2) <> "" Then
                f.picFlagBottom.BackColor = .FlagColor(2)
                f.lblFlagBottomLabel.Text = .FlagText(2)
                f.lblFlagBottomDT.Text = ToDateStr(.FlagDateTime(2), DTShort2 & " h:mm tt")
            End If
            'NOTES
            f.lblInfoNotes.Text = .Notes
        End With
    End Sub
    '
    Public Function ValidateSchedule(lLoanCarID As Long, lTaskID As Long, dtPickupDateTime As Date, dtReturnDateTime As Date,
                                     Optional lScheduleID As Long = 0, Optional dMinimumHours As Double = 0, Optional bShowMsg As Boolean = True) As Boolean
        'GET TOTAL HOURS BETWEEN PICKUP/RETURN DATETIMES
        If dMinimumHours > 0 Then
            If TimeDifference(dtPickupDateTime, dtReturnDateTime).TotalHours < dMinimumHours Then
                Msg(Translate("The booking duration cannot be less than") & " " & dMinimumHours & " " & Translate("hours"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Return False
            End If
        End If
        'CHECK WITHIN WORKING HOURS
        If Not IsInWorkingHours(dtPickupDateTime, True, IIf(lTaskID = 1, "Pickup", "Start Time"), bShowMsg) Then Return False
        If Not IsInWorkingHours(dtReturnDateTime, True, IIf(lTaskID = 1, "Return", "End Time"), bShowMsg) Then Return False
        '
        Dim sPickupDateTime As String = ToDateStr(dtPickupDateTime, "yyyy-MM-dd HH:mm:ss")
        Dim sReturnDateTime As String = ToDateStr(dtReturnDateTime, "yyyy-MM-dd HH:mm:ss")
        '
        SQLWhere = "((DateTimePickup<='" & sPickupDateTime & "' AND DateTimeReturn>'" & sPickupDateTime & "') OR " &
                   "(DateTimePickup<'" & sReturnDateTime & "' AND (DateTimePickup>='" & sPickupDateTime & "' OR DateTimeReturn>'" & sReturnDateTime & "'))) AND " &
                   "LoanCarID=" & lLoanCarID & " AND ID<>" & lScheduleID
        Dim rTBL As DataTable = DBM.OpenTable("*", "LoanCarsBoard", SQLWhere)
        If rTBL.Rows.Count > 0 Then
            If bShowMsg Then Msg(rTBL.Rows.Count & " " & Translate("scheduled item/s exist between these dates:") & vbCrLf & vbCrLf & ToDateStr(dtPickupDateTime, "dd MMM yyyy, h:mm:ss tt") & vbCrLf & ToDateStr(dtReturnDateTime, "dd MMM yyyy, h:mm:ss tt"), "", MsgIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Lists up to 100 matching bookings, latest pickup first, as clickable tiles in the search
    ''' panel.
    ''' </summary>
    Public Sub SearchBoard(sSearchQuery As String)
        On Error GoTo PROC_ERR
        '
        SQLWhere = GetJobSearchQuery("Any Field", sSearchQuery,, , "J.")
        SQLSelect = "TOP 100 B.*,J.JobNum,J.Customer,J.Rego,(ISNULL(J.Vehicle,'')+' '+ISNULL(J.Model,'')) [Vehicle]"
        Dim rTBL As DataTable = DBM.OpenTable(SQLSelect, "LoanCarsBoard [B] LEFT JOIN Jobs [J] ON B.JobID=J.ID", SQLWhere, "B.DateTimePickup DESC")
        '
        With BririFen.fLoanCarBoard
            '
            Dim o As SearchTile
            ' Shows the waiting status and disposes of the previous tiles before any new tiles are
            ' added.
            ClearSearchResults(Translate("Searching, please wait"))
            If rTBL.Rows.Count > 0 Then
                Dim bg As Color = White
                ' Rows are added last to first. With DockStyle.Top each new tile docks above the
                ' earlier ones, so the latest pickup ends up at the top.
                For i = rTBL.Rows.Count - 1 To 0 Step -1
                    Dim r As DataRow = rTBL.Rows(i)
                    o = New SearchTile
                    o.ID = ToLng(r("ID"))
                    o.JobNum = ToStr(r("JobNum"))
                    o.Customer = ToStr(r("Customer"))
                    o.Rego = ToStr(r("Rego"))
                    o.Vehicle = ToStr(r("Vehicle"))
                    o.HideTaskCount = True
                    ' The background starts as White and flips before each tile, so tiles
                    ' alternate WhiteSmoke, White, and so on.
                    bg = IIf(bg = White, WhiteSmoke, White)
                    o.BackColor = bg
                    o.HighlightBackColour = COLOR_LIGHTGREEN
                    o.Dock = System.Windows.Forms.DockStyle.Top
                    o.Padding = New Padding(0, 1, 0, 1)
                    AddHandler o.TileClicked, AddressOf .SearchTile_Click
                    .panSearchResults.Controls.Add(o)
                Next
                ' Exactly 100 rows is treated as hitting the TOP 100 cap.
                If rTBL.Rows.Count = 100 Then
                    .lblSearchStatus.Text = Translate("Showing maximum 100 records")
                Else
                    .lblSearchStatus.Text = rTBL.Rows.Count & " " & Translate("results")
                End If
                .panSearchResults.Visible = True
            Else
                .lblSearchStatus.Text = Translate("No search results")
            End If
        End With
        '
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ShowError(Err, "SearchBoard")
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' With status text, the label is shown and the UI is pumped so the text paints at once;
    ''' without it, the label is hidden.
    ''' </summary>
    Public Sub ClearSearchResults(Optional sStatusText As String = "")
        On Error Resume Next
        '
        With BririFen.fLoanCarBoard
            .panSearchResults.Visible = False
            If sStatusText <> "" Then
                .lblSearchStatus.Text = sStatusText
                .lblSearchStatus.Visible = True
                Application.DoEvents()
            Else
                .lblSearchStatus.Visible = False
            End If
            ' Disposing a child removes it from the Controls collection, so the loop runs
            ' backwards to keep the remaining indexes valid.
            For i = .panSearchResults.Controls.Count - 1 To 0 Step -1
                .panSearchResults.Controls(i).Dispose()
            Next
        End With
        GC.Collect()
    End Sub
    ''' <summary>
    ''' A booking spanning days (Overhang or Overrun) is drawn as several elements, so every element
    ''' with its ID loses its border.
    ''' </summary>
    Public Sub DeselectAllTasks()
        'DESELECT THE SELECTED TASK
        For Each o In LCB.SelectedTasks
            If o.Overhang Or o.Overrun Then
                For Each t In Board.GetTasksByID(o.ID)
                    t.Bordered = False
                Next
            Else
                o.Bordered = False
            End If
        Next
        LCB.SelectedTasks = New Collection
        LCB.SelectedTaskElement = Nothing
    End Sub
    ''' <summary>
    ''' Moves the board to the booking's pickup date and selects the element by sending it a
    ''' simulated left mouse-down through the form's handler, then optionally flashes it. With no
    ''' element passed, one is built from the database only to learn its date.
    ''' </summary>
    Public Sub HighlightTask(lBoardID As Long, Optional ByRef oTaskElement As TaskElement = Nothing, Optional bFlash As Boolean = True)
        'THIS IS JUST A VISUAL INDICATION SO LOOK AT EVERY CALENDAR TO ADD A BORDER
        Dim oTask As TaskElement = oTaskElement
        If oTask Is Nothing Then oTask = CreateLoanCarTaskElement(lBoardID)
        If Not oTask Is Nothing Then
            Dim trg As Collection = New Collection
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
            'HIGHLIGHT THE SELECTED TASK
            With fLoanCarBoard
                .SetDate(oTask.DayDate, , , , True)
                'LOOKING ALWAYS RETURNS 1 TASKELEMENT UNLESS IT'S AN OUTSIDER AND LOST IT'S PARENT
                trg = Board.GetTasksByID(lBoardID)
                If trg.Count > 0 Then
                    .Board_Task_MouseDown(trg(1), e)
                    If bFlash Then trg(1).Flash()
                End If
            End With

        End If
    End Sub
    ''' <summary>
    ''' The sender's Tag carries the flag ID, and 0 clears the slot; bPosition picks slot 1 or 2.
    ''' Elements change only after SetFlagTask reports a positive result, and each one reads its
    ''' flag back from the database to get the stored time.
    ''' </summary>
    Public Sub FlagTask(sender As Object, bPosition As Byte)
        Dim iFlagID As Long = ToLng(sender.Tag)
        If PBFunc.SetFlagTask(LCB.SelectedTaskElement.ID, iFlagID, bPosition, "LoanCarsBoard") > 0 Then
            Dim co As Collection = LCB.Board.GetTasksByID(LCB.SelectedTaskElement.ID)
            For Each o In co
                If iFlagID > 0 Then
                    Dim tblFlags As DataTable = DBM.OpenTable("B.Flag" & bPosition & "DateTime,F.*", "LoanCarsBoard [B] INNER JOIN LoanCarsFlags [F] ON B.Flag" & bPosition & "ID=F.ID", "B.ID=" & o.ID)
                    If tblFlags.Rows.Count = 1 Then
                        o.FlagID(bPosition) = iFlagID
                        o.FlagColor(bPosition) = PBFunc.GetFlagColour(ToStr(tblFlags.Rows(0)("Color")))
                        o.FlagText(bPosition) = ToStr(tblFlags.Rows(0)("Label"))
                        o.FlagDateTime(bPosition) = ToDate(tblFlags.Rows(0)("Flag" & bPosition & "DateTime"))
                    End If
                Else
                    o.FlagID(bPosition) = 0
                    o.FlagColor(bPosition) = Nothing
                    o.FlagText(bPosition) = ""
                    o.FlagDateTime(bPosition) = Nothing
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Toggles completion and returns the new state. The old state comes back when the user lacks
    ''' "F" or "L" access or the update touched no rows.
    ''' </summary>
    Public Function MarkAsCompleted() As Boolean
        With LCB.SelectedTaskElement
            If Not (UserAccess = "F" Or UserAccess = "L") Then Return .Completed
            Dim bComplete As Boolean = Not .Completed
            If DBM.ExecuteNonQuery("UPDATE LoanCarsBoard SET IsCompleted=" & IIf(bComplete, 1, 0) & " WHERE ID=" & .ID) > 0 Then
                ' Every element of the booking is updated, because a multi-day booking appears in
                ' several cells.
                For Each o As TaskElement In LCB.Board.GetTasksByID(.ID)
                    o.Completed = bComplete
                Next
                Return bComplete
            End If
            Return .Completed
        End With
    End Function
    ''' <summary>
    ''' Acts only on elements hosted in a RowColumn. The database row is deleted first, and the
    ''' board drops all elements with that ID only when the delete succeeds and bDoRefresh is set.
    ''' </summary>
    Public Sub RemoveTask(ByRef oTaskElement As TaskElement, Optional bShowConfirm As Boolean = True, Optional bDoRefresh As Boolean = True)
        If TypeOf (oTaskElement.Parent) Is PPControls.RowColumn Then
            ' Confirmation counts only when the clicked button equals the translated "Yes".
            Dim bDoit As Boolean = If(bShowConfirm, Msg(Translate("Are you sure you want to delete this task") & "?", , MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes"), True)
            If bDoit Then
                If DBM.DeleteRSRow("LoanCarsBoard", "ID=" & oTaskElement.ID) Then
                    If bDoRefresh Then Board.RemoveTaskByID(oTaskElement.ID)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds the three registry values read by LoadSettings.
    ''' </summary>
    Public Structure LoanCarBoardSettings

        Dim RefreshTime As Integer
        Dim ShowInfoPanel As Boolean
        Dim ShowInfoPopup As Boolean
    End Structure

End Class
