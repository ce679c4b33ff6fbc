' Shows, for a chosen date range, a capacity bar for each department and a grid of the jobs active
' in that range. On load the form translates itself and restores its position. It then builds the
' department containers, hooks the date menu, applies the default date template and calls
' UpdateData once. UpdateData finds the jobs that overlap the range and works out what share of
' each job's working days falls inside it. It spreads each job's department hours by that share
' into the fill totals, then loads the grid and the bars. The Working and Loading flags stop the
' date pickers' ValueChanged handlers from refreshing while code sets the dates itself.
Imports XsysConverter

Public Class fBoardCapacity

    ''' <summary>
    ''' True while code is changing the date pickers, so the ValueChanged handlers skip their own
    ''' refresh and one UpdateData call runs afterwards.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Keeps UpdateData from running until the containers and DepartmentIDs exist.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' One-based Collection of the containers built by CreateContainers; UpdateData reads it to
    ''' assign capacities and ClearContainers disposes its items.
    ''' </summary>
    Private LocalContainers As New Collection
    ''' <summary>
    ''' Comma-separated department IDs placed straight into the SQL IN clauses in UpdateData.
    ''' </summary>
    Private DepartmentIDs As String
    Private FillImages As New Collection

    ''' <summary>
    ''' Length of the current range, used by the previous and next buttons to move the range by one
    ''' whole period; UpdateData sets it.
    ''' </summary>
    Private TotalDaysInRange As Integer
    Private WorkingDaysInRange As Integer
    ''' <summary>
    ''' Menu item for the current date template; passed to UpdateDatePeriod and SaveDateTemplate so
    ''' the chosen template is kept.
    ''' </summary>
    Private ClickedDateRangeItem As ToolStripMenuItem

    Private Sub fBoardCapacity_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Private Sub fBoardCapacity_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the position first, then releases the fill images and disposes the containers
        ' before the form goes away.
        mForms.SaveFormPos(Me, True)

        FillImages = New Collection
        Me.ClearContainers()
    End Sub
    Private Sub fBoardCapacity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The success path also falls into L0, so Working is reset and Err is handed to ShowError
        ' on every exit.
        On Error GoTo L0

        ' Loading is raised while the form is translated so the date ValueChanged handlers return
        ' early.
        Loading = True
        mTranslate.DoTranslation(Me)
        mTranslate.DoTranslation(Me.popDateMenu)
        Loading = False

        Me.Icon = My.Resources.ppicon

        mForms.LoadFormPos(Me, True, FormWindowState.Normal)

        ' Must run before UpdateData, which needs DepartmentIDs and the containers to hold the
        ' results.
        Me.CreateContainers()

        ' Only ToolStripMenuItem entries are hooked, so separators and other item types are
        ' skipped.
        For Each oItem In Me.popDateMenu.Items
            If TypeOf (oItem) Is ToolStripMenuItem Then AddDropDownItemHandler(CType(oItem, ToolStripMenuItem))
        Next


        ' Applying the defaults sets both pickers; Working keeps each change from starting its own
        ' refresh, leaving the single UpdateData call below.
        Working = True

        Me.ClickedDateRangeItem = mForms.SetDateTemplateDefaults(Me, Me.ThisWeekMenuItem, Me.lstDateFrom, Me.lstDateTo)

        ' So that the dates make sense, e.g. 1st of the month to the 31st for "This month" - we should set the are to defaults always on form load
        mForms.UpdateDatePeriod(Me, Me.lstDateFrom, Me.lstDateTo, Me.butDateRange, Me.ClickedDateRangeItem, Me.ClickedDateRangeItem)
        Working = False

        Me.FormLoaded = True
        Me.UpdateData()

L0:
        Working = False
        cConverter.ShowError(Err, "")
    End Sub

