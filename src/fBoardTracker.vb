' Shows a paged tracker board of jobs, read from Jobs left-joined to EventStatus, filtered by a
' WHERE clause and ordered by the clicked header column. RefreshJobBoard re-queries the whole
' result and works out the page count. LoadJobs then builds rows for the current page,
' RefreshJobRow sets each row's status and event icons, and RefreshPagesPanel updates the position
' label and the navigation buttons. JobsTable, JobCount, PageCount, PageNum, StartRow and EndRow
' are shared by these steps, so a filter or sort change must go through RefreshJobBoard before
' paging. Clicking a row's Overview cell swaps the board for an embedded overview form, and
' OverviewClosed restores the board when that form closes.
Imports PPControls
Imports XsysConverter

Public Class fBoardTracker
    ''' <summary>
    ''' Holds the full query result; LoadJobs only indexes into it, so it is stale until
    ''' RefreshJobBoard runs again.
    ''' </summary>
    Private JobsTable As DataTable
    Private JobCount As Integer
    Private PageCount As Integer
    Private PageNum As Integer
    ''' <summary>
    ''' StartRow and EndRow are inclusive 1-based positions within JobsTable, and all four paging
    ''' values are zero when the query returns nothing.
    ''' </summary>
    Private StartRow As Integer
    Private EndRow As Integer

    Private SortedField As String
    Private SortedDescending As Boolean
    Private SQLWhere As String
    ''' <summary>
    ''' Always "(1=1)", so extra criteria can be appended with " AND " whether or not any exist.
    ''' </summary>
    Private SQLWhereFixed As String
    Private SQLOrderBy As String

    Private UserAccess As String
    ''' <summary>
    ''' Each event cell shows the normal image when its EventStatus flag is true and the faded one
    ''' when it is false.
    ''' </summary>
    Private oTick As Image = My.Resources.Resources.tick
    Private oSMS As Image = My.Resources.Resources.sms
    Private oEmail As Image = My.Resources.Resources.email
    Private oTickFaded As Image = My.Resources.Resources.tick_faded
    Private oSMSFaded As Image = My.Resources.Resources.sms_faded
    Private oEmailFaded As Image = My.Resources.Resources.email_faded

#Region "TO INITIALISE"
    Private Sub fBoardJobs_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        GC.Collect()
    End Sub
    Private Sub fBoardJobs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Rows are cleared before the form goes away; the FormClosed handler then disposes the
        ' form.
        JobBoard.ClearRows()
    End Sub

    Private Sub fBoardJobs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Loading is set only for the duration of the translation pass.
        Loading = True
        DoTranslation(Me)
        Loading = False

        UserAccess = UA.Planning
        panOverview.Visible = False
        panOverview.Dock = DockStyle.Fill

        ' Setup the job board
        With JobBoard
            .Dock = DockStyle.Fill
            .BackColor = Color.White
            .DefaultRowHeight = 35
            .AddTitle("JobNum", Translate("Job #"), 60, True, "")
            .AddTitle("DateIn", Translate("Date In"), 75, True, "")
            .AddTitle("IsIn", Translate("In"), 30, True, "")
            .AddTitle("DateOut", Translate("Date Out"), 75, True, "")
            .AddTitle("Vehicle", Translate("Vehicle"), 210, True, "")
            .AddTitle("Colour", Translate("Colour"), 75, True, "")
            .AddTitle("Rego", Translate("Rego"), 55, True, "")
            .AddTitle("LoanCar", Translate("LC"), 30, True, Translate("Loan Car"))
            .AddTitle("Status", "", 30, False, "")
            .AddTitle("Overview", "", 50, False, "")
            .AddTitle("TrackMyCarSMS", Translate("TrackMyCar"), 110, True, "")
            .AddTitle("Start", Translate("Start"), 110, True, "")
            .AddTitle("Repair", Translate("Repair"), 110, True, "")
            .AddTitle("Refinish", Translate("Refinish"), 110, True, "")
            .AddTitle("Pickup", Translate("Pickup"), 110, True, "")
        End With

        ' SortedField is preset before a header click is simulated without reloading. If the
        ' label's name is DateIn, the toggle gives a descending order; nothing is queried until
        ' UpdateSQLWhere or RefreshJobBoard runs.
        SortedField = "DateIn"
        JobBoard_Header_TitleClick(JobBoard.Titles(2), Nothing, False)
        PageNum = 1
    End Sub

    ''' <summary>
    ''' Example: sWhere "IsIn=1" gives "(1=1) AND IsIn=1", and an empty sWhere leaves just "(1=1)".
    ''' A supplied sOrderField replaces SQLOrderBy but leaves SortedField and SortedDescending
    ''' unchanged, so the next header click toggles against the earlier state.
    ''' </summary>
    Public Sub UpdateSQLWhere(sWhere As String, Optional sOrderField As String = "", Optional bDescending As Boolean = True)
        SQLWhereFixed = "(1=1)"
        SQLWhere = SQLWhereFixed
        If sWhere <> "" Then SQLWhere = SQLWhereFixed & " AND " & sWhere

        If sOrderField <> "" Then
            SQLOrderBy = sOrderField & " " & IIf(bDescending = True, "DESC", "ASC")
            JobBoard.SortLabel(JobBoard.GetLabelByKey(sOrderField), bDescending)
        End If

        ' An open overview is closed first so the board is visible again when it reloads.
        If PB.OverviewJobID > 0 Then fBoardJobOverview.Close()
        RefreshJobBoard()
    End Sub

    Public Sub RefreshJobBoard()
        JobsTable = DBM.OpenTable("Jobs.*", "Jobs LEFT JOIN EventStatus ON EventStatus.JobID=Jobs.ID", SQLWhere, SQLOrderBy)

        ' A limit below 1 is written back into the settings as 20, which keeps the divisions below
        ' from dividing by zero.
        If PB.Settings.JobDisplayLimit < 1 Then PB.Settings.JobDisplayLimit = 20
        JobCount = JobsTable.Rows.Count
        If JobCount > 0 Then
            ' Ceiling division: 45 jobs at 20 per page gives 2.25, which differs from its
            ' truncation 2, so there are 3 pages; 40 jobs gives exactly 2.
            If Math.Truncate(JobCount / PB.Settings.JobDisplayLimit) <> JobCount / PB.Settings.JobDisplayLimit Then
                PageCount = CInt(Math.Truncate(JobCount / PB.Settings.JobDisplayLimit) + 1)
            Else
                PageCount = CInt(JobCount / PB.Settings.JobDisplayLimit)
            End If

            ' LoadJobs clamps PageNum to the new PageCount, so a filter that shrinks the result
            ' lands on the last valid page.
            LoadJobs(PageNum)
        Else
            ' With no jobs, the panel shows "0 - 0 (0)" and every navigation button is disabled.
            PageCount = 0
            PageNum = 0
            StartRow = 0
            EndRow = 0

            JobBoard.ClearRows()
            RefreshPagesPanel()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads status and icons for the rows already shown, without re-querying Jobs or changing
    ''' the page.
    ''' </summary>
    Public Sub RefreshCurrentView()
        Cursor = Cursors.WaitCursor
        For Each oJobRow As JobRow In JobBoard.Rows
            RefreshJobRow(oJobRow)
        Next
        RefreshPagesPanel()
        Cursor = Cursors.Default
    End Sub

    Private Sub LoadJobs(iPage As Integer)
        Cursor = Cursors.WaitCursor
        ' The board is hidden while rows are rebuilt and shown again once icons and paging are
        ' updated.
        JobBoard.PanelBoard.Visible = False

        ' Page 0 maps to 1 and anything above PageCount maps to PageCount. Example: limit 20, 45
        ' jobs, page 3 gives StartRow 41 and EndRow 60, which is cut back to 45.
        PageNum = IIf(iPage = 0, 1, iPage)
        PageNum = IIf(PageNum > PageCount, PageCount, PageNum)
        StartRow = ((PageNum - 1) * PB.Settings.JobDisplayLimit) + 1
        EndRow = StartRow + PB.Settings.JobDisplayLimit - 1
        If EndRow > JobCount Then EndRow = JobCount

        Dim dr As DataRow
        Dim iCount As Integer
        Dim lID As Long
        Dim sJobNum, sDateIn, sDateOut, sVehicle, sColour, sRego As String
        Dim bIsIn, bLoanCar As Boolean
        Dim oJobRow As JobRow
        With JobBoard
            .ClearRows()

            'Load all jobs to display
            For iCount = StartRow To EndRow
                dr = Nothing
                ' iCount is 1-based, and DataTable rows are 0-based.
                dr = JobsTable.Rows(iCount - 1)

                If Not dr Is Nothing Then
                    lID = CLng(dr.Item("ID"))
                    sJobNum = cConverter.ToStr(dr.Item("JobNum"))
                    sDateIn = cConverter.ToStr(dr.Item("DateIn"))
                    sDateOut = cConverter.ToStr(dr.Item("DateOut"))
                    ' Dates are formatted only when the raw value is non-empty, so a missing date
                    ' stays blank.
                    If sDateIn <> "" Then sDateIn = cConverter.ToDateStr(dr.Item("DateIn"), DTShort, "", Nothing)
                    If sDateOut <> "" Then sDateOut = cConverter.ToDateStr(dr.Item("DateOut"), DTShort, "", Nothing)
                    ' Trim drops the joining space when either the make or the model is empty.
                    sVehicle = Trim(cConverter.ToStr(dr.Item("Vehicle")) & " " & cConverter.ToStr(dr.Item("Model")))
                    sColour = cConverter.ToStr(dr.Item("Colour"))
                    sRego = cConverter.ToStr(dr.Item("Rego"))
                    bIsIn = cConverter.ToBool(dr.Item("IsIn"))
                    bLoanCar = cConverter.ToBool(dr.Item("LoanCar"))

                    .AddRow(PBFunc.CreateTrackerRow(lID, sJobNum, sDateIn, bIsIn, sDateOut, sVehicle, sColour, sRego, bLoanCar))
                End If
            Next

            .ResizeAll()
        End With

        ' Icons are filled only after every row is added and resized, with one EventStatus query
        ' per row.
        For Each oJobRow In JobBoard.Rows
            RefreshJobRow(oJobRow)
        Next

        RefreshPagesPanel()
        JobBoard.PanelBoard.Visible = True
        JobBoard.PanelBoard.ScrollControlIntoView(JobBoard.PanelRows)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' When no row is passed, the row is found by lJobID; a job not on the current page is ignored.
    ''' Status is updated from the DateOut cell before the query, so it refreshes even when no
    ''' EventStatus record exists.
    ''' </summary>
    Public Sub RefreshJobRow(Optional ByRef oJobRow As JobRow = Nothing, Optional lJobID As Long = 0)
        If oJobRow Is Nothing Then oJobRow = JobBoard.RowByID(CStr(lJobID))
        If oJobRow Is Nothing Then Return

        Dim dt As DataTable
        lJobID = CLng(oJobRow.ID)
        PBFunc.UpdateJobRowStatus(oJobRow, cConverter.ToDate(oJobRow.Title("DateOut").Text, ""))

        'Get the EventStatus for this job
        dt = DBM.OpenTable("*", "EventStatus", "JobID=" & lJobID, "")
        ' Without an EventStatus record the event icons keep whatever they showed before.
        If dt.Rows.Count < 1 Then Return
        Dim dr As DataRow = dt.Rows(0)
        With oJobRow
            .Title("TrackMyCarSMS").Image = IIf(cConverter.ToBool(dr.Item("TrackMyCarSMS")) = True, oSMS, oSMSFaded)
            .Title("Start").Image = IIf(cConverter.ToBool(dr.Item("Start")) = True, oTick, oTickFaded)
            ' The SentSMS and SentEmail cells are addressed by name on the row, though no header
            ' titles with those names are added in Load.
            .Title("StartSentSMS").Image = IIf(cConverter.ToBool(dr.Item("StartSentSMS")) = True, oSMS, oSMSFaded)
            .Title("StartSentEmail").Image = IIf(cConverter.ToBool(dr.Item("StartSentEmail")) = True, oEmail, oEmailFaded)
            .Title("Repair").Image = IIf(cConverter.ToBool(dr.Item("Repair")) = True, oTick, oTickFaded)
            .Title("RepairSentSMS").Image = IIf(cConverter.ToBool(dr.Item("RepairSentSMS")) = True, oSMS, oSMSFaded)
            .Title("RepairSentEmail").Image = IIf(cConverter.ToBool(dr.Item("RepairSentEmail")) = True, oEmail, oEmailFaded)
            .Title("Refinish").Image = IIf(cConverter.ToBool(dr.Item("Refinish")) = True, oTick, oTickFaded)
            .Title("RefinishSentSMS").Image = IIf(cConverter.ToBool(dr.Item("RefinishSentSMS")) = True, oSMS, oSMSFaded)
            .Title("RefinishSentEmail").Image = IIf(cConverter.ToBool(dr.Item("RefinishSentEmail")) = True, oEmail, oEmailFaded)
            .Title("Pickup").Image = IIf(cConverter.ToBool(dr.Item("Pickup")) = True, oTick, oTickFaded)
            .Title("PickupSentSMS").Image = IIf(cConverter.ToBool(dr.Item("PickupSentSMS")) = True, oSMS, oSMSFaded)
            .Title("PickupSentEmail").Image = IIf(cConverter.ToBool(dr.Item("PickupSentEmail")) = True, oEmail, oEmailFaded)
        End With
    End Sub

    ''' <summary>
    ''' Updates only the status from DateOut, with no database query.
    ''' </summary>
    Public Sub RefreshJobRowStatus(Optional ByRef oJobRow As JobRow = Nothing, Optional lJobID As Long = 0)
        If oJobRow Is Nothing Then oJobRow = JobBoard.RowByID(CStr(lJobID))
        If oJobRow Is Nothing Then Return
        PBFunc.UpdateJobRowStatus(oJobRow, cConverter.ToDate(oJobRow.Title("DateOut").Text, ""))
    End Sub

    Private Sub RefreshPagesPanel()
        With Me
            ' Example: page 3 of 45 jobs at 20 per page reads "41 - 45 (45)".
            .lblPos.Text = StartRow & " - " & EndRow & " (" & JobCount & ")"
            .butFirst.Enabled = PageNum > 1
            .butBack.Enabled = PageNum > 1
            .butNext.Enabled = PageNum < PageCount
            .butLast.Enabled = PageNum < PageCount
        End With
    End Sub

