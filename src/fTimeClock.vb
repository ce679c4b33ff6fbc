' Shows a time clock for today: one grid lists each active, non-deleted, non-dock employee with a
' working day count above zero, and a second grid lists every NCTasks row with the selected
' employee's clock times for that task. Data flows in one chain. The Load handler calls
' UpdateAttendanceGrid, which calls UpdateAttendanceSelection, which calls UpdateTaskGrid, which
' calls UpdateTaskSelection. Because of this chain, any attendance refresh also rebuilds the task
' grid. The handlers share SelEmployeeID, SelTaskID, SelDate and the Working flag. Each clock
' button goes through the employee's board row when one is open, otherwise through PBFunc after an
' optional PIN check, and then rebuilds the attendance grid.
Imports PPControls
Imports XsysConverter

Public Class fTimeClock
    ''' <summary>
    ''' Set True while columns are inserted and formatted, so that SelectionChanged events raised by
    ''' those changes are ignored by both selection routines.
    ''' </summary>
    Dim Working As Boolean
    Dim EditMode As Boolean
    Dim SQLSelect As String
    Dim SQLFrom As String
    Dim SQLWhere As String
    Dim EmployeeTable As DataTable
    Dim TaskTable As DataTable
    ''' <summary>
    ''' Stays 0 unless exactly one attendance row is selected. It is concatenated straight into the
    ''' task grid SQL, so a value of 0 gives empty clock columns.
    ''' </summary>
    Dim SelEmployeeID As Long
    ''' <summary>
    ''' Kept across employee changes and passed back as lSelID, so the same task stays selected
    ''' after the task grid reloads.
    ''' </summary>
    Dim SelTaskID As Long
    ''' <summary>
    ''' Compared as a yyyy-MM-dd string against the DateStart and DateEntry columns, and refreshed
    ''' on every attendance rebuild.
    ''' </summary>
    Dim SelDate As String = cConverter.ToDateStr(Now, "yyyy-MM-dd", "", Nothing) 'Use date rather than datetime for selections to avoid conflicts upon midnight.

    Private Sub fTimeClock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fTimeClock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Loading is True during translation, so any selection events raised then exit early in
        ' UpdateAttendanceSelection and UpdateTaskSelection.
        Loading = True
        DoTranslation(Me)
        Loading = False

        LoadFormPos(Me, True, FormWindowState.Maximized)
        LoadFormSplitterPos(Me)
        UpdateAttendanceGrid()
    End Sub

    Private Sub fTimeClock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me, True)
        SaveFormSplitterPos(Me)
    End Sub

    ''' <summary>
    ''' lSelID defaults to 0 and is passed to LoadDataGrid with the key column ID. The roster
    ''' columns are picked from the weekday: "ddd" in en-AU turns a Monday into "Mon", which reads
    ''' MonHrs, MonStartTime and MonEndTime.
    ''' </summary>
    Private Sub UpdateAttendanceGrid(Optional lSelID As Long = Nothing)
        SelDate = cConverter.ToDateStr(Now, "yyyy-MM-dd", "", Nothing)
        Dim sDay As String = cConverter.ToDateStr(SelDate, "ddd", "en-AU", Nothing)
        SQLSelect = "E.ID,E.Label [Employee],E.ID [EmployeeID],"
        ' ClockedOn takes the earliest start from today's entries or from any entry still open
        ' (DateEnd NULL), so a shift begun before midnight still counts as clocked on.
        SQLSelect &= "E." & sDay & "Hrs [RosteredHrs],E." & sDay & "StartTime [RosteredOn],(SELECT MIN(DateTimeStart) FROM TimeLogAttendance [TLA] WHERE TLA.EmployeeID=E.ID AND (DateStart='" & SelDate & "' OR DateEnd IS NULL)) AS [ClockedOn],E." & sDay & "EndTime [RosteredOff],"
        ' ClockedOff is the end time of today's entry with the highest ID. It is NULL while that
        ' entry is open, and UpdateIconsAndColors reads that as clocked on.
        SQLSelect &= "(SELECT TOP 1 DateTimeEnd FROM TimeLogAttendance [TLA] WHERE TLA.EmployeeID=E.ID AND DateStart='" & SelDate & "' ORDER BY ID DESC) AS [ClockedOff],"
        ' OnTask is the label of the latest open task log, taken from the subtask label when there
        ' is one and from the NCTasks label otherwise.
        SQLSelect &= "(SELECT TOP 1 COALESCE(ST.Label,NCT.Label) FROM TimeLogTasks [TLT] LEFT OUTER JOIN SubTasks [ST] ON TLT.SubTaskID=ST.ID LEFT OUTER JOIN NCTasks [NCT] ON TLT.TaskID=NCT.ID WHERE TLT.EmployeeID=E.ID AND TLT.DateEnd IS NULL ORDER BY TLT.DateTimeStart DESC) [OnTask],"
        SQLSelect &= "(SELECT TOP 1 AN.Note FROM AttendanceNotes [AN] WHERE AN.EmployeeID=E.ID AND AN.DateEntry='" & SelDate & "') [Note]"

        EmployeeTable = DBM.OpenTable(SQLSelect, "Employees [E]", "IsDeleted=0 AND IsActive=1 AND IsDock=0 AND WorkingDays>0", "E.Label")

        Call LoadDataGrid(grdAttendance, EmployeeTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, False)

        Working = True
        With grdAttendance.Columns
            ' Columns exist only if LoadDataGrid produced them, and every .Item lookup below
            ' relies on that.
            If .Count > 0 Then
                Dim oColumn As New DataGridViewImageColumn(False)
                oColumn.Name = "Status"
                oColumn.DefaultCellStyle.NullValue = Nothing
                oColumn.CellTemplate = New DataGridViewImageCell(False)
                oColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                ' Inserting at the Employee column's DisplayIndex puts the status icon just left
                ' of the name.
                .Insert(.Item("Employee").DisplayIndex, oColumn)

                ' Only this branch creates NoteIcon, so UpdateIconsAndColors and the cell handlers
                ' check Contains("NoteIcon") before touching it.
                If UA.Management = "F" Or UA.Management = "L" Or UA.Planning = "F" Then 'Only display notes to Full users of planning or Full users of payroll
                    oColumn = New DataGridViewImageColumn(False)
                    oColumn.Name = "NoteIcon"
                    oColumn.DefaultCellStyle.NullValue = Nothing
                    oColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                    .Insert(.Item("OnTask").DisplayIndex + 1, oColumn)
                    Call FormatColumn(.Item("NoteIcon"), 25, "NONE", DataGridViewContentAlignment.NotSet, -1, "")
                End If

                Call FormatColumn(.Item("Status"), 25, "NONE", DataGridViewContentAlignment.NotSet, -1, "")
                Call FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                Call FormatColumn(.Item("RosteredOn"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Rostered On"))
                Call FormatColumn(.Item("ClockedOn"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked On"))
                Call FormatColumn(.Item("ClockedOff"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked Off"))
                Call FormatColumn(.Item("RosteredOff"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Rostered Off"))
                Call FormatColumn(.Item("OnTask"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("On Task"))
                .Item("EmployeeID").Visible = False
                .Item("RosteredHrs").Visible = False
                .Item("Note").Visible = False
                ' Runs after FormatColumn, because the clocked-on test compares FormattedValue
                ' with an empty string, and a NULL time formats as empty.
                Call UpdateIconsAndColors(grdAttendance)
            End If
        End With
        Working = False

        ' Called after Working is cleared, so the selection is handled once, against the finished
        ' grid.
        Call UpdateAttendanceSelection()
    End Sub

    ''' <summary>
    ''' Lists all NCTasks rows and counts only log entries that have no JobID and no BoardID. The
    ''' empty Colour column is a placeholder that grdTasks_CellPainting fills from the hidden Color
    ''' value.
    ''' </summary>
    Private Sub UpdateTaskGrid(Optional lSelID As Long = Nothing)
        SQLSelect = "ID,Color,'' [Colour],Label [Task],(SELECT MIN(DateTimeStart) FROM TimeLogTasks [TLT] WHERE TLT.EmployeeID=" & SelEmployeeID & " AND TLT.TaskID=NCTasks.ID AND (DateStart='" & SelDate & "' OR DateEnd IS NULL) AND TLT.JobID IS NULL AND TLT.BoardID IS NULL) AS [ClockedOn],"
        ' Same pattern as the attendance times: the latest entry by ID for today gives ClockedOff,
        ' so a NULL means that task is still running.
        SQLSelect &= "(SELECT TOP 1 DateTimeEnd FROM TimeLogTasks [TLT] WHERE TLT.EmployeeID=" & SelEmployeeID & " AND TLT.TaskID=NCTasks.ID AND DateStart='" & SelDate & "' AND TLT.JobID IS NULL AND TLT.BoardID IS NULL ORDER BY ID DESC) AS [ClockedOff]"
        TaskTable = DBM.OpenTable(SQLSelect, "NCTasks", "", "Label")

        Call LoadDataGrid(grdTasks, TaskTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, False)

        Working = True
        With grdTasks.Columns
            If .Count > 0 Then
                Dim oColumn As New DataGridViewImageColumn(False)
                oColumn.Name = "Status"
                oColumn.HeaderText = ""
                oColumn.DefaultCellStyle.NullValue = Nothing
                oColumn.CellTemplate = New DataGridViewImageCell(False)
                oColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                oColumn.Width = 25
                .Insert(.Item("Task").DisplayIndex, oColumn)

                Call FormatColumn(.Item("Colour"), 25, "NONE", DataGridViewContentAlignment.NotSet, 0, "")
                Call FormatColumn(.Item("Status"), 25, "NONE", DataGridViewContentAlignment.NotSet, -1, "")
                Call FormatColumn(.Item("Task"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Task"))
                Call FormatColumn(.Item("ClockedOn"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked On"))
                Call FormatColumn(.Item("ClockedOff"), 75, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked Off"))
                .Item("Color").Visible = False
                Call UpdateIconsAndColors(grdTasks)
            End If
        End With
        Working = False

        ' Runs once the Working flag is cleared, so the task buttons reflect the rebuilt grid.
        Call UpdateTaskSelection()
    End Sub

    ''' <summary>
    ''' A row counts as clocked on when ClockedOn shows text and ClockedOff is blank. For example,
    ''' 8:00 AM with a blank clock-off gets the record icon and a LightCoral background with black
    ''' text. Rows that are not clocked on get only the transparent icon; their existing cell styles
    ''' are not reset.
    ''' </summary>
    Private Sub UpdateIconsAndColors(ByRef oGrid As DataGridView) 'Colours the backcolor of status cell and sets icon
        If oGrid.Columns.Contains("Status") Then
            For Each dr As DataGridViewRow In oGrid.Rows
                Dim bClockedOn As Boolean = (dr.Cells("ClockedOn").FormattedValue <> "" And dr.Cells("ClockedOff").FormattedValue = "")
                Dim oColor As Color
                If bClockedOn Then
                    dr.Cells("Status").Value = My.Resources.record
                    oColor = Color.LightCoral
                Else
                    dr.Cells("Status").Value = My.Resources.transparent
                    oColor = Color.Transparent
                End If
                ' Colours the Status cell and the cell at the next collection index, not the next
                ' display position.
                For i As Integer = oGrid.Columns("Status").Index To oGrid.Columns("Status").Index + 1 'Only apply colouring to status cell and the next cell
                    If oColor <> Color.Transparent Then
                        dr.Cells(i).Style.BackColor = oColor
                        If bClockedOn Then dr.Cells(i).Style.ForeColor = Color.Black
                    End If
                Next
            Next
        End If
        If oGrid.Columns.Contains("NoteIcon") Then
            For Each dr As DataGridViewRow In oGrid.Rows
                ' The hidden Note column supplies both the icon choice and the tooltip text.
                If cConverter.ToStr(dr.Cells("Note").Value) <> "" Then
                    dr.Cells("NoteIcon").Value = My.Resources.notes
                    dr.Cells("NoteIcon").ToolTipText = cConverter.ToStr(dr.Cells("Note").Value)
                Else
                    dr.Cells("NoteIcon").Value = My.Resources.notes_disabled
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the task grid's source and columns before every rebuild, so UpdateTaskGrid starts
    ''' from empty columns and inserts its Status column afresh.
    ''' </summary>
    Private Sub UpdateAttendanceSelection()
        If Loading Or Working Then Exit Sub

        Dim iSelected As Integer

        Dim colAdditionalInfo As New Dictionary(Of String, String)
        ' Reset first, so that no selection or a multiple selection leaves the task SQL matching
        ' no employee.
        SelEmployeeID = 0
        grdTasks.DataSource = Nothing
        grdTasks.Columns.Clear()
        iSelected = grdAttendance.SelectedRows.Count
        If iSelected = 1 Then 'We only do anything if employee and 1 row is selected
            Dim row As DataGridViewRow = grdAttendance.SelectedRows(0)
            SelEmployeeID = cConverter.ToLng(row.Cells("ID").Value)
            Dim bClockedOn As Boolean = cConverter.ToBool(row.Cells("ClockedOn").FormattedValue <> "" And row.Cells("ClockedOff").FormattedValue = "")
            ' Clock On is enabled exactly when the employee is not clocked on, and Clock Off is
            ' always its opposite.
            butClockOnAttendance.Enabled = Not bClockedOn
            butClockOffAttendance.Enabled = Not butClockOnAttendance.Enabled
        Else
            'Disable buttons
            butClockOnAttendance.Enabled = False
            butClockOffAttendance.Enabled = False
        End If

        ' Runs even with nothing selected. The tasks still list, but UpdateTaskSelection then
        ' disables both task buttons because SelEmployeeID is 0.
        UpdateTaskGrid(SelTaskID)
    End Sub

    Private Sub UpdateTaskSelection()
        If Loading Or Working Then Exit Sub

        Dim iSelected As Integer

        Dim colAdditionalInfo As New Dictionary(Of String, String)
        iSelected = grdTasks.SelectedRows.Count
        ' Requires an employee as well, so no task can be clocked without one.
        If iSelected = 1 And SelEmployeeID > 0 Then 'We only do anything if 1 row is selected
            Dim row As DataGridViewRow = grdTasks.SelectedRows(0)
            SelTaskID = cConverter.ToLng(row.Cells("ID").Value)
            Dim bClockedOn As Boolean = cConverter.ToBool(row.Cells("ClockedOn").FormattedValue <> "" And row.Cells("ClockedOff").FormattedValue = "")
            butClockOnTask.Enabled = Not bClockedOn
            butClockOffTask.Enabled = Not butClockOnTask.Enabled
        Else
            'Disable buttons
            butClockOnTask.Enabled = False
            butClockOffTask.Enabled = False
        End If
    End Sub

    Private Sub grdAttendance_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAttendance.CellClick
        ' A header click reports index -1 and is ignored.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            Dim dgv As DataGridView = sender
            If dgv.Columns.Contains("NoteIcon") Then
                If e.ColumnIndex = dgv.Columns("NoteIcon").Index Then
                    ' SelDate is passed so the note applies to the same date the grid was built
                    ' for.
                    Call AttendanceNoteCellClick(dgv, e, Me, SelDate)
                End If
            End If
        End If
    End Sub

    Private Sub grdAttendance_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdAttendance.CellMouseEnter
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            Dim dgv As DataGridView = sender
            If dgv.Columns.Contains("NoteIcon") Then
                If e.ColumnIndex = dgv.Columns("NoteIcon").Index Then
                    dgv.Cursor = Cursors.Hand
                End If
            End If
        End If
    End Sub

    Private Sub grdAttendance_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grdAttendance.CellMouseLeave
        ' Resets on leaving any cell, which undoes the hand cursor set on entering a NoteIcon
        ' cell.
        sender.Cursor = Cursors.Default
    End Sub

    Private Sub grdAttendance_SelectionChanged(sender As Object, e As EventArgs) Handles grdAttendance.SelectionChanged
        Call UpdateAttendanceSelection()
    End Sub

    Private Sub grdTasks_SelectionChanged(sender As Object, e As EventArgs) Handles grdTasks.SelectionChanged
        Call UpdateTaskSelection()
    End Sub

    Private Sub grdTasks_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdTasks.CellPainting
        ' Errors in this handler are skipped so painting goes on. For example, Rows(-1) for the
        ' header row or ToString on a Nothing colour value would otherwise stop painting.
        On Error Resume Next
        If e.ColumnIndex = grdTasks.Columns.Item("Colour").Index Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim sColor As String = grdTasks.Rows(e.RowIndex).Cells("Color").Value.ToString
            ' Any other value goes to ColorTranslator.FromHtml, which accepts hex codes such as
            ' #FF8000 and named colours.
            If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(sColor)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' With the board open and a row for this employee, clocking goes through the board row and no
    ''' PIN is asked here. Otherwise, users whose Attendance right is not "F" must pass the PIN
    ''' prompt.
    ''' </summary>
    Private Sub butClockOnAttendance_Click(sender As Object, e As EventArgs) Handles butClockOnAttendance.Click
        Dim oRow As Row
        oRow = Nothing
        If BoardOpened Then oRow = fBoard.Board.RowByID(SelEmployeeID)
        If oRow Is Nothing Then
            If UA.Attendance <> "F" Then
                If fBoardPin.PinAccepted(SelEmployeeID, Me) = False Then
                    Exit Sub
                End If
            End If
            PBFunc.TimeLogAttendance(SelEmployeeID, Nothing, "START")
        Else
            PB.ClockAttendance(oRow, "ON")
        End If
        ' Rebuilding with SelEmployeeID reselects the employee, which refreshes both the buttons
        ' and the task grid.
        UpdateAttendanceGrid(SelEmployeeID)
    End Sub

    Private Sub butClockOffAttendance_Click(sender As Object, e As EventArgs) Handles butClockOffAttendance.Click
        Dim oRow As Row
        oRow = Nothing
        If BoardOpened Then oRow = fBoard.Board.RowByID(SelEmployeeID)
        If oRow Is Nothing Then
            If UA.Attendance <> "F" Then
                If fBoardPin.PinAccepted(SelEmployeeID, Me) = False Then
                    Exit Sub
                End If
            End If
            PBFunc.TimeLogAttendance(SelEmployeeID, Nothing, "STOP")
        Else
            PB.ClockAttendance(oRow, "OFF")
        End If
        UpdateAttendanceGrid(SelEmployeeID)
    End Sub

    Private Sub butClockOnTask_Click(sender As Object, e As EventArgs) Handles butClockOnTask.Click
        ' Unlike attendance, the PIN check comes before the board lookup, so it applies on both
        ' paths.
        If UA.TimeLog <> "F" Then
            If fBoardPin.PinAccepted(SelEmployeeID, Me) = False Then
                Exit Sub
            End If
        End If
        Dim oRow As Row
        oRow = Nothing
        If BoardOpened Then oRow = fBoard.Board.RowByID(SelEmployeeID)
        If oRow Is Nothing Then
            PBFunc.TimeLogNCTask(SelEmployeeID, SelTaskID, "START")
        Else
            ' The board path takes the task ID and the row; the direct path also needs
            ' SelEmployeeID.
            PB.ClockOnNCTask(SelTaskID, oRow)
        End If
        UpdateAttendanceGrid(SelEmployeeID)
    End Sub

    Private Sub butClockOffTask_Click(sender As Object, e As EventArgs) Handles butClockOffTask.Click
        If UA.TimeLog <> "F" Then
            If fBoardPin.PinAccepted(SelEmployeeID, Me) = False Then
                Exit Sub
            End If
        End If
        Dim oRow As Row
        oRow = Nothing
        If BoardOpened Then oRow = fBoard.Board.RowByID(SelEmployeeID)
        If oRow Is Nothing Then
            PBFunc.TimeLogNCTask(SelEmployeeID, SelTaskID, "STOP")
        Else
            ' The board call gets only the row, not SelTaskID, while the direct path stops the
            ' selected task by ID.
            PB.ClockOffNCTask(oRow)
        End If
        ' Refreshes attendance, so OnTask updates and the task grid reloads with SelTaskID still
        ' selected.
        UpdateAttendanceGrid(SelEmployeeID)
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub splitMain_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitMain.SplitterMoved
        ' Passes the splitter's event together with the two bounds, 0.3 and 0.7.
        Call ValidateSplitterMove(sender, e, 0.3, 0.7)
    End Sub

    Private Sub grdAttendance_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdAttendance.CellPainting
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            If e.ColumnIndex = grdAttendance.Columns.Item("RosteredOn").Index Or e.ColumnIndex = grdAttendance.Columns.Item("RosteredOff").Index Then
                ' The default of -1 means a blank or unreadable hours value is not treated as a
                ' day off. When the hours are 0, as with SatHrs 0 on a Saturday, the rostered
                ' times are drawn in the background colour and so vanish, even when the row is
                ' selected.
                If cConverter.ToDbl(grdAttendance.Rows(e.RowIndex).Cells("RosteredHrs").Value, -1) = 0 Then 'It's a Day Off
                    e.CellStyle.ForeColor = e.CellStyle.BackColor
                    e.CellStyle.SelectionForeColor = e.CellStyle.SelectionBackColor
                End If
            End If
        End If
    End Sub
End Class