#Region "Dates"
    ''' <summary>
    ''' Walks submenus recursively and attaches the click handler only to leaf items, so clicking a
    ''' parent just opens its submenu.
    ''' </summary>
    Private Sub AddDropDownItemHandler(ByRef oMenuItem As ToolStripMenuItem)
        If oMenuItem.HasDropDownItems Then
            For Each oChildItem As ToolStripMenuItem In oMenuItem.DropDownItems
                AddDropDownItemHandler(oChildItem)
            Next
        Else
            AddHandler oMenuItem.Click, AddressOf DateMenuItem_Click
        End If
    End Sub
    Private Sub DateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Working = True
        ' Refreshes only when UpdateDatePeriod returns True.
        If mForms.UpdateDatePeriod(Me, Me.lstDateFrom, Me.lstDateTo, Me.butDateRange, CType(sender, ToolStripMenuItem), Me.ClickedDateRangeItem) Then
            Me.UpdateData()
        End If
        Working = False
    End Sub
    Private Sub butDateRange_Click(sender As Object, e As EventArgs) Handles butDateRange.Click
        ' Opens the date menu just below the button.
        Me.popDateMenu.Show(Me.butDateRange, 0, Me.butDateRange.Height)
    End Sub
    Private Sub lstDateTo_ValueChanged(sender As Object, e As EventArgs) Handles lstDateTo.ValueChanged
        If Loading Or Working Then Exit Sub
        Me.UpdateData()
    End Sub
    Private Sub lstDateFrom_ValueChanged(sender As Object, e As EventArgs) Handles lstDateFrom.ValueChanged
        If Loading Or Working Then Exit Sub
        ' A disabled end picker means a one-day template, so the end date follows the start date.
        If Not Me.lstDateTo.Enabled Then Me.lstDateTo.Value = Me.lstDateFrom.Value
        Me.UpdateData()
    End Sub
    ''' <summary>
    ''' Moves the range back by one whole period. With TotalDaysInRange 7, the 8th–14th becomes the
    ''' 1st–7th. The period is marked as a specified range so the button shows the custom dates.
    ''' </summary>
    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click
        Working = True
        Me.lstDateFrom.Value = Me.lstDateFrom.Value.AddDays(-1 * Me.TotalDaysInRange)
        Me.lstDateTo.Value = Me.lstDateTo.Value.AddDays(-1 * Me.TotalDaysInRange)
        mForms.UpdateDatePeriod(Me, Me.lstDateFrom, Me.lstDateTo, Me.butDateRange, Me.SpecifiedDateRangeMenuItem, Me.ClickedDateRangeItem)
        Working = False

        Me.UpdateData()
    End Sub
    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click
        Working = True
        Me.lstDateFrom.Value = Me.lstDateFrom.Value.AddDays(Me.TotalDaysInRange)
        Me.lstDateTo.Value = Me.lstDateTo.Value.AddDays(Me.TotalDaysInRange)
        mForms.UpdateDatePeriod(Me, Me.lstDateFrom, Me.lstDateTo, Me.butDateRange, Me.SpecifiedDateRangeMenuItem, Me.ClickedDateRangeItem)
        Working = False

        Me.UpdateData()
    End Sub
#End Region