#End Region

    ''' <summary>
    ''' The overview form is embedded in panOverview while the board and pages panel are hidden. Its
    ''' Back button is shown only when it is opened from the board. JobID is set after Show.
    ''' </summary>
    Public Sub ShowJobOverview(lJobID As Long, Optional bCalledFromOutside As Boolean = True)
        JobBoard.Visible = False
        panPages.Visible = False
        panOverview.Visible = True

        With fBoardJobOverview
            ' A form must stop being top-level before it can be added to a panel's controls.
            .TopLevel = False
            .Dock = DockStyle.Fill
            panOverview.Controls.Add(fBoardJobOverview)
            AddHandler .FormClosed, AddressOf OverviewClosed
            .butBack.Visible = Not bCalledFromOutside
            .Show()
            .JobID = lJobID
        End With
    End Sub

#Region "JOBBOARD EVENTS"
    Private Sub JobBoard_Load(sender As Object, e As EventArgs) Handles JobBoard.Load
    End Sub

    Private Sub JobBoard_Header_TitleClick(SourceHeaderLabel As System.Windows.Forms.Label, e As System.EventArgs, Optional bReloadBoard As Boolean = True) Handles JobBoard.Header_TitleClick
        ' The TaskBreakdown header never changes the sort.
        If SourceHeaderLabel.Name = "TaskBreakdown" Then Exit Sub

        ' Clicking the sorted column again flips its direction, and a different column starts
        ' ascending. Either way paging restarts at page 1.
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
    End Sub
    Private Sub JobBoard_Row_DoubleClick(SourceJobRow As JobRow, e As System.EventArgs) Handles JobBoard.Row_DoubleClick
        ' The row is refreshed only when the details call returns True.
        If PB.OpenJobDetails(CLng(SourceJobRow.ID), JobStartupTab.Details) Then RefreshJobRow(SourceJobRow)
    End Sub
    Private Sub JobBoard_Row_MouseDown(SourceJobRow As JobRow, e As System.EventArgs) Handles JobBoard.Row_MouseDown
        PB.HighlightJobTasks(CLng(SourceJobRow.ID), True, False, False)
    End Sub
    Private Sub JobBoard_Row_TitleClick(SourceLabel As System.Windows.Forms.Label, SourceJobRow As JobRow, e As System.EventArgs) Handles JobBoard.Row_TitleClick
        Dim lID As Long = CLng(SourceJobRow.ID)
        With SourceLabel
            Select Case .Name
                Case "DateIn"
                    ' A cell whose text does not parse as a date is ignored; DateIn and DateOut
                    ' differ only in the second argument passed to SetDate.
                    If IsDate(.Text) Then fBoard.SetDate(cConverter.ToDate(.Text, ""), False, False, True, False)
                Case "DateOut"
                    If IsDate(.Text) Then fBoard.SetDate(cConverter.ToDate(.Text, ""), True, False, True, False)
                Case "Overview"
                    ' False makes the overview show its Back button.
                    ShowJobOverview(lID, False)
                Case "TrackMyCarSMS" : OpenAutoMsgForm("TMC_Access", lID)
                ' The SMS and email cells of one stage open the same event name.
                Case "StartSentSMS", "StartSentEmail" : OpenAutoMsgForm("Start", lID)
                Case "RepairSentSMS", "RepairSentEmail" : OpenAutoMsgForm("Repair", lID)
                Case "RefinishSentSMS", "RefinishSentEmail" : OpenAutoMsgForm("Refinish", lID)
                Case "PickupSentSMS", "PickupSentEmail" : OpenAutoMsgForm("Pickup", lID)
            End Select
        End With
    End Sub

    Private Sub OpenAutoMsgForm(sEvent As String, lJobID As Long)
        fAutoMessage.Notify(sEvent, lJobID, "")
    End Sub

    Private Sub butFirst_Click(sender As System.Object, e As System.EventArgs) Handles butFirst.Click
        LoadJobs(1)
    End Sub
    Private Sub butBack_Click(sender As System.Object, e As System.EventArgs) Handles butBack.Click
        ' The Back and Next buttons are enabled only inside the valid range, and LoadJobs clamps
        ' any page number it receives.
        LoadJobs(PageNum - 1)
    End Sub
    Private Sub butNext_Click(sender As System.Object, e As System.EventArgs) Handles butNext.Click
        LoadJobs(PageNum + 1)
    End Sub
    Private Sub butLast_Click(sender As System.Object, e As System.EventArgs) Handles butLast.Click
        LoadJobs(PageCount)
    End Sub

#End Region

#Region "OVERVIEW EVENTS"
    ''' <summary>
    ''' The embedded form is removed from the panel, and the board and pages panel are shown again.
    ''' </summary>
    Private Sub OverviewClosed()
        panOverview.Controls.Clear()
        panOverview.Visible = False
        panPages.Visible = True
        JobBoard.Visible = True
    End Sub
#End Region

End Class
