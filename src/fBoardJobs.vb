' Shows jobs from the Jobs table as a paged board, one JobRow per job, with each row's unplanned
' task hours drawn as task elements in an admin panel and a productive panel. UpdateSQLWhere and
' header clicks change SQLWhere or SQLOrderBy and call RefreshJobBoard. That re-runs the query,
' recounts pages and calls LoadJobs, while the paging buttons call LoadJobs directly. JobsTable,
' JobCount and PageCount must be set by RefreshJobBoard before LoadJobs runs, and
' RefreshPagesPanel reads all of the paging fields. Clicking a row's Overview title swaps the
' board for an embedded fBoardJobOverview, and closing that form brings the board back.
Imports PPControls
Imports XsysConverter
Public Class fBoardJobs

#Region "'FIELDS'"
    ''' <summary>
    ''' Holds every row of the last query. Paging is done in memory by indexing this table, so only
    ''' the current page's rows become board rows.
    ''' </summary>
    Dim JobsTable As DataTable

    Dim JobCount As Integer                'total number of jobs
    Dim PageCount As Integer               'total number of database pages
    Dim PageNum As Integer                 'current page no.
    ''' <summary>
    ''' StartRow and EndRow are 1-based positions in JobsTable of the first and last job shown, or
    ''' both 0 when the query returns nothing.
    ''' </summary>
    Dim StartRow As Integer
    Dim EndRow As Integer

    ''' <summary>
    ''' Compared with the clicked header's name so that a repeated click on the same column flips
    ''' the sort direction.
    ''' </summary>
    Dim SortedField As String
    Dim SortedDescending As Boolean

    ''' <summary>
    ''' This always-true condition lets a filter be joined with " AND " whether or not an extra
    ''' filter is given.
    ''' </summary>
    Const SQLWhereFixed As String = "(1=1)" 
    Dim SQLWhere As String          'e.g. "(1=1)"
    Dim SQLOrderBy As String        'e.g. "ColumnKey DESC"

    '"Cached" User Properties
    Dim UserAccess As String

#End Region

