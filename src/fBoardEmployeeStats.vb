''' <summary>
''' Shows a modal statistics window for one employee over a chosen date range: planned board tasks,
''' attendance notes, logged attendance and logged tasks, plus a panel of summary figures. Edit
''' reads the employee row, hides the tabs and tips that the user's access levels don't allow, and
''' opens the dialog. The Load handler then sets up the date menu and default range and calls
''' UpdateData. Any change of range, from the date pickers, the popup date menu or the previous and
''' next buttons, ends in UpdateData, which saves the range, recounts days, reloads all four grids
''' and refreshes the statistics once. The Loading and Working flags are shared by these handlers so
''' that events raised while the form changes its own controls do no extra work.
''' </summary>
Public Class fBoardEmployeeStats
    ''' <summary>
    ''' Becomes "F" when management access is "F", otherwise the reports access level; only "F"
    ''' shows the Claimable Hours column of the planned tasks grid.
    ''' </summary>
    Private UserAccess As String
    ''' <summary>
    ''' Set while the form changes its own controls; the ValueChanged handlers, UpdateStats and the
    ''' note selection code return early while it is True.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Employee row as field name to text, filled by Edit; its Label value names the employee in
    ''' the header.
    ''' </summary>
    Private ItemData As New Dictionary(Of String, String)
    Private ItemID As Long
    Private ReturnID As Long
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Length of the current range as given by GetTotalDaysInRange; the previous and next buttons
    ''' shift both dates by this many days.
    ''' </summary>
    Private TotalDaysInRange As Integer
    Private WorkingDaysInRange As Integer
    ''' <summary>
    ''' Date menu item of the range last chosen, passed to UpdateDatePeriod and SaveDateTemplate.
    ''' </summary>
    Private ClickedDateRangeItem As ToolStripMenuItem
    ''' <summary>
    ''' Scratch query parts shared by the grid loaders; each loader overwrites them before use.
    ''' </summary>
    Private SQLSelect As String
    Private SQLFrom As String
    Private SQLWhere As String
    ''' <summary>
    ''' ID of the attendance note in the editors; 0 after Add, and used to exclude the note itself
    ''' from the duplicate-date check on save.
    ''' </summary>
    Private SelAttendanceNoteID As Long

    ''' <summary>
    ''' Prepares the form for employee lItemID and shows it modally; when lItemID is 0 or less no
    ''' employee row is read, and ItemID still keeps that value for every query. The return value is
    ''' ReturnID, read after the dialog has closed.
    ''' </summary>
    Public Function Edit(ByVal lItemID As Long, Optional ByRef fOwner As Form = Nothing,
                         Optional ByVal oStartupTab As TabPage = Nothing) As Long

        UserAccess = IIf(UA.Management = "F", "F", UA.Reports)

        ItemID = lItemID
        If lItemID > 0 Then

            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Employees", "ID=" & lItemID),)
            lblEmployee.Text = ItemData("Label")
            lblEdit.Text = Translate("Database ID:  ") & " " & lItemID

        End If

        ' Tips show only for users who may act on a grid: full or L planning rights for the
        ' planned task menu, full time log rights for opening time log entries; the mouse handlers
        ' test these labels' Visible flags instead of the rights.
        lblPlannedTasksTip.Visible = UA.Planning = "F" Or UA.Planning = "L"
        lblTimeLogTasksTip.Visible = UA.TimeLog = "F"
        lblTimeLogAttendanceTip.Visible = UA.TimeLog = "F"
        ' The attendance notes tab stays only for full or L management rights or full planning
        ' rights.
        If Not (UA.Management = "F" Or UA.Management = "L" Or UA.Planning = "F") Then
            Tabs.TabPages.Remove(tabAttendanceNotes)
        End If
        ' Without time logging both time log tabs are removed, though UpdateData still loads their
        ' grids.
        If Not TimeLogEnabled Then
            Tabs.TabPages.Remove(tabTimeLogAttendance)
            Tabs.TabPages.Remove(tabTimeLogTasks)
        End If

        ' Applied after tab removal, so the requested page is chosen from the pages that remain.
        If Not oStartupTab Is Nothing Then Tabs.SelectedTab = oStartupTab

        Me.ShowDialog(fOwner)
        Edit = ReturnID

    End Function

    ''' <summary>
    ''' On any error control jumps to L0, which only clears Working, so a failed setup leaves the
    ''' form open with whatever was loaded so far.
    ''' </summary>
    Private Sub fBoardTask_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        On Error GoTo L0

        ' Loading is held during translation so the ValueChanged and selection handlers ignore the
        ' changes it causes.
        Loading = True
        DoTranslation(Me)
        DoTranslation(popDateMenu)
        Loading = False

        Me.Icon = My.Resources.ppicon

        Dim oMenuItem As Object
        ' Only ToolStripMenuItem entries are passed on; separators and other item types get no
        ' handler.
        For Each oMenuItem In popDateMenu.Items
            If TypeOf oMenuItem Is ToolStripMenuItem Then AddDropDownItemHandler(oMenuItem)
        Next
        dtAttendanceNote.CustomFormat = "dddd, " & DTShort2

        SetAutoCompleteField(txtAttendanceNote, "Note", "AttendanceNotes")

        ' Working keeps the date pickers' ValueChanged from calling UpdateData while the default
        ' range is applied; FormLoaded is set afterwards, so the first refresh is the explicit
        ' call below.
        Working = True
        ClickedDateRangeItem = SetDateTemplateDefaults(Me, ThisWeekMenuItem, lstDateFrom, lstDateTo)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, ClickedDateRangeItem, ClickedDateRangeItem)
        Working = False
        FormLoaded = True
        UpdateData()

