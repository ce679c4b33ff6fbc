' Runs the settings form's month calendar. The back and forward buttons move CalendarCurrentDate
' one month, then UpdateCalendarMY refreshes the label and refills the grid. Selecting one day
' cell shows that day's leave reason.
Imports Newtonsoft.Json
Imports XsysConverter.cConverter
Imports System.Security.Cryptography

Partial Public Class fSettings
    Inherits System.Windows.Forms.Form

    Private Sub grdCalendar_SelectionChanged(sender As Object, e As EventArgs) Handles grdCalendar.SelectionChanged
        If grdCalendar.SelectedCells.Count = 1 Then
            Dim oCell As DataGridViewCell = grdCalendar.SelectedCells(0)
            ' Only a value ToInt reads as a positive day builds a date; anything else clears the
            ' reason.
            If ToInt(oCell.Value) > 0 Then
                Dim dtSelectedDate As New Date(CalendarCurrentDate.Year, CalendarCurrentDate.Month, ToInt(oCell.Value))
                ' Matches DateEntry as text, so day 5 of the shown month becomes 'yyyy-05'-style
                ' 'yyyy-MM-dd'.
                Dim drLeave() As DataRow = LeaveData.Select("DateEntry='" & ToDateStr(dtSelectedDate, "yyyy-MM-dd", "", Nothing) & "'")
                ' Zero or several matches fall through and clear the reason box.
                If drLeave.Length = 1 Then
                    lstLeaveReason.Text = ToStr(drLeave(0)("Reason"))
                    Exit Sub
                End If
            End If
        End If
        lstLeaveReason.Text = ""
    End Sub


    Private Sub butBackMonth_MouseUp(sender As Object, e As EventArgs) Handles butBackMonth.MouseUp
        ' DateAdd clamps the day to the target month's length; later code only reads the year and
        ' month.
        CalendarCurrentDate = DateAdd(DateInterval.Month, -1, CalendarCurrentDate)
        UpdateCalendarMY()
    End Sub

    Private Sub butForwardMonth_MouseUp(sender As Object, e As EventArgs) Handles butForwardMonth.MouseUp
        CalendarCurrentDate = DateAdd(DateInterval.Month, 1, CalendarCurrentDate)
        UpdateCalendarMY()
    End Sub

    Private Sub UpdateCalendarMY()
        lblCalendarMY.Text = ToDateStr(CalendarCurrentDate, "MMMM yyyy", "", Nothing)
        FillDatesInGrid()
    End Sub

End Class