#Region "Cpacity Containers"
    ''' <summary>
    ''' Builds one container per non-administrative department that has at least one plannable
    ''' employee. Containers are 160 pixels wide, laid out left to right from x = 20 and cycling
    ''' through five fill images.
    ''' </summary>
    Private Sub CreateContainers()
        Dim oTable As DataTable
        Dim nEmployeeIDs As String
        Dim nDeptContainer As CapacityContainer
        Dim nLeftMargin As Integer = 20
        Dim nFillImageCount As Integer = 1
        Dim nMargin As Integer

        ' The returned ID list goes straight into the IN clause of the department query.
        nEmployeeIDs = mCalcs.GetPlannableEmployeeIDs(True)

        oTable = mGlobal.DBM.OpenTable("*", "Departments [D]", "D.IsAdministrative=0 AND D.ID IN (SELECT DISTINCT E.DeptID FROM Employees [E] WHERE E.ID IN (" & nEmployeeIDs & "))", "")
        Me.DepartmentIDs = mGlobal.StringFromColumn(oTable, "ID", ",")

        ' Leaves a 20-pixel gap between bars only when there are three departments or fewer. Lefts
        ' are then 20, 200, 380; with four or more they touch at 20, 180, 340.
        If oTable.Rows.Count <= 3 Then
            nMargin = 20
        Else
            nMargin = 0
        End If

        Me.FillImages = New Collection
        With Me.FillImages
            .Add(My.Resources.capacityfill_green)
            .Add(My.Resources.capacityfill_blue)
            .Add(My.Resources.capacityfill_orange)
            .Add(My.Resources.capacityfill_pink)
            .Add(My.Resources.capacityfill_yellow)
        End With

        For Each oRow As DataRow In oTable.Rows
            Dim nID As Long = CLng(oRow("ID"))
            nDeptContainer = New CapacityContainer
            With nDeptContainer
                .Name = "dept" & nID
                .ID = nID
                .Title = cConverter.ToStr(oRow("Label"))
                .UnitOfMeasurement = "h"
                ' Colours repeat in order, so the sixth department is green again.
                .ProgressImage = CType(Me.FillImages(nFillImageCount), Image)
                .Top = 25
                .Left = nLeftMargin
                .Width = 160
                ' Fills the panel's height less 25 pixels top and bottom; the bottom anchor lets
                ' it grow with the panel, and the Resize handler redraws the bar.
                .Height = Me.panCapacity.Height - (2 * .Top)
                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom

                nLeftMargin = .Left + .Width + nMargin

                nFillImageCount += 1
                If nFillImageCount > Me.FillImages.Count Then nFillImageCount = 1

            End With
            Me.panCapacity.Controls.Add(nDeptContainer)
            Me.LocalContainers.Add(nDeptContainer)
            AddHandler nDeptContainer.Resize, AddressOf CapacityContainer_Resize
        Next

    End Sub
    Private Sub ClearContainers()
        Dim nIndex As Integer

        ' Disposes every container, last first, then starts a new empty collection.
        For nIndex = Me.LocalContainers.Count To 1 Step -1
            CType(Me.LocalContainers.Item(nIndex), CapacityContainer).Dispose()
        Next
        Me.LocalContainers = New Collection
    End Sub

#End Region

#Region "Data"
    ''' <summary>
    ''' Recomputes the job grid and the department fills for the current range. It does this in two
    ''' passes over the jobs that overlap the range. The first finds each job's share of working
    ''' days inside the range. The second spreads each job's department hours by that share.
    ''' </summary>
    Private Sub UpdateData()
        Dim sSQL As String
        Dim nJobID As Long
        Dim nDeptID As Long
        Dim sDateFrom As String
        Dim sDateTo As String
        Dim dDateFrom As Date
        Dim dDateTo As Date
        Dim oJobRow As DataRow
        Dim oJobTable As DataTable
        Dim oDeptTable As DataTable
        Dim oDictBase As Dictionary(Of Long, Double)
        Dim oDictFill As Dictionary(Of Long, Double)
        Dim oContainer As CapacityContainer
        Dim dStart As Date
        Dim dEnd As Date
        Dim nDaysBefore As Integer
        Dim nDaysAfter As Integer
        Dim nWorkDaysInRange As Integer
        Dim nDaysInRange As Integer
        Dim nPercent As Decimal
        Dim oDeptValueRow As DataRow
        Dim nDeptTotalHours As Decimal
        Dim nDeptExpectedPlannedInRange As Decimal
        Dim nDeptPlannedInRange As Decimal
        Dim nDeptPlannedOutsideRange As Decimal
        Dim nDeptUnPlanned As Decimal
        Dim nDeptUsed As Decimal
        Dim nJobUsed As Decimal

        If Not Me.FormLoaded Then Exit Sub

        On Error GoTo L0

        ' A reversed range returns early and leaves the previous results on screen.
        If Me.lstDateFrom.Value > Me.lstDateTo.Value Then Exit Sub

        ' Dates are cut to the day and formatted yyyy-MM-dd for the SQL comparisons below.
        dDateFrom = cConverter.ToDate(lstDateFrom.Value, "yyyy-MM-dd")
        dDateTo = cConverter.ToDate(lstDateTo.Value, "yyyy-MM-dd")
        sDateFrom = cConverter.ToDateStr(dDateFrom, "yyyy-MM-dd", "", Nothing)
        sDateTo = cConverter.ToDateStr(dDateTo, "yyyy-MM-dd", "", Nothing)

        Me.Cursor = Cursors.WaitCursor

        mForms.SaveDateTemplate(Me, Me.lstDateFrom, Me.lstDateTo, Me.ClickedDateRangeItem)

        Me.TotalDaysInRange = mCalcs.GetTotalDaysInRange(dDateFrom, dDateTo, True)
        Me.WorkingDaysInRange = mCalcs.GetWorkingDaysInRange(dDateFrom, dDateTo)
        Me.lblWorkingDaysInRange.Text = mTranslate.Translate("Working days in range:") & " " & Me.WorkingDaysInRange

        oDictFill = New Dictionary(Of Long, Double)
        oDictBase = New Dictionary(Of Long, Double)
        ' Fills both dictionaries by department ID; the job loop below then adds each job's used
        ' hours onto the fill values.
        mCalcs.GetDepartmentCapacity(dDateFrom, dDateTo, False, oDictBase, oDictFill, Me.DepartmentIDs)

        ' Picks jobs that are not status N or X and have both dates. The job must start in the
        ' range, end in it, or span it. The empty columns are placeholders filled by the loops
        ' below.
        sSQL = "SELECT J.ID,J.JobNum,J.DateIn,J.DateOut,'' [WorkDaysInRange],'' [DaysInRange],'' [Percent],'' [ExpectedPlannedInRange],'' [PlannedInRange],'' [PlannedOutsideRange],'' [UnPlanned],'' [Used],(SELECT SUM(Hours) FROM TaskValues [TV] WHERE TV.JobID=J.ID) [JobHours] " _
             & "FROM Jobs [J] " _
             & "WHERE NOT (J.Status='N' OR J.Status='X' OR J.DateIn IS NULL OR J.DateOut IS NULL) AND ((J.DateIn>='" & sDateFrom & "' AND J.DateIn<='" & sDateTo & "') OR  (J.DateOut>='" & sDateFrom & "' AND J.DateOut<='" & sDateTo & "') OR (J.DateIn<='" & sDateFrom & "' AND J.DateOut>='" & sDateTo & "'))"
        oJobTable = mGlobal.DBM.FillDataTable(sSQL, "Jobs")

        For Each oJobRow In oJobTable.Rows
            nJobID = cConverter.ToLng(oJobRow("ID"))
            dStart = cConverter.ToDate(oJobRow("DateIn"), "yyyy-MM-dd")
            dEnd = cConverter.ToDate(oJobRow("DateOut"), "yyyy-MM-dd")
            ' Swapped dates are reordered so dStart is never after dEnd.
            If dStart > dEnd Then
                dStart = cConverter.ToDate(oJobRow("DateOut"), "yyyy-MM-dd")
                dEnd = cConverter.ToDate(oJobRow("DateIn"), "yyyy-MM-dd")
            End If

            ' When the job starts after the period does, this counts the period's working days before the
            ' job starts. For example, a Mon–Fri period and a job from Wednesday to the next
            ' Tuesday give 3 - 1 = 2, if the count includes both ends.
            If (dStart > dDateFrom) Then
                nDaysAfter = mCalcs.GetWorkingDaysInRange(dDateFrom, dStart) - 1
                If nDaysAfter < 0 Then nDaysAfter = 0
            Else
                nDaysAfter = 0
            End If

            ' Mirrors the start case: counts the period's working days after the job ends, less
            ' one for the shared end day.
            If dEnd < dDateTo Then
                nDaysBefore = mCalcs.GetWorkingDaysInRange(dEnd, dDateTo) - 1
                If nDaysBefore < 0 Then nDaysBefore = 0
            Else
                nDaysBefore = 0
            End If

            nWorkDaysInRange = mCalcs.GetWorkingDaysInRange(dStart, dEnd)
            ' Working days of the period that the job covers. For a Mon–Fri period (5) and a job
            ' from Wednesday to the next Tuesday this is 5 - 2 - 0 = 3. The job has 5 working
            ' days, so Percent is 0.6.
            nDaysInRange = Me.WorkingDaysInRange - nDaysAfter - nDaysBefore

            If nWorkDaysInRange = 0 Then
                nPercent = 0
            Else
                nPercent = CDec(nDaysInRange / nWorkDaysInRange)
            End If
            ' Capped at 1 so no job gives more than its full hours.
            If nPercent > 1 Then nPercent = 1

            oJobRow("WorkDaysInRange") = nWorkDaysInRange
            oJobRow("DaysInRange") = nDaysInRange
            oJobRow("Percent") = nPercent
        Next

        For Each oJobRow In oJobTable.Rows
            ' Only jobs with positive task hours get a department breakdown; the others keep the
            ' raw fraction in Percent and blank hour columns.
            If cConverter.ToDec(oJobRow("JobHours"), -1) > 0 Then
                nJobID = cConverter.ToLng(oJobRow("ID"))
                nPercent = cConverter.ToDec(oJobRow("Percent"), -1)

                ' For each listed department this returns the job's total task hours, its expected
                ' and charged Board hours inside the range, and its charged hours outside it.
                ' UnPlanned is the total less both charged amounts. The LEFT JOIN keeps
                ' departments that have no hours on this job.
                sSQL = "SELECT D.ID [DeptID],D.Label [Label],TotalHours,ExpectedPlannedInRange,PlannedInRange,PlannedOutsideRange,(TotalHours-PlannedInRange-PlannedOutsideRange) [UnPlanned]" _
                     & "FROM Departments [D] " _
                     & "LEFT JOIN ( " _
                     & "SELECT TV.JobID,D.ID [DeptID],ISNULL(ROUND(SUM(Hours),2),0) [TotalHours],ISNULL((SELECT SUM(ExpectedHours) FROM Board [B] WHERE B.JobID=TV.JobID AND B.DeptID=D.ID AND (B.DateEntry>='" & sDateFrom & "' AND B.DateEntry<='" & sDateTo & "')),0) [ExpectedPlannedInRange],ISNULL((SELECT SUM(ChargedHours) FROM Board [B] WHERE B.JobID=TV.JobID AND B.DeptID=D.ID AND (B.DateEntry>='" & sDateFrom & "' AND B.DateEntry<='" & sDateTo & "')),0) [PlannedInRange],ISNULL((SELECT SUM(ChargedHours) FROM Board [B] WHERE B.JobID=TV.JobID AND B.DeptID=D.ID AND (B.DateEntry<'" & sDateFrom & "' OR B.DateEntry>'" & sDateTo & "')),0) [PlannedOutsideRange] FROM TaskValues [TV] LEFT JOIN Tasks [T] ON T.ID=TV.TaskID LEFT JOIN Departments [D] ON D.ID=T.DeptID WHERE TV.JobID=" & nJobID & " GROUP BY TV.JobID,D.ID " _
                     & ") [A] ON A.DeptID=D.ID " _
                     & "WHERE D.ID IN (" & Me.DepartmentIDs & ")"

                oDeptTable = mGlobal.DBM.FillDataTable(sSQL, "DeptValues")

                nDeptTotalHours = 0
                nDeptExpectedPlannedInRange = 0
                nDeptPlannedInRange = 0
                nDeptPlannedOutsideRange = 0
                nDeptUnPlanned = 0
                nDeptUsed = 0
                nJobUsed = 0

                For Each oDeptValueRow In oDeptTable.Rows
                    nDeptID = cConverter.ToLng(oDeptValueRow("DeptID"))
                    nDeptTotalHours = cConverter.ToDec(oDeptValueRow("TotalHours"), -1)

                    nDeptExpectedPlannedInRange += cConverter.ToDec(oDeptValueRow("ExpectedPlannedInRange"), -1)
                    nDeptPlannedInRange += cConverter.ToDec(oDeptValueRow("PlannedInRange"), -1)
                    nDeptPlannedOutsideRange += cConverter.ToDec(oDeptValueRow("PlannedOutsideRange"), -1)
                    ' Unplanned hours are prorated by the job's share of the range.
                    nDeptUnPlanned += cConverter.ToDec(oDeptValueRow("UnPlanned"), -1) * nPercent

                    ' Charged hours in range plus the prorated unplanned hours, kept between 0 and
                    ' the department total. For example, total 10, in range 4, outside 2 and
                    ' Percent 0.5 give 4 + 4 × 0.5 = 6.
                    nDeptUsed = cConverter.ToDec(oDeptValueRow("PlannedInRange"), -1) + cConverter.ToDec(oDeptValueRow("UnPlanned"), -1) * nPercent
                    If nDeptUsed > nDeptTotalHours Then nDeptUsed = nDeptTotalHours
                    If nDeptUsed < 0 Then nDeptUsed = 0
                    nJobUsed += nDeptUsed

                    ' Only departments already in the fill dictionary get the hours added.
                    If oDictFill.ContainsKey(nDeptID) Then
                        oDictFill(nDeptID) += Convert.ToDouble(cConverter.ToDec(nDeptUsed, 2))
                    End If
                Next

                oJobRow("PlannedInRange") = cConverter.ToDec(nDeptPlannedInRange, 2)
                oJobRow("PlannedOutsideRange") = cConverter.ToDec(nDeptPlannedOutsideRange, 2)
                oJobRow("UnPlanned") = cConverter.ToDec(nDeptUnPlanned, 2)
                oJobRow("Used") = cConverter.ToDec(nJobUsed, 2)

                ' Turns Percent into text such as "60%" for the grid; rows skipped above keep the
                ' plain fraction.
                oJobRow("Percent") = cConverter.ToDec(nPercent * 100, 2) & "%"

            End If
        Next

        Call mGrid.LoadDataGrid(Me.grdJobs, oJobTable, True, -1, SortOrder.Ascending, "", Nothing, True, False)

        ' Uses Item, so a container ID that GetDepartmentCapacity did not return raises an error,
        ' which L0 handles.
        For Each oContainer In Me.LocalContainers
            nDeptID = oContainer.ID
            oContainer.BaseCapacity = oDictBase.Item(nDeptID)
            oContainer.FillCapacity = oDictFill.Item(nDeptID)
        Next

        Me.Cursor = Cursors.Default
' Reached on success and on error, so the cursor is always reset.
L0:
        Me.Cursor = Cursors.Default
        cConverter.ShowError(Err, "")
    End Sub
#End Region

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Redraws the bar after the anchored container changes size.
    ''' </summary>
    Private Sub CapacityContainer_Resize(sender As Object, e As EventArgs)
        Dim oContainer As CapacityContainer = CType(sender, CapacityContainer)
        oContainer.RefreshProgress()
    End Sub
End Class
