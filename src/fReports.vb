' Lets the user pick a date range, a report type and a few options, previews the matching data in
' a grid, and sends the chosen report to a print routine. On load the form translates itself,
' restores its window position and saved criteria, and wires click handlers for the report-type
' radio buttons and the leaf items of the date menu. It then sets FormLoaded and calls UpdateData.
' Every change path (date pickers, previous/next buttons, date menu, report type) ends in
' UpdateData, which rebuilds the grid from scratch for whichever radio button is checked. The
' Working and Loading flags stop the pickers' ValueChanged handlers from refreshing while code
' moves both dates, so a single refresh runs afterwards. On close the current selections are
' written into MyCriteria and saved for the next session.
Imports XsysConverter

Public Class fReports

    ''' <summary>
    ''' Report access level. Any value other than "F" disables the cost efficiency, job profits and
    ''' pay slip report types.
    ''' </summary>
    Dim UserAccess As String
    ''' <summary>
    ''' True while code itself is changing the date pickers, so their ValueChanged handlers skip
    ''' UpdateData. The code that set it then decides whether to refresh.
    ''' </summary>
    Dim Working As Boolean

    ''' <summary>
    ''' Stays False until Load has restored the saved criteria. UpdateData exits at once until then,
    ''' so the radio-button clicks replayed during the restore run no queries.
    ''' </summary>
    Dim FormLoaded As Boolean
    ''' <summary>
    ''' Set by UpdateData and used as the step size for the previous/next buttons. If UpdateData
    ''' exits early because From is after To, this keeps its earlier value.
    ''' </summary>
    Dim TotalDaysInRange As Integer
    ''' <summary>
    ''' Menu item of the current date template. It is saved by name on close and passed to the date
    ''' helper routines.
    ''' </summary>
    Dim ClickedDateRangeItem As ToolStripMenuItem
    ''' <summary>
    ''' Last radio button passed to ReportTypeChanged. It is Nothing until the first call, and
    ''' UpdateFormCriteria uses that to choose a default report.
    ''' </summary>
    Dim ClickedReportType As RadioButton

    ''' <summary>
    ''' Criteria persisted between sessions as name/value strings. FormClosing writes the keys and
    ''' UpdateFormCriteria reads the same keys back.
    ''' </summary>
    Private MyCriteria As New Dictionary(Of String, String)
    ''' <summary>
    ''' The three SQL fragments are rebuilt inside UpdateData each time they are used and passed to
    ''' DBM.OpenTable. They carry no state between calls.
    ''' </summary>
    Private SQLSelect As String
    Private SQLFrom As String
    Private SQLWhere As String

    Private Sub fReports_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Saves the window position first, then takes a snapshot of the selections. It dereferences
    ''' ClickedDateRangeItem and ClickedReportType, so it relies on load having set both.
    ''' </summary>
    Private Sub fReports_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me, True)

        MyCriteria("DateRange") = ClickedDateRangeItem.Name
        ' Dates are stored as yyyy-MM-dd text so that UpdateFormCriteria can parse them back with
        ' ToDate.
        MyCriteria("DateFrom") = ToDateStr(dtDateFrom.Value, "yyyy-MM-dd", "", Nothing)
        MyCriteria("DateTo") = ToDateStr(dtDateTo.Value, "yyyy-MM-dd", "", Nothing)
        MyCriteria("ReportType") = ClickedReportType.Name
        ' CStr of a Boolean gives "True" or "False", which ToBool reads back on the next load.
        MyCriteria("Option1") = CStr(chkOption1.Checked)
        MyCriteria("Option2") = CStr(chkOption2.Checked)
        MyCriteria("Option3") = CStr(chkOption3.Checked)
        ' Stores the visible group-by text. The restore selects it again by assigning Text after
        ' the list has been refilled.
        MyCriteria("GroupBy") = lstGroupBy.Text
        SaveFormCriteria(Me, MyCriteria)
    End Sub

    ''' <summary>
    ''' Restores the saved selections, then applies the date template defaults. Because of On Error
    ''' Resume Next, a missing key or an unknown control name only skips that one line and leaves
    ''' the control as it was. On a first run LoadFormCriteria returns an empty map, so the whole
    ''' restore block is skipped.
    ''' </summary>
    Private Sub UpdateFormCriteria()
        On Error Resume Next

        MyCriteria = LoadFormCriteria(Me)
        If MyCriteria.Count > 0 Then
            ClickedDateRangeItem = CType(GetObjectByName(popDateMenu, MyCriteria("DateRange")), ToolStripMenuItem)
            dtDateFrom.Value = ToDate(MyCriteria("DateFrom"), "")
            dtDateTo.Value = ToDate(MyCriteria("DateTo"), "")
            ' Replays the click on the saved radio button so that ReportTypeChanged sets
            ' ClickedReportType and the option visibility. The UpdateData inside that handler
            ' returns at once because FormLoaded is still False.
            GetObjectByName(grpReportType, MyCriteria("ReportType")).PerformClick()
            ' The options must be restored after the click above, because ReportTypeChanged
            ' unchecks all three.
            chkOption1.Checked = ToBool(MyCriteria("Option1"))
            chkOption2.Checked = ToBool(MyCriteria("Option2"))
            chkOption3.Checked = ToBool(MyCriteria("Option3"))
            ' The click above refilled lstGroupBy through EnableGrouping, so assigning Text here
            ' can select the saved grouping.
            lstGroupBy.Text = MyCriteria("GroupBy")
        End If

        ' Keeps the picker changes made by the template defaults from triggering refreshes.
        Working = True
        ' The returned template item replaces the one restored from the saved criteria.
        ClickedDateRangeItem = SetDateTemplateDefaults(Me, TodayMenuItem, dtDateFrom, dtDateTo)
        ' Falls back to vehicle arrival when no saved type was restored. Setting Checked does not
        ' raise Click, so the handler is called directly.
        If ClickedReportType Is Nothing Then
            rbVehicleArrival.Checked = True
            ReportTypeChanged(rbVehicleArrival, Nothing)
        End If
        ' The Boolean result is ignored here because Load calls UpdateData straight afterwards.
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, ClickedDateRangeItem, TodayMenuItem)
        Working = False

    End Sub

    Private Sub fReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' While Loading is True, both date pickers' ValueChanged handlers skip UpdateData.
        Loading = True
        DoTranslation(Me)
        DoTranslation(popDateMenu)
        Loading = False

        LoadFormPos(Me, True, FormWindowState.Normal)

        UserAccess = "S"
        UserAccess = UA.Reports
        ' Any access level other than "F" turns off the three restricted report types.
        If Not UserAccess = "F" Then
            rbCostEfficiency.Enabled = False
            rbJobProfits.Enabled = False
            rbPaySlip.Enabled = False
        End If

        ' set up click event handlers
        For Each ctrl As Control In grpReportType.Controls
            If TypeOf ctrl Is RadioButton Then
                ' Every radio button in grpReportType shares ReportTypeChanged, which is attached
                ' here rather than through Handles.
                AddHandler CType(ctrl, RadioButton).Click, AddressOf ReportTypeChanged
            End If
        Next
        ' subscribe all context menu items
        For Each item As Object In popDateMenu.Items
            ' Only menu items are wired up. Other strip entries, such as separators, are skipped.
            If TypeOf item Is ToolStripMenuItem Then
                AddDropDownItemHandler(item)
            End If
        Next

        ' Criteria are restored before FormLoaded is set, so the UpdateData call below is the only
        ' query run during load.
        UpdateFormCriteria()
        FormLoaded = True
        UpdateData()

    End Sub

    ''' <summary>
    ''' Walks the menu tree recursively. Only leaf items get the click handler, so an item that just
    ''' opens a submenu never changes the range.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)
        With oMenuItem
            If .HasDropDownItems Then
                For Each item As ToolStripMenuItem In .DropDownItems
                    AddDropDownItemHandler(item)
                Next
            Else
                AddHandler .Click, AddressOf DateMenuItem_Click
            End If
        End With
    End Sub

    ''' <summary>
    ''' Passes the clicked item as the new template and the current one as the previous template.
    ''' The grid is refreshed only when UpdateDatePeriod reports a change. Working keeps the
    ''' pickers' own handlers quiet in the meantime.
    ''' </summary>
    Private Sub DateMenuItem_Click(sender As Object, e As EventArgs)
        Working = True
        Dim bRefresh As Boolean = UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, sender, ClickedDateRangeItem)
        If bRefresh Then UpdateData()
        Working = False
    End Sub

    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click
        ' Opens the date menu directly below the button.
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)
    End Sub

    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles dtDateTo.ValueChanged
        ' dont action this event while loading!!
        If Not (Loading Or Working) Then
            UpdateData()
        End If
    End Sub

    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtDateFrom.ValueChanged

        If Not (Loading Or Working) Then
            ' When the To picker is disabled, it is kept equal to From, so the range is a single
            ' day.
            If Not dtDateTo.Enabled Then dtDateTo.Value = dtDateFrom.Value
            UpdateData()
        End If

    End Sub

    ''' <summary>
    ''' Moves both dates back by the length of the current range. With TotalDaysInRange of 7, both
    ''' pickers go back seven days. The range is then marked as the specified-range template, and a
    ''' single refresh runs after Working is cleared.
    ''' </summary>
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click
        Working = True
        dtDateFrom.Value = dtDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(-1 * TotalDaysInRange)
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    ''' <summary>
    ''' Mirrors the previous-day button, moving forward by TotalDaysInRange days.
    ''' </summary>
    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click
        Working = True
        dtDateFrom.Value = dtDateFrom.Value.AddDays(TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(TotalDaysInRange)
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    ''' <summary>
    ''' Runs on every radio click, including a click on the button that is already checked, and is
    ''' also called directly from UpdateFormCriteria. The multi-select controls are shown for six
    ''' report types. butCheckAll's visibility later decides whether UpdateData adds the checkbox
    ''' column. When the sender is not checked, the earlier visibility stands.
    ''' </summary>
    Private Sub ReportTypeChanged(sender As Object, e As EventArgs)
        ClickedReportType = CType(sender, RadioButton)
        If ClickedReportType.Checked Then
            If ClickedReportType Is rbStaffPerformance Or
                ClickedReportType Is rbCostEfficiency Or
                ClickedReportType Is rbRecordedEfficiency Or
                ClickedReportType Is rbPaySlip Or
                ClickedReportType Is rbPayPercentage Or
                ClickedReportType Is rbDailyAttendance Then
                lblMultiSelect.Visible = True
                butCheckAll.Visible = True
                butCheckNone.Visible = True
            Else
                lblMultiSelect.Visible = False
                butCheckAll.Visible = False
                butCheckNone.Visible = False
            End If
        End If

        ' All three options are hidden and unchecked on every type change. Any restore of saved
        ' option values must therefore come after this call.
        chkOption1.Visible = False
        chkOption1.Checked = False
        chkOption2.Visible = False
        chkOption2.Checked = False
        chkOption3.Visible = False
        chkOption3.Checked = False
        lblGroupBy.Visible = False
        lstGroupBy.Visible = False
        ' Shows only the options and grouping fields that belong to the selected report type.
        If ClickedReportType Is rbVehicleArrival Or ClickedReportType Is rbVehicleDeparture Then
            chkOption1.Text = Translate("Show labour hours")
            chkOption1.Visible = True
        ElseIf ClickedReportType Is rbTimeLogAttendance Then
            EnableGrouping({"DateStart",
                            "EmployeeName",
                            "DepartmentName",
                            "Task"})
        ElseIf ClickedReportType Is rbTimeLogTasks Then
            EnableGrouping({"DateStart",
                            "EmployeeName",
                            "DepartmentName",
                            "Description",
                            "Task"})

        ElseIf ClickedReportType Is rbPaySlip Or ClickedReportType Is rbPayPercentage Or ClickedReportType Is rbDailyAttendance Then
            chkOption1.Text = Translate("Show production data")
            chkOption1.Visible = True
            chkOption2.Text = Translate("Sort by Department then Employee")
            chkOption2.Visible = True
            ' Of the three payroll reports, only pay slip and daily attendance offer the pay-rate
            ' option.
            If ClickedReportType Is rbPaySlip Or ClickedReportType Is rbDailyAttendance Then
                chkOption3.Text = Translate("Hide pay rates")
                chkOption3.Visible = True
            End If
        End If

        ' Pay percentage overrides the reset and starts with option 1 checked. UpdateData passes
        ' that flag on to GetPayPercentageData.
        If ClickedReportType Is rbPayPercentage Then chkOption1.Checked = True

        ' Refreshes only when the sender ended up checked.
        If ClickedReportType.Checked Then UpdateData()

    End Sub

    ''' <summary>
    ''' Replaces the list contents, selects the first entry and shows the list with its label. It
    ''' expects at least one entry, since it selects index 0.
    ''' </summary>
    Private Sub EnableGrouping(ByVal sList() As String)
        With lstGroupBy
            .Items.Clear()
            For i As Integer = 0 To UBound(sList)
                .Items.Add(sList(i))
            Next
            .Visible = True
            .SelectedIndex = 0
        End With
        lblGroupBy.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the checked report type. Exactly one branch of the chain below runs,
    ''' and each branch loads a table, binds it and formats its columns. Any runtime error jumps to
    ''' ErrorHandler. It does nothing until FormLoaded is set.
    ''' </summary>
    Private Sub UpdateData()

        If Not FormLoaded Then Exit Sub
        On Error GoTo ErrorHandler

        ' When From is after To, the grid is cleared and the labels and TotalDaysInRange keep
        ' their previous values.
        If dtDateFrom.Value > dtDateTo.Value Then
            grdData.DataSource = Nothing
            Exit Sub
        End If

        ' These text dates are used only inside the SQL strings built below.
        Dim sDateFrom As String = Format(dtDateFrom.Value, "yyyy-MM-dd")
        Dim sDateTo As String = Format(dtDateTo.Value, "yyyy-MM-dd")

        SaveDateTemplate(Me, dtDateFrom, dtDateTo, ClickedDateRangeItem)
        ' Recalculated on every refresh, which keeps the previous/next step in line with the
        ' current range.
        TotalDaysInRange = GetTotalDaysInRange(dtDateFrom.Value, dtDateTo.Value, True)
        lblTotalDaysInRange.Text = Translate("Total days in range:") & " " & CStr(TotalDaysInRange)
        lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & CStr(GetWorkingDaysInRange(dtDateFrom.Value, dtDateTo.Value))

        ' Clearing the grid first means a query that fails leaves the grid empty instead of
        ' showing the previous report.
        grdData.DataSource = Nothing

        If rbVehicleArrival.Checked Or rbVehicleDeparture.Checked Then

            ' The third argument chooses the direction: 1 for departures, 0 for arrivals.
            Dim oTable As DataTable = ReportData.GetVehicleInOut(dtDateFrom.Value, dtDateTo.Value, CByte(IIf(rbVehicleDeparture.Checked, 1, 0)), "", True)
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "JobNum,DateIn,DateOut,DateOutTarget,Customer,Vehicle,Rego,NonDrivable,FastTrack,LoanCar")

            With grdData.Columns
                ' Formatting is skipped when the loaded table produced no columns.
                If .Count > 0 Then
                    FormatColumn(.Item("JobNum"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Job #"))
                    FormatColumn(.Item("DateIn"), 60, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("In"))
                    FormatColumn(.Item("DateOut"), 60, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("Out"))
                    FormatColumn(.Item("DateOutTarget"), 60, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("T.Out"))
                    FormatColumn(.Item("Customer"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Customer"))
                    FormatColumn(.Item("Vehicle"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Vehicle"))
                    FormatColumn(.Item("Rego"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Rego"))
                    FormatColumn(.Item("FastTrack"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("FT"))
                    FormatColumn(.Item("LoanCar"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("LC"))
                    FormatColumn(.Item("NonDrivable"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("ND"))
                End If
            End With

        ElseIf rbJobsByDebtor.Checked Then

            Dim oTable As DataTable = ReportData.GetJobsByDebtor(dtDateFrom.Value, dtDateTo.Value, "")
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "JobNum,DateOut,Customer,Vehicle,LabourTotal,TargetCycleTime,ActualCycleTime,NonDrivable,FastTrack,LoanCar")

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("JobNum"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Job #"))
                    FormatColumn(.Item("DateOut"), 60, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("Out"))
                    FormatColumn(.Item("Customer"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Customer"))
                    FormatColumn(.Item("Vehicle"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Vehicle"))
                    FormatColumn(.Item("LabourTotal"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour"))
                    FormatColumn(.Item("TargetCycleTime"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Target CT"))
                    FormatColumn(.Item("ActualCycleTime"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Actual CT"))
                    FormatColumn(.Item("FastTrack"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("FT"))
                    FormatColumn(.Item("LoanCar"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("LC"))
                    FormatColumn(.Item("NonDrivable"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("ND"))
                End If
            End With

        ElseIf rbProfitByDebtor.Checked Then

            Dim oTable As DataTable = ReportData.GetProfitsByDebtor(dtDateFrom.Value, dtDateTo.Value, "")
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "JobNum,DateOut,Customer,Vehicle,NonDrivable,FastTrack,JobTotal,LabourTotal,LabourCost,LabourMargin")

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("JobNum"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Job #"))
                    FormatColumn(.Item("DateOut"), 60, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("Out"))
                    FormatColumn(.Item("Customer"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Customer"))
                    FormatColumn(.Item("Vehicle"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Vehicle"))
                    FormatColumn(.Item("FastTrack"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("FT"))
                    FormatColumn(.Item("NonDrivable"), 35, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("ND"))
                    FormatColumn(.Item("JobTotal"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Job Total"))
                    FormatColumn(.Item("LabourTotal"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Charge"))
                    FormatColumn(.Item("LabourCost"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Cost"))
                    ' The format has three sections: positive, negative and zero. The % sign
                    ' multiplies by 100, so 0.125 shows as "12.5%" and zero shows as "0%".
                    FormatColumn(.Item("LabourMargin"), 45, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("LPM"))
                End If
            End With

        ElseIf rbJobProfits.Checked Then

            Dim oTable As DataTable = ReportData.GetJobProfits(dtDateFrom.Value, dtDateTo.Value)
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "JobNum,Customer,Vehicle,ChargedAmount,CostAmount,ProfitAmount")

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("JobNum"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("JobNum"))
                    FormatColumn(.Item("Customer"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Customer"))
                    FormatColumn(.Item("Vehicle"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Vehicle"))
                    FormatColumn(.Item("ChargedAmount"), 70, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Charged"))
                    FormatColumn(.Item("CostAmount"), 70, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Cost"))
                    FormatColumn(.Item("ProfitAmount"), 70, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Profit"))
                End If
            End With

        ElseIf rbCostEfficiency.Checked Then

            ' Cost efficiency and staff performance share GetEmployeeEfficiencies and differ only
            ' in the fourth argument: False here, True for staff performance.
            Dim oTable As DataTable = GetEmployeeEfficiencies("", dtDateFrom.Value, dtDateTo.Value, False, False)
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "Employee,Labour Cost,Labour Produced,Labour Margin,Required Hours,Claimable Hours,Target Efficiency")

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                    FormatColumn(.Item("Labour Cost"), -2, FMTCurrency, DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Cost"))
                    FormatColumn(.Item("Labour Produced"), -2, FMTCurrency, DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Produced"))
                    FormatColumn(.Item("Labour Margin"), -2, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Margin"))
                    FormatColumn(.Item("Required Hours"), -2, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Required Hours"))
                    FormatColumn(.Item("Claimable Hours"), -2, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Claimable Hours"))
                    FormatColumn(.Item("Target Efficiency"), -2, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Target Efficiency"))
                End If
            End With

        ElseIf rbRecordedEfficiency.Checked Then

            Dim oTable As DataTable = ReportData.GetRecordedEfficiencyReport(dtDateFrom.Value, dtDateTo.Value, "", True)
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("DepartmentName"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                    FormatColumn(.Item("EmployeeName"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                    ' The rate column is kept in the data but hidden from view.
                    .Item("EmployeeRate").Visible = False
                    ' In this format the zero section "#" prints nothing, so 2.5 shows as "2.5"
                    ' and 0 shows as a blank cell.
                    FormatColumn(.Item("LabourCharge"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Charge"))
                    FormatColumn(.Item("LabourCost"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Cost"))
                    FormatColumn(.Item("CostEfficiency"), -2, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("LPM"))
                    FormatColumn(.Item("ExpectedHours"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Expected Hours"))
                    FormatColumn(.Item("RecordedHours"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Recorded Hours"))
                    FormatColumn(.Item("RecordedEfficiency"), -2, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Recorded Efficiency"))
                End If
            End With

        ElseIf rbStaffPerformance.Checked Then

            Dim oTable As DataTable = GetEmployeeEfficiencies("", dtDateFrom.Value, dtDateTo.Value, True, False)
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)
            HideColumns(grdData, "Department,Employee,Required Hours,Claimable Hours,Target Efficiency")

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, 1, Translate("Department"))
                    FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                    FormatColumn(.Item("Required Hours"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Required Hours"))
                    FormatColumn(.Item("Claimable Hours"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, -1, Translate("Claimable Hours"))
                    FormatColumn(.Item("Target Efficiency"), -2, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Target Efficiency"))
                End If
            End With

        ElseIf rbPaySlip.Checked Or rbDailyAttendance.Checked Then

            ' Pay slip and daily attendance share one inline query. Each employee row gets
            ' correlated subqueries that sum attendance and board hours between the two yyyy-MM-dd
            ' strings, with both ends inclusive. An employee with no matching rows gets NULL sums.
            ' The LEFT JOIN keeps employees that have no department.
            SQLSelect = "Employees.ID, Employees.Label As [Employee], Initials,Class, " &
                   "Departments.Label As [Department], " &
                   "(SELECT SUM(Attendance.RegularHours) FROM Attendance WHERE Attendance.EmployeeID=Employees.ID AND Attendance.DateEntry>='" & sDateFrom & "' AND Attendance.DateEntry<='" & sDateTo & "') [Regular Hours]," &
                   "(SELECT SUM(Attendance.OvertimeHours) FROM Attendance WHERE Attendance.EmployeeID=Employees.ID AND Attendance.DateEntry>='" & sDateFrom & "' AND Attendance.DateEntry<='" & sDateTo & "') [Overtime Hours]," &
                   "(SELECT SUM(EntitledHours) FROM Board WHERE Board.EmployeeID=Employees.ID AND Board.DateEntry>='" & sDateFrom & "' AND Board.DateEntry<='" & sDateTo & "') AS [Produced Hours]"
            ' Only active, non-deleted employees that are not dock staff and have working days are
            ' listed.
            SQLWhere = "Employees.IsDeleted=0 AND Employees.IsActive=1 AND Employees.IsDock=0 AND Employees.WorkingDays>0"
            SQLFrom = "Employees LEFT JOIN Departments ON Employees.DeptID=Departments.ID"
            ' Rows are ordered by employee label.
            Dim oTable As DataTable = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, "Employees.Label")
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                    FormatColumn(.Item("Initials"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Initials"))
                    FormatColumn(.Item("Class"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Class"))
                    FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                    FormatColumn(.Item("Regular Hours"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Regular Hours"))
                    FormatColumn(.Item("Overtime Hours"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Overtime Hours"))
                    FormatColumn(.Item("Produced Hours"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Produced Hours"))
                End If
            End With

        ElseIf rbPayPercentage.Checked Then

            ' The data comes back as a DataSet, and only its first table is shown. Options 1 and 2
            ' are passed through unchanged.
            Dim oDS As DataSet = ReportData.GetPayPercentageData(dtDateFrom.Value, dtDateTo.Value, "", chkOption1.Checked, chkOption2.Checked)
            LoadDataGrid(grdData, oDS.Tables(0), True, 1, SortOrder.Ascending, "", Nothing, True, False)

            With grdData.Columns
                If .Count > 0 Then
                    FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                    FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                    FormatColumn(.Item("DateFrom"), -2, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("From"))
                    FormatColumn(.Item("DateTo"), -2, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("To"))
                    FormatColumn(.Item("LabourClaimed"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Claimable Labour"))
                    FormatColumn(.Item("PayPercentage"), -2, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Fixed Pay %"))
                    FormatColumn(.Item("PayEntitlement"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Entitlement"))
                    FormatColumn(.Item("Adjustment"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Adjustment"))
                    FormatColumn(.Item("PaidAmount"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Gross Pay"))
                    FormatColumn(.Item("PaidSuper"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Super Pay"))
                    ' The identifier and note columns stay in the data but are hidden.
                    .Item("PayrollID").Visible = False
                    .Item("EmployeeID").Visible = False
                    .Item("SuperPercentage").Visible = False
                    .Item("AdjustmentNote").Visible = False
                End If
            End With

        ElseIf rbTimeLogAttendance.Checked Or rbTimeLogTasks.Checked Then

            ' TL is the time log table alias. The Task column is added only for the task log.
            SQLSelect = "TL.ID,D.Label AS [Department],E.Label AS [Employee],"
            If rbTimeLogTasks.Checked Then
                ' COALESCE takes the sub-task label and falls back to the non-chargeable task
                ' label when there is none.
                SQLSelect = SQLSelect & "COALESCE(ST.Label,NCT.Label) AS [Task],"
            End If
            SQLSelect = SQLSelect & "DateStart AS [Clocked On],DateEnd AS [Clocked Off],DateTimeStart AS [On Time],DateTimeEnd AS [Off Time],Hours"

            ' Selects entries that lie wholly inside the range, plus open entries (DateEnd NULL)
            ' that started inside it. An entry that started inside the range but ended after To
            ' matches neither part.
            SQLWhere = "(DateStart>='" & sDateFrom & "' AND DateEnd<='" & sDateTo & "') OR (DateStart>='" & sDateFrom & "' AND DateStart<='" & sDateTo & "' AND DateEnd IS NULL)"
            If rbTimeLogAttendance.Checked Then
                ' The task log also joins the sub-task and task tables so that the Task column can
                ' be filled.
                SQLFrom = "TimeLogAttendance [TL] LEFT JOIN Employees [E] ON E.ID=TL.EmployeeID LEFT JOIN Departments [D] ON D.ID=E.DeptID"
            Else
                SQLFrom = "TimeLogTasks [TL] LEFT JOIN Employees [E] ON E.ID=TL.EmployeeID LEFT JOIN Departments [D] ON D.ID=E.DeptID LEFT OUTER JOIN SubTasks [ST] ON TL.SubTaskID=ST.ID LEFT OUTER JOIN NCTasks [NCT] ON TL.TaskID=NCT.ID"
            End If

            Dim oTable As DataTable = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, "DateTimeStart")
            LoadDataGrid(grdData, oTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)

            With grdData.Columns
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                If rbTimeLogTasks.Checked Then
                    FormatColumn(.Item("Task"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Task"))
                End If
                FormatColumn(.Item("Clocked On"), 70, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked On"))
                FormatColumn(.Item("Clocked Off"), 70, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Clocked Off"))
                FormatColumn(.Item("On Time"), 60, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("On Time"))
                FormatColumn(.Item("Off Time"), 60, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Off Time"))
                FormatColumn(.Item("Hours"), 60, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Hours"))
                If rbTimeLogTasks.Checked Then
                    ' The task log hides the Clocked Off column.
                    .Item("Clocked Off").Visible = False
                End If
            End With
        End If

        ' butCheckAll is visible only for the six multi-select types chosen in ReportTypeChanged.
        ' For those types a checkbox column is added and every row starts checked.
        If butCheckAll.Visible Then

            ' add a checkbox column to the grid
            Dim colCheckBoxes As New DataGridViewCheckBoxColumn
            With colCheckBoxes
                .Name = "Check"
                .HeaderText = ""
            End With

            ' The column is inserted at index 1. CheckAllNone writes to column 1 by index, and
            ' CheckedRowsText reads the column by the name "Check", so the position and the name
            ' must both stay as they are.
            grdData.Columns.Insert(1, colCheckBoxes)
            grdData.Columns(1).Width = 30

            ' set all rows checked on open
            For Each oRow As DataGridViewRow In grdData.Rows
                oRow.Cells("Check").Value = True
            Next

        End If

        ' Ends the normal path here so it does not run into the error handler.
        Exit Sub

ErrorHandler:
            ' Reports the error under the label "UpdateDataGrid".
            ShowError(Err, "UpdateDataGrid")

    End Sub

    ''' <summary>
    ''' Toggles the check cell by hand on each click. Header clicks, which have a row or column
    ''' index of -1, are ignored.
    ''' </summary>
    Private Sub grdData_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdData.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If grdData.Columns(e.ColumnIndex).Name = "Check" Then
                ' what to do for the checkboxes
                grdData.Item(e.ColumnIndex, e.RowIndex).Value = Not ToBool(grdData.Item(e.ColumnIndex, e.RowIndex).Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both buttons. The sender decides whether every row is checked or unchecked, and
    ''' column 1 is written by index.
    ''' </summary>
    Private Sub CheckAllNone(sender As Object, e As EventArgs) Handles butCheckAll.Click, butCheckNone.Click
        Dim bCheck As Boolean = CBool(IIf(sender Is butCheckAll, True, False))
        For i As Integer = 0 To grdData.RowCount - 1
            grdData.Item(1, i).Value = bCheck
        Next
    End Sub

    ''' <summary>
    ''' Prints the report for the checked radio button using the current dates and options.
    ''' Multi-select reports pass the IDs of the checked rows, built by CheckedRowsText from the
    ''' Check and ID columns with a comma separator.
    ''' </summary>
    Private Sub butPrint_Click(sender As Object, e As EventArgs) Handles butPrint.Click

        Me.Cursor = Cursors.WaitCursor

        ' Formatting and parsing the value again keeps only the date part and drops any time of
        ' day.
        Dim sDateFrom As Date = CDate(Format(dtDateFrom.Value, "yyyy-MM-dd"))
        Dim sDateTo As Date = CDate(Format(dtDateTo.Value, "yyyy-MM-dd"))

        If rbVehicleArrival.Checked Then
            ' Direction codes match the grid query: 0 for arrivals, 1 for departures.
            PrintVehicleInOut(0, sDateFrom, sDateTo, chkOption1.Checked, "")
        ElseIf rbVehicleDeparture.Checked Then
            PrintVehicleInOut(1, sDateFrom, sDateTo, chkOption1.Checked, "")
        ElseIf rbJobsByDebtor.Checked Then
            PrintJobsByDebtor(sDateFrom, sDateTo, "")
        ElseIf rbProfitByDebtor.Checked Then
            PrintProfitByDebtor(sDateFrom, sDateTo, "")
        ElseIf rbJobProfits.Checked Then
            PrintJobProfits(sDateFrom, sDateTo)
        ElseIf rbStaffPerformance.Checked Then
            PrintStaffPerformance(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True))
        ElseIf rbCostEfficiency.Checked Then
            ' Cost and recorded efficiency share PrintEfficiency and differ only in the last flag.
            PrintEfficiency(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True), False)
        ElseIf rbRecordedEfficiency.Checked Then
            PrintEfficiency(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True), True)
        ElseIf rbPaySlip.Checked Then
            PrintPaySlip(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True), chkOption1.Checked, chkOption2.Checked, chkOption3.Checked)
        ElseIf rbPayPercentage.Checked Then
            PrintPayPercentage(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True), chkOption1.Checked, chkOption2.Checked)
        ElseIf rbDailyAttendance.Checked Then
            PrintDailyAttendance(sDateFrom, sDateTo, CheckedRowsText(grdData, "Check", "ID", ",", True), chkOption1.Checked, chkOption2.Checked, chkOption3.Checked)
        ElseIf rbTimeLogAttendance.Checked Then
            ' Both time log prints use the grouping chosen in lstGroupBy, and the third argument
            ' selects the task log.
            PrintTimeLog(sDateFrom, sDateTo, False, lstGroupBy.Text)
        ElseIf rbTimeLogTasks.Checked Then
            PrintTimeLog(sDateFrom, sDateTo, True, lstGroupBy.Text)
        End If

        ' Restores the normal cursor after the print routine returns.
        Me.Cursor = Cursors.Default

    End Sub

End Class
