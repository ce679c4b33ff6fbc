' Roster day times, overtime figures, a monthly leave calendar stored in the EmployeeLeave table,
' employment dates and a notes timestamp for the employee form. Roster edits flow into UpdateHours
' and UpdateFigures, and the shared Working flag keeps automatic time changes from spreading while
' hours are recalculated. The calendar runs from CalendarCurrentDate: FillDatesInGrid sets
' CalendarFirstDate and CalendarLastDate and lays out day numbers, then UpdateLeaveGridData loads
' LeaveData for that range and colours the leave days. Assign, unassign and selection handlers
' read and write the same grid cells and LeaveData, so the month must be filled before leave is
' loaded or edited.
Imports System.Globalization.CultureInfo
Imports XsysConverter.cConverter

Partial Public Class fEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each end-time picker goes through TimeChanged before the totals are recalculated, so the
    ''' figures already include any copied times.
    ''' </summary>
    Private Sub EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtMonTo.ValueChanged, _
        dtTueTo.ValueChanged, dtWedTo.ValueChanged, dtThuTo.ValueChanged, dtFriTo.ValueChanged, dtSatTo.ValueChanged, dtSunTo.ValueChanged
        TimeChanged(DirectCast(sender, DateTimePicker))
        UpdateFigures()
    End Sub

    ''' <summary>
    ''' Copies a changed time to every disabled picker of the same kind in the roster panel, so
    ''' unticked days follow the last time the user entered. The kind comes from the picker's Tag:
    ''' any Tag containing "StartTime" matches start pickers, and everything else is treated as an
    ''' end time. Nothing is copied while Working is True.
    ''' </summary>
    Private Sub TimeChanged(ByRef dtpSource As DateTimePicker)
        Dim sSearchString As String
        Dim dtpTarget As DateTimePicker

        If Working = False Then ' assume user is changing time
            sSearchString = IIf(InStr(dtpSource.Tag, "StartTime") > 0, "StartTime", "EndTime")

            For Each obj As Control In panRoster.Controls
                If TypeOf obj Is DateTimePicker AndAlso obj.Enabled = False Then
                    dtpTarget = DirectCast(obj, DateTimePicker)
                    If InStr(obj.Tag, sSearchString) > 0 Then 'if we want to make the times =
                        dtpTarget.Value = dtpSource.Value 'change the time
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Finds the day's controls by name: key "Mon" gives chkMon, dtMonFrom and dtMonTo. A lookup
    ''' that finds no control leaves a null reference, so the key must match the designer names.
    ''' </summary>
    Private Sub DayCheckChanged(sDayKey As String)
        Dim chkSource As CheckBox
        Dim dtpFrom As DateTimePicker
        Dim dtpTo As DateTimePicker

        chkSource = DirectCast(panRoster.Controls(("chk" & sDayKey)), CheckBox)
        dtpFrom = DirectCast(panRoster.Controls(("dt" & sDayKey & "From")), DateTimePicker)
        dtpTo = DirectCast(panRoster.Controls(("dt" & sDayKey & "To")), DateTimePicker)

        ' Unticking a day disables its pickers, and from then on TimeChanged overwrites them with
        ' times the user enters on other days.
        dtpFrom.Enabled = chkSource.Checked
        dtpTo.Enabled = chkSource.Checked

        If Working = False Then
            ' Working stays True while UpdateHours runs, so pickers it changes do not copy times
            ' through TimeChanged and nested check changes skip this block. UpdateFigures runs
            ' only after the flag is cleared.
            Working = True
            UpdateHours()
            Working = False 'confusing code means we can fire it while we are updating the hours - tricky! So lets just set working to true for a period of this process
            UpdateFigures()
        End If
    End Sub

    ''' <summary>
    ''' Any change to a day's overtime hours recalculates the figures straight away.
    ''' </summary>
    Private Sub OTHrs_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMonOTHrs.ValueChanged, numTueOTHrs.ValueChanged, numWedOTHrs.ValueChanged, numThuOTHrs.ValueChanged, numFriOTHrs.ValueChanged, numSatOTHrs.ValueChanged, numSunOTHrs.ValueChanged
        UpdateFigures()
    End Sub

    ''' <summary>
    ''' Lays out the current month Monday-first in a 7-column grid of 6 rows, leaving cells before
    ''' day 1 and after the last day empty. Errors are reported through ShowError and the method
    ''' exits early.
    ''' </summary>
    Private Sub FillDatesInGrid()
        On Error GoTo PROC_ERR
        Dim iFirstDowInMonth As Integer ' first day of the week the month starts on; 0=sunday,6=Saturday
        Dim iX As Integer ' column
        Dim iY As Integer ' row
        Dim iDaysInMonth As Integer = DateTime.DaysInMonth(CalendarCurrentDate.Year, CalendarCurrentDate.Month)

        CalendarFirstDate = New DateTime(CalendarCurrentDate.Year, CalendarCurrentDate.Month, 1)
        CalendarLastDate = New DateTime(CalendarCurrentDate.Year, CalendarCurrentDate.Month, iDaysInMonth)

        ' DayOfWeek counts from Sunday=0, so this shifts it to Monday=0 and Sunday=6. A month
        ' starting on Wednesday (3) gives 2, so row 0 columns 2 to 6 receive days 1 to 5 and row 1
        ' starts at 6.
        iFirstDowInMonth = CalendarFirstDate.DayOfWeek
        If iFirstDowInMonth = 0 Then
            iFirstDowInMonth = 6
        Else
            iFirstDowInMonth = iFirstDowInMonth - 1
        End If

        iY = 0

        grdCalendar.Rows.Clear()
        grdCalendar.Rows.Add(6)

        'find first row and fill in the cell for the first day of the month
        For iX = 0 To 6
            ' iY is reused here as the running day number, not as a row index.
            If iX >= iFirstDowInMonth Then
                iY = iY + 1
                grdCalendar.Rows(0).Cells(iX).Value = iY
            End If
        Next

        'fill in rest of dates
        For iRow As Integer = 1 To 6
            For iCol As Integer = 0 To 6
                iY = iY + 1
                If iRow <= iDaysInMonth Then
                    If iY <= iDaysInMonth Then
                        grdCalendar.Rows(iRow).Cells(iCol).Value = iY
                    End If

                    ' Leaves the column loop once the last day is placed, but the row loop still
                    ' runs and iY keeps rising past the month, so the later rows stay empty.
                    If iY >= iDaysInMonth Then
                        Exit For
                    End If
                End If
            Next
        Next

        'finally we will highlight the dates that the employee is on leave for the selected month
        UpdateLeaveGridData()

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ShowError(Err, "FillDatesInGrid")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Reloads LeaveData, ordered by DateEntry, for the displayed month only, so FillDatesInGrid
    ''' must have set CalendarFirstDate and CalendarLastDate first. With bRefreshGrid False, only
    ''' the data is refreshed and cell colours are left alone.
    ''' </summary>
    Private Sub UpdateLeaveGridData(Optional bRefreshGrid As Boolean = True)
        On Error GoTo PROC_ERR
        Dim iX As Integer
        Dim iY As Integer
        Dim iDate As DateTime

        LeaveData = DBM.OpenTable("*", "EmployeeLeave", "EmployeeID=" & ItemID & " AND DateEntry BETWEEN '" & ToDateStr(CalendarFirstDate, "yyyy-MM-dd", "", Nothing) & "' AND '" & ToDateStr(CalendarLastDate, "yyyy-MM-dd", "", Nothing) & "'", "DateEntry")

        If bRefreshGrid Then

            For iY = 0 To 5
                For iX = 0 To 6
                    'prepare cells
                    If grdCalendar.Rows(iY).Cells(iX).Value Is Nothing Then
                        grdCalendar.Rows(iY).Cells(iX).Style.SelectionBackColor = Color.White
                    Else
                        iDate = New DateTime(CalendarCurrentDate.Year, CalendarCurrentDate.Month, ToInt(grdCalendar.Rows(iY).Cells(iX).Value))

                        'check if employee is on leave for the day
                        If DBM.ExistsInTable(LeaveData, "DateEntry='" & ToDateStr(iDate, "yyyy-MM-dd", "", Nothing) & "'") Then
                            grdCalendar.Rows(iY).Cells(iX).Style.ForeColor = LeaveAssignedForeColour
                            grdCalendar.Rows(iY).Cells(iX).Style.SelectionForeColor = LeaveAssignedForeColour
                            grdCalendar.Rows(iY).Cells(iX).Style.BackColor = LeaveAssignedBackColour
                            grdCalendar.Rows(iY).Cells(iX).Style.SelectionBackColor = LeaveAssignedSelectionColour
                        End If
                    End If
                Next
            Next
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ShowError(Err, "UpdateLeaveGridData")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Writes one EmployeeLeave row per selected date cell, updating the row if that employee and
    ''' date already exist and inserting one if not. Empty cells are skipped. The reason and paid
    ''' hours are the same for every day in one click.
    ''' </summary>
    Private Sub btnAssign_Click(sender As Object, e As EventArgs) Handles btnAssign.Click
        Dim sMonth As String
        Dim sDate As String
        Dim dicValues As Dictionary(Of String, String)
        Dim iResult As Integer = 0
        Dim iRowsEffected As Integer

        If lstLeaveReason.Text = "" Then
            Msg(Translate("You must specify the reason for leave"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

        sMonth = ToDateStr(CalendarCurrentDate, "yyyy-MM", "", Nothing)

        dicValues = New Dictionary(Of String, String)
        ' The same dictionary is reused for every cell, and only DateEntry is overwritten on each
        ' pass.
        dicValues("EmployeeID") = ItemID
        dicValues("PaidHours") = ToDbl(txtPayableHours.Text, -1)
        dicValues("Reason") = lstLeaveReason.Text 'add date entry for each entry

        For Each cellItem As DataGridViewCell In grdCalendar.SelectedCells

            If ToInt(cellItem.Value) > 0 Then
                iRowsEffected = 0

                cellItem.Style.ForeColor = LeaveAssignedForeColour
                cellItem.Style.SelectionForeColor = LeaveAssignedForeColour

                cellItem.Style.BackColor = LeaveAssignedBackColour
                cellItem.Style.SelectionBackColor = LeaveAssignedSelectionColour

                ' The date is rebuilt from the month string plus the cell's day number, then
                ' reformatted, so day 7 becomes the month followed by -07.
                sDate = ToDateStr(sMonth & "-" & cellItem.Value, "yyyy-MM-dd", "", Nothing)

                dicValues("DateEntry") = sDate

                If DBM.RecordCount("EmployeeLeave", "EmployeeID=" & ItemID & " AND DateEntry='" & sDate & "'", True) > 0 Then
                    iRowsEffected = DBM.UpdateRSRow("EmployeeID=" & ItemID & " AND DateEntry='" & sDate & "'", "EmployeeLeave", dicValues, True, False)

                    If iRowsEffected < 1 Then
                        Msg(Translate("Could not update leave for this employee for") & " " & sDate, Translate("Error Updating Leave"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
                    End If
                    'insert a record
                Else
                    ' An empty filter passed to UpdateRSRow is the insert path here.
                    iRowsEffected = DBM.UpdateRSRow("", "EmployeeLeave", dicValues, True, False)

                    If iRowsEffected < 1 Then
                        Msg(Translate("Could not assign leave to this employee for") & " " & sDate, Translate("Error Assigning Leave"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
                    End If
                End If

                ' iResult adds up rows affected, so the success message counts written days, not
                ' selected cells.
                iResult = iResult + iRowsEffected
            End If

        Next

        If iResult > 0 Then
            Msg(Translate("Successfully applied leave for") & " " & iResult & " " & Translate("day/s"), "", MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        End If

        UpdateLeaveGridData()
    End Sub

    ''' <summary>
    ''' Restores the default style on each selected date cell and gathers an OR list of their dates.
    ''' All of those rows for this employee are then deleted in one statement.
    ''' </summary>
    Private Sub btnUnassign_Click(sender As Object, e As EventArgs) Handles btnUnassign.Click
        Dim sMonth As String
        Dim sWhere As String = ""
        Dim iResult As Integer

        sMonth = ToDateStr(CalendarCurrentDate, "yyyy-MM", "", Nothing)

        With grdCalendar
            For Each cellItem As DataGridViewCell In .SelectedCells

                If ToInt(cellItem.Value) > 0 Then
                    cellItem.Style.ForeColor = .RowsDefaultCellStyle.ForeColor
                    cellItem.Style.SelectionForeColor = .RowsDefaultCellStyle.SelectionForeColor

                    cellItem.Style.BackColor = .RowsDefaultCellStyle.BackColor
                    cellItem.Style.SelectionBackColor = .RowsDefaultCellStyle.SelectionBackColor

                    ' Each term ends in " OR ", so three days give "DateEntry='…' OR DateEntry='…'
                    ' OR DateEntry='…' OR ".
                    sWhere = sWhere & "DateEntry='" & ToDateStr(sMonth & "-" & cellItem.Value, "yyyy-MM-dd", "", Nothing) & "' OR "
                End If

            Next
        End With

        If sWhere = "" Then
            Msg(Translate("Select one or more days to unassign and try again") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

        TrimEnd(sWhere, " OR ")

        ' The parentheses keep the EmployeeID test applied to every date in the OR list.
        iResult = DBM.ExecuteNonQuery("DELETE FROM EmployeeLeave WHERE EmployeeID=" & ItemID & " AND (" & sWhere & ")", True, True)

        If iResult > 0 Then
            Msg(Translate("Successfully removed leave for") & " " & iResult & " " & Translate("day/s"), "", MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        End If

        ' The cells were already restyled above, so only LeaveData is reloaded; the grid is not
        ' repainted.
        UpdateLeaveGridData(False)
    End Sub

    ''' <summary>
    ''' Commas are stripped before conversion, so "1,234" gives 1234. Input that IsNumber rejects
    ''' gives 0, and a conversion error is reported and also returns 0.
    ''' </summary>
    Public Shared Function ToInt2(ByVal vValue As Object) As Integer
        On Error GoTo PROC_ERR
        If IsNumber(vValue) = True Then
            ToInt2 = CInt(CStr(vValue).Replace(",", ""))
        Else
            ToInt2 = 0
        End If
PROC_EXIT:
        Exit Function
PROC_ERR:
        ShowError(Err, "ToInt")
        Resume PROC_EXIT
    End Function

    ''' <summary>
    ''' Fills the reason and payable-hours fields only when exactly one date cell is selected; any
    ''' other selection clears them. Stored leave for that date wins over the computed default.
    ''' </summary>
    Private Sub grdCalendar_SelectionChanged(sender As Object, e As EventArgs) Handles grdCalendar.SelectionChanged
        Dim cellItem As DataGridViewCell
        Dim dCellDate As DateTime
        Dim rsSingleLeave As DataRow()
        Dim sDay As String
        Dim nDefaultPayableHrs As Decimal
        Dim nOverTime As Decimal

        If grdCalendar.SelectedCells.Count = 1 Then
            cellItem = grdCalendar.SelectedCells(0)
            If ToInt(cellItem.Value) > 0 Then
                dCellDate = New DateTime(CalendarCurrentDate.Year, CalendarCurrentDate.Month, ToInt(cellItem.Value))
                rsSingleLeave = LeaveData.Select("DateEntry='" & ToDateStr(dCellDate, "yyyy-MM-dd", "", Nothing) & "'")

                If rsSingleLeave.Length = 1 Then
                    lstLeaveReason.Text = ToStr(rsSingleLeave(0).Item("Reason"))
                    txtPayableHours.Text = ToDbl(rsSingleLeave(0).Item("PaidHours"), -1)
                Else
                    ' The day name is formatted with the en-AU culture so the English
                    ' abbreviation, such as "Mon", is passed on whatever the UI culture is.
                    sDay = ToDateStr(dCellDate, "ddd", "en-AU", Nothing)
                    GetHoursForDay(sDay, nDefaultPayableHrs, nOverTime)
                    ' The default is normal hours plus overtime weighted by the multiplier: 8
                    ' hours with 2 overtime at 1.5 gives 8 + 3 = 11.
                    txtPayableHours.Text = ToDec(nDefaultPayableHrs + (numOTMultiplier.Value * nOverTime), 2)
                End If
            Else
                'no date in the cell so reset the fields
                lstLeaveReason.Text = ""
                txtPayableHours.Text = ""
            End If
        Else
            'none or more than one cell selected, reset selected details
            lstLeaveReason.Text = ""
            txtPayableHours.Text = ""
        End If
    End Sub

    Private Sub butBackMonth_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBackMonth.MouseUp
        ' Only the year and month of CalendarCurrentDate are used later, so a clamped day from the
        ' month step makes no difference.
        CalendarCurrentDate = DateAdd(DateInterval.Month, -1, CalendarCurrentDate)
        UpdateCalendarMY()
    End Sub

    Private Sub butForwardMonth_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles butForwardMonth.MouseUp
        CalendarCurrentDate = DateAdd(DateInterval.Month, +1, CalendarCurrentDate)
        UpdateCalendarMY()
    End Sub

    ''' <summary>
    ''' Updates the month label and rebuilds the grid, which also reloads the leave for the new
    ''' month.
    ''' </summary>
    Private Sub UpdateCalendarMY()
        lblCalendarMY.Text = ToDateStr(CalendarCurrentDate, "MMMM yyyy", "", Nothing)
        FillDatesInGrid()
    End Sub

    Private Sub butLeaveHelp_Click(sender As Object, e As EventArgs) Handles butLeaveHelp.Click
        Msg(Translate("Select one or more days from the calendar to assign to the employee as days of leave.") & _
            vbNewLine & vbNewLine & _
            Translate("Reason for Leave: The reason for leave will be shown on the board and used as a note for the attendance/pay slips.") & _
            vbNewLine & vbNewLine & _
            Translate("Payable Hrs per Day: Specify the amount of hours that the employee is entitled to for each selected day. For example, if you select 5 days and specify 8 payable hours, the employee would be entitled to a total of 40 hours.") & _
            vbNewLine & vbNewLine & _
            Translate("To unassign/remove the days of leave, simply select one or more red cells and click unassign."), _
            Translate("Leave Calendar Quick Help"), _
            MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
    End Sub

    Private Sub chkEmploymentStart_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmploymentStart.CheckedChanged
        ' The employment start date can only be edited while its checkbox is ticked.
        dtEmploymentStart.Enabled = chkEmploymentStart.Checked
    End Sub

    Private Sub chkEmploymentEnd_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmploymentEnd.CheckedChanged
        ' Same rule for the end date: ticking the box enables editing.
        dtEmploymentEnd.Enabled = chkEmploymentEnd.Checked
    End Sub

    Private Sub lnkInsertDateTime_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInsertDateTime.LinkClicked
        Dim sDateStr As String

        ' The timestamp is a short weekday, then the DTShort2 date pattern, then a 12-hour time
        ' with AM/PM.
        sDateStr = ToDateStr(Now, "ddd " & DTShort2 & " h:mm tt", "", Nothing)

        With txtNotes
            ' Puts the timestamp on its own first line. Existing notes are pushed below a blank
            ' line and a "---" separator, and an empty box gets only the timestamp line.
            .Text = sDateStr & ControlChars.NewLine & IIf(.Text <> "", ControlChars.NewLine & "---" & ControlChars.NewLine & .Text, "")

            ' Places the caret just after the timestamp line, so typing starts above the older
            ' notes.
            .SelectionStart = Len(sDateStr & ControlChars.NewLine)
            .SelectionLength = 0
            .Focus()
        End With
    End Sub
End Class
