' Shows per-employee figures and per-department labour totals for a date range picked with two
' date pickers, a range menu and previous/next buttons. Load restores the saved layout and
' criteria, wires every leaf menu item to one click handler, sets FormLoaded and then builds both
' grids through UpdateGrids. Every route that changes the dates ends in UpdateGrids, which
' recalculates everything from scratch. The Working flag is shared by these routes: code that
' moves both pickers sets it so the ValueChanged handlers skip their own refresh. Closing saves
' the position, the splitter and the chosen range for the next load.
Imports XsysConverter

Public Class fCalculator

    ''' <summary>
    ''' True while code is changing the pickers or the range item, so that the ValueChanged handlers
    ''' return at once instead of rebuilding the grids for each change.
    ''' </summary>
    Dim Working As Boolean
    ''' <summary>
    ''' Set only after Load has restored the criteria; until then UpdateGrids returns at once, so
    ''' picker changes made during start-up trigger no queries.
    ''' </summary>
    Dim FormLoaded As Boolean
    ''' <summary>
    ''' Day count of the current range, set by UpdateGrids and used by the previous/next buttons as
    ''' the size of each step.
    ''' </summary>
    Dim TotalDaysInRange As Integer
    ''' <summary>
    ''' The menu item that chose the current range; its Name is saved on closing and is looked up
    ''' again by that name on the next load.
    ''' </summary>
    Dim ClickedDateRangeItem As ToolStripMenuItem
    ''' <summary>
    ''' Saved criteria with the keys DateRange, DateFrom and DateTo, written on closing and read
    ''' back in UpdateFormCriteria.
    ''' </summary>
    Dim MyCriteria As New Dictionary(Of String, String)

    Dim SQLSelect As String
    Dim SQLFrom As String
    Dim SQLWhere As String
    Dim SQLDateEntry As String

    Dim EmployeesTable As DataTable
    Dim DepartmentsTable As DataTable
    Private Sub fCalculator_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    ''' <summary>
    ''' The dates are stored as yyyy-MM-dd strings, the same strings that UpdateFormCriteria
    ''' converts back with ToDate.
    ''' </summary>
    Private Sub fCalculator_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        SaveFormPos(Me, True)
        SaveFormSplitterPos(Me)

        MyCriteria("DateRange") = ClickedDateRangeItem.Name
        MyCriteria("DateFrom") = cConverter.ToDateStr(dtDateFrom.Value, "yyyy-MM-dd", "", Nothing)
        MyCriteria("DateTo") = cConverter.ToDateStr(dtDateTo.Value, "yyyy-MM-dd", "", Nothing)
        SaveFormCriteria(Me, MyCriteria)

    End Sub
    Private Sub UpdateFormCriteria()

        ' A missing key or a saved value that fails to convert skips only that statement, so the
        ' form still opens with whatever was applied.
        On Error Resume Next

        MyCriteria = LoadFormCriteria(Me)
        If MyCriteria.Count > 0 Then

            Me.ClickedDateRangeItem = GetObjectByName(Me.popDateMenu, MyCriteria("DateRange"))
            Me.dtDateFrom.Value = cConverter.ToDate(MyCriteria("DateFrom"), "")
            Me.dtDateTo.Value = cConverter.ToDate(MyCriteria("DateTo"), "")

        End If

        ' The template call below can move both pickers; the flag stops their ValueChanged
        ' handlers from refreshing halfway through.
        Working = True

        ' The item returned here replaces the one looked up from the saved criteria, and
        ' TodayMenuItem is passed as the fallback.
        Me.ClickedDateRangeItem = SetDateTemplateDefaults(Me, Me.TodayMenuItem, Me.dtDateFrom, Me.dtDateTo)
        Call UpdateDatePeriod(Me, Me.dtDateFrom, Me.dtDateTo, Me.butDateRange, Me.ClickedDateRangeItem, Me.TodayMenuItem)

        Working = False

    End Sub
    Private Sub fCalculator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Loading = True
        DoTranslation(Me)
        DoTranslation(Me.popDateMenu)
        Loading = False
        LoadFormPos(Me, True, FormWindowState.Normal)

        Call LoadFormSplitterPos(Me)
        grdEmployees.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdDepartments.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        ' Only top-level ToolStripMenuItem entries are walked, so separators and other item types
        ' are skipped.
        For Each menuitem As Object In popDateMenu.Items
            If TypeOf (menuitem) Is ToolStripMenuItem Then
                AddDropDownItemHandler(CType(menuitem, ToolStripMenuItem))
            End If
        Next

        UpdateFormCriteria()

        FormLoaded = True
        UpdateGrids()

    End Sub
    ''' <summary>
    ''' Recurses through submenus and attaches the click handler only to leaf items, so a parent
    ''' that opens a submenu never changes the range itself.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)
        If oMenuItem.HasDropDownItems Then
            For Each menuitem1 As ToolStripMenuItem In oMenuItem.DropDownItems
                AddDropDownItemHandler(menuitem1)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If
    End Sub
    Private Sub DateMenuItem_Click(sender As Object, e As EventArgs)

        Working = True
        ' The grids are rebuilt only when UpdateDatePeriod reports True; Working keeps the picker
        ' changes it makes from triggering separate refreshes.
        If UpdateDatePeriod(Me, Me.dtDateFrom, Me.dtDateTo, Me.butDateRange, DirectCast(sender, ToolStripMenuItem), Me.ClickedDateRangeItem) = True Then UpdateGrids()
        Working = False

    End Sub
    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click
        ' Opens the range menu directly below the button.
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)
    End Sub
    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles dtDateTo.ValueChanged
        If Loading Or Working Then Exit Sub
        UpdateGrids()
    End Sub
    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtDateFrom.ValueChanged
        If Loading Or Working Then Exit Sub
        ' With the end picker disabled the range is a single day, so the end date follows the
        ' start date.
        If dtDateTo.Enabled = False Then dtDateTo.Value = dtDateFrom.Value
        UpdateGrids()
    End Sub
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click

        Working = True
        ' Both ends move back by the last computed day count, so with TotalDaysInRange = 7 a range
        ' of the 8th to the 14th becomes the 1st to the 7th. The range is then marked as
        ' specified, and a single refresh follows once Working is cleared.
        dtDateFrom.Value = dtDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(-1 * TotalDaysInRange)
        Call UpdateDatePeriod(Me, Me.dtDateFrom, Me.dtDateTo, Me.butDateRange, Me.SpecifiedDateRangeMenuItem, Me.ClickedDateRangeItem)
        Working = False

        Call UpdateGrids()

    End Sub
    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click

        Working = True
        ' Same as the previous button but forward: with a count of 7, the 1st to the 7th becomes
        ' the 8th to the 14th.
        dtDateFrom.Value = dtDateFrom.Value.AddDays(TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(TotalDaysInRange)
        Call UpdateDatePeriod(Me, Me.dtDateFrom, Me.dtDateTo, Me.butDateRange, Me.SpecifiedDateRangeMenuItem, Me.ClickedDateRangeItem)
        Working = False

        Call UpdateGrids()

    End Sub
    Private Sub splitCalculator_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitCalculator.SplitterMoved
        ' Passes the fractions 0.3 and 0.7 to ValidateSplitterMove along with the splitter event.
        ValidateSplitterMove(Me.splitCalculator, e, 0.3, 0.7)
    End Sub
    Private Sub UpdateGrids()

        ' Skipped before load finishes, and also when the start is after the end, which leaves
        ' both grids as they were.
        If FormLoaded = False Then Exit Sub
        If dtDateFrom.Value > dtDateTo.Value Then Exit Sub

        Dim strDateFrom As String
        Dim strDateTo As String
        Dim PlannedCost As Decimal
        Dim PlannedHours As Decimal
        Dim LabourMargin As Decimal

        'Load Defaults
        strDateFrom = Format(dtDateFrom.Value, "yyyy-MM-dd")
        strDateTo = Format(dtDateTo.Value, "yyyy-MM-dd")

        Call SaveDateTemplate(Me, Me.dtDateFrom, Me.dtDateTo, Me.ClickedDateRangeItem)

        ' Stored in the field so that the previous/next buttons step by this count.
        Me.TotalDaysInRange = GetTotalDaysInRange(Me.dtDateFrom.Value, Me.dtDateTo.Value, True)
        Me.lblTotalDaysInRange.Text = Translate("Total days in range:") & " " & TotalDaysInRange
        Me.lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & GetWorkingDaysInRange(Me.dtDateFrom.Value, Me.dtDateTo.Value)

        ' Reloads the employee table for the whole range; the department totals below are summed
        ' from this same table.
        Me.EmployeesTable = mCalcs.GetEmployeeEfficiencies("", Me.dtDateFrom.Value, Me.dtDateTo.Value, False, False)
        Call LoadDataGrid(Me.grdEmployees, Me.EmployeesTable, False, -1, SortOrder.Ascending, "", Nothing, True, False)
        Call HideColumns(Me.grdEmployees, "Department,Employee,Class,Weighting,Chargeable Hours,Claimable Hours,Required Hours,Target Efficiency")

        With grdEmployees.Columns
            ' Formatting is applied only when the grid actually has columns, because Item would
            ' fail on an empty grid.
            If .Count > 0 Then
                Call FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, 0, Translate("Department"))
                Call FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                Call FormatColumn(.Item("Class"), 45, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("Class"))
                Call FormatColumn(.Item("Weighting"), 65, "NONE", DataGridViewContentAlignment.MiddleCenter, -1, Translate("Weighting"))
                Call FormatColumn(.Item("Chargeable Hours"), 65, "NONE", DataGridViewContentAlignment.NotSet, .Item("Completed Hours").Index, Translate("Chargeable Hours"))
                Call FormatColumn(.Item("Claimable Hours"), 65, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Claimable Hours"))
                Call FormatColumn(.Item("Required Hours"), 65, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Required Hours"))
                Call FormatColumn(.Item("Target Efficiency"), 80, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Target Efficiency"))
            End If
        End With

        ' The CONVERT(float,0) columns are zero-valued slots that the loop below fills for each
        ' department row.
        SQLSelect = "ID,Label AS [Department],LabourRate AS [Labour Rate],MaterialRate AS [Material Rate],TotalRate AS [Combined Rate],CONVERT(float,0) AS [Expected Hours],CONVERT(float,0) AS [Total Wages],CONVERT(float,0) AS [Labour Total],CONVERT(float,0) AS [Material Total],CONVERT(float,0) AS [Combined Total],CONVERT(float,0) AS [Labour Margin]"
        Me.DepartmentsTable = mGlobal.DBM.OpenTable(SQLSelect, "Departments", "IsAdministrative=0", "Label")

        ' For each department, the employee rows with a matching Department ID are summed. For
        ' example, employees at 10 h × 20 and 5 h × 30 give 15 expected hours and wages of 350,
        ' and with a labour rate of 40 the labour total is 600.
        For Each dtRowDept As DataRow In Me.DepartmentsTable.Rows
            ' Both sums are reset for each department so that totals never carry over between
            ' rows.
            PlannedHours = 0
            PlannedCost = 0

            For Each dtRowEmp As DataRow In EmployeesTable.Rows
                If cConverter.ToLng(dtRowEmp.Item("Department ID")) = cConverter.ToLng(dtRowDept.Item("ID")) Then
                    PlannedHours = PlannedHours + cConverter.ToDec(dtRowEmp.Item("Expected Hours"), -1)
                    PlannedCost = PlannedCost + (cConverter.ToDec(dtRowEmp.Item("Expected Hours"), -1) * cConverter.ToDec(dtRowEmp.Item("HourlyRate"), -1))
                End If
            Next

            dtRowDept.Item("Expected Hours") = cConverter.ToCur(PlannedHours, False)
            dtRowDept.Item("Total Wages") = cConverter.ToCur(PlannedCost, False)

            ' Rates come from the department row, while the hours are the employee sum, so each
            ' total is hours × department rate.
            dtRowDept.Item("Labour Total") = cConverter.ToCur(PlannedHours * dtRowDept.Item("Labour Rate"), False)
            dtRowDept.Item("Material Total") = cConverter.ToCur(PlannedHours * dtRowDept.Item("Material Rate"), False)
            dtRowDept.Item("Combined Total") = cConverter.ToCur(dtRowDept.Item("Labour Total") + dtRowDept.Item("Material Total"), False)
            If PlannedCost > 0 AndAlso dtRowDept.Item("Labour Total") > 0 Then
                ' Labour margin is one minus wages over labour total. For example, wages of 600
                ' against a labour total of 800 give 1 - 0.75 = 0.25, shown as 25%. With no
                ' planned cost or no labour total the margin is set to 0.
                LabourMargin = cConverter.ToCur(((PlannedCost / dtRowDept.Item("Labour Total")) - 1) * -1, False)
            Else
                LabourMargin = 0
            End If
            ' Continuing the example, wages of 350 against a labour total of 600 give a margin of
            ' about 0.4167.
            dtRowDept.Item("Labour Margin") = LabourMargin

        Next

        Call LoadDataGrid(Me.grdDepartments, Me.DepartmentsTable, True, 1, SortOrder.Ascending, "", Nothing, True, False)

        With grdDepartments.Columns
            If .Count > 0 Then
                Call FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                Call FormatColumn(.Item("Labour Rate"), 65, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Rate"))
                Call FormatColumn(.Item("Material Rate"), 65, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Material Rate"))
                Call FormatColumn(.Item("Combined Rate"), 65, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Combined Rate"))
                Call FormatColumn(.Item("Expected Hours"), 60, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Expected Hours"))
                Call FormatColumn(.Item("Avg Employee Rate"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Avg Employee Rate"))

                Call FormatColumn(.Item("Total Wages"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Total Wages"))
                Call FormatColumn(.Item("Labour Total"), 70, FMTCurrency, DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Total"))
                Call FormatColumn(.Item("Material Total"), 70, FMTCurrency, DataGridViewContentAlignment.MiddleRight, -1, Translate("Material Total"))
                Call FormatColumn(.Item("Combined Total"), 70, FMTCurrency, DataGridViewContentAlignment.MiddleRight, -1, Translate("Combined Total"))
                Call FormatColumn(.Item("Labour Margin"), 70, "#.##%;-#.##%;0%", DataGridViewContentAlignment.MiddleRight, -1, Translate("Labour Margin"))

                ' ID is needed to match employees to departments but is not shown.
                .Item("ID").Visible = False

            End If
        End With

    End Sub
    Private Sub grdEmployees_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdEmployees.CellPainting

        Dim ColName As String
        Dim TargetEff As Decimal
        Dim RequiredHours As Decimal

        ' Header cells have a row index of -1 and are left to default painting.
        If e.RowIndex < 0 Then Exit Sub

        ColName = Me.grdEmployees.Columns(e.ColumnIndex).Name
        ' Splitting one name yields a one-item list, so more columns can be coloured by adding
        ' their names to the string.
        If Array.IndexOf(Split("Target Efficiency", ","), ColName) > -1 Then
            With Me.grdEmployees.Rows(e.RowIndex)
                If ColName = "Target Efficiency" Then
                    RequiredHours = cConverter.ToDec(.Cells("Required Hours").Value, -1)
                End If
                ' With no required hours there is nothing to measure against, so the cell keeps
                ' its inherited colour.
                If RequiredHours = 0 Then
                    .Cells(ColName).Style.BackColor = .Cells(ColName).InheritedStyle.BackColor
                Else
                    ' The fraction is scaled to a percentage and rounded to two places: 0.9999
                    ' gives 99.99 and is coloured red, while 0.99996 rounds to 100.00 and is
                    ' coloured green.
                    TargetEff = Math.Round(cConverter.ToDec(.Cells(ColName).Value, -1) * 100, 2)
                    If TargetEff < 100 Then .Cells(ColName).Style.BackColor = Color.LightCoral
                    If TargetEff >= 100 Then .Cells(ColName).Style.BackColor = Color.GreenYellow
                End If
            End With
        End If

    End Sub
    Private Sub butHelp_Click(sender As Object, e As EventArgs) Handles butHelp.Click
        ' The help text is built from separately translated lines joined by blank lines.
        Msg(Translate("Employees Columns") & vbCrLf & vbCrLf & Translate("Required Hours: Chargeable hours required to produce based on paid attendance (weighted)") & vbCrLf & vbCrLf & Translate("Chargeable Hours: Chargeable hours produced from planned tasks") & vbCrLf & vbCrLf & Translate("Claimable Hours: The hours completed by the employee that he is entitled to claim") & vbCrLf & vbCrLf & Translate("Planned Productivity: Completed Hours vs. Planned Hours") & vbCrLf & vbCrLf & Translate("Target Efficiency: Claimable Hours vs. Required Hours"), Translate("Quick Help"), MsgIcon.Question, "Ok", 0, True, Nothing, Nothing)
    End Sub

End Class
