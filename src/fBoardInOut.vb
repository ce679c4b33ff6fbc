' Shows jobs that came in or went out over a date range in a grid, with filters, totals and
' averages over the checked rows, and printed reports. Each filter change ends in UpdateData. It
' builds SQLWhere from the dates, the selected tab and the filter controls, loads Jobs rows into
' grdData, recalculates totals and saves the criteria for the next opening. Working is raised
' around programmatic date and filter changes so the ValueChanged handlers do not query once per
' change. FormLoaded keeps UpdateData idle until loading has finished. The report items reuse the
' last SQLWhere and ReportType, so they print whatever the grid last queried.
Option Explicit On
Imports XsysConverter

Public Class fBoardInOut

    ''' <summary>
    ''' True while dates or filters are being set by code; the date ValueChanged handlers and
    ''' UpdateTotals return early while it is set.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Stays False until fBoardInOut_Load has restored criteria, so UpdateData does nothing during
    ''' setup, even when UpdateTabSelection calls it.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Both are recalculated by each successful UpdateData; TotalDaysInRange is the step used by
    ''' the previous and next buttons.
    ''' </summary>
    Private TotalDaysInRange As Integer, WorkingDaysInRange As Integer
    ''' <summary>
    ''' The date menu item last chosen; its Name is saved as the DateRange criterion.
    ''' </summary>
    Private ClickedDateRangeItem As ToolStripMenuItem
    ''' <summary>
    ''' ReportType is taken from the active tab's Tag and passed to PrintVehicleInOut.
    ''' </summary>
    Private ActiveTab As PPControls.MetroButton, ReportType As Byte
    ''' <summary>
    ''' Key/value criteria that LoadFormCriteria reads and UpdateData writes back through
    ''' SaveFormCriteria after every successful query.
    ''' </summary>
    Private MyCriteria As New Dictionary(Of String, String)
    ''' <summary>
    ''' Maps each translated label shown in lstJobValueField to the Jobs column it filters on.
    ''' </summary>
    Private JobValueFields As Dictionary(Of String, String)
    ''' <summary>
    ''' Kept from the last query so UpdateTotals and the report items can reuse it.
    ''' </summary>
    Private SQLSelect As String, SQLWhere As String

    Private Sub UpdateFormCriteria()
        ' Resume Next lets each restore step run even when an earlier one fails, for example when
        ' a key is missing from MyCriteria or no control matches the saved tab name.
        On Error Resume Next
        Dim oCtrl() As Control
        'Get user's criteria settings, if any
        MyCriteria = LoadFormCriteria(Me)
        If MyCriteria.Count > 0 Then
            ClickedDateRangeItem = GetObjectByName(popDateMenu, MyCriteria.Item("DateRange"))
            dtDateFrom.Value = cConverter.ToDate(MyCriteria.Item("DateFrom"))
            dtDateTo.Value = cConverter.ToDate(MyCriteria.Item("DateTo"))
            ActiveTab = butTabAll
            oCtrl = Controls.Find(MyCriteria.Item("ActiveTab"), True)
            ' Runs UpdateTabSelection, whose UpdateData call returns at once because FormLoaded is
            ' still False.
            UpdateTabSelection(CType(oCtrl(0), PPControls.MetroButton))
            lstJobStatus.Text = MyCriteria.Item("JobStatus")
            ' Both planner flags come back as Indeterminate, meaning no filter. The click handler
            ' is called by hand only to refresh the tooltip text.
            chkFastTrack.CheckState = CheckState.Indeterminate
            PlannerFlags_Click(chkFastTrack, Nothing)
            chkNonDrivable.CheckState = CheckState.Indeterminate
            PlannerFlags_Click(chkNonDrivable, Nothing)
            ' The saved value is an index into lstJobValueField. This works because the list is
            ' filled from JobValueFields in the same insertion order each time.
            lstJobValueField.SelectedIndex = cConverter.ToInt(MyCriteria.Item("JobValueField"))
            txtJobValueFrom.Text = MyCriteria.Item("JobValueFrom")
            txtJobValueTo.Text = MyCriteria.Item("JobValueTo")
            lstDebtor.Text = MyCriteria.Item("Debtor")
            lstEstimator.Text = MyCriteria.Item("Estimator")
        End If
        ' Working is held while the date template is applied so the picker ValueChanged handlers
        ' do not start queries.
        Working = True
        If ActiveTab Is Nothing Then ActiveTab = butTabAll
        ClickedDateRangeItem = SetDateTemplateDefaults(Me, ThisWeekMenuItem, dtDateFrom, dtDateTo)
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, ClickedDateRangeItem, ThisWeekMenuItem)
        Working = False
    End Sub

    Private Sub fBoardInOut_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ppicon
        Loading = True
        DoTranslation(Me)
        DoTranslation(popDateMenu)
        Loading = False
        LoadFormPos(Me, True, FormWindowState.Normal)
        grdData.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
        ' The filter popup is placed directly under lstDebtor and takes its width; the Estimator
        ' dropdown reuses the same panel at this spot.
        panFilterList.Top = lstDebtor.Bottom
        panFilterList.Left = lstDebtor.Left
        panFilterList.Width = lstDebtor.Width
        lstJobStatus.SelectedIndex = 0
        ToolTip1.SetToolTip(chkFastTrack, Translate("Fast Track"))
        ToolTip1.SetToolTip(chkNonDrivable, Translate("Non-Drivable"))
        'Add a menu click handler to all dropdown items
        Dim o As Object
        ' Only ToolStripMenuItem entries are passed on; separators and other item types are
        ' skipped.
        For Each o In popDateMenu.Items
            If TypeOf o Is ToolStripMenuItem Then
                AddDropDownItemHandler(CType(o, ToolStripMenuItem))
            End If
        Next
        JobValueFields = New Dictionary(Of String, String) From {
            {Translate("Job Total $"), "JobTotal"},
            {Translate("Labour $"), "LabourTotal"},
            {Translate("Parts $"), "PartsTotal"},
            {Translate("Sublet $"), "SubletTotal"}
            }
        With lstJobValueField.Items
            For Each vpair As KeyValuePair(Of String, String) In JobValueFields
                .Add(vpair.Key)
            Next
        End With
        ' Index 0 selects Job Total $ by default; UpdateFormCriteria may replace it.
        lstJobValueField.SelectedIndex = 0
        ' Criteria must be restored before FormLoaded is set, so the single UpdateData below runs
        ' with the restored filters.
        UpdateFormCriteria()
        FormLoaded = True
        UpdateData()
    End Sub

    Private Sub fBoardInOut_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fBoardInOut_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveFormPos(Me, True)
    End Sub

    ''' <summary>
    ''' Recurses through submenus and attaches DateMenuItem_Click only to leaf items. A parent that
    ''' only opens a submenu therefore never changes the date range.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)
        If oMenuItem.HasDropDownItems Then
            For Each oDropItem As ToolStripMenuItem In oMenuItem.DropDownItems
                AddDropDownItemHandler(oDropItem)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If
    End Sub

    ''' <summary>
    ''' The new item and the previous ClickedDateRangeItem both go to UpdateDatePeriod. Working
    ''' blocks the picker handlers during the change, then one UpdateData runs.
    ''' </summary>
    Private Sub DateMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Working = True
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, CType(sender, ToolStripMenuItem), ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    Private Sub butDateRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDateRange.Click
        popDateMenu.Show(butDateRange, 0, butDateRange.Height)
    End Sub

    Private Sub lstDateTo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtDateTo.ValueChanged
        If Loading Or Working Then Exit Sub
        UpdateData()
    End Sub

    Private Sub lstDateFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtDateFrom.ValueChanged
        If Loading Or Working Then Exit Sub
        ' When the To picker is disabled, To is kept equal to From.
        If dtDateTo.Enabled = False Then dtDateTo.Value = dtDateFrom.Value
        UpdateData()
    End Sub

    Private Sub butPreviousDay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butPreviousDay.Click
        'Display period for selected number of days before, depending on date range selected
        Working = True
        ' Both ends move by the same number of days, so the range keeps its length. With
        ' TotalDaysInRange = 7, a range of the 8th to the 14th becomes the 1st to the 7th. The
        ' period is then labelled as SpecifiedDateRangeMenuItem.
        dtDateFrom.Value = dtDateFrom.Value.AddDays(-1 * TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(-1 * TotalDaysInRange)
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    Private Sub butNextDay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNextDay.Click
        'Display period for selected number of days after, depending on date range selected
        Working = True
        dtDateFrom.Value = dtDateFrom.Value.AddDays(TotalDaysInRange)
        dtDateTo.Value = dtDateTo.Value.AddDays(TotalDaysInRange)
        UpdateDatePeriod(Me, dtDateFrom, dtDateTo, butDateRange, SpecifiedDateRangeMenuItem, ClickedDateRangeItem)
        Working = False
        UpdateData()
    End Sub

    ''' <summary>
    ''' Builds the query from every filter control, loads it into grdData, formats the columns,
    ''' updates totals and saves the criteria. Any error jumps to ErrorHandler, which shows it and
    ''' skips the criteria save.
    ''' </summary>
    Private Sub UpdateData()
        If Not FormLoaded Then Exit Sub
        On Error GoTo ErrorHandler
        Dim cDateFrom As Date, cDateTo As Date, sJobStatusWhere As String, sJobValueField As String
        Dim aValue() As String, sInList As String, nValue As Integer
        ' An inverted range returns without querying, leaving the grid and SQLWhere as they were.
        If dtDateFrom.Value > dtDateTo.Value Then Exit Sub
        cDateFrom = cConverter.ToDate(dtDateFrom.Value)
        cDateTo = cConverter.ToDate(dtDateTo.Value)
        Me.Cursor = Cursors.WaitCursor
        'Save date criteria in template
        SaveDateTemplate(Me, dtDateFrom, dtDateTo, ClickedDateRangeItem)
        sJobStatusWhere = GetJobStatusQuery(lstJobStatus.Text)
        sJobValueField = JobValueFields.Item(lstJobValueField.Text)
        TotalDaysInRange = GetTotalDaysInRange(cDateFrom, cDateTo)
        WorkingDaysInRange = GetWorkingDaysInRange(cDateFrom, cDateTo)
        lblWorkingDaysInRange.Text = Translate("Working days in range:") & " " & CStr(WorkingDaysInRange)
        ' Jobs with status X or N are always left out. Each tab then adds a date test with
        ' inclusive bounds.
        SQLWhere = "Status<>'X' AND Status<>'N'"
        If butTabIn.Selected Then
            SQLWhere &= " AND (DateIn>='" & cConverter.ToDateStr(dtDateFrom.Value) & "' AND DateIn<='" & cConverter.ToDateStr(dtDateTo.Value) & "')"
        ElseIf butTabOut.Selected Then
            SQLWhere &= " AND (DateOut>='" & cConverter.ToDateStr(dtDateFrom.Value) & "' AND DateOut<='" & cConverter.ToDateStr(dtDateTo.Value) & "')"
        ElseIf butTabTargetOut.Selected Then
            SQLWhere &= " AND (DateOutTarget>='" & cConverter.ToDateStr(dtDateFrom.Value) & "' AND DateOutTarget<='" & cConverter.ToDateStr(dtDateTo.Value) & "')"
        Else
            ' The All tab matches a job whose DateIn or DateOut falls in the range, so a job both
            ' in and out in the range appears once.
            SQLWhere &= " AND ((DateIn>='" & cConverter.ToDateStr(dtDateFrom.Value) & "' AND DateIn<='" & cConverter.ToDateStr(dtDateTo.Value) & "') OR (DateOut>='" & cConverter.ToDateStr(dtDateFrom.Value) & "' AND DateOut<='" & cConverter.ToDateStr(dtDateTo.Value) & "'))"
        End If
        SQLWhere &= IIf(sJobStatusWhere <> "", " AND " & sJobStatusWhere, "")
        ' A three-state box gives three results: Checked adds =1, Unchecked adds =0, Indeterminate
        ' adds no condition.
        SQLWhere &= IIf(chkFastTrack.CheckState = CheckState.Checked, " AND IsFastTrack=1", IIf(chkFastTrack.CheckState = CheckState.Unchecked, " AND IsFastTrack=0", ""))
        SQLWhere &= IIf(chkNonDrivable.CheckState = CheckState.Checked, " AND IsNonDrivable=1", IIf(chkNonDrivable.CheckState = CheckState.Unchecked, " AND IsNonDrivable=0", ""))
        ' A bound is added only when it parses above zero, so a blank or 0 means no limit. For
        ' example, From 500 with Labour $ selected adds " AND LabourTotal>=500".
        SQLWhere &= IIf(cConverter.ToDbl(txtJobValueFrom.Text) > 0, " AND " & sJobValueField & ">=" & cConverter.ToDbl(txtJobValueFrom.Text), "")
        SQLWhere &= IIf(cConverter.ToDbl(txtJobValueTo.Text) > 0, " AND " & sJobValueField & "<=" & cConverter.ToDbl(txtJobValueTo.Text), "")
        If lstDebtor.Text <> "" Then
            sInList = ""
            ' The comma list becomes a quoted IN list, with each piece trimmed and any quote
            ' doubled. For example, "A, B's" becomes 'A','B''s', plus the trailing comma that
            ' TrimEnd is then called on.
            aValue = lstDebtor.Text.Split(",")
            For nValue = 0 To UBound(aValue)
                sInList &= "'" & Trim(aValue(nValue).Replace("'", "''")) & "',"
            Next
            cConverter.TrimEnd(sInList, ",")
            SQLWhere &= " AND Insurer IN (" & sInList & ")"
        End If
        If lstEstimator.Text <> "" Then
            sInList = ""
            aValue = lstEstimator.Text.Split(",")
            For nValue = 0 To UBound(aValue)
                sInList &= "'" & Trim(aValue(nValue).Replace("'", "''")) & "',"
            Next
            cConverter.TrimEnd(sInList, ",")
            SQLWhere &= " AND EstimatorName IN (" & sInList & ")"
        End If
        ' Check is returned as bit 1, so every row starts checked. MiscTotal is JobTotal minus
        ' labour, parts and sublet, floored at zero. For example, 1000-400-300-200 gives 100,
        ' while a remainder of -100 shows 0.
        SQLSelect = "ID,CAST(1 as bit) [Check],JobNum,DateIn,DateOutTarget,DateOut,Customer,(ISNULL(Vehicle,'')+' '+ISNULL(Model,'')) [Vehicle]," &
        "EstimatorName,Insurer,LabourTotal,PartsTotal,SubletTotal," &
        "(CASE WHEN (JobTotal-LabourTotal-PartsTotal-SubletTotal)>0 THEN (JobTotal-LabourTotal-PartsTotal-SubletTotal) ELSE 0 END) [MiscTotal]," &
        " JobTotal,(CASE WHEN IsNonDrivable=1 THEN 'N' ELSE 'Y' END) [Drivable],(CASE WHEN LoanCar=1 THEN 'Y' ELSE 'N' END) [LC]"
        Dim dt As DataTable
        dt = DBM.OpenTable(SQLSelect, "Jobs", SQLWhere, "DateIn,DateOut")
        ' Index 2 is JobNum in the select list order (ID, Check, JobNum).
        LoadDataGrid(grdData, dt, True, 2, SortOrder.Ascending)
        With grdData.Columns
            ' Formatting runs only when the load produced columns. The Item lookups rely on the
            ' aliases in SQLSelect.
            If .Count > 0 Then
                FormatColumn(.Item("Check"), 30, "NONE")
                FormatColumn(.Item("JobNum"), 65, "NONE", , , Translate("Job #"))
                FormatColumn(.Item("DateIn"), 60, DTShort2, , , Translate("In"))
                FormatColumn(.Item("DateOutTarget"), 60, DTShort2, , , Translate("T.Out"))
                FormatColumn(.Item("DateOut"), 60, DTShort2, , , Translate("Out"))
                FormatColumn(.Item("Customer"), -2, "NONE", , , Translate("Customer"))
                FormatColumn(.Item("Vehicle"), -2, "NONE", , , Translate("Vehicle"))
                FormatColumn(.Item("EstimatorName"), -2, "NONE", , , Translate("Estimator"))
                FormatColumn(.Item("Insurer"), -2, "NONE", , , Translate("Insurer"))
                FormatColumn(.Item("LabourTotal"), 65, FMTCurrency, , , Translate("Labour"))
                FormatColumn(.Item("PartsTotal"), 65, FMTCurrency, , , Translate("Parts"))
                FormatColumn(.Item("SubletTotal"), 65, FMTCurrency, , , Translate("Sublet"))
                FormatColumn(.Item("MiscTotal"), 65, FMTCurrency, , , Translate("Misc"))
                FormatColumn(.Item("JobTotal"), 70, FMTCurrency, , , Translate("Total"))
                FormatColumn(.Item("Drivable"), 60, "NONE", DataGridViewContentAlignment.MiddleCenter, , Translate("Drivable"))
                FormatColumn(.Item("LC"), 40, "NONE", DataGridViewContentAlignment.MiddleCenter, , Translate("Loan Car"))
            End If
        End With
        UpdateTotals()
        Me.Cursor = Cursors.Default
        'Store date range, active tab and job status in criteria
        MyCriteria.Item("DateRange") = ClickedDateRangeItem.Name
        MyCriteria.Item("DateFrom") = cConverter.ToDateStr(dtDateFrom.Value)
        MyCriteria.Item("DateTo") = cConverter.ToDateStr(dtDateTo.Value)
        MyCriteria.Item("ActiveTab") = ActiveTab.Name
        MyCriteria.Item("JobStatus") = lstJobStatus.Text
        MyCriteria.Item("FT") = CStr(chkFastTrack.CheckState)
        MyCriteria.Item("ND") = CStr(chkNonDrivable.CheckState)
        MyCriteria.Item("JobValueField") = CStr(lstJobValueField.SelectedIndex)
        MyCriteria.Item("JobValueFrom") = txtJobValueFrom.Text
        MyCriteria.Item("JobValueTo") = txtJobValueTo.Text
        MyCriteria.Item("Debtor") = lstDebtor.Text
        MyCriteria.Item("Estimator") = lstEstimator.Text
        SaveFormCriteria(Me, MyCriteria)
