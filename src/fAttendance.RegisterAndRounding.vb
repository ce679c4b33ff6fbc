' Builds and saves one employee's daily Attendance row from the day's roster, a leave entry or
' clocked hours, and keeps the form's pay figures in step with hand edits. It also maintains
' rounding rules: it lists them, edits and saves them, assigns employees to them, and previews how
' a rule rounds a test clock time. The attendance code reads the shared SelDate and DayKey, which
' lstDate_ValueChanged must set before any grid reload. The rounding code shares SelRoundingRuleID
' and EditMode: the selection handler sets the current rule, the state method switches controls,
' and Save writes the rule before it reassigns employees.
Imports XsysConverter.cConverter
Imports PPControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Gecko

Partial Public Class fAttendance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the employee's pay and break settings and the day's roster from one Employees query,
    ''' then picks one of three sources for the hours: a leave entry for SelDate, clocked hours when
    ''' dGrossClockedHours &gt; 0, or the roster as planned. It returns the ID from UpdateRSRow, or
    ''' 0 when the employee is not found or the save fails; on 0 it shows a message.
    ''' </summary>
    Private Function RegisterEmployee(lEmployeeID As Long, Optional lAttendanceID As Long = 0, Optional dGrossClockedHours As Decimal = 0) As Long

        Dim oEmployee As DataRow
        Dim oLeaveRow As DataRow
        Dim oRS As New Dictionary(Of String, String)
        Dim lResultID As Long = 0
        Dim dLeaveHours As Decimal
        Dim dRosteredHours As Decimal
        Dim dRosteredOTHours As Decimal
        Dim dOvertimeHours As Decimal
        Dim dPaidHours As Decimal
        Dim dPaidAmount As Decimal
        Dim dPaidSuper As Decimal
        Dim dUnPaidHours As Decimal
        Dim dBreakHours As Decimal
        Dim dRequiredHours As Decimal
        Dim dNormalHours As Decimal
        Dim dPaidBreaks As Decimal
        Dim dTotalPaidHours As Decimal

        ' DayKey picks the day's roster columns, so "Mon" reads MonStartTime, MonEndTime, MonHrs
        ' and MonOTHrs.
        SQLSelect = "E.ID,E.DeptID,E.Label AS [Employee],D.Label AS [Department],E.OvertimeMultiplier,E.Weighting," & _
                "E.HourlyRate,E.BonusHourlyRate,E.SuperPercentage,E.BreakHours,E.BreakType,E.MinHoursForBreak,E." & DayKey & "StartTime AS [StartTime],E." & DayKey & "EndTime AS [EndTime],E." & DayKey & "Hrs AS [RegHours],E." & DayKey & _
                "OTHrs AS [OTHours],E.IsPlannable"
        oEmployee = DBM.SelectFirstRow(DBM.OpenTable(SQLSelect, "Employees E LEFT JOIN Departments D ON E.DeptID=D.ID", "E.ID=" & lEmployeeID))

        If Not oEmployee Is Nothing Then

            ' dLeaveHours holds the rostered regular hours for the day, and dRosteredHours adds
            ' the rostered overtime to them. For example, 7.6 regular plus 1 overtime gives 8.6.
            dLeaveHours = ToDec(oEmployee("RegHours"), 2)
            dRosteredOTHours = ToDec(oEmployee("OTHours"), 2)
            dRosteredHours = dLeaveHours + dRosteredOTHours
            Dim dOvertimeMultiplier As Decimal = ToDec(oEmployee("OvertimeMultiplier"))
            Dim dMinHoursForBreak As Double = ToDec(oEmployee("MinHoursForBreak"))
            Dim dEmployeeWeighting As Decimal = ToDec(oEmployee("Weighting"))
            Dim dEmployeeRequiredPaidBreakHours As Double = ToDec(oEmployee("BreakHours"))
            Dim dEmployeeHourlyRate As Decimal = ToDec(oEmployee("HourlyRate"))
            Dim dEmployeeSuperPercentage As Decimal = ToDec(oEmployee("SuperPercentage"))
            Dim bEmployeeBreakType As Byte = ToInt(oEmployee("BreakType"))
            dPaidHours = 0

            Dim dtStart As Object = oEmployee("StartTime")
            Dim dtEnd As Object = oEmployee("EndTime")
            Dim tsActual As TimeSpan = TimeDifference(dtStart, dtEnd, False)
            ' The row's StartTime and EndTime get the values that were passed to TimeDifference.
            oEmployee("StartTime") = dtStart
            oEmployee("EndTime") = dtEnd

            Dim dActualHours As Decimal = ToDec(tsActual.TotalHours, 2)
            ' A shift that ends after midnight gives a negative span: 22:00 to 06:00 gives -16,
            ' which wraps to 8.
            If dActualHours < 0 Then dActualHours += 24

            ' A leave entry for the date takes priority over clocking. Paid hours come straight
            ' from it, its reason is stored as AbsentReason, and no overtime is worked out.
            oLeaveRow = DBM.SelectFirstRow(DBM.OpenTable("*", "EmployeeLeave", "DateEntry='" & SelDate & "' AND EmployeeID=" & lEmployeeID))
            If Not oLeaveRow Is Nothing Then

                dPaidHours = ToDec(oLeaveRow("PaidHours"))
                oRS("AbsentReason") = ToStr(oLeaveRow("Reason"))

            ElseIf dGrossClockedHours > 0 Then

                dNormalHours = dGrossClockedHours

                ' A break applies only when both the threshold and the break length are set and
                ' clocked hours are strictly above the threshold. BreakType 1 deducts the break: 9
                ' clocked hours with a 5 hour threshold and a 0.5 break leave 8.5 normal hours.
                If dMinHoursForBreak > 0 And dEmployeeRequiredPaidBreakHours > 0 Then
                    If dGrossClockedHours > dMinHoursForBreak Then
                        dBreakHours = dEmployeeRequiredPaidBreakHours
                        dPaidBreaks = dEmployeeRequiredPaidBreakHours
                        If bEmployeeBreakType = 1 Then
                            dNormalHours -= dEmployeeRequiredPaidBreakHours
                        End If
                    End If

                End If

                ' For BreakType 2 the break is measured as the span from the earliest rounded
                ' start to the latest rounded end, minus the clocked hours. A span of 08:00 to
                ' 17:00 with 8.5 clocked hours gives 0.5.
                If bEmployeeBreakType = 2 AndAlso lEmployeeID > 0 Then

                    Dim sMinClockedDateTimeIn As String = ToStr(DBM.GetFieldValue("MIN(RoundedDateTimeStart)", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND DateStart='" & SelDate & "'"))
                    Dim sMaxClockedDateTimeOut As String = ToStr(DBM.GetFieldValue("MAX(RoundedDateTimeEnd)", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND DateStart='" & SelDate & "'"))
                    If sMinClockedDateTimeIn <> "" And sMaxClockedDateTimeOut <> "" Then

                        dtStart = CDate(sMinClockedDateTimeIn)
                        dtEnd = CDate(sMaxClockedDateTimeOut)
                        tsActual = TimeDifference(dtStart, dtEnd, True)
                        ' A clock-out after midnight gives a negative span, as for the roster above.
                        If tsActual.Ticks < 0 Then tsActual = tsActual.Add(TimeSpan.FromDays(1))

                        dBreakHours = tsActual.TotalHours - dGrossClockedHours

                    End If

                End If

                ' When normal hours cover the whole roster, all rostered overtime counts.
                ' Otherwise only the part above the regular hours counts: 7.6 regular, 1 overtime
                ' and 8 normal hours give 0.4.
                If dRosteredOTHours > 0 Then

                    If dNormalHours >= dRosteredHours Then

                        dOvertimeHours = dRosteredOTHours

                    Else

                        dOvertimeHours = IIf(dNormalHours > dLeaveHours, dNormalHours - dLeaveHours, 0)

                    End If

                End If

                ' Hours beyond the whole roster are extra overtime. With 9.6 normal hours against
                ' an 8.6 roster, overtime is 1 + 1 = 2.
                If dNormalHours > dRosteredHours Then

                    dOvertimeHours += dNormalHours - dRosteredHours

                End If

                ' Regular paid hours are what is left after overtime: 9.6 - 2 = 7.6.
                dPaidHours = dNormalHours - dOvertimeHours

            Else

                ' With no leave and no clocked hours, the roster is paid as planned. Paid breaks
                ' are the roster span minus the rostered hours, so a 9 hour span with 8.6 rostered
                ' hours gives 0.4.
                dPaidHours = dLeaveHours
                dOvertimeHours = dRosteredOTHours
                dPaidBreaks = dActualHours - dRosteredHours
                dBreakHours = dPaidBreaks

            End If

            ' Overtime is weighted by the multiplier, so 7.6 + 2 × 1.5 = 10.6 paid hours. At a
            ' rate of 30 that pays 318, and 10% super adds 31.80. Unpaid hours are the shortfall
            ' against the roster and never go below 0.
            dTotalPaidHours = dPaidHours + (dOvertimeHours * dOvertimeMultiplier)
            dPaidAmount = dTotalPaidHours * dEmployeeHourlyRate
            dPaidSuper = (IIf(dEmployeeSuperPercentage > 0, dPaidAmount * (dEmployeeSuperPercentage / 100), 0))
            dUnPaidHours = IIf(dRosteredHours > dTotalPaidHours, dRosteredHours - dTotalPaidHours, 0)

            ' A non-plannable employee is stored with weighting 0 and RequiredHours 0. A plannable
            ' employee on leave also keeps RequiredHours at 0.
            If ToBool(oEmployee("IsPlannable")) = False Then

                dEmployeeWeighting = 0

            Else

                'Calc RequiredHours which is used in attendance analysis
                If oLeaveRow Is Nothing Then

                    dRequiredHours = dTotalPaidHours * dEmployeeWeighting

                End If

            End If

            ' With no regular roster for the day the stored RosteredHours is 0. Otherwise it is
            ' the roster span less paid breaks; in the roster-only case that equals
            ' dRosteredHours.
            If dLeaveHours = 0 Then

                dActualHours = 0

            Else

                dActualHours -= dPaidBreaks

            End If

            'Register
            oRS("EmployeeID") = oEmployee("ID")
            oRS("DeptID") = oEmployee("DeptID")
            oRS("DateEntry") = SelDate
            ' RosteredHours receives the adjusted span, not dRosteredHours.
            oRS("RosteredHours") = dActualHours
            oRS("RosteredOTHours") = dRosteredOTHours
            oRS("OvertimeMultiplier") = dOvertimeMultiplier
            oRS("Weighting") = dEmployeeWeighting
            oRS("HourlyRate") = oEmployee("HourlyRate")
            oRS("BonusHourlyRate") = oEmployee("BonusHourlyRate")
            oRS("SuperPercentage") = oEmployee("SuperPercentage")
            oRS("RegularHours") = ToDec(dPaidHours, 2)
            oRS("OvertimeHours") = dOvertimeHours
            oRS("BreakHours") = dBreakHours
            oRS("PaidHours") = ToDec(dTotalPaidHours, 2)
            oRS("PaidAmount") = ToDec(dPaidAmount, 2)
            oRS("PaidSuper") = ToDec(dPaidSuper, 2)
            oRS("UnpaidHours") = ToDec(dUnPaidHours, 2)
            oRS("RequiredHours") = ToDec(dRequiredHours, 2)
            ' The row is matched on lAttendanceID, and a nonzero return marks success.
            lResultID = DBM.UpdateRSRow("ID=" & lAttendanceID, "Attendance", oRS)

        End If

        If lResultID = 0 Then

            ' The wording depends only on whether an existing attendance ID was passed in. A
            ' missing employee reaches this point too.
            If lAttendanceID = 0 Then

                Msg(Translate("Failed to insert employee ID") & " " & lEmployeeID & " " & Translate("into the roster"), Translate("Registration Failure"), MsgIcon.Exclamation)

            Else

                Msg(Translate("Failed to update employee ID") & " " & lEmployeeID & " " & Translate("into the roster"), Translate("Registration Failure"), MsgIcon.Exclamation)

            End If

        End If

        Return lResultID

    End Function

    ''' <summary>
    ''' Recomputes the read-only figures from the edit controls with the same formulas
    ''' RegisterEmployee uses. It does nothing while Loading or Working is set.
    ''' </summary>
    Private Sub UpdateAttendanceFigures()

        Dim dRegularHour As Decimal
        Dim dActual As Decimal
        Dim dSuper As Decimal
        Dim dPaid As Decimal
        Dim dSuperAmount As Decimal

        If Not (Loading Or Working) Then

            dSuper = ToDec(txtSuper.Text)
            dRegularHour = numRegularHours.Value + (numOvertimeHours.Value * ToDec(txtOvertimeMultiplier.Text))
            ' dActual is the unpaid shortfall: rostered hours minus weighted paid hours. It is
            ' shown only when positive.
            dActual = ToDec(txtRosteredHours.Text) - dRegularHour
            dPaid = dRegularHour * ToDec(txtHourlyRate.Text)
            dSuperAmount = IIf(dSuper > 0, dPaid * (dSuper / 100), 0)
            txtPaidHours.Text = ToCur(dRegularHour, True)
            txtUnpaidHours.Text = IIf(dActual > 0, ToCur(dActual, True), "0.00")
            txtRequiredHours.Text = ToCur(dRegularHour * ToDec(txtWeighting.Text), True)
            txtPaidAmount.Text = ToCur(dPaid, True)
            txtPaidSuper.Text = ToCur(dSuperAmount, True)

        End If

    End Sub

#Region "Rounding Rules"

    ''' <summary>
    ''' Reloads the rule list and reselects lSelID. It then leaves edit mode before the selection is
    ''' read, so that defaults are reset first and the chosen rule's values are loaded after them.
    ''' </summary>
    Private Sub UpdateRoundingRulesGrid(Optional ByVal lSelID As Long = 0)

        SQLSelect = "ID,Label [Rule Name]"
        grdRoundingRules.LoadDataGrid(DBM.OpenTable(SQLSelect, "RoundingRules"), True, 1, , "ID", lSelID)
        With grdRoundingRules.Columns
            If .Count > 0 Then
                .Item("Rule Name").FormatColumn(-2, , , , Translate("Rule Name"))
            End If
        End With

        SetRoundingRulesState(False)
        UpdateRoundingRulesSelection()

    End Sub

    Private Sub UpdateRoundingEmployeesGrid()

        Dim oTable As DataTable
        Dim oRow As DataGridViewRow

        ' Check starts as a false bit column, to be set from the current rule. Only active,
        ' non-deleted, non-dock employees are listed.
        SQLSelect = "E.ID,CAST(0 as bit) [Check],E.Label AS [Employee],RR.Label [Rule],E.Class,E.RoundingRuleID"
        oTable = DBM.OpenTable(SQLSelect, "Employees [E] LEFT JOIN RoundingRules [RR] ON E.RoundingRuleID=RR.ID",
                               "E.IsDeleted=0 AND E.IsActive=1 AND E.IsDock=0")
        grdRoundingEmployees.LoadDataGrid(oTable, True, 2, , "ID")

        With grdRoundingEmployees.Columns
            If .Count > 0 Then
                .Item("Check").FormatColumn(30, , , , "")
                .Item("Employee").FormatColumn(-2, , , , Translate("Employee"))
                .Item("Class").FormatColumn(70, , , , Translate("Class"))
                .Item("Rule").FormatColumn(85, , , , Translate("Rule"))
                .Item("RoundingRuleID").Visible() = False
                ' Ticks the employees already assigned to the current rule. With no current rule
                ' (0), every row is left unticked.
                For Each oRow In grdRoundingEmployees.Rows
                    If SelRoundingRuleID > 0 And ToLng(oRow.Cells("RoundingRuleID").Value) = SelRoundingRuleID Then
                        oRow.Cells("Check").Value() = True
                    Else
                        oRow.Cells("Check").Value() = False
                    End If
                Next
                .Item("ID").Visible() = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' In edit mode the rule list and the add, edit and delete buttons are disabled, Save and
    ''' Cancel are shown, the data panel and employee grid are enabled, and the test panel is
    ''' disabled. Leaving edit mode reverses all of this.
    ''' </summary>
    Private Sub SetRoundingRulesState(ByVal bEditMode As Boolean)

        EditMode = bEditMode
        grdRoundingRules.Enabled = Not (bEditMode)
        butRoundingRuleAdd.Enabled = Not (bEditMode)
        butRoundingRuleEdit.Enabled = Not (bEditMode)
        butRoundingRuleDelete.Enabled = Not (bEditMode)
        butRoundingRuleSave.Visible = bEditMode
        butRoundingRuleCancel.Visible = bEditMode
        butCheckAll.Enabled = bEditMode
        butUncheckAll.Enabled = bEditMode
        grdRoundingEmployees.Enabled = bEditMode
        panRoundingRuleData.Enabled = bEditMode

        If Not bEditMode Then
            ' Outside edit mode, Edit needs exactly one selected rule and Delete needs at least
            ' one.
            butRoundingRuleEdit.Enabled = grdRoundingRules.SelectedRows.Count = 1
            butRoundingRuleDelete.Enabled = grdRoundingRules.SelectedRows.Count > 0
        End If
        ' With no current rule the fields fall back to defaults, and the employee grid is reloaded
        ' with nothing ticked. Add sets SelRoundingRuleID to 0 first, so a new rule starts from
        ' these values.
        If grdRoundingRules.Rows.Count = 0 Or SelRoundingRuleID = 0 Then
            txtRoundingRuleName.Text = ""
            numInRoundBuffer.Value = 30
            numInRoundMins.Value = 15
            barInRoundSplit.Value = 5
            numOutRoundBuffer.Value = 0
            numOutRoundMins.Value = 5
            barOutRoundSplit.Value = 5
            UpdateRoundingEmployeesGrid()
        End If
        For Each oCtl As Control In panTestRounding.Controls
            oCtl.Enabled = Not (bEditMode)
        Next

    End Sub

    Private Sub UpdateRoundingRulesSelection()

        Dim bSingleSelect As Boolean
        Dim oRS As Dictionary(Of String, String)
        Dim oRow As DataGridViewRow

        If Not (Loading Or Working) Then

            ' Resetting to 0 means that no selection, or several, leaves no current rule. Only a
            ' single selection loads rule data.
            SelRoundingRuleID = 0
            bSingleSelect = grdRoundingRules.SelectedRows.Count = 1
            butRoundingRuleEdit.Enabled = bSingleSelect
            butRoundingRuleDelete.Enabled = grdRoundingRules.SelectedRows.Count > 0
            If bSingleSelect Then
                oRS = New Dictionary(Of String, String)
                oRow = grdRoundingRules.SelectedRows(0)
                SelRoundingRuleID = ToLng(oRow.Cells("ID").Value)
                oRS = DictionaryFromRSRow(DBM.OpenTable("*", "RoundingRules", "ID=" & SelRoundingRuleID))
                ' Setting these first raises ValueChanged, which sets each split bar's Maximum
                ' before LoadFormData fills the panel. That lets a stored split up to the round
                ' minutes fit the bar.
                numInRoundMins.Value = ToInt(oRS("InRoundMins"))
                numOutRoundMins.Value = ToInt(oRS("OutRoundMins"))
                LoadFormData(panRoundingRuleData, oRS, "RoundingRules")
                UpdateRoundingEmployeesGrid()
            End If

        End If

    End Sub

    Private Sub grdRoundingRules_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRoundingRules.SelectionChanged
        UpdateRoundingRulesSelection()
    End Sub

    Private Sub grdRoundingRules_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRoundingRules.CellDoubleClick
        ' A double-click runs Edit only when its button is usable, so it does nothing during edit
        ' mode.
        If butRoundingRuleEdit.Enabled And butRoundingRuleEdit.Visible Then
            butRoundingRuleEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdRoundingRules_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRoundingRules.KeyDown
        ' Delete and Enter act as the Delete and Edit buttons, under the same enabled checks.
        If e.KeyCode = Keys.Delete Then
            If butRoundingRuleDelete.Enabled And butRoundingRuleDelete.Visible Then
                butRoundingRuleDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butRoundingRuleEdit.Enabled And butRoundingRuleEdit.Visible Then
                butRoundingRuleEdit_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticks are toggled by code on a click, and only in edit mode, so browsing the grid never
    ''' changes an assignment.
    ''' </summary>
    Private Sub grdRoundingEmployees_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRoundingEmployees.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If EditMode AndAlso grdRoundingEmployees.Columns(e.ColumnIndex).Name = "Check" Then
                grdRoundingEmployees.Item(e.ColumnIndex, e.RowIndex).Value() = Not (ToBool(grdRoundingEmployees.Item(e.ColumnIndex, e.RowIndex).Value))
            End If
        End If
    End Sub

    Private Sub butRoundingRuleAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRoundingRuleAdd.Click
        ' Clearing the current rule makes Save match no existing row, while Edit keeps
        ' SelRoundingRuleID so that Save writes to that rule.
        SelRoundingRuleID = 0
        SetRoundingRulesState(True)
        txtRoundingRuleName.Select()
    End Sub

    Private Sub butRoundingRuleEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRoundingRuleEdit.Click
        SetRoundingRulesState(True)
        txtRoundingRuleName.Select()
    End Sub

    Private Sub butRoundingRuleDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRoundingRuleDelete.Click
        ' Every selected rule is deleted in one statement, using an ID IN list built from the
        ' selected rows.
        If DBM.DeleteRSRow("RoundingRules", "ID IN (" & SelRowsText(grdRoundingRules, "ID", ",") & ")") Then
            UpdateRoundingRulesGrid()
        End If
    End Sub

    Private Sub butRoundingRuleSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRoundingRuleSave.Click

        Dim oRS As Dictionary(Of String, String)
        Dim lID As Long
        Dim oRow As DataGridViewRow
        Dim sNewRounds As String

        ' A rule name is required before anything is written.
        If ValidEntry(txtRoundingRuleName, Translate("Rounding Rule Name")) Then
            oRS = New Dictionary(Of String, String)
            DictionaryFromControls(panRoundingRuleData, oRS, "RoundingRules", True)
            lID = DBM.UpdateRSRow("ID=" & SelRoundingRuleID, "RoundingRules", oRS)
            If lID > 0 Then
                sNewRounds = ""
                ' Collects the ticked employee IDs into a comma-separated list.
                For Each oRow In grdRoundingEmployees.Rows
                    If oRow.Cells("Check").Value = True Then
                        sNewRounds &= ToLng(oRow.Cells("ID").Value) & ","
                    End If
                Next
                TrimEnd(sNewRounds, ",")
                ' First the rule is removed from everyone who had it, then it is given to the
                ' ticked employees. Unticked employees lose the rule, and ticked employees move
                ' off any other rule.
                DBM.UpdateQuery("Employees", "RoundingRuleID=NULL", "RoundingRuleID=" & lID)
                If sNewRounds <> "" Then
                    DBM.UpdateQuery("Employees", "RoundingRuleID=" & lID, "ID IN (" & sNewRounds & ")")
                End If
                ' Reloads the list and reselects the saved rule, which also leaves edit mode.
                UpdateRoundingRulesGrid(lID)
            End If
        End If

    End Sub

    Private Sub butRoundingRuleCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRoundingRuleCancel.Click

        ' Reloading the current rule from the database drops any unsaved edits in the panel and
        ' ticks in the grid.
        SetRoundingRulesState(False)
        UpdateRoundingRulesSelection()

    End Sub

    Private Sub butCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCheckAll.Click
        Dim iRow As Integer

        ' Column 1 is Check, the second column in the grid query.
        For iRow = 0 To grdRoundingEmployees.RowCount - 1
            grdRoundingEmployees.Item(1, iRow).Value() = True
        Next

    End Sub

    Private Sub butUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUncheckAll.Click
        Dim iRow As Integer

        For iRow = 0 To grdRoundingEmployees.RowCount - 1
            grdRoundingEmployees.Item(1, iRow).Value() = False
        Next

    End Sub

    Private Sub panRoundingRuleData_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panRoundingRuleData.EnabledChanged
        Dim oCtl As Control

        ' Carries the panel's enabled state down to each child control.
        For Each oCtl In panRoundingRuleData.Controls
            oCtl.Enabled = panRoundingRuleData.Enabled
        Next

    End Sub

    ''' <summary>
    ''' The handler also runs on KeyUp, so a typed value resizes the bar at once. The split can
    ''' never exceed the round minutes, and the call refreshes the labels.
    ''' </summary>
    Private Sub numRoundIn_ValueChanged(sender As Object, e As EventArgs) Handles numInRoundMins.ValueChanged, numInRoundMins.KeyUp

        barInRoundSplit.Maximum = numInRoundMins.Value
        barInRoundSplit_ValueChanged(Nothing, Nothing)

    End Sub

    Private Sub numRoundOut_ValueChanged(sender As Object, e As EventArgs) Handles numOutRoundMins.ValueChanged, numOutRoundMins.KeyUp

        barOutRoundSplit.Maximum = numOutRoundMins.Value
        barOutRoundSplit_ValueChanged(Nothing, Nothing)

    End Sub

    Private Sub barInRoundSplit_ValueChanged(sender As Object, e As EventArgs) Handles barInRoundSplit.ValueChanged
        ' The bar splits the round interval: with 15 minutes and a split of 5, the labels read
        ' Round Down 5 and Round Up 10.
        lblInRoundDown.Text = Translate("Round Down ") & barInRoundSplit.Value
        lblInRoundUp.Text = Translate("Round Up ") & barInRoundSplit.Maximum - barInRoundSplit.Value
    End Sub

    Private Sub barOutRoundSplit_ValueChanged(sender As Object, e As EventArgs) Handles barOutRoundSplit.ValueChanged
        lblOutRoundDown.Text = Translate("Round Down ") & barOutRoundSplit.Value
        lblOutRoundUp.Text = Translate("Round Up ") & barOutRoundSplit.Maximum - barOutRoundSplit.Value
    End Sub

    Private Sub rbTest_CheckedChanged(sender As Object, e As EventArgs) Handles rbTestIn.CheckedChanged, rbTestOut.CheckedChanged
        UpdateTestResult()
    End Sub

    Private Sub dtTestDay_ValueChanged(sender As Object, e As EventArgs) Handles dtTestDay.ValueChanged
        UpdateTestResult()
    End Sub

    Private Sub lstTestEmployee_SelectedValueChanged(sender As Object, e As EventArgs) Handles lstTestEmployee.SelectedValueChanged
        UpdateTestResult()
    End Sub

    Private Sub dtTestTime_ValueChanged(sender As Object, e As EventArgs) Handles dtTestTime.ValueChanged
        UpdateTestResult()
    End Sub

    ''' <summary>
    ''' Combines the test day with the test time's hour and minute, seconds set to 0. It shows
    ''' mCalcs.RoundAttendance for that employee, date and chosen direction; with no employee
    ''' selected the result shows "...".
    ''' </summary>
    Private Sub UpdateTestResult()

        Dim dtTest As DateTime

        If ToLng(lstTestEmployee.SelectedValue) > 0 Then
            dtTest = New Date(dtTestDay.Value.Year, dtTestDay.Value.Month, dtTestDay.Value.Day, dtTestTime.Value.Hour, dtTestTime.Value.Minute, 0)
            lblTestResult.Text = ToDateStr(mCalcs.RoundAttendance(lstTestEmployee.SelectedValue, dtTest, IIf(rbTestIn.Checked, mCalcs.ClockDirection.ClockIn, mCalcs.ClockDirection.ClockOut)), "h:mm tt")
        Else
            lblTestResult.Text = "..."
        End If


    End Sub

    ''' <summary>
    ''' Changing lstDate raises lstDate_ValueChanged, which reloads the grids for the new day.
    ''' </summary>
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click

        lstDate.Value = lstDate.Value.AddDays(-1)

    End Sub

    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click

        lstDate.Value = lstDate.Value.AddDays(1)

    End Sub

    Private Sub lstDate_ValueChanged(sender As Object, e As EventArgs) Handles lstDate.ValueChanged

        ' SelDate and DayKey must be set before the grids reload, because the queries read them.
        ' The picker keeps the time of day (Today, Yesterday, the calendar): only the day is taken.
        SelectedDate = ToDate(lstDate.Value, "yyyy-MM-dd")
        SelDate = ToDateStr(SelectedDate)
        ' The fixed en-AU culture keeps the English day abbreviations that the roster column names
        ' in RegisterEmployee expect.
        DayKey = ToDateStr(lstDate.Value, "ddd", "en-AU")
        UpdateAttendanceGrids(SelEmployeeID, SelAttendanceID)

    End Sub

    Private Sub butToday_Click(sender As Object, e As EventArgs) Handles butToday.Click
        lstDate.Value = Now
    End Sub

    Private Sub butYesterday_Click(sender As Object, e As EventArgs) Handles butYesterday.Click

        lstDate.Value = Now.AddDays(-1)

    End Sub

#End Region


End Class
