' Drives the employee edit dialog: Edit loads either a stored Employees row or defaults for a new
' one into the controls and then blocks in ShowDialog until the user saves or cancels. While
' loading, the Working flag suppresses the recalculation routines that the controls' change events
' would otherwise trigger. UpdateFigures is the central calculation and the handlers route into
' it: it rebuilds the roster totals through UpdateHours and GetHoursForDay, then derives rates,
' weekly wage, weighted targets and labour margin. butOk_Click validates, assembles a field
' dictionary for either a dock or an employee, and writes it back, passing the saved ID out
' through ReturnID.
Option Explicit On

Imports XsysConverter

Partial Public Class fEmployee
    Inherits Form

    Public Function Edit(ByVal lItemID As Long, Optional ByRef fOwner As Form = Nothing) As Long

        ItemID = lItemID

        ' The department list is filled before any record values are applied, so that the
        ' department label assigned further down can find a matching entry.
        mData.FillList(lstDepartments, DBM.OpenTable("ID,Label", "Departments", "", ""), "Label", "ID", False)

        ' A record that is not yet saved has no calendar, so that tab is removed for new items.
        If ItemID = 0 Then tabsMain.TabPages.Remove(tabCalendar)

        ' Working stays True until every control is populated, because each assignment below can
        ' fire a ValueChanged or CheckedChanged handler that would recalculate from half-loaded
        ' values.
        Working = True
        ' A fixed dummy date is prefixed so that CDate can parse the client's start or end time
        ' string; only the time part of each picker is used by the hour calculations.
        dtSunFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Sun"))
        dtSunTo.Value = CDate("2000-01-01 " & Client.WorkTo("Sun"))
        dtMonFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Mon"))
        dtMonTo.Value = CDate("2000-01-01 " & Client.WorkTo("Mon"))
        dtTueFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Tue"))
        dtTueTo.Value = CDate("2000-01-01 " & Client.WorkTo("Tue"))
        dtWedFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Wed"))
        dtWedTo.Value = CDate("2000-01-01 " & Client.WorkTo("Wed"))
        dtThuFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Thu"))
        dtThuTo.Value = CDate("2000-01-01 " & Client.WorkTo("Thu"))
        dtFriFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Fri"))
        dtFriTo.Value = CDate("2000-01-01 " & Client.WorkTo("Fri"))
        dtSatFrom.Value = CDate("2000-01-01 " & Client.WorkFrom("Sat"))
        dtSatTo.Value = CDate("2000-01-01 " & Client.WorkTo("Sat"))

        If lItemID > 0 Then
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Employees", "ID=" & lItemID, ""), 0, Nothing)

            ' Only one of the two super controls carries the SuperPercentage tag, chosen by pay
            ' type, and this is settled before LoadFormData applies the record to the form.
            numHourlySuper.Tag = ""
            numPercentageSuper.Tag = ""
            If ItemData("PayType") = "H" Then
                numHourlySuper.Tag = "SuperPercentage"
            Else
                numPercentageSuper.Tag = "SuperPercentage"
            End If

            mData.LoadFormData(Me, ItemData, "Employees")

            ' The record type is fixed once saved: the radio button for the other type is
            ' disabled, so an existing dock cannot become an employee or the reverse.
            If cConverter.ToBool(ItemData("IsDock")) Then
                txtDockLabel.Text = ItemData("Label")
                txtDockInitials.Text = ItemData("Initials")
                rbDock.Checked = True
                rbEmployee.Enabled = False
            Else
                rbEmployee.Checked = True
                rbDock.Enabled = False
            End If


            lstDepartments.Text = DBM.GetFieldValue("Label", "Departments", "ID=" & cConverter.ToLng(ItemData("DeptID")), "")
            ' The stored break is in hours and the control shows minutes, so a stored 0.5 appears
            ' as 30.
            numBreakMinutes.Value = cConverter.ToDec(ItemData("BreakHours") * 60, -1)

            ' An employment date checkbox is ticked only when the stored date field is non-empty.
            chkEmploymentStart.Checked = ItemData("DateEmploymentStart") <> ""
            chkEmploymentEnd.Checked = ItemData("DateEmploymentEnd") <> ""

            rbPayHourly.Checked = ItemData("PayType") = "H"
            rbPayPercentage.Checked = ItemData("PayType") = "P"

            ' A day is marked as rostered when its stored hours exceed zero.
            chkSun.Checked = cConverter.ToDbl(ItemData("SunHrs"), -1) > 0
            chkMon.Checked = cConverter.ToDbl(ItemData("MonHrs"), -1) > 0
            chkTue.Checked = cConverter.ToDbl(ItemData("TueHrs"), -1) > 0
            chkWed.Checked = cConverter.ToDbl(ItemData("WedHrs"), -1) > 0
            chkThu.Checked = cConverter.ToDbl(ItemData("ThuHrs"), -1) > 0
            chkFri.Checked = cConverter.ToDbl(ItemData("FriHrs"), -1) > 0
            chkSat.Checked = cConverter.ToDbl(ItemData("SatHrs"), -1) > 0


            rbBreakType1.Checked = ItemData("BreakType") = 1
            rbBreakType2.Checked = ItemData("BreakType") = 2

            lblEdit.Text = Translate("Database ID:") & " " & lItemID
        Else
            rbEmployee.Checked = True

            ' For new records each work day is ticked from the client defaults, looking up
            ' controls by name (chkMon, dtMonFrom, dtMonTo), so the day keys must match those
            ' control names.
            For Each pair As KeyValuePair(Of String, Boolean) In Client.WorkDays
                With DirectCast(panRoster.Controls("chk" & pair.Key), CheckBox)
                    Dim dtFrom As DateTimePicker = DirectCast(panRoster.Controls("dt" & pair.Key & "From"), DateTimePicker)
                    Dim dtTo As DateTimePicker = DirectCast(panRoster.Controls("dt" & pair.Key & "To"), DateTimePicker)
                    .Checked = pair.Value
                    dtFrom.Enabled = .Checked
                    dtTo.Enabled = .Checked
                End With

            Next

            lblEdit.Text = Translate("New record")
        End If

        ' With loading finished, a single UpdateFigures call builds every derived figure from the
        ' complete set of values before the dialog is shown.
        Working = False

        UpdateFigures()
        Me.ShowDialog(fOwner)

        ' ReturnID is set in butOk_Click only after a successful save; closing through Cancel
        ' leaves it unchanged.
        Return ReturnID

    End Function

    ''' <summary>
    ''' Together with rbDock_CheckedChanged, this shows exactly one of the employee and dock panels.
    ''' </summary>
    Private Sub rbEmployee_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbEmployee.CheckedChanged

        panEmployee.Visible = rbEmployee.Checked
        panDock.Visible = Not rbEmployee.Checked
    End Sub

    Private Sub rbDock_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbDock.CheckedChanged

        panEmployee.Visible = Not rbDock.Checked
        panDock.Visible = rbDock.Checked
    End Sub

    ''' <summary>
    ''' Weighting and the productivity panels apply only to plannable staff, and UpdateFigures
    ''' blanks the target figures when this box is cleared.
    ''' </summary>
    Private Sub chkIsPlannable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIsPlannable.CheckedChanged
        panWorkshop.Visible = chkIsPlannable.Checked
        numWeighting.Enabled = chkIsPlannable.Checked
        panProductiveFigures.Visible = chkIsPlannable.Checked
        UpdateFigures()
    End Sub

    ''' <summary>
    ''' The hourly rate tab is inserted at the front only when it is absent, so repeated switching
    ''' never duplicates it, and the percentage tab is removed in its place.
    ''' </summary>
    Private Sub rbPayHourly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbPayHourly.CheckedChanged
        If Not tabsMain.Contains(tabRateHourly) Then tabsMain.TabPages.Insert(0, tabRateHourly)
        tabsMain.TabPages.Remove(tabRatePercentage)
        tabsMain.SelectedTab = tabRateHourly

        ' Retagging moves the SuperPercentage field binding to the hourly super control, which
        ' keeps it aligned with the pay type that is saved.
        numHourlySuper.Tag = "SuperPercentage"
        numPercentageSuper.Tag = ""
        UpdateFigures()
    End Sub

    Private Sub rbPayPercentage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbPayPercentage.CheckedChanged
        If Not tabsMain.Contains(tabRatePercentage) Then tabsMain.TabPages.Insert(0, tabRatePercentage)
        tabsMain.TabPages.Remove(tabRateHourly)
        tabsMain.SelectedTab = tabRatePercentage

        numHourlySuper.Tag = ""
        numPercentageSuper.Tag = "SuperPercentage"
        UpdateFigures()
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Me.Close()

    End Sub

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click

        Dim FieldList As New Dictionary(Of String, String)
        Dim RecordData As New Dictionary(Of String, String)


        ' A dock keeps only a label and initials; clearing the day checkboxes drops its roster to
        ' zero hours.
        If rbDock.Checked Then
            If Not ValidEntry(txtDockLabel, Translate("Dock Label"), False, False, 0, -1, True) Then Return
            chkSun.Checked = False
            chkMon.Checked = False
            chkTue.Checked = False
            chkWed.Checked = False
            chkThu.Checked = False
            chkFri.Checked = False
            chkSat.Checked = False

            ' FieldList is used only for its keys: every Employees field found on the form is
            ' blanked, and the dock-specific values are then written over those blanks.
            DictionaryFromControls(Me, FieldList, "Employees", True, False)
            For Each pair As KeyValuePair(Of String, String) In FieldList
                RecordData(pair.Key) = ""
            Next
            RecordData("Label") = txtDockLabel.Text
            RecordData("Initials") = txtDockInitials.Text
            RecordData("Weighting") = 1
            RecordData("DeptID") = 0
            RecordData("IsActive") = 1
            RecordData("IsPlannable") = 1
            RecordData("IsDock") = 1
        Else
            ' This runs first so that txtWeeklyHours and txtWeightedWeeklyHours hold current
            ' values for the checks below.
            UpdateFigures()

            If Not ValidEntry(txtEmployee, Translate("Full Name"), False, False, 0, -1, True) Then Return
            If Not ValidEntry(txtInitials, Translate("Initials"), False, False, 0, -1, True) Then Return
            If Not ValidEntry(lstDepartments, Translate("Department"), False, False, 0, -1, True) Then Return

            ' The pin code is optional and is validated, within 1000 to 999999 and for uniqueness
            ' in Employees, only when one has been entered; existing records pass an ID=ItemID
            ' filter.
            If txtPinCode.Text <> "" Then
                If Not ValidEntry(txtPinCode, Translate("Pin Code"), True, True, 1000, 999999, True) Then Return
                If Not UniqueEntry(txtPinCode, Translate("Pin Code"), "Employees", IIf(ItemID > 0, "ID=" & ItemID, ""), True) Then Return
            End If

            If chkIsPlannable.Checked Then
                If Not ValidEntry(numWeighting, Translate("Weighting"), True, True, 0, -1, False) Then Return
                If chkEnableBonus.Checked Then
                    If Not ValidEntry(numReqHoursForBonus, Translate("The bonus scheme is enabled so the Minimum Production Hours for Bonus (per week)"), True, True, 0, -1, False) Then Return
                    If Not ValidEntry(numBonusRate, Translate("The bonus scheme is enabled so the Bonus Hourly Rate"), True, True, 0, -1, False) Then Return
                    ' Bonus hours set below the weighted weekly hours produce a warning, and
                    ' answering No cancels the save.
                    If numReqHoursForBonus.Value < cConverter.ToDbl(txtWeightedWeeklyHours.Text, -1) Then
                        If mForms.Msg(Translate("The Minimum Production Hours for Bonus is less than the weighted weekly hours.") & vbNewLine & _
                            Translate("This is not recommended, however do you wish to continue") & "?", "", MsgIcon.Question, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("No") Then Return
                    End If
                End If
                ' For a productive employee with no rostered hours, answering Yes opens the roster
                ' tab and abandons the save; answering No saves anyway.
                If cConverter.ToDec(txtWeeklyHours.Text, -1) <= 0 Then
                    If mForms.Msg(Translate("The roster has not been set for this productive employee.") & vbNewLine & Translate("Would you like to set the roster now") & "?", "", MsgIcon.Exclamation, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
                        tabsMain.SelectedTab = tabRoster
                        Return
                    End If
                End If
            End If

            ' DeptID is saved as an empty string when no department is selected.
            Dim lDeptID As String = ""
            If lstDepartments.SelectedIndex >= 0 Then lDeptID = lstDepartments.SelectedValue.ToString

            DictionaryFromControls(Me, RecordData, "Employees", True, False)
            RecordData("IsDock") = 0
            RecordData("DeptID") = lDeptID
            RecordData("PayType") = IIf(rbPayHourly.Checked, "H", "P")
            ' Minutes are converted back to hours rounded to two places, for example 45 gives 0.75
            ' and 20 gives 0.33.
            RecordData("BreakHours") = IIf(numBreakMinutes.Value > 0, cConverter.ToDec(numBreakMinutes.Value / 60, 2), 0)
            RecordData("BreakType") = IIf(rbBreakType1.Checked, 1, 2)

            ' The literal text NULL is written for any employment date whose checkbox is cleared.
            If Not chkEmploymentStart.Checked Then RecordData("DateEmploymentStart") = "NULL"
            If Not chkEmploymentEnd.Checked Then RecordData("DateEmploymentEnd") = "NULL"

            ' Fields belonging to the pay type or bonus scheme that is not in use are zeroed, so
            ' values left on hidden tabs are not saved.
            If Not rbPayHourly.Checked Then
                RecordData("HourlyRate") = 0
                RecordData("OvertimeMultiplier") = 0
            End If
            If Not rbPayPercentage.Checked Then
                RecordData("PayPercentage") = 0
            End If
            If Not chkEnableBonus.Checked Then
                RecordData("ReqHoursForBonus") = 0
                RecordData("BonusHourlyRate") = 0
            End If

        End If

        ' ItemID is 0 for a new record, so the filter is ID=0. Only a positive returned ID stores
        ' the new ID and closes the dialog; otherwise the form stays open.
        Dim lSavedID As Long = DBM.UpdateRSRow("ID=" & ItemID, "Employees", RecordData, False, True)
        If lSavedID > 0 Then
            ItemID = lSavedID
            ReturnID = ItemID
            Me.Close()
        End If
    End Sub

    Private Sub lstDepartments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDepartments.SelectedIndexChanged
        ' Rates can be edited only once a department is chosen, because the department labour rate
        ' underlies every rate figure.
        panRates.Enabled = lstDepartments.Text <> ""
        UpdateFigures()
    End Sub

    Private Sub numReqHoursForBonus_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numReqHoursForBonus.ValueChanged
        ' The bonus hours are mirrored into ItemData under the control's Tag key, keeping ItemData
        ' in step with what UpdateFigures compares against.
        ItemData(numReqHoursForBonus.Tag) = numReqHoursForBonus.Value
    End Sub

    Private Sub chkEnableBonus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableBonus.CheckedChanged
        numReqHoursForBonus.Enabled = chkEnableBonus.Checked
        numBonusRate.Enabled = chkEnableBonus.Checked
    End Sub

    ''' <summary>
    ''' A change to the hourly rate or hourly super recomputes the weighting before the figures,
    ''' since the figures depend on that weighting.
    ''' </summary>
    Private Sub numHourlyRate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles numHourlyRate.ValueChanged, numHourlySuper.ValueChanged
        UpdateWeighting()
        UpdateFigures()
    End Sub

    Private Sub NumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numWeighting.ValueChanged, numMinHoursForBreak.ValueChanged, numBreakMinutes.ValueChanged, numOTMultiplier.ValueChanged
        UpdateFigures()
    End Sub

    Private Sub NumPayPercentage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPayPercentage.ValueChanged, numPercentageSuper.ValueChanged
        UpdateFigures()
    End Sub

    ''' <summary>
    ''' Weighting is the employee's cost per hour including super, divided by the maximum rate. For
    ''' example, a rate of 25 with 10 percent super gives 27.5, and against a maximum rate of 40
    ''' this rounds to 0.69.
    ''' </summary>
    Private Sub UpdateWeighting()
        ' If the maximum rate is zero the division fails, that statement is skipped, and the
        ' weighting is written as 0.
        On Error Resume Next
        If Working Then Exit Sub

        If numHourlyRate.Value > 0 Then
            Dim WasWorking As Boolean
            Dim lWeighting As Decimal = 0
            Dim lSuperPercentage As Decimal = IIf(numHourlySuper.Value > 0, numHourlySuper.Value / 100 + 1, 1)


            lWeighting = (numHourlyRate.Value * (lSuperPercentage)) / cConverter.ToDec(txtMaxRate.Text, -1)
            If lWeighting < 0 Then lWeighting = 0

            ' Working is raised while numWeighting is set so that its ValueChanged handler does
            ' not recalculate; the calling handler runs UpdateFigures itself immediately
            ' afterwards.
            WasWorking = Working
            Working = True
            numWeighting.Value = cConverter.ToDec(lWeighting, 2)
            Working = WasWorking
        End If

    End Sub

    Private Sub UpdateFigures()

        If Working Then Exit Sub

        ' Errors are skipped statement by statement; with no working days, for example, the daily
        ' hours division fails and lDailyHours stays 0.
        On Error Resume Next
        UpdateHours()

        Dim lWeighting As Decimal = numWeighting.Value
        Dim lDailyHours As Decimal = TotalWorkingHours / TotalWorkingDays
        ' Overtime hours are paid at the multiplier, so 38 standard hours plus 2 overtime hours at
        ' 1.5 give 41 paid hours.
        Dim lPaidHours As Decimal = TotalWorkingStdHours + (numOTMultiplier.Value * TotalWorkingOTHours)
        Dim lDeptRate As Decimal = cConverter.ToDec(DBM.GetFieldValue("LabourRate", "Departments", "ID=" & cConverter.ToLng(lstDepartments.SelectedValue), ""), -1)

        Dim lSuperPercentage As Decimal = IIf(numHourlySuper.Value > 0, numHourlySuper.Value / 100 + 1, 1)
        Dim lEmployeeSuperannuation As Decimal = numHourlyRate.Value * (lSuperPercentage - 1)

        'Rates
        txtDeptRate.Text = 0
        ' The displayed rates are reset first so that a statement skipped by an error leaves 0 on
        ' screen rather than a stale figure.
        txtDeptRate2.Text = 0
        txtMaxRate.Text = 0
        txtWeightedWeeklyHours.Text = 0

        txtDeptRate.Text = cConverter.ToCur(lDeptRate, True)
        txtDeptRate2.Text = txtDeptRate.Text
        ' The maximum rate is a language-dependent share of the department rate: a rate of 120
        ' gives 40 under English and 48 under English_US. Any other language leaves it at 0.
        If Language = "English" Then
            txtMaxRate.Text = cConverter.ToCur(lDeptRate / 3, True)
        ElseIf Language = "English_US" Then
            txtMaxRate.Text = cConverter.ToCur(lDeptRate * 0.4, True)
        End If
        lblBenefitHourlyRate.Text = Currency & " " & cConverter.ToCur(lEmployeeSuperannuation, True) & " /" & Translate("hr")
        txtTotalRate.Text = cConverter.ToCur(numHourlyRate.Value + lEmployeeSuperannuation, True)

        Dim lWeeklyWage As Decimal

        If rbPayHourly.Checked Then
            ' The weekly wage includes super, so 25 per hour over 41 paid hours with 10 percent
            ' super comes to 1127.50.
            lWeeklyWage = numHourlyRate.Value * lPaidHours * lSuperPercentage
            txtWeeklyWage.Text = cConverter.ToCur(lWeeklyWage, True)
        Else
            txtWeeklyWage.Text = "-"
        End If

        'Targets
        If chkIsPlannable.Checked Then
            ' Target labour sales are weighted paid hours times the department rate, so a
            ' weighting of 0.69 over 41 hours at 120 gives 28.3 hours and 3395.
            txtWeightedWeeklyHours.Text = cConverter.ToDec(lWeighting * lPaidHours, 1)
            txtDailyWeightedHours.Text = cConverter.ToDec(lDailyHours * lWeighting, 2)
            txtTargetLabourSales.Text = cConverter.ToDec(lWeighting * lPaidHours * lDeptRate, 0)

            Dim lLabCost As Decimal
            If rbPayHourly.Checked Then
                ' For hourly pay the margin is the share of target sales not spent on wages; a
                ' wage of 1127.50 against 3394.80 gives 66.8%.
                lLabCost = 1 - lWeeklyWage / (lWeighting * lPaidHours * lDeptRate)
            Else
                ' For percentage pay the margin is what remains after the pay and super
                ' percentages, so 40 and 5 give 55%.
                lLabCost = (100 - numPayPercentage.Value - numPercentageSuper.Value) / 100
            End If

            txtLabourProfitMargin.Text = cConverter.ToDec(lLabCost * 100, 1) & "%"
        Else
            txtWeightedWeeklyHours.Text = ""
            txtDailyWeightedHours.Text = ""
            txtTargetLabourSales.Text = ""
            txtLabourProfitMargin.Text = ""
        End If

        If ItemID > 0 Then
            ' For a saved employee, a change in weighting rescales the stored bonus hours
            ' proportionally: 30 hours at 0.75 become 24 at 0.6. The new weighting is then kept in
            ' ItemData so that the next call compares against it.
            If lWeighting <> cConverter.ToDec(ItemData("Weighting"), -1) Or lPaidHours <> cConverter.ToDec(ItemData("PaidHoursPerWeek"), -1) Then
                numReqHoursForBonus.Value = cConverter.ToDec((cConverter.ToDec(ItemData("ReqHoursForBonus"), -1) / cConverter.ToDec(ItemData("Weighting"), -1)) * lWeighting, 2)
                ItemData("Weighting") = lWeighting
            End If
        Else
            ' A new employee's bonus threshold simply follows the weighted weekly hours.
            numReqHoursForBonus.Value = cConverter.ToDec(txtWeightedWeeklyHours.Text, -1)
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the four form-level roster totals from scratch on every call, then writes the day
    ''' count and weekly hours to the form for UpdateFigures and butOk_Click to read.
    ''' </summary>
    Private Sub UpdateHours()

        Dim lHoursStd As Decimal
        Dim lHoursOT As Decimal
        Dim aDays() As String = Split("Sun,Mon,Tue,Wed,Thu,Fri,Sat", ",")
        TotalWorkingHours = 0
        TotalWorkingStdHours = 0
        TotalWorkingOTHours = 0
        TotalWorkingDays = 0

        For n As Byte = 0 To UBound(aDays)
            GetHoursForDay(aDays(n), lHoursStd, lHoursOT)
            TotalWorkingHours += lHoursStd + lHoursOT
            TotalWorkingStdHours += lHoursStd
            TotalWorkingOTHours += lHoursOT
            ' Only days with standard hours count as working days, so a day that has overtime
            ' alone is left out of the daily average.
            If lHoursStd > 0 Then TotalWorkingDays += 1
        Next

        txtWorkingDays.Text = TotalWorkingDays
        txtWeeklyHours.Text = TotalWorkingHours

    End Sub

    ''' <summary>
    ''' Returns one day's standard and overtime hours through the ByRef arguments and shows the
    ''' standard hours in that day's text box, finding all its controls by the day key.
    ''' </summary>
    Private Sub GetHoursForDay(ByVal sDayKey As String, ByRef dStdHours As Decimal, ByRef dOTHours As Decimal)

        With DirectCast(panRoster.Controls("chk" & sDayKey), CheckBox)
            Dim txtHrs As TextBox = DirectCast(panRoster.Controls("txt" & sDayKey & "Hrs"), TextBox)
            Dim numOT As NumericUpDown = DirectCast(panRoster.Controls("num" & sDayKey & "OTHrs"), NumericUpDown)

            If .Checked Then
                Dim dtFrom As DateTimePicker = DirectCast(panRoster.Controls("dt" & sDayKey & "From"), DateTimePicker)
                Dim dtTo As DateTimePicker = DirectCast(panRoster.Controls("dt" & sDayKey & "To"), DateTimePicker)
                Dim dDiff As TimeSpan = TimeDifference(dtFrom.Value, dtTo.Value, False)
                Dim dHours As Decimal = CDec(dDiff.TotalHours)

                ' A negative span is treated as an overnight shift, so 22:00 to 06:00 gives -16 +
                ' 24 = 8 hours.
                If dHours < 0 Then dHours = dHours + 24

                ' The break is deducted only from shifts at least as long as the minimum; an 8.5
                ' hour shift with a 5 hour minimum and a 30 minute break gives 8.
                If dHours >= numMinHoursForBreak.Value Then dHours = dHours - numBreakMinutes.Value / 60
                ' Overtime cannot be set above the shift length, and standard hours are whatever
                ' remains after the overtime is taken out.
                numOT.Maximum = dHours
                dHours = cConverter.ToDec(dHours, 2)
                dStdHours = dHours - numOT.Value
                dOTHours = numOT.Value
                txtHrs.Text = dStdHours
            Else
                ' An unrostered day contributes no standard hours but still reports its overtime
                ' value.
                txtHrs.Text = 0
                dStdHours = 0
                dOTHours = numOT.Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each day checkbox passes its day key, which must match the control-name prefixes used in
    ''' GetHoursForDay.
    ''' </summary>
    Private Sub chkSun_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSun.CheckedChanged
        DayCheckChanged("Sun")
    End Sub

    Private Sub chkMon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMon.CheckedChanged
        DayCheckChanged("Mon")
    End Sub

    Private Sub chkTue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTue.CheckedChanged
        DayCheckChanged("Tue")
    End Sub

    Private Sub chkWed_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkWed.CheckedChanged
        DayCheckChanged("Wed")
    End Sub

    Private Sub chkThu_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkThu.CheckedChanged
        DayCheckChanged("Thu")
    End Sub

    Private Sub chkFri_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFri.CheckedChanged
        DayCheckChanged("Fri")
    End Sub

    Private Sub chkSat_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSat.CheckedChanged
        DayCheckChanged("Sat")
    End Sub

    ''' <summary>
    ''' Only the start-time pickers are wired here; each one goes through TimeChanged before the
    ''' figures are recalculated.
    ''' </summary>
    Private Sub StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtMonFrom.ValueChanged, dtSatFrom.ValueChanged, dtFriFrom.ValueChanged, dtSunFrom.ValueChanged, dtThuFrom.ValueChanged, dtTueFrom.ValueChanged, dtWedFrom.ValueChanged
        TimeChanged(DirectCast(sender, DateTimePicker))
        UpdateFigures()
    End Sub

End Class
