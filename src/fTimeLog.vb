' Shows a modal window that lists attendance or task time-log rows for a date range. A tab picks
' which table is read, and a drop-down menu, date pickers and previous/next buttons pick the
' range. Every reload goes through UpdateTimeLogGrid, which refreshes InvalidTable, builds the
' query for the current GridMode, fills and decorates the grid, then updates button state and the
' selected-row details. The shared Working flag is set while code changes dates or rows, so the
' change handlers skip their own reloads until the one reload that follows. Rows can be edited
' through another form or deleted, and deleting task rows recomputes the recording flags of their
' boards.
Imports XsysConverter

Public Class fTimeLog
    ''' <summary>
    ''' Re-entrancy guard: while True, the date, selection and grid-reload handlers return at once,
    ''' so a batch of programmatic changes causes at most one reload.
    ''' </summary>
    Private Working As Boolean
    Private EditMode As Boolean
    Private UserAccess As String
    Private SQLSelect As String
    Private SQLFrom As String
    Private SQLWhere As String
    Private SQLOrder As String
    ''' <summary>
    ''' The tab button currently marked selected; it decides GridMode and SelTimeLogTable in
    ''' UpdateTabSelection.
    ''' </summary>
    Private ActiveTab As PPControls.MetroButton
    ''' <summary>
    ''' Table name used for the grid query, the invalid-record query, the per-row detail lookup and
    ''' deletes; an empty value stops UpdateTimeLogGrid.
    ''' </summary>
    Private SelTimeLogTable As String
    ''' <summary>
    ''' ID of the single selected row, or 0 when none or several rows are selected; reloads pass it
    ''' so the grid can reselect that row.
    ''' </summary>
    Private SelTimeLogID As Long
    ''' <summary>
    ''' Rows of the current table that fail the validity rules, ordered by DateStart; it stays
    ''' Nothing until the first grid reload.
    ''' </summary>
    Private InvalidTable As DataTable = Nothing
    ''' <summary>
    ''' Length of the current range as returned by mCalcs; the previous/next buttons shift both ends
    ''' by this many days.
    ''' </summary>
    Private TotalDaysInRange As Integer
    Private ClickedDateRangeItem As ToolStripMenuItem
    Private ShowInvalid As Boolean
    Private GridMode As TimeLogTypes

    '***************************************************************************************************
    'ACTIONS
    '***************************************************************************************************
    Public Sub ShowForm(ByRef fOwner As Form, Optional ByVal bSwitchToTasks As Boolean = False, Optional bShowInvalid As Boolean = False)
        ' The tab is chosen before ShowDialog so that the Load handler selects it instead of
        ' falling back to Attendance.
        If bSwitchToTasks Then
            ActiveTab = butTabTasks
        Else
            ActiveTab = butTabAttendance
        End If
        ShowInvalid = bShowInvalid
        ShowDialog(fOwner)
    End Sub
    Private Sub fTimeLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Load translations
        mGlobal.Loading = True
        ' Loading is raised while translating so that handlers which check it, such as the date
        ' pickers' ValueChanged, do nothing during the text changes.
        DoTranslation(Me)
        mGlobal.Loading = False

        'Set size and location
        LoadFormPos(Me,, FormWindowState.Maximized)

        'Set any applayer security
        UserAccess = mGlobal.UA.TimeLog
        ' The Attendance tab only works for access codes L and F; other codes leave only the Tasks
        ' tab usable.
        butTabAttendance.Enabled = UserAccess = "L" Or UserAccess = "F"

        'Layout
        Me.grdTimeLog.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        'Label Text
        lblMoreThan.Text = Translate("More than {0} hours", mGlobal.InvalidLogHours)

        'Assign menu click handlers
        For Each mnuItem In popDateMenu.Items
            ' Only ToolStripMenuItem entries get click handlers; separators and other strip items
            ' are passed over.
            If TypeOf mnuItem Is System.Windows.Forms.ToolStripMenuItem Then
                Call AddDropDownItemHandler(mnuItem)
            End If
        Next

        'Load
        Working = True
        ClickedDateRangeItem = SetDateTemplateDefaults(Me, TodayMenuItem, lstDateFrom, lstDateTo)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, ClickedDateRangeItem, ClickedDateRangeItem)
        Working = False
        If ActiveTab Is Nothing Then ActiveTab = butTabAttendance
        ' Selecting the tab performs the first grid load, which also fills InvalidTable.
        Call UpdateTabSelection(ActiveTab)

        'If there are invalid records, show the form to that results
        Call butInvalidRecords_Click(Nothing, Nothing)

    End Sub

    Private Sub fTimeLog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveFormPos(Me, True)
        ' The main form refreshes its invalid-log buttons because deletes and edits here may have
        ' changed the invalid count.
        fMain.RefreshInvalidLogButtons()
    End Sub

    Private Sub fTimeLog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub butTabAttendance_Click(sender As Object, e As EventArgs) Handles butTabAttendance.Click, butTabTasks.Click
        Call UpdateTabSelection(sender)
    End Sub
    ''' <summary>
    ''' Sets GridMode, the table name and which edit/delete buttons show for the chosen tab, then
    ''' reloads the grid in that mode.
    ''' </summary>
    Private Sub UpdateTabSelection(sender As PPControls.MetroButton)

        'Deselect the other tab
        If Not ActiveTab Is Nothing Then ActiveTab.Selected = False

        'Select the current tab
        ActiveTab = sender
        ActiveTab.Selected = True

        'Add or remove fields for particular records
        If ActiveTab Is butTabAttendance Then

            ' On the Attendance tab, edit and delete are shown only for access code F; on the
            ' Tasks tab, codes L and F both get them.
            butTimeLogEdit.Visible = UserAccess = "F"
            butTimeLogDelete.Visible = UserAccess = "F"
            GridMode = TimeLogTypes.Attendance
            SelTimeLogTable = "TimeLogAttendance"
            lblRelatedHoursTitle.Text = Translate("Rostered Hours")

        Else

            butTimeLogEdit.Visible = UserAccess = "L" Or UserAccess = "F"
            butTimeLogDelete.Visible = UserAccess = "L" Or UserAccess = "F"
            GridMode = TimeLogTypes.Tasks
            SelTimeLogTable = "TimeLogTasks"
            lblRelatedHoursTitle.Text = Translate("Task Expected Hours")

        End If

        Call UpdateTimeLogGrid()

    End Sub
    Private Sub UpdateInvalidTimeLogTable()
        ' A row is invalid when its end date is before its start date, when its Hours exceed
        ' InvalidLogHours, or when it is still open and began more than InvalidLogHours hours
        ' before now. With a limit of 12, an open log started 13 hours ago counts as invalid.
        Dim sWhere As String = "(DateEnd<DateStart) OR ([Hours]>" & InvalidLogHours & ") OR (DateEnd IS NULL AND DATEDIFF(HOUR,DateTimeStart,'" & cConverter.ToDateStr(Now()) & "')>" & InvalidLogHours & ")"
        InvalidTable = DBM.OpenTable("*", SelTimeLogTable, sWhere, "DateStart")
    End Sub
    ''' <summary>
    ''' Narrows the date range to the span of the invalid rows and reloads the grid showing only
    ''' those rows.
    ''' </summary>
    Private Sub butInvalidRecords_Click(sender As Object, e As EventArgs) Handles butInvalidRecords.Click

        'Working?
        If Working Then Exit Sub

        'If there are no invalid records, set the invalid table to nothing to force the update
        If InvalidTable Is Nothing Then
            butInvalidRecords.Visible = False
            lblInvalidRecords.Visible = False
            Exit Sub
        End If

        'Use the first and last dates of the invalid records as the range
        If InvalidTable.Rows.Count > 0 Then

            'Get range
            Dim dDateFrom As Date = cConverter.ToDate(InvalidTable.Rows(0).Item("DateStart"), "yyyy-MM-dd")
            ' The rows are in DateStart order, so the range runs from the earliest to the latest.
            Dim dDateTo As Date = cConverter.ToDate(InvalidTable.Rows(InvalidTable.Rows.Count - 1).Item("DateStart"), "yyyy-MM-dd")

            'Set the range
            Working = True
            ' Working is True while the pickers and menu are set, so neither the ValueChanged
            ' handlers nor DateMenuItem_Click reload; the single reload comes just below.
            lstDateFrom.Value = dDateFrom
            lstDateTo.Value = dDateTo
            ' Passing the specified-range item marks the range as custom on the date-range button.
            DateMenuItem_Click(SpecifiedDateRangeMenuItem, Nothing)
            Working = False

            'Load the grid
            UpdateTimeLogGrid(SelTimeLogID, True)

        End If

    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current tab and dates, restoring the previous sort and, when
    ''' lSelTimeLogID is non-zero, the selected row. With bShowInvalid, only the IDs in InvalidTable
    ''' are shown, whatever the date range.
    ''' </summary>
    Private Sub UpdateTimeLogGrid(Optional ByVal lSelTimeLogID As Long = 0, Optional bShowInvalid As Boolean = False)

        'Do nothing if either no task or type are selected, nor if working
        If Working Or GridMode = TimeLogTypes.None Or SelTimeLogTable = "" Then Exit Sub
        ' A reversed range loads nothing and leaves the grid as it was.
        If lstDateFrom.Value > lstDateTo.Value Then Exit Sub

        'Get the from and to dates
        Dim sDateFrom As String = cConverter.ToDateStr(lstDateFrom.Value)
        Dim sDateTo As String = cConverter.ToDateStr(lstDateTo.Value)

        'Update
        SaveDateTemplate(Me, lstDateFrom, lstDateTo, ClickedDateRangeItem)

        'Set the total days in range
        TotalDaysInRange = mCalcs.GetTotalDaysInRange(lstDateFrom.Value, lstDateTo.Value)
        lblTotalDaysInRange.Text = Translate("Total days in range:") & " " & TotalDaysInRange

        'Set the workings days in range
        lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & mCalcs.GetWorkingDaysInRange(lstDateFrom.Value, lstDateTo.Value)

        'Store the current sort column and order
        Dim nSortColumnIndex As Integer = -1
        Dim eSortOrder As SortOrder = SortOrder.Ascending
        If Not grdTimeLog.SortedColumn Is Nothing Then
            nSortColumnIndex = grdTimeLog.SortedColumn.Index
            eSortOrder = grdTimeLog.SortOrder
        End If

        'Update the invalid table
        Dim dtGrid As DataTable = Nothing
        ' InvalidTable is refreshed on every reload, so the invalid count and the invalid-only
        ' view follow the current table.
        Call UpdateInvalidTimeLogTable()

        'Set the show invalid records property
        If bShowInvalid And InvalidTable.Rows.Count = 0 Then bShowInvalid = False
        ShowInvalid = bShowInvalid

        'Update
        If TimeLogEnabled Then

            'Set the grid SQL
            If GridMode = TimeLogTypes.Attendance Then

                ' The Note column is the first attendance note for the same employee on the row's
                ' start date; it is hidden and only feeds the note icon.
                SQLSelect = "TLA.ID,E.Label AS [Employee],D.Label AS [Department],DateTimeStart AS [Actual In],RoundedDateTimeStart AS [Rounded In],DateTimeEnd AS [Actual Out],RoundedDateTimeEnd AS [Rounded Out],Hours,RoundedHours [Rounded Hours],DATEDIFF(day,DateStart,DateEnd) AS [Days],IsImported AS [Imported],E.ID [EmployeeID],(SELECT TOP 1 AN.Note FROM AttendanceNotes [AN] WHERE AN.EmployeeID=E.ID AND AN.DateEntry=TLA.DateStart) [Note]"
                If ShowInvalid Then
                    SQLWhere = "TLA.ID In (" & mGlobal.StringFromColumn(InvalidTable, "ID", ",") & ")"
                Else
                    ' Attendance rows are matched by start date only, so a shift that starts the
                    ' day before the range and ends inside it is not listed.
                    SQLWhere = "(DateStart>='" & sDateFrom & "' AND DateStart<='" & sDateTo & "')"
                End If

                SQLFrom = SelTimeLogTable & " TLA LEFT JOIN Employees E ON E.ID=TLA.EmployeeID LEFT JOIN Departments D ON D.ID=E.DeptID"
                SQLOrder = "E.Label,DateTimeStart"

            ElseIf GridMode = TimeLogTypes.Tasks Then

                ' Task colour and label come from the sub-task when there is one, otherwise from
                ' the non-chargeable task.
                SQLSelect = "TLT.ID,ST.ID AS [SubTaskID],COALESCE(ST.Color,NCT.Color) AS [Color],COALESCE(ST.Label,NCT.Label) AS [Task],TLT.Description,E.Label AS [Employee],D.Label AS [Department],DateStart AS [Clocked On],DateEnd AS [Clocked Off],DateTimeStart AS [On Time],DateTimeEnd AS [Off Time],Hours,Minutes,DATEDIFF(day,DateStart,DateEnd) AS [Days],B.ExpectedHours"
                If ShowInvalid Then
                    SQLWhere = "TLT.ID IN (" & mGlobal.StringFromColumn(InvalidTable, "ID", ",") & ")"
                Else
                    ' Task rows match when either the start or the end date falls in the range. A
                    ' log running from two days before the range into its first day is listed.
                    SQLWhere = "(DateStart>='" & sDateFrom & "' AND DateStart<='" & sDateTo & "') OR (DateEnd>='" & sDateFrom & "' AND DateEnd<='" & sDateTo & "')"
                End If
                SQLFrom = SelTimeLogTable & " TLT LEFT JOIN Employees E ON E.ID=TLT.EmployeeID LEFT JOIN Departments D ON D.ID=E.DeptID LEFT OUTER JOIN SubTasks ST ON TLT.SubTaskID=ST.ID LEFT OUTER JOIN NCTasks NCT ON TLT.TaskID=NCT.ID LEFT JOIN Board B ON TLT.BoardID=B.ID"

                SQLOrder = "DateTimeStart"

            End If

            'Get the data
            dtGrid = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, SQLOrder)
            ' The grid is bound by the ID column, which is how lSelTimeLogID picks the row to
            ' reselect.
            LoadDataGrid(grdTimeLog, dtGrid, True, nSortColumnIndex, eSortOrder, "ID", lSelTimeLogID)

            'Format the grid
            With grdTimeLog.Columns
                ' The extra columns are added only when the query returned columns; each reload
                ' recreates them from a fresh binding.
                If .Count > 0 Then
                    Dim colNew As DataGridViewImageColumn
                    colNew = New DataGridViewImageColumn(False)
                    colNew.Name = "Status"
                    colNew.DefaultCellStyle.NullValue = Nothing
                    colNew.CellTemplate = New DataGridViewImageCell(False)
                    colNew.SortMode = DataGridViewColumnSortMode.Programmatic
                    If GridMode = TimeLogTypes.Attendance Then
                        ' The Status icon column is inserted at the position Actual In currently
                        ' has, so it appears just before the first time column.
                        .Insert(.Item("Actual In").DisplayIndex, colNew)
                        colNew = New DataGridViewImageColumn(False)
                        colNew.Name = "NoteIcon"
                        colNew.DefaultCellStyle.NullValue = Nothing
                        colNew.SortMode = DataGridViewColumnSortMode.Programmatic
                        ' The note icon column goes just after Imported. Clicks on it open the
                        ' note editor in grdTimeLog_CellClick.
                        .Insert(.Item("Imported").DisplayIndex + 1, colNew)
                    ElseIf GridMode = TimeLogTypes.Tasks Then
                        .Insert(.Item("Clocked On").DisplayIndex, colNew)
                    End If
                    FormatColumn(.Item("Status"), 25)
                    If GridMode = TimeLogTypes.Attendance Then
                        FormatColumn(.Item("NoteIcon"), 25)
                        FormatColumn(.Item("Actual In"), 100, mGlobal.DTShortNoYear & " h:mm tt", , , Translate("Actual In"))
                        FormatColumn(.Item("Rounded In"), 75, "h:mm tt", , , Translate("Rounded In"))
                        FormatColumn(.Item("Actual Out"), 100, mGlobal.DTShortNoYear & " h:mm tt", , , Translate("Actual Out"))
                        FormatColumn(.Item("Rounded Out"), 75, "h:mm tt", , , Translate("Rounded Out"))
                        FormatColumn(.Item("Hours"), 60, , , , Translate("Hours"))
                        FormatColumn(.Item("Rounded Hours"), 60, , , , Translate("Rounded Hours"))
                        FormatColumn(.Item("Imported"), , , , , Translate("Imported"))
                        .Item("Note").Visible = False
                        .Item("EmployeeID").Visible = False
                    ElseIf GridMode = TimeLogTypes.Tasks Then
                        FormatColumn(.Item("Clocked On"), 95, , , , Translate("Clocked On"))
                        FormatColumn(.Item("Clocked Off"), 95, , , , Translate("Clocked Off"))
                        FormatColumn(.Item("On Time"), 80, "h:mm tt", , , Translate("On Time"))
                        FormatColumn(.Item("Off Time"), 80, "h:mm tt", , , Translate("Off Time"))
                        FormatColumn(.Item("Hours"), 60, , , , Translate("Hours"))
                        FormatColumn(.Item("Minutes"), 60, , , , Translate("Minutes"))
                        ' An unbound Colour column is added to show each task's colour as a cell
                        ' background. It is placed at the hidden Color column's display position,
                        ' and UpdateIconsAndColors fills it.
                        .Add("Colour", "")
                        FormatColumn(.Item("Colour"), 25, , , .Item("Color").DisplayIndex, "")
                        FormatColumn(.Item("Task"), , , , , Translate("Task"))
                        FormatColumn(.Item("Description"), 90, , , , Translate("Description"))
                        .Item("SubTaskID").Visible = False
                        .Item("Color").Visible = False
                        .Item("ExpectedHours").Visible = False
                    End If
                    ' Days is fetched but hidden in both modes.
                    .Item("Days").Visible = False
                    Call UpdateIconsAndColors()
                End If
            End With

        End If

        'Set the state of some controls
        Call SetTimeLogState(False)

        'Update the selection
        Call UpdateTimeLogSelection()

    End Sub

    ''' <summary>
    ''' Gives each row a status icon and row shading from its hours, fills the task colour swatch,
    ''' and sets note icons; it runs after each load and each sort.
    ''' </summary>
    Private Sub UpdateIconsAndColors()

        'Use the validity status to set the color of the grid row
        If grdTimeLog.Columns.Contains("Status") Then

            'Declarations
            Dim dHours As Double
            Dim sKey As String
            Dim cColour As Color
            Dim nField As Integer

            'Loop through each row
            For Each grdRow As DataGridViewRow In grdTimeLog.Rows

                'Get the number of hours
                If grdRow.Cells(IIf(GridMode = TimeLogTypes.Attendance, "Actual Out", "Clocked Off")).FormattedValue = "" Then
                    dHours = 0
                Else
                    dHours = cConverter.ToDbl(grdRow.Cells("Hours").Value)
                End If

                'Get the state
                If dHours = 0 Then
                    grdRow.Cells("Status").Value = My.Resources.record
                    cColour = lblLegendClockedOn.BackColor
                ElseIf dHours > InvalidLogHours Then
                    grdRow.Cells("Status").Value = My.Resources.warning
                    cColour = lblLegendInvalid.BackColor
                Else
                    cColour = Color.Transparent
                End If

                'Set the background color of each cell
                For nField = grdTimeLog.Columns("Status").DisplayIndex To grdTimeLog.Columns(IIf(GridMode = TimeLogTypes.Attendance, "Rounded Hours", "Hours")).DisplayIndex
                    If cColour <> Color.Transparent Then
                        grdRow.Cells(nField).Style.BackColor = cColour
                        grdRow.Cells(nField).Style.SelectionBackColor = cColour
                        grdRow.Cells(nField).Style.SelectionForeColor = Color.Black
                    End If
                Next

                'Color indicator, only for tasks
                If GridMode = TimeLogTypes.Tasks Then
                    With grdRow.Cells("Colour")
                        .Style.SelectionBackColor = Color.Transparent
                        sKey = cConverter.ToStr(grdRow.Cells("Color").Value)
                        ' Empty, Nothing and Transparent values are skipped. Other values go
                        ' through ColorTranslator.FromHtml, which accepts hex strings and named
                        ' colours.
                        If sKey <> "" And sKey <> "Nothing" And sKey <> "Transparent" Then
                            cColour = System.Drawing.ColorTranslator.FromHtml(sKey)
                            .Style.BackColor = cColour
                            .Style.SelectionBackColor = cColour
                        End If
                    End With
                End If

            Next

        End If

        'Set the icons for notes
        If grdTimeLog.Columns.Contains("NoteIcon") Then
            ' Rows with a note get the note icon and the note text as tooltip; rows without one
            ' get the disabled icon, which stays clickable for adding a note.
            For Each row As DataGridViewRow In grdTimeLog.Rows
                If cConverter.ToStr(row.Cells("Note").Value) <> "" Then
                    row.Cells("NoteIcon").Value = My.Resources.notes
                    row.Cells("NoteIcon").ToolTipText = cConverter.ToStr(row.Cells("Note").Value)
                Else
                    row.Cells("NoteIcon").Value = My.Resources.notes_disabled
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Switches controls between browsing and edit mode and refreshes the invalid notice.
    ''' InvalidTable must already be loaded, since its row count is read without a null check.
    ''' </summary>
    Private Sub SetTimeLogState(bEditMode As Boolean)

        'Update
        EditMode = bEditMode

        'Disable everything not needed for editing
        panFind.Enabled = Not bEditMode
        grdTimeLog.Enabled = Not bEditMode
        butTimeLogEdit.Enabled = Not bEditMode
        butTimeLogDelete.Enabled = Not bEditMode

        'Set invalid records notice
        butInvalidRecords.Visible = InvalidTable.Rows.Count > 0
        lblInvalidRecords.Visible = InvalidTable.Rows.Count > 0
        If InvalidTable.Rows.Count > 0 Then lblInvalidRecords.Text = InvalidTable.Rows.Count & " " & Translate("invalid records")

        'Set the interface state
        Working = True
        If Not bEditMode Then
            ' Edit needs exactly one selected row; delete needs at least one.
            butTimeLogEdit.Enabled = grdTimeLog.SelectedRows.Count = 1
            butTimeLogDelete.Enabled = grdTimeLog.SelectedRows.Count > 0
        End If
        Working = False

    End Sub
    ''' <summary>
    ''' Sets SelTimeLogID and the edit/delete buttons from the grid selection, and for a single row
    ''' fills the related-hours label from the database.
    ''' </summary>
    Private Sub UpdateTimeLogSelection()

        'Exit if we are loading or not working
        If mGlobal.Loading Or Working Then Exit Sub

        'Set the selected task
        SelTimeLogID = 0

        'Is one license selected
        Dim bSingle As Boolean = grdTimeLog.SelectedRows.Count = 1
        butTimeLogEdit.Enabled = bSingle
        butTimeLogDelete.Enabled = grdTimeLog.SelectedRows.Count > 0

        'Set the task id
        If bSingle Then

            Dim grdRow As DataGridViewRow = grdTimeLog.SelectedRows(0)
            SelTimeLogID = cConverter.ToLng(grdRow.Cells("ID").Value)

            'Get the task data
            Dim dict As Dictionary(Of String, String) = New Dictionary(Of String, String)
            ' The full table row is read by ID because the grid lacks fields such as EmployeeID in
            ' Tasks mode and the raw DateStart.
            dict = mGlobal.DictionaryFromRSRow(DBM.OpenTable("*", SelTimeLogTable, "ID=" & SelTimeLogID))

            'Get the rostered hours
            Dim lEmployeeID As Long = cConverter.ToLng(dict.Item("EmployeeID"))
            If GridMode = TimeLogTypes.Attendance Then
                Dim workingHours As ClientWorkDay
                ' For attendance, the label shows the employee's rostered start, end and hours for
                ' that row's start date, or "-" on a non-working day.
                workingHours = mCalcs.GetEmployeeWorkHours(lEmployeeID, cConverter.ToDate(dict.Item("DateStart")))
                If workingHours.WorkingDay Then
                    lblRelatedHours.Text = workingHours.DayKeyLocale & "  " & cConverter.ToDateStr(workingHours.StartTime, "H:mm") & " - " & cConverter.ToDateStr(workingHours.EndTime, "H:mm") & "  (" & cConverter.ToDec(workingHours.Hours, 2) & " " & Translate("hrs") & ")"
                Else
                    lblRelatedHours.Text = "-"
                End If
            ElseIf GridMode = TimeLogTypes.Tasks Then
                ' For tasks, the expected hours come from the hidden ExpectedHours grid column,
                ' which holds the joined board value.
                Dim dExpectedHours As Decimal = cConverter.ToDec(grdRow.Cells("ExpectedHours").Value)
                lblRelatedHours.Text = cConverter.ToCur(dExpectedHours) & " " & Translate("hrs")
            End If


        End If

    End Sub
    Private Sub grdTimeLog_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTimeLog.CellDoubleClick
        ' Double-click edits only when the edit button is both visible and enabled, so the access
        ' rules of the current tab still apply.
        If butTimeLogEdit.Enabled And butTimeLogEdit.Visible Then butTimeLogEdit_Click(sender, e)
    End Sub
    Private Sub grdTimeLog_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTimeLog.CellClick

        'Check to see if the user clickde on the attendance log notes column
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            If grdTimeLog.Columns.Contains("NoteIcon") Then
                If e.ColumnIndex = sender.Columns("NoteIcon").Index Then
                    ' The note is keyed to the day of the Actual In time, matching the query's
                    ' note lookup by the row's start date.
                    Dim sDateEntry As String = cConverter.ToDateStr(grdTimeLog.Rows(e.RowIndex).Cells("Actual In").Value, "yyyy-MM-dd")
                    ' The grid reloads only when the note helper returns True, keeping the same
                    ' row selected.
                    If AttendanceNoteCellClick(sender, e, Me, sDateEntry) Then
                        UpdateTimeLogGrid(SelTimeLogID)
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub grdTimeLog_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdTimeLog.CellMouseEnter
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            If grdTimeLog.Columns.Contains("NoteIcon") Then
                With CType(sender, DataGridView)
                    If e.ColumnIndex = .Columns("NoteIcon").Index Then
                        .Cursor = Cursors.Hand
                    End If
                End With
            End If
        End If
    End Sub
    Private Sub grdTimeLog_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grdTimeLog.CellMouseLeave
        ' The cursor is reset on leaving any cell, undoing the hand cursor set over note icons.
        sender.Cursor = Cursors.Default
    End Sub

    Private Sub grdTimeLog_KeyDown(sender As Object, e As KeyEventArgs) Handles grdTimeLog.KeyDown

        If e.KeyCode = Keys.Delete Then
            ' Delete and Enter follow the same visibility and enabled checks as the buttons they
            ' trigger.
            If butTimeLogDelete.Enabled And butTimeLogDelete.Visible Then
                butTimeLogDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butTimeLogEdit.Enabled And butTimeLogEdit.Visible Then
                butTimeLogEdit_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub grdTimeLog_SelectionChanged(sender As Object, e As EventArgs) Handles grdTimeLog.SelectionChanged
        Call UpdateTimeLogSelection()
    End Sub
    Private Sub grdTimeLog_Sorted(sender As Object, e As EventArgs) Handles grdTimeLog.Sorted
        ' Sorting reorders the rows, so icons and shading are applied again for the new order.
        Call UpdateIconsAndColors()
    End Sub
    ''' <summary>
    ''' Deletes all selected rows from the current table, refreshes the recording flags of affected
    ''' boards for task logs, and removes the rows from the grid without reloading it.
    ''' </summary>
    Private Sub butTimeLogDelete_Click(sender As Object, e As EventArgs) Handles butTimeLogDelete.Click

        Dim sRowIDs As String = mGrid.SelRowsText(grdTimeLog, "ID", ",")
        ' The boards of the selected task logs are read before the delete, so their flags can be
        ' recomputed after it. Non-chargeable task logs have no board.
        Dim sBoardIDs As String = ""
        ' The board IDs are collected as a comma list, for example "4,9", and only rows with
        ' BoardID above zero contribute.
        If GridMode = TimeLogTypes.Tasks Then sBoardIDs = mGlobal.StringFromColumn(DBM.OpenTable("BoardID", SelTimeLogTable, "ID IN (" & sRowIDs & ") AND BoardID>0"), "BoardID", ",")
        If DBM.DeleteRSRow(SelTimeLogTable, "ID IN (" & sRowIDs & ")") Then
            'Update task count
            If GridMode = TimeLogTypes.Tasks And sBoardIDs <> "" Then
                ' IsRecording becomes '1' when the board still has a task log without an end time;
                ' IsRecorded becomes '1' when it has any task log left.
                DBM.ExecuteNonQuery("UPDATE Board SET IsRecording=(CASE WHEN (SELECT COUNT(*) From TimeLogTasks WHERE BoardID=Board.ID AND DateTimeEnd IS NULL)>0 THEN '1' ELSE '0' END) WHERE ID IN (" & sBoardIDs & ")")
                DBM.ExecuteNonQuery("UPDATE Board SET IsRecorded=(CASE WHEN (SELECT COUNT(*) FROM TimeLogTasks WHERE BoardID=Board.ID)>0 THEN '1' ELSE '0' END) WHERE ID IN (" & sBoardIDs & ")")
            End If
            'Working
            Working = True
            ' Rows are removed from the last selected index to the first so the remaining indices
            ' stay valid. Working is cleared just before the final removal, so only that removal's
            ' SelectionChanged updates the selection state.
            For nIdx As Integer = grdTimeLog.SelectedRows.Count - 1 To 0 Step -1
                If nIdx = 0 Then Working = False
                grdTimeLog.Rows.Remove(grdTimeLog.SelectedRows.Item(nIdx))
            Next
            'Update the invalid table
            Call UpdateInvalidTimeLogTable()
            'Set the state of some controls
            Call SetTimeLogState(False)
        End If

    End Sub
    Private Sub butTimeLogEdit_Click(sender As Object, e As EventArgs) Handles butTimeLogEdit.Click

        ' The edit form returns the saved row's ID, or zero or less when nothing was saved, in
        ' which case the grid is left as it is.
        Dim lID As Long = fTimeLogEdit.Edit(GridMode, SelTimeLogID, Me)

        If lID > 0 Then
            ' The reload keeps the current invalid-only or date view and selects the edited row.
            UpdateTimeLogGrid(lID, ShowInvalid)
        End If

    End Sub

    '***************************************************************************************************
    'DATE PERIOD
    '***************************************************************************************************
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)

        ' Recurses through submenus so that only leaf items, the ones that choose a range, get the
        ' click handler.
        If oMenuItem.HasDropDownItems Then
            For Each mnuItem In oMenuItem.DropDownItems
                Call AddDropDownItemHandler(mnuItem)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If

    End Sub
    ''' <summary>
    ''' Applies the clicked range to the pickers and reloads the grid, unless a caller already set
    ''' Working; such a caller then does its own reload.
    ''' </summary>
    Private Sub DateMenuItem_Click(sender As Object, e As EventArgs)

        Dim bWorking As Boolean

        bWorking = Working
        Working = True
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, sender, ClickedDateRangeItem)
        If bWorking = False Then
            Working = False
            UpdateTimeLogGrid(SelTimeLogID)
        End If

    End Sub
    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)
    End Sub
    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles lstDateTo.ValueChanged
        If Loading Or Working Then Exit Sub
        UpdateTimeLogGrid(SelTimeLogID)
    End Sub
    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles lstDateFrom.ValueChanged
        If Loading Or Working Then Exit Sub
        ' When the To picker is disabled, the range is a single day, so To follows From.
        If lstDateTo.Enabled = False Then lstDateTo.Value = lstDateFrom.Value
        UpdateTimeLogGrid(SelTimeLogID)
    End Sub
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click
        Working = True
        ' Both ends move back by the range length. If a week gives seven days, the window moves
        ' back one full week.
        lstDateFrom.Value = lstDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(-1 * TotalDaysInRange)
        ' After a shift, the range is marked as a specified range rather than the template that
        ' was picked.
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateTimeLogGrid(SelTimeLogID)
    End Sub
    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click
        Working = True
        lstDateFrom.Value = lstDateFrom.Value.AddDays(TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(TotalDaysInRange)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateTimeLogGrid(SelTimeLogID)
    End Sub

    Private Sub grdTimeLog_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTimeLog.CellContentClick

    End Sub
End Class