#Region "SETUP"
    Private Sub fBoardJobs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loading = True

        DoTranslation(Me)

        Loading = False

        UserAccess = UA.Planning

        panOverview.Visible = False
        panOverview.Dock = DockStyle.Fill

        With JobBoard
            .Dock = DockStyle.Fill
            .BackColor = Color.White
            .DefaultRowHeight = 35

            ' The keys passed here become label names, and the title-click handlers below switch
            ' on those names.
            .AddTitle("JobNum", Translate("Job #"), 60, True)
            .AddTitle("DateIn", Translate("Date In"), 65, True)
            .AddTitle("IsIn", Translate("In"), 30, True)
            .AddTitle("DateOut", Translate("Date Out"), 65, True)
            .AddTitle("Customer", Translate("Customer"), 150, True)
            .AddTitle("Vehicle", Translate("Vehicle"), 150, True)
            .AddTitle("Colour", Translate("Colour"), 75, True)
            .AddTitle("Rego", Translate("Rego"), 55, True)
            .AddTitle("LoanCar", Translate("LC"), 30, True, Translate("Loan Car"))
            .AddTitle("EstimatorName", Translate("Estimator"), 75, True)
            .AddTitle("Status", "", 30, False)
            .AddTitle("IsFastTrack", Translate("FT"), 30, True, Translate("Fast Track"))
            .AddTitle("Overview", "", 30, False)
            .AddTitle("TaskBreakdown", Translate("Task Breakdown"), 125, True)
        End With

        ' If the clicked title is named DateIn, presetting SortedField makes the handler flip
        ' SortedDescending from False to True. Passing False for reloading builds SQLOrderBy
        ' without running a query.
        SortedField = "DateIn"
        JobBoard_Header_TitleClick(JobBoard.Titles(2), Nothing, False)

        PageNum = 1 
    End Sub

    Private Sub fBoardJobs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        JobBoard.ClearRows()
    End Sub

    Private Sub fBoardJobs_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns a filter into SQLWhere and reloads. For example, sWhere "IsIn=1" gives "(1=1) AND
    ''' IsIn=1", and an empty sWhere resets to the fixed condition. An empty sOrderField keeps the
    ''' previous SQLOrderBy.
    ''' </summary>
    Public Sub UpdateSQLWhere(ByVal sWhere As String, Optional ByVal sOrderField As String = "", Optional ByVal bDescending As Boolean = True)

        'Set the WHERE parameters for the SQL that calls the JOBS table from the database
        SQLWhere = SQLWhereFixed
        If sWhere <> "" Then 
            SQLWhere = String.Concat(SQLWhereFixed & " AND ", sWhere)
        End If

        If sOrderField <> "" Then
            SQLOrderBy = sOrderField & " " & IIf(bDescending, "DESC", "ASC")
            JobBoard.SortLabel(JobBoard.GetLabelByKey(sOrderField), bDescending)
        End If

        ' Closing the overview raises FormClosed, which runs OverviewClosed once ShowJobOverview
        ' has attached it, so the reloaded board is visible again.
        If PB.OverviewJobID > 0 Then
            fBoardJobOverview.Close()   
        End If

        RefreshJobBoard()
    End Sub

    Public Sub RefreshJobBoard()
        StartMeasuringTime("JobBoard")

        JobsTable = DBM.OpenTable("*", "Jobs", SQLWhere, SQLOrderBy)

        ' Replaces a limit below 1 with 20, which keeps the divisions below from dividing by zero.
        If PB.Settings.JobDisplayLimit < 1 Then PB.Settings.JobDisplayLimit = 20

        JobCount = JobsTable.Rows.Count

        If JobCount > 0 Then
            ' Rounds the page count up. For example, 45 jobs with a limit of 20 gives 2.25, so 3
            ' pages, while exactly 40 jobs gives 2 pages.
            If System.Math.Truncate(JobCount / PB.Settings.JobDisplayLimit) <> JobCount / PB.Settings.JobDisplayLimit Then
                PageCount = System.Math.Truncate(JobCount / PB.Settings.JobDisplayLimit) + 1
            Else
                PageCount = JobCount / PB.Settings.JobDisplayLimit
            End If

            ' Keeps the current PageNum. LoadJobs clamps it to PageCount, so a page beyond a
            ' shrunken result shows the last page instead.
            LoadJobs(PageNum)
        Else
            ' Zeroing the paging state makes the pages panel read "0 - 0 (0)" with every
            ' navigation button disabled.
            PageCount = 0
            PageNum = 0
            StartRow = 0
            EndRow = 0

            JobBoard.ClearRows()
            RefreshPagesPanel()
        End If

        StopMeasuringTime("JobBoard")
    End Sub

    ''' <summary>
    ''' Rebuilds task panels and status only for rows already on the board, without re-querying
    ''' Jobs, so the page and sort order stay as they are.
    ''' </summary>
    Public Sub RefreshCurrentView()
        'Refresh only the jobs currently loaded in the board. Used for as a result of Settings changes

        Me.Cursor = Cursors.WaitCursor

        For Each jobRow As JobRow In JobBoard.Rows
            RefreshJobRow(jobRow)
        Next

        RefreshPagesPanel()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadJobs(ByVal iPage As Integer)
        ' Any failing statement is skipped and the rest still runs, so the board panel and cursor
        ' are restored even after an error.
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        ' The board panel stays hidden while rows are rebuilt and is shown again at the end.
        JobBoard.PanelBoard.Visible = False

        ' Page 0 becomes 1, and pages above PageCount are lowered to it. For example, butBack on
        ' page 1 asks for page 0 and stays on page 1.
        PageNum = IIf(iPage = 0, 1, iPage)
        PageNum = IIf(PageNum > PageCount, PageCount, PageNum) 'don't need to set lower boundary because list will be empty

        ' With a limit of 20, page 3 covers rows 41 to 60, and EndRow is capped to 45 when only 45
        ' jobs exist.
        StartRow = ((PageNum - 1) * PB.Settings.JobDisplayLimit) + 1
        EndRow = StartRow + PB.Settings.JobDisplayLimit - 1

        If EndRow > JobCount Then EndRow = JobCount

        Dim oRow As System.Data.DataRow
        Dim i As Integer
        Dim oJobRow As JobRow
        Dim lRowID As Long
        Dim sDateIn As String
        Dim sDateOut As String
        Dim dDateIn As Date
        Dim dDateOut As Date

        With JobBoard
            .ClearRows()

            'set columns
            For i = StartRow To EndRow 
                oRow = Nothing
                ' DataTable rows are 0-based, so row number i is read at index i - 1.
                oRow = JobsTable.Rows(i - 1)

                If oRow IsNot Nothing Then
                    lRowID = cConverter.ToLng(oRow.Item("ID"))
                    sDateIn = cConverter.ToStr(oRow.Item("DateIn"))
                    sDateOut = cConverter.ToStr(oRow.Item("DateOut"))
                    dDateIn = cConverter.ToDate(oRow.Item("DateIn"))
                    dDateOut = cConverter.ToDate(oRow.Item("DateOut"))

                    ' The raw strings are checked first so that an empty date field stays blank
                    ' instead of being formatted from whatever ToDate returns for it.
                    If sDateIn <> "" Then sDateIn = cConverter.ToDateStr(dDateIn, DTShort2)
                    If sDateOut <> "" Then sDateOut = cConverter.ToDateStr(dDateOut, DTShort2)

                    oJobRow = New JobRow
                    ' IsIn is shown as "IN" or blank. Vehicle and Model are joined by a space and
                    ' trimmed, so a missing model leaves no trailing space.
                    oJobRow = PBFunc.CreateJobRow(lRowID, cConverter.ToStr(oRow.Item("JobNum")), sDateIn, _
                                                  IIf(cConverter.ToBool(oRow.Item("IsIn")), "IN", ""), sDateOut, _
                                                  Trim(cConverter.ToStr(oRow.Item("Customer"))), Trim(cConverter.ToStr(oRow.Item("Vehicle")) & " " & cConverter.ToStr(oRow.Item("Model"))), cConverter.ToStr(oRow.Item("Colour")), _
                                                  cConverter.ToStr(oRow.Item("Rego")), cConverter.ToBool(oRow.Item("LoanCar")), cConverter.ToBool(oRow.Item("IsFastTrack")), _
                                                  cConverter.ToStr(oRow.Item("EstimatorName"))) 

                    .AddRow(oJobRow)
                End If
            Next

            .ResizeAll()
        End With

        ' Task panels are filled only after every row has been added and resized.
        For Each oJobRow In JobBoard.Rows
            RefreshJobRow(oJobRow)
        Next

        RefreshPagesPanel()

        JobBoard.PanelBoard.Visible = True
        JobBoard.PanelBoard.ScrollControlIntoView(JobBoard.PanelRows)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Accepts either a row or a job ID. An ID is looked up among the board's current rows, so a
    ''' job not on this page is ignored.
    ''' </summary>
    Public Sub RefreshJobRow(Optional ByRef oJobRow As JobRow = Nothing, Optional ByVal lJobID As Long = 0)
        Dim dtTasks As DataTable

        If oJobRow Is Nothing Then oJobRow = JobBoard.RowByID(lJobID)

        If oJobRow IsNot Nothing Then
            Dim bAdmin As Boolean
            Dim decAdminHrs As Decimal
            Dim decProdHrs As Decimal
            Dim oTaskRow As Object
            Dim oColumn As JobRowColumn
            Dim decUnplannedHours As Decimal
            Dim bHasAdminTasks As Boolean
            Dim nAdminTasks As Integer
            Dim nProductiveTasks As Integer

            oColumn = oJobRow.TaskPanel
            nAdminTasks = 0
            nProductiveTasks = 0

            PBFunc.UpdateJobRowStatus(oJobRow, cConverter.ToDate(oJobRow.Title("DateOut").Text))

            lJobID = oJobRow.ID
            ' Administrative tasks come first, then tasks follow ST.Pos, which sets the order of
            ' the task elements in each panel.
            dtTasks = Job.GetTaskValues(lJobID, False, True, "D.IsAdministrative DESC,ST.Pos") 

            'Add unplanned hours to task panel
            oJobRow.TaskPanel.ClearAll()
            oJobRow.TaskPanel2.ClearAll()

            ' BoardCharged hours are summed separately for admin and productive tasks. Only tasks
            ' with UnplannedHours above zero become task elements and are counted.
            For Each oTaskRow In dtTasks.Rows 
                decUnplannedHours = cConverter.ToDec(oTaskRow.Item("UnplannedHours"))
                bAdmin = cConverter.ToBool(oTaskRow.Item("IsAdministrative"))

                If bAdmin Then
                    bHasAdminTasks = True
                    decAdminHrs = decAdminHrs + cConverter.ToDec(oTaskRow.Item("BoardCharged"))
                Else
                    decProdHrs = decProdHrs + cConverter.ToDec(oTaskRow.Item("BoardCharged"))
                End If

                If decUnplannedHours > 0 Then
                    ' Admin tasks go to TaskPanel and productive tasks to TaskPanel2.
                    oColumn = IIf(bAdmin, oJobRow.TaskPanel, oJobRow.TaskPanel2) 
                    oColumn.AddTask(PBFunc.CreateTaskElementManually(0, cConverter.ToLng(oTaskRow.Item("TaskID")), cConverter.ToLng(oTaskRow.Item("SubTaskID")), lJobID, _
                                            decUnplannedHours, decUnplannedHours, 0, False, decUnplannedHours, "", _
                                            PBFunc.GetTaskColor("", 0, cConverter.ToStr(oTaskRow.Item("Color"))), bAdmin))

                    If bAdmin Then nAdminTasks += 1 Else nProductiveTasks += 1
                End If
            Next

            'Set the status of the job row:
            ' If there are no Admin tasks of an Admin job, then there are no unplanned tasks. 
            ' If there are alloocated Admin hours but no tasks, then the tasks have been moved to a production day.
            ' If there are no Productive tasks, then there are no unplanned tasks.
            ' If there are allocated Productive hours but no tasks, then the tasks have been moved to a production day.
            oJobRow.TaskPanel.Text = ""
            oJobRow.TaskPanel2.Text = ""
            ' When the job has admin tasks, the productive status goes in TaskPanel2 next to the
            ' admin status. Otherwise it goes in TaskPanel. For example, admin tasks with no
            ' unplanned hours but 3 charged hours read "Admin tasks allocated".
            If bHasAdminTasks Then
                If nAdminTasks = 0 And decAdminHrs > 0 Then 
                    oJobRow.TaskPanel.Text = Translate("Admin tasks allocated")
                ElseIf nAdminTasks = 0 Then 
                    oJobRow.TaskPanel.Text = Translate("No admin tasks")
                End If

                oColumn = oJobRow.TaskPanel2
            Else
                oColumn = oJobRow.TaskPanel
            End If

            ' A status message appears only when no productive task element was added. It depends
            ' on whether any productive hours were charged.
            If nProductiveTasks = 0 And decProdHrs > 0 Then 
                oColumn.Text = Translate("Productive tasks allocated")
            ElseIf nProductiveTasks = 0 Then 
                oColumn.Text = Translate("No productive tasks")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates only the date-based status of a row and leaves its task panels as they are.
    ''' </summary>
    Public Sub RefreshJobRowStatus(Optional ByRef oJobRow As JobRow = Nothing, Optional ByVal lJobID As Long = 0)
        If oJobRow Is Nothing Then oJobRow = JobBoard.RowByID(lJobID)

        If oJobRow IsNot Nothing Then
            PBFunc.UpdateJobRowStatus(oJobRow, cConverter.ToDate(oJobRow.Title("DateOut").Text))
        End If
    End Sub

    ''' <summary>
    ''' For example, page 3 of 45 jobs reads "41 - 45 (45)", with First and Back enabled and Next
    ''' and Last disabled.
    ''' </summary>
    Private Sub RefreshPagesPanel()
        lblPos.Text = StartRow & " - " & EndRow & " (" & JobCount & ")"

        butFirst.Enabled = (PageNum > 1)
        butBack.Enabled = (PageNum > 1)
        butNext.Enabled = (PageNum < PageCount)
        butLast.Enabled = (PageNum < PageCount)
    End Sub

    ''' <summary>
    ''' Hides the board and pager and embeds the overview form in panOverview. TopLevel must be
    ''' False before a form can be added as a child control. The back button shows only when the
    ''' overview was opened from this board.
    ''' </summary>
    Public Sub ShowJobOverview(ByVal lJobID As Long, Optional ByVal bCalledFromOutside As Boolean = True)
        JobBoard.Visible = False
        panPages.Visible = False
        panOverview.Visible = True

        With fBoardJobOverview
            .TopLevel = False
            .Dock = DockStyle.Fill
            Me.panOverview.Controls.Add(fBoardJobOverview)

            AddHandler .FormClosed, AddressOf OverviewClosed
            .butBack.Visible = Not bCalledFromOutside 
            .Show()
            .JobID = lJobID
        End With
    End Sub
#End Region

#Region "'BOARD'"
    Private Sub JobBoard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles JobBoard.Load
    End Sub

    ''' <summary>
    ''' Clicking a new column sorts it ascending, and clicking the same column again flips the
    ''' direction. Either way the board returns to page 1. TaskBreakdown has no sort.
    ''' </summary>
    Private Sub JobBoard_Header_TitleClick(ByVal SourceHeaderLabel As System.Windows.Forms.Label, ByVal e As System.EventArgs, _
        Optional ByVal bReloadBoard As Boolean = True) Handles JobBoard.Header_TitleClick

        Select Case SourceHeaderLabel.Name
            Case "TaskBreakdown"  
            Case Else
                If SortedField = SourceHeaderLabel.Name Then
                    SortedDescending = Not SortedDescending
                Else
                    SortedDescending = False
                End If
                SortedField = SourceHeaderLabel.Name

                JobBoard.SortLabel(SourceHeaderLabel, SortedDescending)

                If SortedDescending Then
                    SQLOrderBy = SortedField & " DESC"
                Else
                    SQLOrderBy = SortedField & " ASC"
                End If

                PageNum = 1
                If bReloadBoard Then RefreshJobBoard()
        End Select

    End Sub

    Private Sub JobBoard_Row_DoubleClick(ByVal SourceJobRow As PPControls.JobRow, ByVal e As System.EventArgs) Handles JobBoard.Row_DoubleClick
    End Sub

    ''' <summary>
    ''' Highlights this job's tasks on the main board and shows its details.
    ''' </summary>
    Private Sub JobBoard_Row_MouseDown(ByVal SourceJobRow As PPControls.JobRow, ByVal e As System.EventArgs) Handles JobBoard.Row_MouseDown
        'Highlight the tasks on the Board
        PB.HighlightJobTasks(SourceJobRow.ID)

        fBoard.ShowJobInfo(SourceJobRow.ID, True)
    End Sub

    ''' <summary>
    ''' Each cell title does its own action: JobNum opens the job, the date cells move the main
    ''' board to that date, and Overview opens the embedded overview.
    ''' </summary>
    Private Sub JobBoard_Row_TitleClick(ByVal SourceLabel As System.Windows.Forms.Label, ByVal SourceJobRow As PPControls.JobRow, ByVal e As System.EventArgs) Handles JobBoard.Row_TitleClick
        With SourceLabel
            Select Case .Name
                Case "JobNum" 
                    mForms.OpenJobForm(SourceJobRow.ID)
                Case "DateIn" 
                    ' IsDate guards the conversion. DateIn passes False and DateOut passes True to
                    ' SetDate.
                    If IsDate(.Text) Then 
                        fBoard.SetDate(cConverter.ToDate(.Text), False) 
                    End If
                Case "DateOut" 
                    If IsDate(.Text) Then 
                        fBoard.SetDate(cConverter.ToDate(.Text), True) 
                    End If
                Case "Overview" 
                    ShowJobOverview(SourceJobRow.ID, False)
            End Select
        End With
    End Sub

    Private Sub JobBoard_Task_MouseEnter(ByVal SourceTaskElement As PPControls.TaskElement, ByVal e As System.EventArgs) Handles JobBoard.Task_MouseEnter
        'Highlight the legend item
        fBoard.Legend.HighlightItem(SourceTaskElement.TaskID)
    End Sub

    Private Sub JobBoard_Task_MouseLeave(ByVal SourceTaskElement As PPControls.TaskElement, ByVal e As System.EventArgs) Handles JobBoard.Task_MouseLeave
        'Unhighlight the legend item
        fBoard.Legend.HighlightItem(0)
    End Sub

    Private Sub JobBoard_Task_MouseUp(ByVal SourceTaskElement As PPControls.TaskElement, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JobBoard.Task_MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a right-click opens the menu for an unplanned task.
            PB.ShowUnplannedTaskMenu(JobBoard, SourceTaskElement)
        End If
    End Sub

    Private Sub butFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFirst.Click
        LoadJobs(1)
    End Sub

    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click
        ' butBack and butNext depend on LoadJobs clamping the page number, and on
        ' RefreshPagesPanel disabling the buttons at either end.
        LoadJobs(PageNum - 1)
    End Sub

    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click
        LoadJobs(PageNum + 1)
    End Sub

    Private Sub butLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLast.Click
        LoadJobs(PageCount)
    End Sub

    ''' <summary>
    ''' Removes the embedded overview and restores the board and pager that ShowJobOverview hid.
    ''' </summary>
    Private Sub OverviewClosed()
        panOverview.Controls.Clear()
        panOverview.Visible = False
        panPages.Visible = True
        JobBoard.Visible = True
    End Sub
#End Region

End Class
