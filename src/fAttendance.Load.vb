' Sets up and tears down the attendance form. On load it translates the controls, restores the
' saved window and splitter positions, selects the shared date, fills the test-employee list, and
' shows the attendance and rounding-rule edit buttons only for "F" access. Closing saves the
' positions again. Selecting a tab refreshes that tab's grids.
Partial Public Class fAttendance
    Inherits System.Windows.Forms.Form

    Private Sub fAttendance_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub fAttendance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True

        DoTranslation(Me)

        Loading = False

        LoadFormPos(Me, True, FormWindowState.Maximized)
        LoadFormSplitterPos(Me)

        lstDate.Value = SelectedDate

        ' Lists only employees that are not deleted, are active and have more than zero working
        ' days, sorted by Label, which is shown, with ID as the value.
        FillList(lstTestEmployee, DBM.OpenTable("ID,Label", "Employees", "IsDeleted=0 AND IsActive=1 AND WorkingDays>0", "Label"), "Label", "ID", True)

        UserAccess = "N"
        ' "N" is the default until the value from UA is assigned; every value other than "F" hides
        ' all six edit buttons below.
        UserAccess = UA.Attendance

        butAttendanceAdd.Visible = (UserAccess = "F")
        butAttendanceEdit.Visible = (UserAccess = "F")
        butAttendanceDelete.Visible = (UserAccess = "F")

        butRoundingRuleAdd.Visible = (UserAccess = "F")
        butRoundingRuleDelete.Visible = (UserAccess = "F")
        butRoundingRuleEdit.Visible = (UserAccess = "F")

        ' Tooltips
        ToolTip.SetToolTip(butAttendanceAdd, Translate("Register Selected Employee/s As Attended/Absent"))

        ' Grids have a set font on them prior to relaying out which causes the auto-sizing to get the wrong value. Setting the font again corrects this
        grdEmployees.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdAttendance.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdRoundingRules.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdRoundingEmployees.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

    End Sub

    Private Sub fAttendance_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on FormClosing, before the FormClosed handler disposes the form, so the positions
        ' are saved while the controls still exist.
        SaveFormPos(Me, True)
        SaveFormSplitterPos(Me)
    End Sub

    Private Sub tabMain_Selected(sender As Object, e As EventArgs) Handles tabMain.Selected

        TabSelected()

    End Sub
    Private Sub TabSelected()

        ' Tabs are matched by Name, and any tab other than these two triggers no refresh.
        Select Case tabMain.SelectedTab.Name
            Case tabAttendance.Name
                UpdateAttendanceGrids(0, 0)

            Case tabRounding.Name
                UpdateRoundingRulesGrid(0)
        End Select

    End Sub

    Private Sub splitAttendance_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitAttendance.SplitterMoved
        ValidateSplitterMove(splitAttendance, e, 0.3, 0.7)
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

End Class
