' Handles the job form's date links, custom-field label and payroll tab. One shared calendar
' control is placed under whichever date link was clicked. The clicked link and its field name are
' kept in CalendarPickerSender and CalendarPickerField, so the DateSelected handler knows where to
' write the chosen date. Clicking the form or the flags group, or leaving the calendar, hides it
' again. The payroll grid and totals are reloaded each time the payroll tab is selected.
Imports XsysConverter

Partial Public Class fJobDetails
    Inherits System.Windows.Forms.Form


#Region "Events"
    Private Sub lnkDateInvoiced_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDateInvoiced.LinkClicked
        ShowCalendar(lnkDateInvoiced, "DateInvoiced")
    End Sub

    Private Sub calAuthorised_DateSelected(selectedDate As Date) Handles calPicker.DateSelected
        calPicker.Visible = False

        ' DateValues keeps dates as yyyy-MM-dd strings, which ShowCalendar parses back with
        ' cConverter.ToDate, while the link only shows a short display format.
        DateValues(CalendarPickerField) = cConverter.ToDateStr(selectedDate, "yyyy-MM-dd")
        CalendarPickerSender.Text = cConverter.ToDateStr(selectedDate, mGlobal.DTShortNoYear)
    End Sub

    Private Sub calAuthorised_Leave(sender As Object, e As System.EventArgs) Handles calPicker.Leave
        calPicker.Visible = False
    End Sub

    Private Sub ShowCalendar(ByRef oLinkLabel As LinkLabel, sFieldName As String)
        With calPicker
            ' Centres the calendar on the link's X position, then pulls it left if it would pass
            ' the form's right edge. For example, with a width of 200 and an X of 500, Left is 400
            ' and Right is 600; if the client right edge is 550, Left becomes 350.
            .Left = mForms.AbsoluteX(oLinkLabel, True) - .Width / 2
            If .Right > ClientRectangle.Right Then
                .Left = ClientRectangle.Right - .Width
            End If
            .Top = mForms.AbsoluteY(oLinkLabel) + oLinkLabel.Height + 4

            ' When the field has no stored date, the calendar opens on the job's date-in value.
            If DateValues(sFieldName) <> "" Then
                .SetDate(cConverter.ToDate(DateValues(sFieldName)))
            Else
                .SetDate(dtpDateIn.Value)
            End If

            ' These must be set before the calendar is shown, or DateSelected would update the
            ' previous field and link.
            CalendarPickerSender = oLinkLabel
            CalendarPickerField = sFieldName

            .Visible = True
            .Focus()
        End With
    End Sub

    Private Sub grpFlags_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grpFlags.MouseDown
        calPicker.Visible = False
    End Sub

    Private Sub fJobDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        calPicker.Visible = False
    End Sub

    Private Sub lnkCustomField_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCustomField.LinkClicked
        Dim sResp As String

        ' The default text is the stored name, or the translated "Custom" if none is stored.
        ' Cancelling or clearing the box returns an empty string, which leaves everything
        ' unchanged.
        sResp = InputBox(Translate("Custom field name"), "", DBM("CustomField", Translate("Custom")))
        If sResp <> "" Then
            DBM("CustomField") = sResp
            lnkCustomField.Text = sResp

            ' Keeps the search-field list in step with the new name. If no row matches, nothing is
            ' changed.
            Dim dr As DataRow = DBM.SelectFirstRow(JobSearchFields, "Key='CustomField'") ' Update search field
            If dr IsNot Nothing Then
                dr("Value") = sResp
            End If
        End If
    End Sub

    Private Sub TotalsTextboxes_TextChanged(sender As Object, e As System.EventArgs) Handles txtPartsTotal.TextChanged, txtJobTotal.TextChanged
        UpdateCalcs()
    End Sub

    Private Sub tabsCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabsMain.SelectedIndexChanged
        If tabsMain.SelectedTab Is TabPayroll Then
            Dim dt As DataTable
            Dim decClaimed As Decimal, decAdjustment As Decimal

            ' The query runs again on every selection of the tab. A null IsAdjustment is read as 0
            ' so that both Compute filters below sort every row.
            dt = DBM.OpenCustomTable("
                SELECT
                    PP.DateTo, E.Label [Employee], PPD.TaskCode, PPD.LabourClaimed, ISNULL(PPD.IsAdjustment, 0) [IsAdjustment]
                FROM
                    PayrollPercentageData [PPD]
                    LEFT JOIN PayrollPercentage [PP] ON PPD.PayrollID=PP.ID
                    LEFT JOIN Employees [E] ON PPD.EmployeeID=E.ID
                    LEFT JOIN Tasks [T] ON PPD.TaskID=T.ID
                WHERE
                    PPD.JobID=" & JobID & "
                ORDER BY PP.DateTo, T.Pos", True)
            mGrid.LoadDataGrid(grdPayData, dt, True)

            With grdPayData.Columns
                ' When the grid has no columns, both totals stay zero and the labels show zero.
                If .Count > 0 Then
                    mGrid.FormatColumn(.Item("DateTo"), 70, DTShort2, , , Translate("Pay Ending"))
                    mGrid.FormatColumn(.Item("Employee"), , , , , Translate("Employee"))
                    mGrid.FormatColumn(.Item("TaskCode"), 50, , , , Translate("Task"))
                    mGrid.FormatColumn(.Item("LabourClaimed"), 60, "0.##;-0.##;#", , , Translate("Claimed"))
                    mGrid.FormatColumn(.Item("IsAdjustment"), 60, , , , Translate("Adjust."))

                    ' Claimed and adjustment rows are summed separately, and the balance is their
                    ' sum. For example, claimed 10 and adjustment -2 give a balance of 8.
                    decClaimed = cConverter.ToDec(dt.Compute("SUM(LabourClaimed)", "IsAdjustment=0"))
                    decAdjustment = cConverter.ToDec(dt.Compute("SUM(LabourClaimed)", "IsAdjustment=1"))
                End If
            End With

            lblPayrollClaimed.Text = cConverter.ToCur(decClaimed)
            lblPayrollAdjusted.Text = cConverter.ToCur(decAdjustment)
            lblPayrollBalance.Text = cConverter.ToCur(decClaimed + decAdjustment)
        End If
    End Sub

    Private Sub chkPayrollFinalised_CheckedChanged(sender As Object, e As EventArgs) Handles chkPayrollFinalised.CheckedChanged
        ' Skipped while Loading, so filling the form does not overwrite the stored finalised date.
        If Not Loading Then
            If chkPayrollFinalised.Checked Then
                ' Keeps the existing finalised date when there is one, otherwise falls back to
                ' today's date.
                DateValues("PayrollFinalisedDate") = cConverter.ToDateStr(ItemData("PayrollFinalisedDate"), "yyyy-MM-dd", , cConverter.ToDateStr(Now(), "yyyy-MM-dd"))
            Else
                ' The "NULL" string cannot be converted, so the label below falls back to "--/--".
                DateValues("PayrollFinalisedDate") = "NULL"
            End If
            lblPayrollFinalisedDate.Text = cConverter.ToDateStr(DateValues("PayrollFinalisedDate"), DTShort2, , "--/--")
        End If
    End Sub

#End Region


End Class
