' Prepares the employee form when it opens. It translates the controls, takes the access level
' from UA.Management, fills the leave-reason list and autocomplete fields, and turns any level
' other than "F" into a read-only view. For an existing item (ItemID above zero) it also sets up
' the calendar and the bonus checkbox.
Imports XsysConverter

Partial Public Class fEmployee
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

#End Region

#Region "Form Subs and Methods"

    Private Sub fEmployee_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check Globals
        Loading = True
        Call DoTranslation(Me)
        Loading = False

        ReturnID = 0
        UserAccess = "F"

        UserAccess = UA.Management

        panDock.Location = panEmployee.Location
        panDock.Size = panEmployee.Size

        SetAutoCompleteField(lstClass, "Class", "Employees", "", "", AutoCompleteMode.SuggestAppend)
        FillList(lstLeaveReason, DBM.OpenTable("DISTINCT Reason", "EmployeeLeave", "Reason<>'' AND NOT Reason IS NULL", ""), "Reason", "", False)
        SetAutoCompleteField(lstLeaveReason, "Reason", "EmployeeLeave", "", "", AutoCompleteMode.SuggestAppend)

        ' Any level but "F" removes the hourly-rate tab and moves Cancel, now labelled Close, so
        ' its right edge lines up with OK's.
        If UserAccess <> "F" Then
            tabsMain.TabPages.Remove(tabRateHourly)
            panOverview.Visible = False
            butCancel.Text = Translate("Close")
            butCancel.Left = butOk.Right - butCancel.Width
            tabsMain.SelectedTab = tabCalendar
        End If

        butOk.Visible = UserAccess = "F"

        ' Other languages leave the label text unchanged.
        If Language = "English" Then
            lblMaxPercentage.Text = "33%"
        ElseIf Language = "English_US" Then
            lblMaxPercentage.Text = "40%"
        End If

        If ItemID > 0 Then
            ' The calendar opens on the first day of the current month, so on the 17th it shows
            ' the 1st.
            CalendarCurrentDate = New Date(Now.Year, Now.Month, 1)
            Call UpdateCalendarMY()

            ' With -1 as the fallback value, the box is checked only when ReqHoursForBonus is
            ' above zero.
            chkEnableBonus.Checked = cConverter.ToDbl(ItemData("ReqHoursForBonus"), -1) > 0

        End If

    End Sub

#End Region

End Class