L0:
        Working = False

    End Sub

    ''' <summary>
    ''' Disposes the form on close, because a form shown with ShowDialog is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub fBoardEmployeeStats_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Recurses through nested dropdowns so every item without children, at any depth, calls
    ''' DateMenuItem_Click; items that only open submenus get no handler.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)

        Dim oSubMenuItem As ToolStripMenuItem

        If oMenuItem.HasDropDownItems Then
            For Each oSubMenuItem In oMenuItem.DropDownItems
                AddDropDownItemHandler(oSubMenuItem)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If

    End Sub

    ''' <summary>
    ''' UpdateDatePeriod sets both pickers from the chosen item while Working is held, and
    ''' UpdateData runs only when it returns True.
    ''' </summary>
    Private Sub DateMenuItem_Click(sender As Object, e As EventArgs)

        Working = True
        If UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, sender, ClickedDateRangeItem) Then UpdateData()
        Working = False

    End Sub

    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click

        ' Opens the date menu just below the button's bottom-left corner.
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)

    End Sub

    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles lstDateTo.ValueChanged

        ' Skipped during setup and programmatic range changes; those paths call UpdateData
        ' themselves.
        If Loading Or Working Then Exit Sub
        UpdateData()

    End Sub

    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles lstDateFrom.ValueChanged

        If Loading Or Working Then Exit Sub

        ' A disabled To picker means a single-day range, so To follows From; Working is not held
        ' here, so To's own handler also runs UpdateData before this one does.
        If Not lstDateTo.Enabled Then lstDateTo.Value = lstDateFrom.Value

        UpdateData()

    End Sub

    ''' <summary>
    ''' Steps the range back by its own length: if TotalDaysInRange is 7 and the range is the 8th to
    ''' the 14th, it becomes the 1st to the 7th. The range is then labelled as a specified range,
    ''' and UpdateData runs once after Working is cleared.
    ''' </summary>
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click

        Working = True
        lstDateFrom.Value = lstDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(-1 * TotalDaysInRange)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()

    End Sub

    ''' <summary>
    ''' Same as butPreviousDay_Click, stepping forward by TotalDaysInRange.
    ''' </summary>
    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click

        Working = True
        lstDateFrom.Value = lstDateFrom.Value.AddDays(TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(TotalDaysInRange)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()

    End Sub

    ''' <summary>
    ''' Refreshes everything for the current range; does nothing before Load has finished or while
    ''' From is later than To.
    ''' </summary>
    Private Sub UpdateData()

        If Not FormLoaded Then Exit Sub
        On Error GoTo L0

        If lstDateFrom.Value > lstDateTo.Value Then Exit Sub

        cConverter.ToDateStr(lstDateFrom.Value, "yyyy-MM-dd")
        cConverter.ToDateStr(lstDateTo.Value, "yyyy-MM-dd")

        ' The chosen range is saved on every refresh.
        SaveDateTemplate(Me, lstDateFrom, lstDateTo, ClickedDateRangeItem)

        ' Must be recomputed here because the previous and next buttons read it.
        TotalDaysInRange = GetTotalDaysInRange(lstDateFrom.Value, lstDateTo.Value, True)

        WorkingDaysInRange = GetWorkingDaysInRange(lstDateFrom.Value, lstDateTo.Value)
        lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & WorkingDaysInRange

        ' Working is held while the four grids load, so each loader's own UpdateStats call and the
        ' note selection step return early; the stats are computed once afterwards.
        Working = True

        UpdatePlannedTasksGrid()
        UpdateAttendanceNotesGrid()
        UpdateTimeLogAttendanceGrid()
        UpdateTimeLogTasksGrid()

        Working = False
        UpdateStats()

L0:
        Working = False
        cConverter.ShowError(Err, "UpdateData")

    End Sub


    ''' <summary>
    ''' Fills the summary panel from the single row GetEmployeeEfficiencies returns for this
    ''' employee and range; with any other row count all fields keep their previous values.
    ''' </summary>
    Private Sub UpdateStats()

        If Working Then Exit Sub

        Dim oTable As DataTable
        Dim oRow As DataRow

        oTable = GetEmployeeEfficiencies(ItemID, lstDateFrom.Value, lstDateTo.Value, True, False)
        If oTable.Rows.Count <> 1 Then Exit Sub

        oRow = oTable.Rows(0)

        txtChargeableHours.Text = oRow("Planned Chargeable Hours")
        txtCompletedChargeableHours.Text = oRow("Chargeable Hours")
        ' Ratios arrive as fractions and are scaled by 100 for display, so 0.95 becomes a 95
        ' percent figure.
        txtExpectedProductivity.Text = cConverter.ToDec(oRow("Planned Productivity") * 100, 1)

        txtRequiredHours.Text = oRow("Required Hours")
        txtEntitledHours.Text = oRow("Claimable Hours")
        txtAttendedEfficiency.Text = cConverter.ToDec(oRow("Target Efficiency") * 100, 1)
        txtBonusHours.Text = oRow("Bonus Hours")

        txtPlannedHours.Text = oRow("Planned Hours")
        txtCompletedHours.Text = oRow("Completed Hours")
        txtCompletedPercentage.Text = cConverter.ToDec(oRow("Completed Ratio") * 100, 1)

        txtAttendedHours.Text = oRow("TimeLog Attendance Hours")
        txtClockedProductivity.Text = cConverter.ToDec(oRow("TimeLog Productivity") * 100, 1)

        txtTaskHours.Text = oRow("TimeLog Task Hours")
        txtTaskEfficiency.Text = cConverter.ToDec(oRow("TimeLog Efficiency") * 100, 1)

        ' Each figure is coloured against its base: neutral when the base hours are 0, so an empty
        ' period is not marked, green at 100 or more, light red below; with 40 chargeable hours
        ' and 95.3 expected productivity the box turns red.
        If cConverter.ToDbl(txtChargeableHours.Text) = 0 Then
            txtExpectedProductivity.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            txtExpectedProductivity.BackColor = IIf(cConverter.ToDbl(txtExpectedProductivity.Text) >= 100, Color.GreenYellow, Color.LightCoral)
        End If
        If cConverter.ToDbl(txtRequiredHours.Text) = 0 Then
            txtAttendedEfficiency.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            txtAttendedEfficiency.BackColor = IIf(cConverter.ToDbl(txtAttendedEfficiency.Text) >= 100, Color.GreenYellow, Color.LightCoral)
        End If
        If cConverter.ToDbl(txtEntitledHours.Text) = 0 Then
            txtBonusHours.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            ' Bonus hours use their own test: green only when above 0, otherwise red.
            txtBonusHours.BackColor = IIf(cConverter.ToDbl(txtBonusHours.Text) > 0, Color.GreenYellow, Color.LightCoral)
        End If
        If cConverter.ToDbl(txtAttendedHours.Text) = 0 Then
            txtClockedProductivity.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            txtClockedProductivity.BackColor = IIf(cConverter.ToDbl(txtClockedProductivity.Text) >= 100, Color.GreenYellow, Color.LightCoral)
        End If
        If cConverter.ToDbl(txtTaskHours.Text) = 0 Then
            txtTaskEfficiency.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            txtTaskEfficiency.BackColor = IIf(cConverter.ToDbl(txtTaskEfficiency.Text) >= 100, Color.GreenYellow, Color.LightCoral)
        End If

        ' The percent sign is appended only after the colour tests, so those tests read the bare
        ' numbers.
        txtCompletedPercentage.Text &= "%"
        txtExpectedProductivity.Text &= "%"
        txtAttendedEfficiency.Text &= "%"
        txtClockedProductivity.Text &= "%"
        txtTaskEfficiency.Text &= "%"

    End Sub

    ''' <summary>
    ''' Loads all attendance notes of the employee, newest first, not limited by the date range, and
    ''' reselects lSelID when given.
    ''' </summary>
    Private Sub UpdateAttendanceNotesGrid(Optional ByVal lSelID As Long = 0)

        SQLSelect = "ID, DateEntry, Note"
        SQLWhere = "EmployeeID=" & ItemID
        LoadDataGrid(grdAttendanceNotes, DBM.OpenTable(SQLSelect, "AttendanceNotes", SQLWhere, "DateEntry DESC"), True,,, "ID", lSelID)

        With grdAttendanceNotes.Columns
            ' Formatting is skipped when the grid received no columns.
            If .Count > 0 Then
                FormatColumn(.Item("DateEntry"), width:=90, format:="dd MMM yyyy", title:=Translate("Date"))
                FormatColumn(.Item("Note"), title:=Translate("Note"))
            End If
        End With

        ' Leaves edit mode and fills the editors from the selection; under UpdateData Working is
        ' held, so the selection step returns at once.
        SetAttendanceNotesState(False)
        UpdateAttendanceNotesSelection()

    End Sub

    ''' <summary>
    ''' Copies the selected note into the date and text editors; without exactly one selected row
    ''' the editors reset to now and blank text.
    ''' </summary>
    Private Sub UpdateAttendanceNotesSelection()

        Dim bSelect As Boolean
        Dim oRow As DataGridViewRow

        If Loading Or Working Then Exit Sub

        bSelect = grdAttendanceNotes.SelectedRows.Count = 1
        butAttendanceNoteEdit.Enabled = bSelect
        ' Delete is cleared first and enabled again only once the selected row has a positive ID.
        butAttendanceNoteDelete.Enabled = False
        If Not bSelect Then
            dtAttendanceNote.Value = Now
            txtAttendanceNote.Text = ""
            Exit Sub
        End If

        oRow = grdAttendanceNotes.SelectedRows(0)
        SelAttendanceNoteID = cConverter.ToLng(oRow.Cells("ID").Value)
        butAttendanceNoteDelete.Enabled = SelAttendanceNoteID > 0
        dtAttendanceNote.Value = cConverter.ToDate(oRow.Cells("DateEntry").Value)
        txtAttendanceNote.Text = oRow.Cells("Note").Value.ToString

    End Sub

    ''' <summary>
    ''' In edit mode only the editors and Save and Cancel are usable; back in browse mode Edit needs
    ''' exactly one selected row and Delete at least one.
    ''' </summary>
    Private Sub SetAttendanceNotesState(ByVal bEditMode As Boolean)

        grdAttendanceNotes.Enabled = Not bEditMode
        butAttendanceNoteAdd.Enabled = Not bEditMode
        butAttendanceNoteEdit.Enabled = Not bEditMode
        butAttendanceNoteDelete.Enabled = Not bEditMode
        butAttendanceNoteSave.Visible = bEditMode
        butAttendanceNoteCancel.Visible = bEditMode
        dtAttendanceNote.Enabled = bEditMode
        txtAttendanceNote.Enabled = bEditMode
        If Not bEditMode Then
            butAttendanceNoteEdit.Enabled = grdAttendanceNotes.SelectedRows.Count = 1
            butAttendanceNoteDelete.Enabled = grdAttendanceNotes.SelectedRows.Count > 0
        End If
        ' An empty grid has nothing to show, so the editors are reset.
        If grdAttendanceNotes.Rows.Count = 0 Then
            dtAttendanceNote.Value = Now
            txtAttendanceNote.Text = ""
        End If

    End Sub

    Private Sub grdAttendanceNotes_SelectionChanged(sender As Object, e As EventArgs) Handles grdAttendanceNotes.SelectionChanged

        UpdateAttendanceNotesSelection()

    End Sub

    ''' <summary>
    ''' Double-click, like Enter below, acts as Edit only when Edit is enabled and visible, so it
    ''' does nothing while editing or without a single selection.
    ''' </summary>
    Private Sub grdAttendanceNotes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAttendanceNotes.CellDoubleClick

        If butAttendanceNoteEdit.Enabled And butAttendanceNoteEdit.Visible Then
            butAttendanceNoteEdit_Click(sender, e)
        End If

    End Sub

    Private Sub grdAttendanceNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles grdAttendanceNotes.KeyDown
        If e.KeyCode = Keys.Enter Then
            If butAttendanceNoteEdit.Enabled And butAttendanceNoteEdit.Visible Then
                butAttendanceNoteEdit_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A SelAttendanceNoteID of 0 marks a new note: the save writes with the condition ID=0, and
    ''' the duplicate check excludes no existing note.
    ''' </summary>
    Private Sub butAttendanceNoteAdd_Click(sender As Object, e As EventArgs) Handles butAttendanceNoteAdd.Click

        SelAttendanceNoteID = 0
        dtAttendanceNote.Value = Now
        txtAttendanceNote.Text = ""
        SetAttendanceNotesState(True)
        txtAttendanceNote.Select()

    End Sub

    ''' <summary>
    ''' Editing keeps SelAttendanceNoteID and the editor values already filled from the selection.
    ''' </summary>
    Private Sub butAttendanceNoteEdit_Click(sender As Object, e As EventArgs) Handles butAttendanceNoteEdit.Click

        SetAttendanceNotesState(True)

        txtAttendanceNote.Focus()

    End Sub

    Private Sub butAttendanceNoteDelete_Click(sender As Object, e As EventArgs) Handles butAttendanceNoteDelete.Click

        ' Deletes every selected note at once by joining their IDs into an IN list, and reloads
        ' the grid only when DeleteRSRow reports success.
        If DBM.DeleteRSRow("AttendanceNotes", "ID IN (" & SelRowsText(grdAttendanceNotes, "ID") & ")") Then UpdateAttendanceNotesGrid()

    End Sub

    Private Sub butAttendanceNoteSave_Click(sender As Object, e As EventArgs) Handles butAttendanceNoteSave.Click

        ' Only one note per employee per day is accepted; the note being edited is excluded by its
        ' ID, so saving it under its own date is not blocked.
        If DBM.RecordCount("AttendanceNotes", "EmployeeID=" & ItemID & " AND DateEntry='" & cConverter.ToDateStr(dtAttendanceNote.Value, "yyyy-MM-dd") & "' AND ID<>'" & SelAttendanceNoteID & "'") > 0 Then
            Msg(Translate("An attendance note with this date already exists") & "!", "", MsgIcon.Exclamation)
            Exit Sub
        End If

        Dim dData As New Dictionary(Of String, String)
        Dim lID As Long
        dData("EmployeeID") = ItemID
        dData("DateEntry") = cConverter.ToDateStr(dtAttendanceNote.Value, "yyyy-MM-dd")
        dData("Note") = txtAttendanceNote.Text
        ' Writes the row matching ID=SelAttendanceNoteID; a positive returned ID reloads the grid
        ' with that note selected, which also leaves edit mode, otherwise the form stays in edit
        ' mode.
        lID = DBM.UpdateRSRow("ID=" & SelAttendanceNoteID, "AttendanceNotes", dData)
        If lID > 0 Then UpdateAttendanceNotesGrid(lID)

    End Sub

    ''' <summary>
    ''' Cancel drops editor changes by leaving edit mode and refilling the editors from the current
    ''' selection.
    ''' </summary>
    Private Sub butCancelTask_Click(sender As Object, e As EventArgs) Handles butAttendanceNoteCancel.Click

        SetAttendanceNotesState(False)
        UpdateAttendanceNotesSelection()

    End Sub

    ''' <summary>
    ''' Lists the employee's board tasks with DateEntry inside the range, both ends included,
    ''' ordered by date and then board position.
    ''' </summary>
    Private Sub UpdatePlannedTasksGrid(Optional ByVal lSelID As Long = 0)

        Dim sFrom As String
        Dim sTo As String
        sFrom = cConverter.ToDateStr(lstDateFrom.Value)
        sTo = cConverter.ToDateStr(lstDateTo.Value)

        ' Colour is an empty column painted from the hidden Color value in CellPainting; Pos feeds
        ' the time calculation and is hidden afterwards.
        SQLSelect = "B.ID,B.DateEntry,J.JobNum [Job],'' [Colour],ST.Label [Task],ST.Color,B.ChargedHours [Charged Hours],B.ClaimableHours [Claimable Hours],B.ExpectedHours [Expected Hours],B.CompletedHours [Completed Hours],B.IsCompleted [Done],B.Pos"
        SQLWhere = "B.EmployeeID=" & ItemID & " AND B.DateEntry>='" & sFrom & "' AND B.DateEntry<='" & sTo & "'"

        Dim oTable As DataTable
        oTable = DBM.OpenTable(SQLSelect, "Board B LEFT JOIN Jobs J ON B.JobID=J.ID LEFT JOIN SubTasks ST ON B.SubTaskID=ST.ID", SQLWhere, "B.DateEntry,B.Pos")

        Dim oRow
        ' DateEntry is rewritten as the date plus the clock time PBFunc.GetTimeFromPos derives
        ' from that day and Pos, so the grid shows where each task sits in the day.
        For Each oRow In oTable.Rows
            oRow("DateEntry") = cConverter.ToDateStr(oRow("DateEntry")) & " " & cConverter.ToDateStr(PBFunc.GetTimeFromPos(cConverter.ToDate(oRow("DateEntry"), "yyyy-MM-dd"), cConverter.ToDec(oRow("Pos"))), "h:mm tt")
        Next

        LoadDataGrid(grdPlannedTasks, oTable, True,,, "ID", lSelID)

        With grdPlannedTasks.Columns
            If .Count > 0 Then
                FormatColumn(.Item("DateEntry"), width:=130, format:=DTShort & " h:mm tt", title:=Translate("Date / Time"))
                FormatColumn(.Item("Job"), -2, title:=Translate("Job"))
                FormatColumn(.Item("Colour"), width:=15)
                FormatColumn(.Item("Task"), -2, title:=Translate("Task"))
                FormatColumn(.Item("Charged Hours"), width:=65, alignment:=DataGridViewContentAlignment.MiddleRight, title:=Translate("Charged Hours"))
                FormatColumn(.Item("Claimable Hours"), width:=70, alignment:=DataGridViewContentAlignment.MiddleRight, title:=Translate("Claimable Hours"))
                FormatColumn(.Item("Expected Hours"), width:=65, alignment:=DataGridViewContentAlignment.MiddleRight, title:=Translate("Expected Hours"))
                FormatColumn(.Item("Completed Hours"), width:=75, alignment:=DataGridViewContentAlignment.MiddleRight, title:=Translate("Completed Hours"))
                FormatColumn(.Item("Done"), width:=50, title:=Translate("Done"))

                ' Claimable hours appear only when UserAccess is "F".
                .Item("Claimable Hours").Visible = UserAccess = "F"
                .Item("Color").Visible = False
                .Item("Pos").Visible = False
            End If
        End With

        ' Refreshes the stats when called on its own, as after marking a task completed; under
        ' UpdateData it returns early.
        UpdateStats()

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets header cells or unparsable colour values pass without an error;
    ''' the selection colour is set to the task colour so a selected row keeps it visible.
    ''' </summary>
    Private Sub grdPlannedTasks_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdPlannedTasks.CellPainting

        On Error Resume Next

        If e.ColumnIndex <> grdPlannedTasks.Columns("Colour").Index Then Exit Sub

        e.CellStyle.SelectionBackColor = Color.Transparent

        Dim sColor As String = grdPlannedTasks.Rows(e.RowIndex).Cells("Color").Value.ToString
        ' Blank, Nothing and Transparent values keep the default style; other values go through
        ' ColorTranslator.FromHtml, which accepts colour names and #RRGGBB forms.
        If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
            e.CellStyle.BackColor = ColorTranslator.FromHtml(sColor)
            e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Makes the clicked cell current on mouse down, so the click targets its row before
    ''' CellMouseUp reads the selection.
    ''' </summary>
    Private Sub grdPlannedTasks_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPlannedTasks.CellMouseDown

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        grdPlannedTasks.CurrentCell = grdPlannedTasks.Rows(e.RowIndex).Cells(e.ColumnIndex)

    End Sub


    Private Sub grdPlannedTasks_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPlannedTasks.CellMouseUp

        ' The menu needs planning rights, shown by the tip label, a real cell and a selected row;
        ' tasks already marked Done get no menu.
        If Not lblPlannedTasksTip.Visible Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Or grdPlannedTasks.SelectedRows.Count < 1 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If cConverter.ToBool(grdPlannedTasks.SelectedRows(0).Cells("Done").Value) Then Exit Sub
            ' e.X and e.Y are relative to the cell, so the cell rectangle's corner is added to
            ' open the menu at the pointer.
            Dim r As Rectangle = grdPlannedTasks.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            MenuPlannedTasks.Show(grdPlannedTasks, r.Left + e.X, r.Top + e.Y)
        End If

    End Sub

    ''' <summary>
    ''' PB.MarkAsCompleted acts on PB.SelectedTaskElement, so this task's element is put there for
    ''' the call and the previous selection is restored after. The first match found on the board is
    ''' used; when none is found, a new element is built from the ID.
    ''' </summary>
    Private Sub MarkAsCompletedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsCompletedMenuItem.Click

        Dim lItemID As Long
        lItemID = cConverter.ToLng(grdPlannedTasks.SelectedRows(0).Cells("ID").Value)

        Dim oLastElement As PPControls.TaskElement
        oLastElement = PB.SelectedTaskElement

        Dim oTasksFound As Collection
        oTasksFound = fBoard.Board.GetTasksByID(lItemID)
        If oTasksFound.Count > 0 Then
            PB.SelectedTaskElement = oTasksFound(1)
        Else
            PB.SelectedTaskElement = PBFunc.CreateTaskElement(lItemID)
        End If

        PB.MarkAsCompleted()
        PB.SelectedTaskElement = oLastElement

        ' Reloads the planned tasks with this task selected again.
        UpdatePlannedTasksGrid(lItemID)

    End Sub

    Private Sub ShowOnBoardMenuItem_Click(sender As Object, e As EventArgs) Handles ShowOnBoardMenuItem.Click

        Dim lItemID As Long
        lItemID = cConverter.ToLng(grdPlannedTasks.SelectedRows(0).Cells("ID").Value)
        PB.HighlightTask(lItemID)

    End Sub

    ''' <summary>
    ''' Lists the employee's logged attendance with DateStart inside the range, newest first, with
    ''' actual and rounded in and out times.
    ''' </summary>
    Private Sub UpdateTimeLogAttendanceGrid(Optional ByVal lSelID As Long = 0)

        Dim sFrom As String
        Dim sTo As String
        sFrom = cConverter.ToDateStr(lstDateFrom.Value)
        sTo = cConverter.ToDateStr(lstDateTo.Value)

        SQLSelect = "ID,DateTimeStart,RoundedDateTimeStart,DateTimeEnd,RoundedDateTimeEnd,Hours,RoundedHours"
        SQLWhere = "EmployeeID=" & ItemID & " And DateStart>='" & sFrom & "' AND DateStart<='" & sTo & "'"
        LoadDataGrid(grdTLAttendance, DBM.OpenTable(SQLSelect, "TimeLogAttendance", SQLWhere, "DateTimeStart DESC"), True,,, "ID", lSelID)

        With grdTLAttendance.Columns
            If .Count > 0 Then
                FormatColumn(.Item("DateTimeStart"), width:=100, format:=DTShortNoYear & " h:mm tt", title:=Translate("Actual In"))
                FormatColumn(.Item("RoundedDateTimeStart"), width:=75, format:="h:mm tt", title:=Translate("Rounded In"))
                FormatColumn(.Item("DateTimeEnd"), width:=100, format:=DTShortNoYear & " h:mm tt", title:=Translate("Actual Out"))
                FormatColumn(.Item("RoundedDateTimeEnd"), width:=75, format:="h:mm tt", title:=Translate("Rounded Out"))
                FormatColumn(.Item("Hours"), width:=60, title:=Translate("Hours"))
                FormatColumn(.Item("RoundedHours"), width:=60, title:=Translate("Rounded Hours"))
            End If
        End With

        UpdateStats()

    End Sub

    ''' <summary>
    ''' Opens the time log editor only with full time log rights; a positive ID returned by the
    ''' editor reloads the grid with that entry selected and refreshes the stats.
    ''' </summary>
    Private Sub grdTLAttendance_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTLAttendance.CellDoubleClick

        If Not lblTimeLogAttendanceTip.Visible Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Or grdTLAttendance.SelectedRows.Count < 1 Then Exit Sub

        Dim lID As Long
        lID = cConverter.ToLng(grdTLAttendance.SelectedRows(0).Cells("ID").Value)
        lID = fTimeLogEdit.Edit(TimeLogTypes.Attendance, lID, Me)
        If lID > 0 Then UpdateTimeLogAttendanceGrid(lID)

    End Sub

    ''' <summary>
    ''' A logged task can point to a SubTasks row or an NCTasks row; COALESCE takes the SubTasks
    ''' label and colour first and falls back to the NCTasks ones.
    ''' </summary>
    Private Sub UpdateTimeLogTasksGrid(Optional ByVal lSelID As Long = 0)

        Dim sFrom As String
        Dim sTo As String
        sFrom = cConverter.ToDateStr(lstDateFrom.Value)
        sTo = cConverter.ToDateStr(lstDateTo.Value)

        SQLSelect = "TLT.ID,TLT.DateStart AS [Date],TLT.DateTimeStart AS [Start],TLT.DateTimeEnd AS [End],TLT.Hours,TLT.Minutes,'' [Colour],COALESCE(ST.Label,NCT.Label) AS [Task],COALESCE(ST.Color,NCT.Color) AS [Color],TLT.Description"
        SQLFrom = "TimeLogTasks [TLT] LEFT OUTER JOIN SubTasks [ST] ON TLT.SubTaskID=ST.ID LEFT OUTER JOIN NCTasks [NCT] ON TLT.TaskID=NCT.ID"
        SQLWhere = "EmployeeID=" & ItemID & " AND DateStart>='" & sFrom & "' AND DateStart<='" & sTo & "'"
        LoadDataGrid(grdTLTasks, DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, "DateTimeStart DESC"), True,,, "ID", lSelID)

        With grdTLTasks.Columns
            If .Count > 0 Then
                FormatColumn(.Item("Date"), width:=90, format:=DTMedium, title:=Translate("Date"))
                FormatColumn(.Item("Start"), width:=80, format:="h:mm tt", title:=Translate("Start"))
                FormatColumn(.Item("End"), width:=80, format:="h:mm tt", title:=Translate("End"))
                FormatColumn(.Item("Hours"), width:=60, title:=Translate("Hours"))
                FormatColumn(.Item("Minutes"), width:=60, title:=Translate("Minutes"))
                FormatColumn(.Item("Colour"), width:=25, title:="")
                FormatColumn(.Item("Task"), width:=-2, title:=Translate("Task"))
                FormatColumn(.Item("Description"), width:=-2, title:=Translate("Description"))
                .Item("Color").Visible = False
            End If
        End With

        UpdateStats()

    End Sub

    ''' <summary>
    ''' Same flow as the attendance grid, opening the editor for task entries.
    ''' </summary>
    Private Sub grdTLTasks_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTLTasks.CellDoubleClick

        If Not lblTimeLogTasksTip.Visible Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Or grdTLTasks.SelectedRows.Count < 1 Then Exit Sub

        Dim lID As Long
        lID = cConverter.ToLng(grdTLTasks.SelectedRows(0).Cells("ID").Value)
        lID = fTimeLogEdit.Edit(TimeLogTypes.Tasks, lID, Me)
        If lID > 0 Then UpdateTimeLogTasksGrid(lID)

    End Sub

    ''' <summary>
    ''' Same colour painting as the planned tasks grid, using this grid's hidden Color column.
    ''' </summary>
    Private Sub grdTLTasks_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdTLTasks.CellPainting

        On Error Resume Next

        If e.ColumnIndex <> grdTLTasks.Columns("Colour").Index Then Exit Sub

        e.CellStyle.SelectionBackColor = Color.Transparent

        Dim sColor As String = grdTLTasks.Rows(e.RowIndex).Cells("Color").Value.ToString
        If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
            e.CellStyle.BackColor = ColorTranslator.FromHtml(sColor)
            e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which disposes the form.
    ''' </summary>
    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

End Class
