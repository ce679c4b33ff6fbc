' Runs a percentage-based payroll: it lists active percentage-paid employees who have no pay run
' overlapping the chosen date range, works out the labour each one produced and can claim from
' completed board entries, and records a pay run for each ticked employee. GetPayrollData fills
' two shared tables, PayrollData with per-entry production and PayrollVariationData with per-task
' catch-up amounts. GetStaffStats and RegisterPay then read those tables, so they must be called
' after GetPayrollData. UpdateGrids rebuilds both grids whenever the dates or the finalise
' criteria change. The Loading and Working flags stop selection and date handlers from reacting
' while the code itself changes controls.
Imports System.Data.OleDb
Imports XsysConverter.cConverter

Public Class fPayrollPercentage

    ''' <summary>
    ''' Constant texts of the finalise-criteria list; GetPayrollData compares the translated list
    ''' text against them, and "Never" falls to the Case Else branch, which matches no job.
    ''' </summary>
    Private Structure JobFinalisationCriteria
        Const JobInvoiced As String = "Invoiced Jobs"
        Const JobCompleted As String = "Completed Jobs"
        Const JobCompletedInvoiced = "Completed & Invoiced Jobs"
        Const Never = "Never"
    End Structure

    ' Module Variables
    Private FormLoaded, Working, EditMode As Boolean
    ''' <summary>
    ''' Access level read from UA.Attendance; only "F" shows the add, edit and delete buttons.
    ''' </summary>
    Private UserAccess As String
    Private SQLSelect, SQLFrom As String
    Private SQLWhere As String
    ''' <summary>
    ''' Job filter chosen in GetPayrollData and reused by RegisterPay's job-finalise update, so both
    ''' select the same jobs.
    ''' </summary>
    Private SQLFinalisedCriteria As String
    ''' <summary>
    ''' Set only when exactly one row is selected in the matching grid, otherwise 0.
    ''' </summary>
    Private SelEmployeeID, SelPayrollID As Long
    ''' <summary>
    ''' Day counts for the current range; butPreviousDay and butNextDay shift both dates by
    ''' TotalDaysInRange so the period keeps its length.
    ''' </summary>
    Private TotalDaysInRange, WorkingDaysInRange As Integer
    Private ClickedDateRangeItem As ToolStripMenuItem
    ''' <summary>
    ''' yyyy-MM-dd strings built in the date pickers' ValueChanged handlers and concatenated
    ''' straight into every SQL filter here.
    ''' </summary>
    Private DateFrom, DateTo As String
    ''' <summary>
    ''' One row per board entry for the selected employees in the range, with its Produced and
    ''' Claimable amounts; filled by GetPayrollData.
    ''' </summary>
    Private PayrollData As DataTable
    ''' <summary>
    ''' One row per employee, job and task, with ClaimableAdjustment being what is still owed beyond
    ''' the current run; filled by GetPayrollData.
    ''' </summary>
    Private PayrollVariationData As DataTable
    Private FinaliseJobCriteria As JobFinalisationCriteria

    Private Sub fPayrollPercentage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub


    Private Sub fPayrollPercentage_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Translate
        Loading = True
        ' Loading is True during translation so handlers that check it do nothing while control
        ' texts change.
        DoTranslation(Me)
        DoTranslation(popDateMenu)
        Loading = False

        ' Get Reg Pos
        LoadFormPos(Me, True, FormWindowState.Maximized)

        LoadFormSplitterPos(Me)

        ' Set user access
        Icon = My.Resources.ppicon
        UserAccess = "N"
        UserAccess = UA.Attendance

        ' Set control accessibility
        butPayrollAdd.Visible = (UserAccess = "F")
        butPayrollEdit.Visible = (UserAccess = "F")
        butPayrollDelete.Visible = (UserAccess = "F")

        ' Add handlers for date menu items
        For Each oMenuItem As Object In popDateMenu.Items
            ' Separators and other non-menu items are skipped; AddDropDownItemHandler walks
            ' submenus itself.
            If TypeOf (oMenuItem) Is ToolStripMenuItem Then
                AddDropDownItemHandler(oMenuItem)
            End If
        Next

        ' Working stays True while the date defaults are applied, so the pickers' ValueChanged
        ' handlers still update DateFrom and DateTo but do not call UpdateData.
        Working = True

        ClickedDateRangeItem = SetDateTemplateDefaults(Me, ThisWeekMenuItem, lstDateFrom, lstDateTo)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, ClickedDateRangeItem, ClickedDateRangeItem)

        ' Finalise criteria list
        With lstFinaliseCriteria
            Dim oCriteria As New Dictionary(Of String, String)
            ' The list items come from the structure's constants, each passed through Translate so
            ' they match the Case labels in GetPayrollData.
            oCriteria = DictionaryFromStructure(GetType(JobFinalisationCriteria), FinaliseJobCriteria)
            For Each oItem As KeyValuePair(Of String, String) In oCriteria
                .Items.Add(Translate(oItem.Value))
            Next
        End With

        Working = False

        grdStaff.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdPayroll.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdPayData.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        ' Restores the last criteria from the registry, with Invoiced Jobs as the default. Setting
        ' Text can raise TextChanged, whose handler reloads the grids directly.
        lstFinaliseCriteria.Text = ToStr(ReadReg("FinaliseJobCriteria", Translate("Invoiced Jobs"), REGMainPath, RegistryRootTypes.HKCU))

        ' FormLoaded must be set before UpdateData, which exits at once while it is False.
        FormLoaded = True
        UpdateData()

    End Sub

    Private Sub fPayrollPercentage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The criteria text saved here is read back on the next load.
        SaveFormPos(Me, True)
        SaveFormSplitterPos(Me)
        WriteReg("FinaliseJobCriteria", lstFinaliseCriteria.Text, REGMainPath, RegistryRootTypes.HKCU)

    End Sub

    Private Sub splitAttendance_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitPayroll.SplitterMoved

        ValidateSplitterMove(splitPayroll, e, 0.3, 0.7)

    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs)

        Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the staff grid, the payroll run grid and the adjustment note list for the current
    ''' range. The two optional IDs say which row to reselect after loading; 0 leaves the default
    ''' selection. The labour columns are placeholder zeros in SQL so each row can be overwritten
    ''' with the figures from GetStaffStats.
    ''' </summary>
    Private Sub UpdateGrids(Optional lSelEmployeeID As Long = 0, Optional lSelPayrollID As Long = 0)
        On Error GoTo L0

        ' Close pay data popup if open
        ClosePayDataPopup()

        ' Available employees
        SQLSelect = "
                    E.ID,
                    E.ID As [EmployeeID],
                    E.DeptID,
                    E.Label As [Employee],
                    D.Label As [Department],
                    E.PayPercentage,
                    E.SuperPercentage,
                    CAST(0 AS float) [LabourAdjustment],
                    CAST(0 AS float) [LabourProduced],
                    CAST(0 AS float) [LabourClaimed]
                    "
        ' An employee is left out when any stored run overlaps the range. For example, with a
        ' range of day 1 to day 7, a run from day 5 to day 12 starts inside the range and excludes
        ' the employee, while a run from day 8 to day 14 does not.
        SQLWhere = "E.IsDeleted=0 AND E.IsActive=1 AND E.IsDock=0 AND E.WorkingDays>0 AND E.PayType='P'
                    AND NOT EXISTS (
                                    SELECT ID FROM PayrollPercentage
                                    WHERE EmployeeID=E.ID AND ((DateFrom<='" & DateFrom & "' AND DateTo>='" & DateFrom & "') OR (DateFrom<='" & DateTo & "' AND (DateFrom>='" & DateFrom & "' OR DateTo>='" & DateTo & "')))
                                    )"

        ' The LEFT JOIN keeps employees without a department, whose Department is then null.
        Dim tblEmployees As DataTable = DBM.OpenTable(SQLSelect, "Employees E LEFT JOIN Departments D On E.DeptID=D.ID", SQLWhere, "")

        ' GetPayrollData builds an IN (...) list from these IDs, so it is only called when at
        ' least one employee was found.
        If tblEmployees.Rows.Count > 0 Then

            ' Get staff production from board for selected date range
            GetPayrollData(StringFromColumn(tblEmployees, "EmployeeID", ","))

            ' Each row takes the produced, claimable and adjustment sums that GetStaffStats reads
            ' from the tables GetPayrollData has just filled.
            For Each oRow As DataRow In tblEmployees.Rows
                Dim oDataStats As New Dictionary(Of String, String)
                oDataStats = GetStaffStats(oRow("EmployeeID"))
                oRow("LabourProduced") = oDataStats("LabourProduced")
                oRow("LabourClaimed") = oDataStats("LabourClaimed")
                oRow("LabourAdjustment") = oDataStats("LabourAdjustment")
            Next

        End If

        ' Grid loaded sorted ascending on column 1, reselecting lSelEmployeeID when it is given.
        LoadDataGrid(grdStaff, tblEmployees, True, 1, SortOrder.Ascending, "ID", lSelEmployeeID, True, False)

        With grdStaff.Columns
            If .Count > 0 Then

                ' The tick column is inserted at index 1 and the two breakdown buttons are
                ' appended, so grdStaff_CellClick finds them by name rather than by position.
                Dim oCheck As New DataGridViewCheckBoxColumn
                oCheck.Name = "Check"
                oCheck.HeaderText = ""
                oCheck.Width = 30
                grdStaff.Columns.Insert(1, oCheck)

                Dim oProductionButton As New DataGridViewButtonColumn
                With oProductionButton
                    .Name = "ButProduction"
                    .HeaderText = Translate("Breakdown")
                    .Text = Translate("Production")
                    .UseColumnTextForButtonValue = True
                    .Width = 90
                End With
                grdStaff.Columns.Add(oProductionButton)

                Dim oAdjustmentButton As New DataGridViewButtonColumn
                With oAdjustmentButton
                    .Name = "ButAdjustments"
                    .HeaderText = Translate("Breakdown")
                    .Text = Translate("Adjustments")
                    .UseColumnTextForButtonValue = True
                    .Width = 90
                End With
                grdStaff.Columns.Add(oAdjustmentButton)

                ' Check if any adjustments to tick them automatically
                For Each oRow As DataGridViewRow In grdStaff.Rows
                    ' Employees with a nonzero adjustment or claimable amount start ticked, ready
                    ' for butPayrollAdd; the rest must be ticked by hand.
                    If ToDec(oRow.Cells("LabourAdjustment").Value, -1) <> 0 Or ToDec(oRow.Cells("LabourClaimed").Value, -1) <> 0 Then
                        oRow.Cells("Check").Value = True
                    End If
                Next

                ' Format columns
                FormatColumn(.Item("Employee"), 200, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                FormatColumn(.Item("Department"), 120, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("PayPercentage"), 55, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Fixed Pay %"))
                FormatColumn(.Item("LabourProduced"), 90, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Produced Labour"))
                FormatColumn(.Item("LabourClaimed"), 90, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Claimable Labour"))
                FormatColumn(.Item("LabourAdjustment"), 90, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Adjustment"))

                ' Set invisible columns
                .Item("EmployeeID").Visible = False
                .Item("DeptID").Visible = False
                .Item("SuperPercentage").Visible = False

            End If
        End With

        ' Payroll record headers
        Dim tblPayrollPercentage As DataTable = ReportData.GetPayPercentageData(lstDateFrom.Value, lstDateTo.Value, "", False, True).Tables(0)

        ' The run grid lists stored PayrollPercentage headers for the same range, reselecting
        ' lSelPayrollID when it is given.
        LoadDataGrid(grdPayroll, tblPayrollPercentage, True, 1, SortOrder.Ascending, "ID", lSelPayrollID, True, False)


        ' Working is held True while columns are added and formatted so the grid's selection
        ' events do not reload the edit panel part-way.
        Working = True


        ' Insert note icon
        With grdPayroll.Columns
            If .Count > 0 Then

                Dim oNoteIcon As New DataGridViewImageColumn(False)
                oNoteIcon.Name = "NoteIcon"
                oNoteIcon.DefaultCellStyle.NullValue = Nothing
                oNoteIcon.SortMode = DataGridViewColumnSortMode.Programmatic

                ' The note icon column goes just after the PaidSuper column's display position.
                .Insert(.Item("PaidSuper").DisplayIndex + 1, oNoteIcon)

                ' Format
                FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("DateFrom"), 70, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("From"))
                FormatColumn(.Item("DateTo"), 70, DTShort2, DataGridViewContentAlignment.NotSet, -1, Translate("To"))
                FormatColumn(.Item("LabourAdjustment"), 85, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Adjustment"))
                FormatColumn(.Item("LabourClaimed"), 85, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Claimed"))
                FormatColumn(.Item("LabourBalance"), 85, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Balance"))
                FormatColumn(.Item("PayPercentage"), 45, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Pay %"))
                FormatColumn(.Item("PayEntitlement"), 90, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Entitlement"))
                FormatColumn(.Item("Adjustment"), 90, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Manual Adjustment"))
                FormatColumn(.Item("PaidAmount"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Gross Pay"))
                FormatColumn(.Item("PaidSuper"), 60, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Super Pay"))
                FormatColumn(.Item("NoteIcon"), 25, "NONE", DataGridViewContentAlignment.NotSet, -1, "")

                ' Invisible
                .Item("PayrollID").Visible = False
                .Item("EmployeeID").Visible = False
                .Item("SuperPercentage").Visible = False
                .Item("AdjustmentNote").Visible = False

                UpdateIconsAndColors()

            End If
        End With

        ' Working is cleared here even when a caller such as UpdateData had set it, so the
        ' selection refreshes below do run.
        Working = False


        ' Adjustment note combobox
        FillList(lstAdjustmentNote, DBM.OpenTable("DISTINCT AdjustmentNote", "PayrollPercentage", "AdjustmentNote<>''", ""), "AdjustmentNote", "", False)
        SetAutoCompleteField(lstAdjustmentNote, "AdjustmentNote", "PayrollPercentage", "", "", AutoCompleteMode.SuggestAppend)

        ' Leaves edit mode and clears the edit fields when the run grid is empty.
        SetPayrollState(False)
        UpdateEmployeesSelection()
        UpdatePayrollSelection()

L0:
        ShowError(Err, "UpdateGrids")

    End Sub

    ''' <summary>
    ''' Shows the active note icon and a tooltip with the note on runs that have an AdjustmentNote,
    ''' and the disabled icon on the others. Does nothing until UpdateGrids has added the NoteIcon
    ''' column.
    ''' </summary>
    Private Sub UpdateIconsAndColors()

        If grdPayroll.Columns.Contains("NoteIcon") Then
            For Each oRow As DataGridViewRow In grdPayroll.Rows
                If ToStr(oRow.Cells("AdjustmentNote").Value) <> "" Then
                    oRow.Cells("NoteIcon").Value = My.Resources.notes
                    oRow.Cells("NoteIcon").ToolTipText = ToStr(oRow.Cells("AdjustmentNote").Value)
                Else
                    oRow.Cells("NoteIcon").Value = My.Resources.notes_disabled
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Switches the edit panel between view and edit mode. In edit mode the search panel, run grid
    ''' and add, edit and delete buttons are locked and Save and Cancel are shown.
    ''' </summary>
    Private Sub SetPayrollState(bEditMode As Boolean)
        ' Save / Cancel
        panFind.Enabled = Not bEditMode
        grdPayroll.Enabled = Not bEditMode

        butPayrollAdd.Enabled = Not bEditMode
        butPayrollEdit.Enabled = Not bEditMode
        butPayrollDelete.Enabled = Not bEditMode
        butPayrollSave.Visible = bEditMode
        butPayrollCancel.Visible = bEditMode

        For Each oControl As Control In panPayrollEdit.Controls

            ' Only panel controls with a nonempty Tag are toggled; controls without a Tag keep
            ' their state.
            If oControl.Tag <> "" Then oControl.Enabled = bEditMode

        Next

        ' These items stay enabled
        txtAdjustmentInput.Enabled = bEditMode

        ' Outside edit mode Add is left disabled here; UpdateEmployeesSelection re-enables it when
        ' at least one staff row is ticked.
        If Not bEditMode Then

            butPayrollAdd.Enabled = False
            butPayrollEdit.Enabled = (grdPayroll.SelectedRows.Count = 1)
            butPayrollDelete.Enabled = (grdPayroll.SelectedRows.Count > 0)

        End If

        ' Clear the edit fields if nothing in the payroll grid
        If grdPayroll.Rows.Count = 0 Then
            ' With no runs listed, text boxes and combo boxes are blanked so figures from a run
            ' that no longer shows are not left behind.
            For Each oControl As Control In panPayrollEdit.Controls
                If (TypeOf oControl Is TextBox) Or (TypeOf oControl Is ComboBox) Then
                    oControl.Text = ""
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Enables Add when any staff row is ticked and records SelEmployeeID when exactly one row is
    ''' selected. Ticks, not the selection, decide which employees get paid.
    ''' </summary>
    Private Sub UpdateEmployeesSelection()
        If Loading Or Working Then Exit Sub

        SelEmployeeID = 0
        Dim bOneEmployee As Boolean = (grdStaff.SelectedRows.Count = 1)

        ' Add button (can have multiple rows selected) - make sure some are ticked
        butPayrollAdd.Enabled = CheckedRowsText(grdStaff, "Check", "ID", ",", True) <> ""

        ' Pay data
        If bOneEmployee Then

            Dim oRow As DataGridViewRow = grdStaff.SelectedRows(0)
            ' The Production and Adjustments popups filter on SelEmployeeID, so with no row or
            ' several rows selected they filter on ID 0.
            SelEmployeeID = ToLng(oRow.Cells("ID").Value)

        End If

    End Sub

    ''' <summary>
    ''' Sets edit and delete availability from the run grid selection and, for exactly one selected
    ''' run, loads its full PayrollPercentage record into the edit panel.
    ''' </summary>
    Private Sub UpdatePayrollSelection()
        If Loading Or Working Then Exit Sub

        SelPayrollID = 0
        Dim bOneProject As Boolean = (grdPayroll.SelectedRows.Count = 1)

        ' Edit delete accessibility
        butPayrollEdit.Enabled = bOneProject
        butPayrollDelete.Enabled = (grdPayroll.SelectedRows.Count > 0)

        If bOneProject Then

            Dim oRow As DataGridViewRow = grdPayroll.SelectedRows(0)
            Dim oDataStats As New Dictionary(Of String, String)

            SelPayrollID = ToLng(oRow.Cells("ID").Value)

            ' Populate form
            oDataStats = DictionaryFromRSRow(DBM.OpenTable("*", "PayrollPercentage", "ID=" & SelPayrollID, ""), 0, Nothing)
            ' LoadFormData fills the panel controls from the record's fields by name.
            LoadFormData(panPayroll, oDataStats, "PayrollPercentage")

            ' The stored Adjustment is a dollar amount, so a percentage typed earlier comes back
            ' as dollars; the recalculation then rebuilds the paid and super figures from it.
            txtAdjustmentInput.Text = txtAdjustment.Text
            UpdatePayrollFigures()


        End If

    End Sub

    ''' <summary>
    ''' Fills PayrollData and PayrollVariationData for the comma-separated employee IDs and sets
    ''' SQLFinalisedCriteria from the criteria list. sEmployeeIDs must not be empty, because it is
    ''' placed inside IN (...).
    ''' </summary>
    Private Sub GetPayrollData(sEmployeeIDs As String)

        Dim bInvoicedOnly As Boolean = False
        Dim SQL As String

        ' Each Case compares against the translated constant, because the list holds translated
        ' text.
        Select Case lstFinaliseCriteria.Text
            Case Translate(JobFinalisationCriteria.JobCompleted)
                SQLFinalisedCriteria = "J.Status='C'"
            Case Translate(JobFinalisationCriteria.JobInvoiced)
                SQLFinalisedCriteria = "J.DateInvoiced IS NOT NULL"
            Case Translate(JobFinalisationCriteria.JobCompletedInvoiced)
                SQLFinalisedCriteria = "J.Status='C' AND J.DateInvoiced IS NOT NULL"
            Case Else
                ' Any other text, including Never, gives a filter that is never true, so the
                ' variation query returns no rows and RegisterPay's finalise update changes no
                ' job.
                SQLFinalisedCriteria = "1=0"
        End Select

        ' All staff breakdown
        SQL = "SELECT
                    B.ID [BoardID],
	                B.EmployeeID,
	                B.JobID,
                    B.TaskID,
	                J.JobNum,
	                T.Code [TaskCode],
                    ROUND(SUM(((B.ChargedHours/TV.Hours)*TV.Amount)), 2) [Produced],
	                ROUND(SUM(((B.EntitledHours/TV.Hours)*TV.Amount)), 2) [Claimable]
                FROM Board [B]
	                INNER JOIN TaskValues [TV] ON TV.JobID=B.JobID AND TV.TaskID=B.TaskID
	                INNER JOIN Tasks [T] ON T.ID=B.TaskID
                    INNER JOIN Jobs [J] ON B.JobID=J.ID
                WHERE
                    (J.PayrollFinalised=0 OR J.PayrollFinalisedDate='" & DateTo & "') AND
	                B.EmployeeID IN (" & sEmployeeIDs & ") AND
                    B.IsCompleted=1 AND
                    B.PayrollID=0 AND
                    TV.Hours>0 AND
                    B.DateEntry>='" & DateFrom & "' AND B.DateEntry<='" & DateTo & "'
                    " & IIf(bInvoicedOnly, " AND J.IsInvoiced=1", "") & "
                GROUP BY
	                B.ID, B.EmployeeID, B.JobID, J.JobNum, B.TaskID, T.Code
                ORDER BY
	                B.EmployeeID"

        ' Each result row is one completed board entry not yet tied to a run (PayrollID=0), dated
        ' inside the range. Its value is its share of the task value: for a task worth 500 over 10
        ' hours, 2 charged hours give Produced 100 and 1.5 entitled hours give Claimable 75. Jobs
        ' already finalised are kept only when they were finalised at this same DateTo, so the
        ' other employees in the same range still see them.
        PayrollData = DBM.OpenCustomTable(SQL, True)

        ' Variations for all staff
        SQL = "SELECT
	                *,
                    ROUND((ClaimableAmount-ISNULL(ClaimedToDate,0)), 2) [ClaimableAdjustment]
                FROM (
	                SELECT
		                *,
		                ROUND(EntitledHours / TotalTaskHours, 3) [EligibleRatio],
		                ROUND((EntitledHours / TotalTaskHours) * ChargedAmount, 2) [ClaimableAmount]
	                FROM (
		                SELECT
	                        B.EmployeeID,
	                        B.JobID,
                            B.TaskID,
			                J.JobNum,
			                T.Code [TaskCode],
			                SUM(B.EntitledHours) [EntitledHours],
			                ROUND(SUM(((B.EntitledHours/TV.Hours)*TV.Amount)),2) [EntitledAmount],
			                (SELECT SUM(LabourClaimed) FROM PayrollPercentageData [PD] WHERE PD.EmployeeID=B.EmployeeID AND PD.JobID=B.JobID AND PD.TaskID=B.TaskID) [ClaimedToDate],
			                (SELECT SUM(EntitledHours) FROM Board [B1] WHERE B1.JobID=B.JobID AND B1.TaskID=B.TaskID) [TotalTaskHours],
			                MAX(TV.Amount) [ChargedAmount]
		                FROM Board [B]
			                INNER JOIN TaskValues [TV] ON TV.JobID=B.JobID AND TV.TaskID=B.TaskID
			                INNER JOIN Tasks [T] ON T.ID=B.TaskID
			                INNER JOIN Jobs [J] ON B.JobID=J.ID
		                WHERE
			                " & SQLFinalisedCriteria & " AND
                            (J.PayrollFinalised=0 OR J.PayrollFinalisedDate='" & DateTo & "') AND
                            (B.PayrollID>0 OR (B.DateEntry>='" & DateFrom & "' AND B.DateEntry<='" & DateTo & "')) AND
                            B.EmployeeID IN (" & sEmployeeIDs & ")
		                GROUP BY
			                B.JobID, J.JobNum, B.TaskID, T.Code, B.EmployeeID
	                ) [X]
                    WHERE TotalTaskHours>0
                ) [Y]
                ORDER BY
	                EmployeeID"

        ' For jobs that meet the finalise criteria, this employee's entitled hours on a task are
        ' divided by all entitled hours on that task, and the result is applied to the task value.
        ' For example, a task worth 1000 with 20 total hours, 8 of them this employee's, gives
        ' ratio 0.4 and ClaimableAmount 400; with 150 already claimed, ClaimableAdjustment is 250.
        ' Entries already on a run count whatever their date.
        PayrollVariationData = DBM.OpenCustomTable(SQL, True)

        ' This run's own Claimable for the same job and task is taken off, because RegisterPay
        ' pays it separately. In the example above, 100 claimable now leaves an adjustment of 150.
        For Each oRow As DataRow In PayrollVariationData.Rows
            oRow("ClaimableAdjustment") = oRow("ClaimableAdjustment") - ToDec(PayrollData.Compute("SUM(Claimable)", "EmployeeID=" & oRow("EmployeeID") & " AND JobID=" & oRow("JobID") & " AND TaskID=" & oRow("TaskID")), -1)
        Next

    End Sub

    ''' <summary>
    ''' Sums one employee's Produced and Claimable from PayrollData and ClaimableAdjustment from
    ''' PayrollVariationData. The decimals are stored as text in the returned dictionary and written
    ''' back to the staff grid cells by UpdateGrids.
    ''' </summary>
    Private Function GetStaffStats(lEmployeeID As Long) As Dictionary(Of String, String)

        ' Get staff specific stats for production vs available data

        Dim oDataStats As New Dictionary(Of String, String)
        Dim decCurrentProduction As Decimal = ToDec(PayrollData.Compute("SUM(Produced)", "EmployeeID=" & lEmployeeID), 2)
        Dim decCurrentClaimable As Decimal = ToDec(PayrollData.Compute("SUM(Claimable)", "EmployeeID=" & lEmployeeID), 2)
        Dim decVariationSum As Decimal = ToDec(PayrollVariationData.Compute("SUM(ClaimableAdjustment)", "EmployeeID=" & lEmployeeID), 2)

        oDataStats("LabourProduced") = decCurrentProduction
        oDataStats("LabourClaimed") = decCurrentClaimable
        oDataStats("LabourAdjustment") = decVariationSum

        Return oDataStats

    End Function

    ''' <summary>
    ''' Writes one pay run for an employee from the figures in their staff grid row. It inserts the
    ''' PayrollPercentage header, then one PayrollPercentageData row per board entry and per nonzero
    ''' variation. It tags the board entries with the new run ID so later loads skip them, and
    ''' finalises jobs meeting SQLFinalisedCriteria that have no board entries after DateTo. Returns
    ''' the new header ID; 0 or less means the insert failed and only a message is shown.
    ''' </summary>
    Private Function RegisterPay(lEmployeeID As Long, ByRef oRow As DataGridViewRow) As Long

        Dim oReturnDic As New Dictionary(Of String, String)
        Dim lNewID As Long = 0

        ' Register pay -- create a new row, and the breakdown items in PayrollData -- adjust fields and amount in question

        ' EITHER THE CURRENT PRODUCTION, OR THRE CURRENT ADJUSTMENT may be different - either way, go with the Adjustment value

        Dim decAdjustmentValue As Decimal = ToDec(oRow.Cells("LabourAdjustment").Value, -1)
        Dim decClaimableValue As Decimal = ToDec(oRow.Cells("LabourClaimed").Value, -1)
        Dim decPayPercentage As Decimal = ToDec(oRow.Cells("PayPercentage").Value, -1)
        Dim decSuperPercentage As Decimal = ToDec(oRow.Cells("SuperPercentage").Value, -1)

        ' Entitlement is (claimable + adjustment) times pay percentage: 800 claimable and 200
        ' adjustment at 40% give 400; super at 10% on that is 40, and with no super percentage it
        ' is 0.
        Dim decPayEntitlement, decTotalSuper As Decimal
        decPayEntitlement = 0
        decTotalSuper = 0

        ' Calculations for figures
        decPayEntitlement = (decClaimableValue + decAdjustmentValue) * (decPayPercentage / 100)
        ' Total pay is wages (this figure) + super
        decTotalSuper = IIf(decSuperPercentage > 0, decPayEntitlement * (decSuperPercentage / 100), 0)

        ' Setup header record for PayrollPercentage
        oReturnDic("EmployeeID") = lEmployeeID
        ' LabourBalance keeps the claimable and adjustment total that the entitlement was worked
        ' from; PaidAmount and PaidSuper are the figures passed through ToDec with 2.
        oReturnDic("DeptID") = ToLng(oRow.Cells("DeptID").Value)
        oReturnDic("DateFrom") = DateFrom
        oReturnDic("DateTo") = DateTo
        oReturnDic("LabourAdjustment") = decAdjustmentValue
        oReturnDic("LabourClaimed") = decClaimableValue
        oReturnDic("LabourBalance") = decClaimableValue + decAdjustmentValue
        oReturnDic("PayPercentage") = decPayPercentage
        oReturnDic("SuperPercentage") = decSuperPercentage
        oReturnDic("PayEntitlement") = decPayEntitlement
        oReturnDic("PaidAmount") = ToDec(decPayEntitlement, 2)
        oReturnDic("PaidSuper") = ToDec(decTotalSuper, 2)

        ' Insert header and get PayrollID
        lNewID = DBM.UpdateRSRow("ID=0", "PayrollPercentage", oReturnDic, False, True)

        ' Breakdown rows, board tagging and job finalising happen only after the header insert
        ' gives an ID, so every breakdown row points at a real run.
        If lNewID > 0 Then

            ' Insert breakdown records into PayrollData - the Produced and Claimable figures are a full data copy
            ' The Claimable item should have the ClaimableAdjustment figure inserted, as this is the difference between the Produced/Claimable and "Entitlement". The net balance
            ' in paid to Adjustment + Claimable

            Dim oDataRows() As DataRow = PayrollData.Select("EmployeeID=" & lEmployeeID)
            ' Same filter as the Adjustments popup, so the variation rows saved match what the
            ' user saw.
            Dim oDataRowsAdjust() As DataRow = PayrollVariationData.Select("EmployeeID=" & lEmployeeID & " AND ClaimableAdjustment<>0")
            Dim sBoardIDs As String = ""

            If oDataRows.Length > 0 Or oDataRowsAdjust.Length > 0 Then

                Dim dAPayrollData As New OleDbDataAdapter
                ' The table is loaded through the adapter so rows added to it can be written back
                ' with that adapter.
                Dim dSetPayrollData As DataSet = DBM.OpenDataSet("SELECT * FROM PayrollPercentageData", "PayrollPercentageData", dAPayrollData)
                Dim tblData As DataTable = dSetPayrollData.Tables(0)
                Dim rDataRow As DataRow

                For Each rDataRow In oDataRows

                    ' Normal pay records
                    Dim rPayrollDataRow As DataRow = AddPayrollDataRow(tblData.NewRow(), rDataRow)

                    ' Production rows store this entry's Claimable as LabourClaimed, which the
                    ' variation query later sums as ClaimedToDate.
                    rPayrollDataRow("PayrollID") = lNewID
                    rPayrollDataRow("EmployeeID") = lEmployeeID
                    rPayrollDataRow("LabourClaimed") = rDataRow("Claimable")
                    tblData.Rows.Add(rPayrollDataRow)

                    ' Collect board item IDs over to set PayrollID number to flag as used
                    sBoardIDs += rDataRow("BoardID") & ","

                Next

                ' Variation records (these relate to records that might exist, say, for a previous week not included in the payroll (could be dated before this date,
                ' or in a future pay run/weeks pay hasn't been run yet)
                For Each rDataRow In oDataRowsAdjust

                    Dim rPayrollDataRow As DataRow = AddPayrollDataRow(tblData.NewRow(), rDataRow)

                    rPayrollDataRow("PayrollID") = lNewID
                    rPayrollDataRow("EmployeeID") = lEmployeeID
                    rPayrollDataRow("LabourClaimed") = rDataRow("ClaimableAdjustment")
                    ' Variation rows store the catch-up amount and are flagged with IsAdjustment =
                    ' 1 to keep them apart from production rows.
                    rPayrollDataRow("IsAdjustment") = 1
                    tblData.Rows.Add(rPayrollDataRow)

                Next

                If dSetPayrollData.HasChanges Then

                    ' The command builder gives the adapter its insert command, which Update needs
                    ' to write the new rows.
                    Dim oCBPayrollData As New OleDbCommandBuilder(dAPayrollData)
                    dAPayrollData.Update(tblData)

                End If

                TrimEnd(sBoardIDs, ",")

                ' Tagging the board entries moves them out of the PayrollID=0 filter, so a later
                ' load no longer counts them as unpaid production.
                If sBoardIDs <> "" Then
                    DBM.ExecuteNonQuery("UPDATE Board SET PayrollID=" & lNewID & "
                                         WHERE ID IN (" & sBoardIDs & ")", True, True)
                End If

            End If

            ' Finalise

            DBM.ExecuteNonQuery("UPDATE Jobs SET PayrollFinalised=1, PayrollFinalisedDate='" & DateTo & "'
                                 FROM Jobs [J] WHERE " & SQLFinalisedCriteria & " AND PayrollFinalised=0 AND NOT ID IN (SELECT DISTINCT JobID FROM Board WHERE DateEntry>'" & DateTo & "')", True, True)

        Else

            ' The batch in butPayrollAdd_Click goes on with the next ticked employee after this
            ' message.
            Msg(Translate("Failed to register pay for employee ID") & " " & lEmployeeID, Translate("Registration Failure"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)

        End If

        Return lNewID

    End Function

    ''' <summary>
    ''' Copies the job and task identity columns from a source row into a new PayrollPercentageData
    ''' row and returns it; the callers add the run, employee and amount fields.
    ''' </summary>
    Private Function AddPayrollDataRow(rNewRow As DataRow, ByRef rDataRow As DataRow) As DataRow

        rNewRow("JobID") = rDataRow("JobID")
        rNewRow("TaskID") = rDataRow("TaskID")
        rNewRow("JobNum") = rDataRow("JobNum")
        rNewRow("TaskCode") = rDataRow("TaskCode")

        Return rNewRow

    End Function

    ''' <summary>
    ''' Recomputes entitlement, adjustment, gross pay and super in the edit panel from its text
    ''' boxes. Runs on each change to the adjustment input and when a run is selected.
    ''' </summary>
    Private Sub UpdatePayrollFigures()
        If Loading Or Working Then Exit Sub

        ' Used to keep currency amounts updated in the edit view as changes are made
        Dim decClaimable As Decimal = ToDec(txtLabourClaimed.Text, -1)
        ' The run's stored labour adjustment is read from the grid row, not from a text box.
        If grdPayroll.SelectedRows.Count = 1 Then decClaimable += ToDec(grdPayroll.SelectedRows(0).Cells("LabourAdjustment").Value, -1)
        ' In the edit view, entitlement comes from LabourClaimed plus the run's labour adjustment. A trailing "%" makes the
        ' input a percentage of that entitlement; otherwise it is dollars. For example, claimable
        ' 1000 and pay 40% give 400. An input of "10%" adds 40, making the total 440, and super of
        ' 10% on that is 44.
        Dim decPayPay As Decimal = ToDec(txtPayPercentage.Text, -1)
        Dim decSuperPercent As Decimal = ToDec(txtSuperPercentage.Text, -1)
        Dim decPayEntitlement As Decimal = decClaimable * (decPayPay / 100)
        Dim decAdjustment, decAdjustedEntitlement, decTotalSuper As Decimal

        decAdjustedEntitlement = 0
        decTotalSuper = 0

        ' Adjustment value can either be $ or %

        If txtAdjustmentInput.Text.Contains("%") Then
            decAdjustment = ToDec(txtAdjustmentInput.Text.Replace("%", ""), -1)
            ' A blank or zero percentage stays 0 rather than being applied.
            If decAdjustment <> 0 Then decAdjustment = ToDec(decPayEntitlement * (decAdjustment / 100), 2)
        Else
            ' Without a percent sign the text is taken as dollars.
            decAdjustment = ToDec(txtAdjustmentInput.Text, 2)
        End If

        ' Total pay is wages (this figure) + super
        decAdjustedEntitlement = decPayEntitlement + decAdjustment
        decTotalSuper = IIf(decSuperPercent > 0, decAdjustedEntitlement * (decSuperPercent / 100), 0)

        ' The adjustment is shown in dollars in txtAdjustment, which is the value Save stores.
        txtAdjustment.Text = decAdjustment
        txtPayEntitlement.Text = ToDec(decPayEntitlement, 2)
        txtPaidAmount.Text = ToDec(decAdjustedEntitlement, 2)
        txtPaidSuper.Text = ToDec(decTotalSuper, 2)

    End Sub

    ''' <summary>
    ''' Shows the breakdown popup over the top-right corner of the staff grid. The production view
    ''' lists each board entry's Claimable. The adjustments view lists the nonzero variations with
    ''' their task total and amount claimed to date.
    ''' </summary>
    Private Sub ShowPayDataPopup(bAdjustments As Boolean, lEmployeeID As Long)

        ' The panel's right edge is lined up with the staff grid's right edge, using absolute
        ' screen positions from AbsoluteX and AbsoluteY.
        panEmployeePayData.Left = AbsoluteX(grdStaff, False) + grdStaff.Width - panEmployeePayData.Width
        panEmployeePayData.Top = AbsoluteY(grdStaff, False)
        panEmployeePayData.Height = CInt(200 * DPIScale)

        Dim tblData As New DataTable
        tblData.Columns.Add("JobNum", GetType(String))
        tblData.Columns.Add("TaskCode", GetType(String))
        tblData.Columns.Add("Claimable", GetType(Decimal))

        ' The two extra columns exist only in the adjustments view, where Claimable holds the
        ' ClaimableAdjustment balance.
        If bAdjustments Then
            tblData.Columns.Add("Charged", GetType(Decimal))
            tblData.Columns.Add("ClaimedToDate", GetType(Decimal))
        End If

        Dim aData() As DataRow

        If bAdjustments Then
            aData = PayrollVariationData.Select("EmployeeID=" & lEmployeeID & " AND ClaimableAdjustment<>0")
        Else
            aData = PayrollData.Select("EmployeeID=" & lEmployeeID)
        End If

        For Each rROw As DataRow In aData

            Dim rNewRow As DataRow = tblData.NewRow()

            rNewRow("JobNum") = rROw("JobNum")
            rNewRow("TaskCode") = rROw("TaskCode")

            If bAdjustments Then
                rNewRow("Claimable") = rROw("ClaimableAdjustment")
                rNewRow("Charged") = rROw("ChargedAmount")
                rNewRow("ClaimedToDate") = rROw("ClaimedToDate")
            Else
                rNewRow("Claimable") = rROw("Claimable")
            End If

            tblData.Rows.Add(rNewRow)

        Next

        ' The popup builds its own table, so formatting it does not touch the shared data tables.
        LoadDataGrid(grdPayData, tblData, True, 0, SortOrder.Ascending, "", Nothing, True, False)

        With grdPayData.Columns
            If .Count > 0 Then
                FormatColumn(.Item("JobNum"), 70, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Job Num"))
                FormatColumn(.Item("TaskCode"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Task"))
                If bAdjustments Then
                    FormatColumn(.Item("Claimable"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, .Item("ClaimedToDate").DisplayIndex, Translate("Balance"))
                    FormatColumn(.Item("Charged"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Task Total"))
                    FormatColumn(.Item("ClaimedToDate"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Claimed To Date"))

                Else
                    FormatColumn(.Item("Claimable"), 70, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Claimable"))
                End If
            End If
        End With

        ' Focus goes to the popup grid so that losing focus closes it again through
        ' grdPayData_LostFocus.
        panEmployeePayData.Visible = True
        grdPayData.Focus()

    End Sub

    Private Sub ClosePayDataPopup()
        panEmployeePayData.Visible = False
    End Sub

    ''' <summary>
    ''' Changing the criteria changes both the variation query and the job-finalise filter, so the
    ''' grids are rebuilt.
    ''' </summary>
    Private Sub lstFinaliseCriteria_TextChanged(sender As Object, e As EventArgs) Handles lstFinaliseCriteria.TextChanged

        UpdateGrids()

    End Sub

    ''' <summary>
    ''' Registers a pay run for each ticked staff row, counting successes and remembering the last
    ''' new ID. The grids are rebuilt once at the end only when at least one run was written, and
    ''' the last new run is reselected.
    ''' </summary>
    Private Sub butPayrollAdd_Click(sender As Object, e As EventArgs) Handles butPayrollAdd.Click
        Dim lEmployeeID, lNewPayrollID, lLastPayrollID As Long
        Dim iNumberRunsProcessed As Integer = 0

        ' Cycle through rows, and for any that are checked, process their pay - note if they've already been part
        ' of a pay run the amount should be zero as no further records will exist

        For Each oRow As DataGridViewRow In grdStaff.Rows
            If ToBool(oRow.Cells("Check").Value) Then

                lEmployeeID = CLng(oRow.Cells("ID").Value)

                lNewPayrollID = RegisterPay(lEmployeeID, oRow)
                ' A failed registration is not counted, and the loop moves on to the next row.
                If lNewPayrollID > 0 Then
                    iNumberRunsProcessed += 1
                    lLastPayrollID = lNewPayrollID
                End If
            End If
        Next

        If iNumberRunsProcessed > 0 Then UpdateGrids(0, lLastPayrollID)

    End Sub

    ''' <summary>
    ''' Unlocks the edit panel and puts the cursor in the adjustment input.
    ''' </summary>
    Private Sub butPayrollEdit_Click(sender As Object, e As EventArgs) Handles butPayrollEdit.Click
        SetPayrollState(True)
        txtAdjustmentInput.Select()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes each selected run and undoes its effects: jobs it finalised are
    ''' reopened, its breakdown rows are removed and its board entries return to PayrollID 0 so they
    ''' count as unpaid again.
    ''' </summary>
    Private Sub butPayrollDelete_Click(sender As Object, e As EventArgs) Handles butPayrollDelete.Click
        Dim sReply As String
        Dim oRow As DataGridViewRow
        Dim lCurID, lCurDateID As Long
        Dim sDateTo As String

        If grdPayroll.SelectedRows.Count < 1 Then Exit Sub


        sReply = Msg(Translate("Are you sure you want to delete the selected") & " " & grdPayroll.SelectedRows.Count & " " & Translate("records") & "?",
                                 Translate("Delete Confirmation"), MsgIcon.Exclamation, Translate("Yes|No"), 0, True, Nothing, Nothing)

        ' Msg returns the translated button text, so the reply is compared against the translated
        ' Yes.
        If sReply = Translate("Yes") Then

            For Each oRow In grdPayroll.SelectedRows

                ' The clean-up steps below run only when the header delete removed a row.
                lCurID = ToLng(oRow.Cells("ID").Value)
                sDateTo = ToDateStr(oRow.Cells("DateTo").Value, "yyyy-MM-dd", "", Nothing)

                ' Delete pay
                If DBM.ExecuteNonQuery("DELETE FROM PayrollPercentage WHERE ID=" & lCurID, True, True) > 0 Then

                    ' Delete data associated with run, remove PayrollID flag from any jobs/board entries that have been tied to it
                    ' and remove the payroll finaliation status if it is the last run for any employees
                    DBM.ExecuteNonQuery("UPDATE Jobs SET PayrollFinalised=0, PayrollFinalisedDate=NULL
                                         WHERE PayrollFinalised=1 AND ID IN (SELECT DISTINCT JobID FROM PayrollPercentageData WHERE PayrollID=" & lCurID & ")", True, True)

                    ' The job reset must run before this delete, because it finds the jobs through
                    ' this run's PayrollPercentageData rows.
                    DBM.ExecuteNonQuery("DELETE FROM PayrollPercentageData WHERE PayrollID=" & lCurID, True, True)

                    DBM.ExecuteNonQuery("UPDATE Board SET PayrollID=0 WHERE PayrollID=" & lCurID, True, True)

                End If


            Next

            ' The grids are rebuilt once after every selected run has been handled.
            UpdateGrids()

        End If

    End Sub

    ''' <summary>
    ''' Clicks on headers close the popup. Clicks on the tick column toggle it, and clicks on the
    ''' two button columns open the matching breakdown; any other cell closes the popup.
    ''' </summary>
    Private Sub grdStaff_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdStaff.CellClick

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            ClosePayDataPopup()
            Exit Sub
        End If

        Select Case grdStaff.Columns(e.ColumnIndex).Name
            Case "Check"
                ' The tick is flipped in code, and UpdateEmployeesSelection is called at once so
                ' Add reflects the new tick state.
                grdStaff.Item(e.ColumnIndex, e.RowIndex).Value = Not ToBool(grdStaff.Item(e.ColumnIndex, e.RowIndex).Value)
                UpdateEmployeesSelection()
            Case "ButProduction"
                ShowPayDataPopup(False, SelEmployeeID)
            Case "ButAdjustments"
                ShowPayDataPopup(True, SelEmployeeID)
            Case Else
                ClosePayDataPopup()
                Exit Sub
        End Select


    End Sub

    ''' <summary>
    ''' A double-click or Enter on the staff grid behaves like the Add button, but only when that
    ''' button is shown and enabled.
    ''' </summary>
    Private Sub grdStaff_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdStaff.CellDoubleClick

        If butPayrollAdd.Enabled And butPayrollAdd.Visible Then butPayrollAdd_Click(sender, e)

    End Sub

    Private Sub grdStaff_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStaff.KeyDown
        If e.KeyCode = Keys.Enter Then
            If butPayrollAdd.Enabled And butPayrollAdd.Visible Then butPayrollAdd_Click(sender, e)
        End If
    End Sub
    Private Sub grdStaff_SelectionChanged(sender As Object, e As EventArgs) Handles grdStaff.SelectionChanged

        UpdateEmployeesSelection()

    End Sub

    Private Sub grdPayroll_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPayroll.CellDoubleClick
        If butPayrollEdit.Enabled And butPayrollEdit.Visible Then butPayrollEdit_Click(sender, e)
    End Sub

    Private Sub grdPayroll_KeyDown(sender As Object, e As KeyEventArgs) Handles grdPayroll.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butPayrollDelete.Enabled And butPayrollDelete.Visible Then
                butPayrollDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butPayrollEdit.Enabled And butPayrollEdit.Visible Then butPayrollEdit_Click(sender, e)
        End If
    End Sub
    Private Sub grdPayroll_SelectionChanged(sender As Object, e As EventArgs) Handles grdPayroll.SelectionChanged

        UpdatePayrollSelection()

    End Sub

    ''' <summary>
    ''' The popup closes as soon as its grid loses focus.
    ''' </summary>
    Private Sub grdPayData_LostFocus(sender As Object, e As EventArgs) Handles grdPayData.LostFocus

        ClosePayDataPopup()

    End Sub

    Private Sub txtAdjustmentInput_TextChanged(sender As Object, e As EventArgs) Handles txtAdjustmentInput.TextChanged
        UpdatePayrollFigures()
    End Sub

    ''' <summary>
    ''' Saves the edit panel back to the selected run's PayrollPercentage record, then rebuilds the
    ''' grids and reselects the saved run.
    ''' </summary>
    Private Sub butPayrollSave_Click(sender As Object, e As EventArgs) Handles butPayrollSave.Click

        Dim oDic As New Dictionary(Of String, String)
        Dim lNewID As Long

        ' DictionaryFromControls collects the panel's field values for PayrollPercentage,
        ' including the dollar adjustment and paid figures worked out by UpdatePayrollFigures.
        DictionaryFromControls(panPayroll, oDic, "PayrollPercentage", True, True)

        ' The filter targets the selected run; a result of 0 or less skips the reload and leaves
        ' the panel in edit mode.
        lNewID = DBM.UpdateRSRow("ID=" & SelPayrollID, "PayrollPercentage", oDic, False, True)

        If lNewID > 0 Then
            UpdateGrids(0, lNewID)
        End If
    End Sub

    ''' <summary>
    ''' Leaves edit mode and reloads the selected run from the database, dropping unsaved changes.
    ''' </summary>
    Private Sub butPayrollCancel_Click(sender As Object, e As EventArgs) Handles butPayrollCancel.Click
        SetPayrollState(False)
        UpdateEmployeesSelection()
        UpdatePayrollSelection()
    End Sub

    Private Sub ClickToClose_MouseDown(sender As Object, e As MouseEventArgs) Handles panEmployeePayData.MouseDown, lblPayDataClickToClose.MouseDown

        ClosePayDataPopup()

    End Sub

    ''' <summary>
    ''' Checks the range, saves it as the date template, updates the day counts and reloads the
    ''' grids. Does nothing before the form has loaded or when the from date is later than the to
    ''' date.
    ''' </summary>
    Private Sub UpdateData()

        If Not FormLoaded Then Exit Sub

        On Error GoTo L0

        If lstDateFrom.Value > lstDateTo.Value Then

            Exit Sub

        End If

        ' Save date period
        SaveDateTemplate(Me, lstDateFrom, lstDateTo, ClickedDateRangeItem)

        ' TotalDaysInRange is the step used by the previous and next buttons; a 7-day range moves
        ' by 7 days.
        TotalDaysInRange = GetTotalDaysInRange(lstDateFrom.Value, lstDateTo.Value, True)
        WorkingDaysInRange = GetWorkingDaysInRange(lstDateFrom.Value, lstDateTo.Value)
        lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & WorkingDaysInRange

        ' Working stays True during the reload so selection events do not rerun their work
        ' part-way.
        Working = True
        UpdateGrids()
        Working = False

L0:
        ShowError(Err, "UpdateData")

    End Sub

    ''' <summary>
    ''' Attaches DateMenuItem_Click to leaf menu items only, recursing into submenus, so items that
    ''' open a submenu never change the range.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)

        If oMenuItem.HasDropDownItems Then
            For Each oItem As ToolStripMenuItem In oMenuItem.DropDownItems
                AddDropDownItemHandler(oItem)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If

    End Sub

    Private Sub DateMenuItem_Click(sender As Object, e As EventArgs)

        Working = True
        ' The grids are reloaded only when UpdateDatePeriod returns True.
        If UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, CType(sender, ToolStripMenuItem), ClickedDateRangeItem) Then
            UpdateGrids()
        End If
        Working = False

    End Sub

    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)
    End Sub

    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles lstDateFrom.ValueChanged

        ' DateFrom is updated before the Loading and Working check, so the SQL strings follow even
        ' programmatic date changes.
        DateFrom = ToDateStr(lstDateFrom.Value, "yyyy-MM-dd", "", Nothing)

        ' Selected date range ends up twiddling with the dateFrom to avoid a loop in SpecifiedDater
        ' Therefore don't set the specified date range if the dates have been set need
        If Loading Or Working Then Exit Sub

        ' When the to-date picker is disabled, the range is a single day, so it follows the from
        ' date.
        If Not lstDateTo.Enabled Then

            lstDateTo.Value = lstDateFrom.Value

        End If

        UpdateData()


    End Sub

    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles lstDateTo.ValueChanged

        DateTo = ToDateStr(lstDateTo.Value, "yyyy-MM-dd", "", Nothing)

        If Loading Or Working Then Exit Sub

        UpdateData()


    End Sub

    ''' <summary>
    ''' Both dates move back by the range length with Working set, so their ValueChanged handlers
    ''' skip UpdateData. UpdateData then runs once after the period label is updated.
    ''' </summary>
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click
        Working = True
        ' For a 7-day range, each picker moves back 7 days.
        lstDateFrom.Value = lstDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(-1 * TotalDaysInRange)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click
        Working = True
        lstDateFrom.Value = lstDateFrom.Value.AddDays(TotalDaysInRange)
        lstDateTo.Value = lstDateTo.Value.AddDays(TotalDaysInRange)
        UpdateDatePeriod(Me, lstDateFrom, lstDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

End Class
