' Drives the attendance tab for one selected date. UpdateAttendanceGrids fills two grids:
' employees still to be rostered on that date, and the attendance rows already recorded for it. It
' adds a note icon column to each grid, then resets the form to browse mode. Selection handlers
' copy the chosen IDs into SelEmployeeID and SelAttendanceID and load the selected attendance row
' into panAttendance. The Add, Edit, Save, Delete and Import buttons change the Attendance and
' TimeLogAttendance tables and then call UpdateAttendanceGrids again, passing the ID to reselect.
' The shared Loading and Working flags stop the selection handlers from running while the grids
' are being rebuilt.
Imports XsysConverter

Partial Public Class fAttendance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both ID arguments only choose which row LoadDataGrid reselects, and 0 is the default for
    ''' either. Any runtime error jumps to PROC_ERR, so the steps after the failing one are skipped
    ''' for that refresh.
    ''' </summary>
    Private Sub UpdateAttendanceGrids(Optional ByVal lSelEmployeeID As Long = 0, Optional ByVal lSelAttendanceID As Long = 0)
        On Error GoTo PROC_ERR

        Dim oTable As DataTable

        ' The hours columns are named by joining DayKey with "Hrs" and "OTHrs". The note subquery
        ' takes at most one note per employee for SelDate, so each employee stays on a single row.
        SQLSelect = "E.ID,E.ID As [EmployeeID],E.Label As [Employee],D.Label As [Department]," & DayKey &
            "Hrs As [Std Hours]," & DayKey & "OTHrs As [OT Hours],(Select TOP 1 AN.Note FROM AttendanceNotes [AN] WHERE AN.EmployeeID=E.ID" _
            & " And AN.DateEntry='" & SelDate & "') [Note]"
        ' Only employees with no Attendance row on SelDate are listed. Adding an employee to the
        ' roster therefore moves them from this grid into grdAttendance on the next refresh.
        SQLWhere = "E.IsDeleted=0 AND E.IsActive=1 AND E.IsDock=0 AND E.WorkingDays>0 AND E.PayType<>'P' AND
                    NOT EXISTS (SELECT Attendance.ID FROM Attendance WHERE EmployeeID=E.ID AND DateEntry='" & SelDate & "')"

        oTable = DBM.OpenTable(SQLSelect, "Employees E LEFT JOIN Departments D ON E.DeptID=D.ID", SQLWhere, "")
        LoadDataGrid(grdEmployees, oTable, True, 1, SortOrder.Ascending, "ID", lSelEmployeeID, True)

        ' Format Columns
        With grdEmployees.Columns
            If .Count > 0 Then
                ' Image column that shows whether the row has a note. A click on it is handled by
                ' DataGrid_CellClick.
                Dim oNoteIcon As New DataGridViewImageColumn(False)
                oNoteIcon.Name = "NoteIcon"
                ' With a Nothing NullValue, a cell that has no image draws nothing instead of the
                ' column's default placeholder image.
                oNoteIcon.DefaultCellStyle.NullValue = Nothing
                ' Programmatic sort mode means clicking this header does not sort the grid
                ' automatically.
                oNoteIcon.SortMode = DataGridViewColumnSortMode.Programmatic
                ' The icon is inserted at the position after the OT Hours column's display index,
                ' so it appears to the right of that column.
                .Insert(.Item("OT Hours").DisplayIndex + 1, oNoteIcon)

                FormatColumn(.Item("NoteIcon"), 25)
                FormatColumn(.Item("Employee"), -2, , , , Translate("Employee"))
                FormatColumn(.Item("Department"), -2, , , , Translate("Department"))
                ' In this format string the third section, "#", makes zero show as blank. For
                ' example, 7.5 shows as "7.5", -2 as "-2" and 0 as an empty cell.
                FormatColumn(.Item("Std Hours"), 45, "0.##;-0.##;#", , , Translate("Std Hours"))
                FormatColumn(.Item("OT Hours"), 45, "0.##;-0.##;#", , , Translate("OT Hours"))

                ' EmployeeID and Note stay in the grid, hidden, because UpdateIconsAndColors reads
                ' Note and other code reads the row IDs.
                .Item("EmployeeID").Visible = False
                .Item("Note").Visible = False

                UpdateIconsAndColors(grdEmployees)
            End If
        End With

        ' ActualHours is computed in SQL as regular plus overtime hours. For example, 7.5 + 2
        ' gives 10 (shown as "9.5" only if the sum were 9.5), while the two parts stay as their
        ' own columns.
        SQLSelect = "A.ID,E.Label AS [Employee],A.RosteredHours,(A.RegularHours+A.OvertimeHours) AS [ActualHours],A.RegularHours,A.OvertimeHours," &
            "A.PaidAmount,A.PaidSuper,A.RequiredHours,A.UnpaidHours," &
            "A.RosteredOTHours,A.OvertimeMultiplier,A.Weighting,A.AbsentReason,(SELECT TOP 1 AN.Note FROM AttendanceNotes [AN] WHERE AN.EmployeeID=A.EmployeeID AND AN.DateEntry=A.DateEntry) [Note]," &
            "E.ID AS [EmployeeID]"
        oTable = DBM.OpenTable(SQLSelect, "Attendance [A] LEFT JOIN Employees [E] ON A.EmployeeID=E.ID", "A.DateEntry='" & SelDate & "'", "")
        LoadDataGrid(grdAttendance, oTable, True, 1, SortOrder.Ascending, "ID", lSelAttendanceID, True)

        ' Working makes UpdateAttendanceSelection and UpdateEmployeesSelection return at once
        ' while the columns below are inserted and styled. Each selection is then refreshed
        ' explicitly after the flag is cleared.
        Working = True

        ' Format Columns
        With grdAttendance.Columns
            If .Count > 0 Then
                Dim oNoteIcon As New DataGridViewImageColumn(False)
                oNoteIcon.Name = "NoteIcon"
                oNoteIcon.DefaultCellStyle.NullValue = Nothing
                oNoteIcon.SortMode = DataGridViewColumnSortMode.Programmatic
                ' The icon goes to the right of UnpaidHours.
                .Insert(.Item("UnpaidHours").DisplayIndex + 1, oNoteIcon)

                FormatColumn(.Item("NoteIcon"), 25)
                FormatColumn(.Item("Employee"), -2, , , , Translate("Employee"))
                FormatColumn(.Item("RosteredHours"), , "0.##;-0.##;#", , , Translate("Rostered Hours"))
                FormatColumn(.Item("ActualHours"), , "0.##;-0.##;#", , , Translate("Actual Hours"))
                FormatColumn(.Item("RegularHours"), , "0.##;-0.##;#", , , Translate("Paid Std Hrs"))
                FormatColumn(.Item("OvertimeHours"), , "0.##;-0.##;#", , , Translate("Paid OT Hrs"))
                FormatColumn(.Item("PaidAmount"), , FMTCurrency, , , Translate("Wage"))
                FormatColumn(.Item("PaidSuper"), , FMTCurrency, , , Translate("Super"))
                FormatColumn(.Item("RequiredHours"), , "0.##;-0.##;#", , , Translate("Required Hours"))
                FormatColumn(.Item("UnpaidHours"), , "0.##;-0.##;#", , , Translate("Unpaid Hours"))

                ' These columns are hidden but still read: RosteredOTHours is used by the
                ' highlight loop below, and Note by UpdateIconsAndColors.
                .Item("RosteredOTHours").Visible = False
                .Item("OvertimeMultiplier").Visible = False
                .Item("Weighting").Visible = False
                .Item("AbsentReason").Visible = False
                .Item("EmployeeID").Visible = False
                .Item("Note").Visible = False

                ' Highlight Employees that worked more OT Hours than rostered OT Hours
                For Each r As DataGridViewRow In grdAttendance.Rows
                    ' Both sides are converted with ToDbl before comparing. For example,
                    ' OvertimeHours 3 against RosteredOTHours 2 makes the cell bold salmon, while
                    ' 2 against 2 leaves it unchanged.
                    If cConverter.ToDbl(r.Cells("OvertimeHours").Value) > cConverter.ToDbl(r.Cells("RosteredOTHours").Value) Then
                        r.Cells("OvertimeHours").Style.Font = New Font(grdAttendance.DefaultCellStyle.Font.Name, grdAttendance.DefaultCellStyle.Font.SizeInPoints, FontStyle.Bold)
                        r.Cells("OvertimeHours").Style.ForeColor = Color.Salmon
                    End If
                Next

                UpdateIconsAndColors(grdAttendance)
            End If
        End With

        Working = False

        ' The absent reason list is rebuilt from every distinct non-empty reason in the whole
        ' Attendance table, not just the selected date, so earlier entries are offered again.
        FillList(lstAbsentReason, DBM.OpenTable("DISTINCT AbsentReason", "Attendance", "AbsentReason<>''", ""), "AbsentReason")
        SetAutoCompleteField(lstAbsentReason, "AbsentReason", "Attendance")

        ' Leaving edit mode here means a successful save or add, which both come through this
        ' method, always returns the form to browse mode.
        SetAttendanceState(False)
        UpdateEmployeesSelection()
        UpdateAttendanceSelection()

PROC_EXIT:
        Exit Sub
PROC_ERR:
        cConverter.ShowError(Err, "UpdateAttendanceGrids")
        Resume PROC_EXIT
    End Sub

    Private Sub SetAttendanceState(ByVal bEditMode As Boolean)
        ' Edit mode locks the grid, the find panel and the Add, Edit and Delete buttons so the
        ' selection cannot change under the record being edited. Only the Save and Cancel buttons
        ' are shown.
        EditMode = bEditMode
        panFind.Enabled = Not bEditMode
        grdAttendance.Enabled = Not bEditMode
        butAttendanceAdd.Enabled = Not bEditMode
        butAttendanceEdit.Enabled = Not bEditMode
        butAttendanceDelete.Enabled = Not bEditMode
        butAttendanceSave.Visible = bEditMode
        butAttendanceCancel.Visible = bEditMode

        txtHourlyRate.Enabled = bEditMode
        txtBonusRate.Enabled = bEditMode
        txtSuper.Enabled = bEditMode
        txtRosteredHours.Enabled = bEditMode
        numRegularHours.Enabled = bEditMode
        numOvertimeHours.Enabled = bEditMode
        txtOvertimeMultiplier.Enabled = bEditMode
        txtWeighting.Enabled = bEditMode
        txtPaidHours.Enabled = bEditMode
        txtRequiredHours.Enabled = bEditMode
        txtUnpaidHours.Enabled = bEditMode
        lstAbsentReason.Enabled = bEditMode

        ' In browse mode Add is turned off here. It comes back only through
        ' UpdateEmployeesSelection when employees are selected. Edit needs exactly one attendance
        ' row selected, and Delete needs at least one.
        If Not bEditMode Then
            butAttendanceAdd.Enabled = False
            butAttendanceEdit.Enabled = (grdAttendance.SelectedRows.Count = 1)
            butAttendanceDelete.Enabled = (grdAttendance.SelectedRows.Count > 0)
        End If

        ' With no attendance rows, the detail fields are set back to zero so figures from the
        ' previous date do not remain. Setting the two numeric controls also raises their
        ' ValueChanged handlers when the value actually changes.
        If grdAttendance.Rows.Count = 0 Then
            txtHourlyRate.Text = 0
            txtBonusRate.Text = 0
            txtSuper.Text = 0
            txtRosteredHours.Text = 0
            txtOvertimeMultiplier.Text = 0
            txtWeighting.Text = 0
            numRegularHours.Value = 0
            numOvertimeHours.Value = 0
            lstAbsentReason.Text = ""
        End If
    End Sub

    Private Sub UpdateAttendanceSelection()
        ' The method does nothing while the form is loading or the grids are being rebuilt. The
        ' callers run it again once those flags are clear.
        If Not (Loading Or Working) Then
            Dim d As New Dictionary(Of String, String)
            Dim oTable As DataTable
            Dim oRow As DataGridViewRow
            Dim bHasSelection As Boolean

            ' SelAttendanceID stays 0 unless exactly one row is selected. When several rows are
            ' selected, Save has no single target and the panel keeps its last values.
            SelAttendanceID = 0
            bHasSelection = (grdAttendance.SelectedRows.Count = 1)
            butAttendanceEdit.Enabled = bHasSelection
            butAttendanceDelete.Enabled = (grdAttendance.SelectedRows.Count > 0)

            ' Import is enabled only if at least one unimported time log on the selected date
            ' belongs to an employee with PayType 'H'. This matches the filters that
            ' butAttendanceImport_Click applies.
            butAttendanceImport.Enabled = DBM.RecordCount("TimeLogAttendance [TLA] INNER JOIN Employees [E] ON TLA.EmployeeID=E.ID",
                                                          "TLA.DateStart='" & Format(SelectedDate, "yyyy-MM-dd") & "' AND TLA.IsImported=0 AND E.PayType='H'", True) > 0

            If bHasSelection Then
                oRow = grdAttendance.SelectedRows(0)
                SelAttendanceID = cConverter.ToLng(oRow.Cells("ID").Value)

                ' The full Attendance row is read again from the database rather than from the
                ' grid, so every panel field gets values, including columns the grid does not
                ' hold.
                oTable = DBM.OpenTable("*", "Attendance", "ID=" & SelAttendanceID)
                d = DictionaryFromRSRow(oTable)
                LoadFormData(panAttendance, d, "Attendance")

                ' Recomputes the figures derived from the values just loaded into the panel.
                UpdateAttendanceFigures()
            End If
        End If
    End Sub

    Private Sub UpdateEmployeesSelection()
        If Not (Loading Or Working) Then
            Dim oRow As DataGridViewRow
            Dim bHasSelection As Boolean

            SelEmployeeID = 0
            bHasSelection = (grdEmployees.SelectedRows.Count = 1)
            ' Add works on a multi-selection, while SelEmployeeID is set only when exactly one
            ' employee is selected.
            butAttendanceAdd.Enabled = (grdEmployees.SelectedRows.Count > 0)

            If bHasSelection Then
                oRow = grdEmployees.SelectedRows(0)
                SelEmployeeID = cConverter.ToLng(oRow.Cells("ID").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the grid has no NoteIcon column yet, the method does nothing. This happens when a
    ''' binding event fires before UpdateAttendanceGrids has inserted the column.
    ''' </summary>
    Private Sub UpdateIconsAndColors(ByRef oGrid As DataGridView)
        If oGrid.Columns.Contains("NoteIcon") Then
            For Each oRow As DataGridViewRow In oGrid.Rows
                ' A row whose Note is non-empty gets the active icon, and the note text becomes
                ' its tooltip. Any other row gets the disabled icon and keeps any earlier tooltip.
                If cConverter.ToStr(oRow.Cells("Note").Value) <> "" Then
                    oRow.Cells("NoteIcon").Value = My.Resources.notes
                    oRow.Cells("NoteIcon").ToolTipText = cConverter.ToStr(oRow.Cells("Note").Value)
                Else
                    oRow.Cells("NoteIcon").Value = My.Resources.notes_disabled
                End If
            Next
        End If
    End Sub

    Private Sub DataGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployees.CellClick, grdAttendance.CellClick
        ' Negative indices mean a header cell was clicked, so those clicks are ignored.
        If Not (e.ColumnIndex < 0 Or e.RowIndex < 0) Then
            ' sender is used late-bound as a DataGridView, so this one handler serves both grids.
            If sender.Columns.Contains("NoteIcon") AndAlso e.ColumnIndex = sender.Columns("NoteIcon").Index Then
                ' The form and SelDate are passed so the note is tied to the clicked row's
                ' employee on the selected date.
                AttendanceNoteCellClick(sender, e, Me, SelDate)
            End If
        End If
    End Sub

    Private Sub DataGrid_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployees.CellMouseEnter, grdAttendance.CellMouseEnter
        If Not (e.ColumnIndex < 0 Or e.RowIndex < 0) Then
            If sender.Columns.Contains("NoteIcon") AndAlso e.ColumnIndex = sender.Columns("NoteIcon").Index Then
                sender.Cursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub DataGrid_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployees.CellMouseLeave, grdAttendance.CellMouseLeave
        ' The cursor is reset on leaving any cell, which undoes the hand cursor set over a note
        ' icon.
        sender.Cursor = Cursors.Default
    End Sub

    Private Sub grdEmployees_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles grdEmployees.DataBindingComplete
        ' Rebinding replaces the cell values, so the icons are applied again after each bind.
        UpdateIconsAndColors(grdEmployees)
    End Sub

    Private Sub grdEmployees_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployees.CellDoubleClick
        ' The shortcut only fires when the Add button itself could be clicked, so it follows the
        ' same enable rules as the button.
        If butAttendanceAdd.Enabled And butAttendanceAdd.Visible Then butAttendanceAdd_Click(sender, e)
    End Sub

    Private Sub grdEmployees_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEmployees.KeyDown
        If (e.KeyCode = Keys.Return) Then
            If butAttendanceAdd.Enabled And butAttendanceAdd.Visible Then butAttendanceAdd_Click(sender, e)
        End If
    End Sub

    Private Sub grdEmployees_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmployees.SelectionChanged
        UpdateEmployeesSelection()
    End Sub

    Private Sub grdAttendance_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAttendance.CellDoubleClick
        ' Double-click starts editing under the same conditions as the Edit button, which needs
        ' exactly one row selected and browse mode.
        If butAttendanceEdit.Enabled And butAttendanceEdit.Visible Then butAttendanceEdit_Click(sender, e)
    End Sub

    Private Sub grdAttendance_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles grdAttendance.DataBindingComplete
        UpdateIconsAndColors(grdAttendance)
    End Sub

    Private Sub grdAttendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAttendance.KeyDown
        ' Delete removes the selected rows and Return starts editing. Each key works only if its
        ' button is enabled and visible.
        If (e.KeyCode = Keys.Delete) Then
            If butAttendanceDelete.Enabled And butAttendanceDelete.Visible Then butAttendanceDelete_Click(sender, e)
        ElseIf (e.KeyCode = Keys.Return) Then
            If butAttendanceEdit.Enabled And butAttendanceEdit.Visible Then butAttendanceEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdAttendance_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAttendance.SelectionChanged
        UpdateAttendanceSelection()
    End Sub

    Private Sub numRegularHours_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRegularHours.ValueChanged
        ' Recomputes the derived figures whenever the value changes, including changes made by
        ' code.
        UpdateAttendanceFigures()
    End Sub

    Private Sub numOvertimeHours_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numOvertimeHours.ValueChanged
        UpdateAttendanceFigures()
    End Sub

    Private Sub butAttendanceAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceAdd.Click
        Dim lEmployeeID As Long
        Dim lAttendanceID, lNewID As Long
        Dim i As Integer = 0

        ' Each selected employee is registered on its own. i counts the registrations that
        ' returned a positive ID, and lAttendanceID keeps the last one for reselection.
        For Each oRow As DataGridViewRow In grdEmployees.SelectedRows
            lEmployeeID = CLng(oRow.Cells("ID").Value)
            lNewID = RegisterEmployee(lEmployeeID)
            If lNewID > 0 Then i += 1 : lAttendanceID = lNewID
        Next

        ' If no registration succeeded, the grids are left as they were. For example, with three
        ' employees selected and two successes, i becomes 2 and the second success's ID is
        ' reselected.
        If i > 0 Then
            UpdateAttendanceGrids(, lAttendanceID)
        End If
    End Sub

    Private Sub butAttendanceEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceEdit.Click
        SetAttendanceState(True)
        ' Puts the cursor in the regular hours field, which is the first field to edit.
        numRegularHours.Select()
    End Sub

    Private Sub butAttendanceDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceDelete.Click
        ' The IDs of every selected attendance row are joined into the SQL IN list.
        Dim sIDs As String = SelRowsText(grdAttendance, "ID")

        If DBM.DeleteRSRow("Attendance", "ID IN (" & sIDs & ")") Then
            ' The employee IDs are read after the delete, from the grid rows that are still shown,
            ' before the grid is refreshed.
            Dim sEIDs As String = SelRowsText(grdAttendance, "EmployeeID")

            ' Marking the employees' time logs for the date as not imported makes them available
            ' to Import again, and lets the Import button enable on the next selection.
            DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET IsImported=0 WHERE DateStart='" & cConverter.ToDateStr(SelectedDate) & "' AND EmployeeID IN (" & sEIDs & ")")

            UpdateAttendanceGrids()
        End If
    End Sub

    Private Sub butAttendanceSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceSave.Click
        Dim lID As Long
        Dim d As New Dictionary(Of String, String)

        ' The panel controls are read into field and value pairs, and those values update only the
        ' row selected in UpdateAttendanceSelection.
        DictionaryFromControls(panAttendance, d, "Attendance")
        lID = DBM.UpdateRSRow("ID=" & SelAttendanceID, "Attendance", d)

        ' A positive result refreshes the grids and reselects the saved row, which also ends edit
        ' mode. Any other result leaves the form in edit mode with the user's entries still there.
        If lID > 0 Then
            UpdateAttendanceGrids(, lID)
        End If
    End Sub

    Private Sub butAttendanceCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceCancel.Click
        ' Cancel reloads the selected row from the database, so any unsaved panel edits are thrown
        ' away.
        SetAttendanceState(False)

        UpdateEmployeesSelection()
        UpdateAttendanceSelection()
    End Sub

    Private Sub butAttendanceImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAttendanceImport.Click
        Dim oTable As DataTable
        Dim oRow As DataRow
        Dim lEmployeeID As Long
        Dim lIDTLA As Long
        Dim dBreakHours As Double = 0
        Dim dHours As Decimal
        Dim iPrevEmployees As Integer = 0
        Dim iNewEmployees As Integer = 0
        Dim iRecords As Integer = 0

        ' First pass: attendance rows already on the selected date whose employee has PayType 'H'
        ' and at least one time log that has not been imported.
        oTable = DBM.OpenTable("*", "Attendance A",
                                      "A.DateEntry='" & SelDate & "' AND EXISTS (
                                    SELECT DISTINCT TLA.ID FROM TimeLogAttendance [TLA] INNER JOIN Employees [E] ON TLA.EmployeeID=E.ID
                                    WHERE E.PayType='H' AND TLA.EmployeeID=A.EmployeeID AND TLA.DateStart='" & SelDate & "' AND TLA.IsImported=0
                               )")

        If oTable.Rows.Count > 0 Then
            ' Msg returns the label of the chosen button, so it is compared with the translated
            ' "No". Choosing No stops the whole import, including the new employees in the second
            ' pass.
            If Msg(oTable.Rows.Count & " " & Translate("employee/s have already been added into the roster. Importing from the time log will increment their hours.") & vbCrLf & vbCrLf & Translate("Would you like to update the already rostered employees") & "?",
                   Translate("Employees Already Rostered"), MsgIcon.Question, Translate("Yes|No")) = Translate("No") Then Exit Sub

            For Each oRow In oTable.Rows
                ' lIDTLA takes the Attendance row's own ID, because oRow comes from the Attendance
                ' table.
                lIDTLA = cConverter.ToLng(oRow.Item("ID"))
                lEmployeeID = cConverter.ToLng(oRow.Item("EmployeeID"))
                dBreakHours = cConverter.ToDbl(oRow.Item("BreakHours"))
                dHours = cConverter.ToDec(oRow.Item("RegularHours")) + cConverter.ToDec(oRow.Item("OvertimeHours"))
                ' New hours are existing regular and overtime hours plus unimported rounded time-log
                ' hours plus the row's break hours. For example, 4 + 0 + 3.5 + 0.5 = 8.
                dHours += DBM.ExecuteScalar("SELECT SUM(RoundedHours) FROM TimeLogAttendance WHERE EmployeeID=" & lEmployeeID & " AND DateStart='" & SelDate & "' AND IsImported=0")
                dHours += dBreakHours

                ' Register/Update the employee in roster
                If RegisterEmployee(lEmployeeID, lIDTLA, CDec(dHours)) > 0 Then
                    iPrevEmployees += 1

                    ' Update the time logs to reflect that they have been imported into the roster
                    iRecords += DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET IsImported=1 WHERE EmployeeID=" & lEmployeeID & " AND DateStart='" & SelDate & "' AND IsImported=0")
                End If
            Next
        End If

        ' Second pass: hourly employees with unimported logs on the date and no attendance row.
        ' Their rounded hours are summed per employee. Employees handled in the first pass drop
        ' out here because they already have an attendance row.
        oTable = DBM.OpenTable("EmployeeID,SUM(RoundedHours) as Hours", "TimeLogAttendance [TLA] INNER JOIN Employees [E] ON TLA.EmployeeID=E.ID",
                               "E.PayType='H' AND TLA.DateStart='" & SelDate & "' AND TLA.IsImported=0 AND
                                NOT EXISTS (
                                    SELECT DISTINCT ID FROM Attendance A
                                    WHERE A.EmployeeID=TLA.EmployeeID AND DateEntry='" & SelDate & "'
                                ) GROUP BY EmployeeID")

        If oTable.Rows.Count > 0 Then
            For Each oRow In oTable.Rows
                lEmployeeID = cConverter.ToLng(oRow.Item("EmployeeID"))
                dHours = cConverter.ToDbl(oRow.Item("Hours"))

                ' Register/Update the employee in roster
                If RegisterEmployee(lEmployeeID, , CDec(dHours)) > 0 Then
                    iNewEmployees += 1

                    ' Update the time logs to reflect that they have been imported into the roster
                    iRecords += DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET IsImported=1 WHERE EmployeeID=" & lEmployeeID & " AND DateStart='" & SelDate & "' AND IsImported=0")
                End If
            Next
        End If

        ' Both passes produced nothing, so only a message is shown and the grids are not
        ' refreshed.
        If iPrevEmployees = 0 And iNewEmployees = 0 Then
            Msg(Translate("There was nothing to import from the time log for the selected date") & "!", Translate("Nothing Imported"), MsgIcon.Exclamation)
        Else
            Msg(iRecords & " " & Translate("time logs imported") & " (" & iPrevEmployees & " " & Translate("employee/s updated") & ", " &
                              iNewEmployees & " " & Translate("employee/s inserted") & ")", Translate("Import Completed"), MsgIcon.Information)

            ' The grids are refreshed keeping the current selections, which moves newly inserted
            ' employees out of the employees grid.
            UpdateAttendanceGrids(SelEmployeeID, SelAttendanceID)
        End If
    End Sub
End Class