' Both the normal path and ErrorHandler end here, so the wait cursor is always cleared.
Leave:
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        cConverter.ShowError(Err, "UpdateData")
        Resume Leave
    End Sub

    ''' <summary>
    ''' Sums the money columns over the checked rows of grdData and shows totals and averages.
    ''' </summary>
    Private Sub UpdateTotals()

        Dim nLabour As Decimal, nParts As Decimal, nSublet As Decimal, nJob As Decimal, nMisc As Decimal
        ' Returns before any query has built SQLWhere, and while code is changing controls under
        ' Working.
        If Working Or SQLWhere = "" Then Exit Sub
        ' Every label is first reset to a dash, so it is not left showing a figure from an earlier
        ' selection.
        lblLabourTotal.Text = Currency & "-"
        lblLabourAvg.Text = Currency & "-"
        lblPartsTotal.Text = Currency & "-"
        lblPartsAvg.Text = Currency & "-"
        lblSubletTotal.Text = Currency & "-"
        lblSubletAvg.Text = Currency & "-"
        lblMiscTotal.Text = Currency & "-"
        lblMiscAvg.Text = Currency & "-"
        lblJobTotal.Text = Currency & "-"
        lblJobAvg.Text = Currency & "-"
        nLabour = 0
        nParts = 0
        nSublet = 0
        nMisc = 0
        nJob = 0

        ' Only rows whose Check cell is True are counted. For example, three checked jobs of 100,
        ' 200 and 300 give a total of 600 and an average of 200.
        With CheckedRows(grdData, "Check", True)
            Dim nCount As Integer = .Count
            For Each oRow As DataGridViewRow In .Cast(Of DataGridViewRow)
                nLabour = nLabour + cConverter.ToDec(oRow.Cells.Item("LabourTotal").Value)
                nParts = nParts + cConverter.ToDec(oRow.Cells.Item("PartsTotal").Value)
                nSublet = nSublet + cConverter.ToDec(oRow.Cells.Item("SubletTotal").Value)
                nMisc = nMisc + cConverter.ToDec(oRow.Cells.Item("MiscTotal").Value)
                nJob = nJob + cConverter.ToDec(oRow.Cells.Item("JobTotal").Value)
            Next
            'Update Totals
            lblLabourTotal.Text = Currency & cConverter.ToCur(nLabour, True)
            lblPartsTotal.Text = Currency & cConverter.ToCur(nParts, True)
            lblSubletTotal.Text = Currency & cConverter.ToCur(nSublet, True)
            lblMiscTotal.Text = Currency & cConverter.ToCur(nMisc, True)
            lblJobTotal.Text = Currency & cConverter.ToCur(nJob, True)
            ' With no checked rows the divisor becomes 1, so the averages show 0 instead of
            ' dividing by zero.
            If nCount = 0 Then nCount = 1
            'Update Averages
            lblLabourAvg.Text = Currency & cConverter.ToCur(nLabour / nCount, True)
            lblPartsAvg.Text = Currency & cConverter.ToCur(nParts / nCount, True)
            lblSubletAvg.Text = Currency & cConverter.ToCur(nSublet / nCount, True)
            lblMiscAvg.Text = Currency & cConverter.ToCur(nMisc / nCount, True)
            lblJobAvg.Text = Currency & cConverter.ToCur(nJob / nCount, True)
            'Update counts
            lblCount.Text = Translate("Items") & ": " & grdData.RowCount & "   " & Translate("Selected") & ": " & .Count
        End With

    End Sub

    ''' <summary>
    ''' Clears Selected on the previous tab before marking the new one, so only one tab is shown as
    ''' selected. The new tab's Tag becomes ReportType, then the query reruns for that tab's date
    ''' column.
    ''' </summary>
    Sub UpdateTabSelection(ByRef sender As PPControls.MetroButton)
        If ActiveTab IsNot Nothing Then ActiveTab.Selected = False
        ActiveTab = sender
        ActiveTab.Selected = True
        ReportType = CType(ActiveTab.Tag, Byte)
        UpdateData()
    End Sub

    ''' <summary>
    ''' The list is refilled only when the popup switches between Debtor and Estimator. Reopening
    ''' the same one keeps its check marks.
    ''' </summary>
    Private Sub OpenFilterList(ByVal sTag As String)
        Dim oFilterBox As CheckedListBox
        Dim aValue() As String, nIndex As Integer
        If lstFilterList.Tag <> sTag Then
            ' Starts as an empty array, so no items are checked when there is no current text.
            ReDim aValue(-1)
            oFilterBox = lstFilterList
            If sTag = "Debtor" Then
                ' Fills the list with distinct, non-empty, sorted Insurer values from Jobs; the
                ' Estimator branch does the same with EstimatorName.
                FillList(lstFilterList, DBM.OpenTable("DISTINCT Insurer", "Jobs", "Insurer<>''", "Insurer"), "Insurer", "", False)
                aValue = lstDebtor.Text.Split(",")
            Else
                FillList(lstFilterList, DBM.OpenTable("DISTINCT EstimatorName", "Jobs", "EstimatorName<>''", "EstimatorName"), "EstimatorName", "", False)
                aValue = lstEstimator.Text.Split(",")
            End If
            oFilterBox.Tag = sTag
            If aValue.Length > 0 Then
                For nIndex = 0 To oFilterBox.Items.Count - 1
                    ' An item is checked only when its text exactly equals one of the comma-split
                    ' pieces. The pieces are not trimmed here.
                    If Array.IndexOf(aValue, oFilterBox.GetItemText(oFilterBox.Items(nIndex))) > -1 Then
                        oFilterBox.SetItemChecked(nIndex, True)
                    End If
                Next
            End If
        End If
        panFilterList.BringToFront()
        panFilterList.Visible = True
        ' Focus is moved to the list on the next timer tick, not here; tmrFocus_Tick then turns
        ' the timer off.
        tmrFocus.Enabled = True
    End Sub


    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub butTab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTabAll.Click, butTabIn.Click, butTabOut.Click, butTabTargetOut.Click
        UpdateTabSelection(CType(sender, PPControls.MetroButton))
    End Sub

    Private Sub lstDebtor_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDebtor.DropDown
        OpenFilterList("Debtor")
    End Sub

    Private Sub lstEstimator_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles lstEstimator.DropDown
        OpenFilterList("Estimator")
    End Sub

    Private Sub butFilterListClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFilterListClose.Click
        panFilterList.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the checked items back as comma-separated text into whichever combo the Tag names. No
    ''' query runs here; the filter applies on the next UpdateData.
    ''' </summary>
    Private Sub butFilterListApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFilterListApply.Click
        Dim sItems As String
        sItems = CheckedItemsText(lstFilterList, ",", True, "", "")
        If lstFilterList.Tag = "Debtor" Then
            lstDebtor.Text = sItems
        ElseIf lstFilterList.Tag = "Estimator" Then
            lstEstimator.Text = sItems
        End If
        panFilterList.Visible = False
    End Sub

    Private Sub grdData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdData.CellDoubleClick
        Dim nID As Long
        ' The job opened is the first selected row's, not necessarily the one double-clicked.
        ' Opening is skipped for an ID of 0 or less, or when UA.Jobs is "N".
        If grdData.SelectedRows.Count = 0 Then Exit Sub
        nID = cConverter.ToLng(grdData.SelectedRows(0).Cells.Item("ID").Value)
        If nID > 0 Then
            If UA.Jobs <> "N" Then
                ' The grid is reloaded only when OpenJobDetails returns True.
                If PB.OpenJobDetails(nID, JobStartupTab.Details) Then UpdateData()
            End If
        End If
    End Sub

    Private Sub grdData_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdData.CellClick
        ' Clicks on a header (row -1) or a row header (column -1) are ignored. Any click in a
        ' Check cell flips its value and refreshes the totals.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If grdData.Columns.Item(e.ColumnIndex).Name = "Check" Then
                grdData.Item(e.ColumnIndex, e.RowIndex).Value = Not cConverter.ToBool(grdData.Item(e.ColumnIndex, e.RowIndex).Value)
                UpdateTotals()
            End If
        End If
    End Sub

    Private Sub butApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butApplyFilter.Click
        UpdateData()
    End Sub

    ''' <summary>
    ''' Clears every filter except the date range and tab, with Working held during the changes,
    ''' then runs one query.
    ''' </summary>
    Private Sub butReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReset.Click
        Working = True
        lstJobStatus.SelectedIndex = 0
        chkFastTrack.CheckState = CheckState.Indeterminate
        chkNonDrivable.CheckState = CheckState.Indeterminate
        lstJobValueField.SelectedIndex = 0
        txtJobValueFrom.Text = ""
        txtJobValueTo.Text = ""
        lstDebtor.Text = ""
        lstEstimator.Text = ""
        Working = False
        UpdateData()
    End Sub

    Private Sub butReport_Click(sender As Object, e As EventArgs) Handles butReport.Click
        popReport.Show(butReport, 0, butReport.Height)
    End Sub

    Private Sub tmrFocus_Tick(sender As Object, e As EventArgs) Handles tmrFocus.Tick
        lstFilterList.Focus()
        tmrFocus.Enabled = False
    End Sub

    Private Sub ReportInOutDollarsItem_Click(sender As Object, e As EventArgs) Handles ReportInOutDollarsItem.Click
        Dim sExclude As String
        ' The IDs gathered from the Check column with the False flag are appended as NOT ID IN
        ' (...), so those rows are left out of a report built from the grid's last SQLWhere.
        sExclude = CheckedRowsText(grdData, "Check", "ID", ",", False)
        PrintVehicleInOut(ReportType, dtDateFrom.Value, dtDateTo.Value, False, SQLWhere & IIf(sExclude <> "", " AND NOT ID IN (" & sExclude & ")", ""))
    End Sub

    Private Sub ReportInOutHoursItem_Click(sender As Object, e As EventArgs) Handles ReportInOutHoursItem.Click
        Dim sExclude As String
        sExclude = CheckedRowsText(grdData, "Check", "ID", ",", False)
        ' Same as the dollars report except for the True argument to PrintVehicleInOut.
        PrintVehicleInOut(ReportType, dtDateFrom.Value, dtDateTo.Value, True, SQLWhere & IIf(sExclude <> "", " AND NOT ID IN (" & sExclude & ")", ""))
    End Sub

    Private Sub ReportByDebtorItem_Click(sender As Object, e As EventArgs) Handles ReportByDebtorItem.Click
        Dim sExclude As String
        sExclude = CheckedRowsText(grdData, "Check", "ID", ",", False)
        PrintJobsByDebtor(dtDateFrom.Value, dtDateTo.Value, SQLWhere & IIf(sExclude <> "", " AND NOT ID IN (" & sExclude & ")", ""))
    End Sub

    ''' <summary>
    ''' Handles both links; the sender decides whether every row is checked or cleared.
    ''' </summary>
    Private Sub lnkSelAll_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelAll.LinkClicked, lnkSelNone.LinkClicked
        Dim bCheck As Boolean, nCol As Integer
        bCheck = IIf(sender Is lnkSelAll, True, False)
        nCol = grdData.Columns.Item("Check").Index
        ' When the grid is sorted on Check, it is re-sorted on column 2 first, so rows are not
        ' reordered while their Check values change in the loop.
        If grdData.SortedColumn Is grdData.Columns.Item("Check") Then
            grdData.Sort(grdData.Columns.Item(2), System.ComponentModel.ListSortDirection.Ascending)
        End If
        For Each oRow As DataGridViewRow In grdData.Rows
            oRow.Cells(nCol).Value = bCheck
        Next
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' Sets the tooltip to the box caption plus YES, NO or YES OR NO to match its three states.
    ''' UpdateFormCriteria also calls it, with Nothing as e.
    ''' </summary>
    Private Sub PlannerFlags_Click(sender As Object, e As EventArgs) Handles chkFastTrack.Click, chkNonDrivable.Click
        Dim sText As String = ""
        Select Case CType(sender, CheckBox).CheckState
            Case CheckState.Checked
                sText = sender.Text & ": " & Translate("YES")
            Case CheckState.Unchecked
                sText = sender.Text & ": " & Translate("NO")
            Case CheckState.Indeterminate
                sText = sender.Text & ": " & Translate("YES OR NO")
        End Select
        ToolTip1.SetToolTip(CType(sender, CheckBox), sText)
    End Sub
End Class
