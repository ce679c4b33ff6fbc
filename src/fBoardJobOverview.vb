' Shows one job's planned tasks as rows on a board control, with the job's number, out date,
' customer and vehicle in a header. Setting JobID stores the id in the shared PB.OverviewJobID and
' calls RefreshCurrentView. RefreshCurrentView reads the job into JobData, fills the labels,
' fetches the tasks ordered by SQLOrderBy and rebuilds the rows through LoadTasks. Clicking a
' column title changes the sort field and direction, rebuilds SQLOrderBy and refreshes the view.
' Closing the form sets PB.OverviewJobID back to 0.
Imports PPControls
Imports XsysConverter

Public Class fBoardJobOverview
    Dim TasksTable As DataTable
    Dim TaskCount As Integer

    Dim SortedField As String
    Dim SortedDescending As Boolean
    ''' <summary>
    ''' The default matches the ascending DateEntry case, with Pos breaking ties, so a refresh
    ''' before any title click is already ordered by date.
    ''' </summary>
    Dim SQLOrderBy As String = "B.DateEntry ASC,B.Pos ASC"

    Dim JobData As New Dictionary(Of String, String)

    Private Sub fBoardJobOverview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Loading = True
        DoTranslation(Me)
        Loading = False

        With JobBoard
            .BackColor = Color.White
            .DefaultRowHeight = 35
            .AddTitle("DateEntry", "Date / Time", 220, True)
            .AddTitle("Status", "", 30, False)
            .AddTitle("Task", "TaskName", 120)
            .AddTitle("Department", "Department", 120)
            .AddTitle("Employee", "Employee", 150)
            .AddTitle("Recording", "", 30)
            .AddTitle("Notes", "Notes", 120)
        End With

        ' Clearing SortedField makes the simulated click count as a first click, which gives
        ' ascending order. Passing False only marks the label and sets SQLOrderBy, with no query,
        ' since no job is set yet.
        SortedField = ""
        JobBoard_Header_TitleClick(JobBoard.Titles(1), Nothing, False)

        ' When the back button is hidden, panInfo takes its place. Otherwise panInfo sits to the
        ' right of the button with the same gap as the button's left margin.
        If butBack.Visible = False Then
            panInfo.Left = butBack.Left
        Else
            panInfo.Left = butBack.Right + butBack.Left
        End If

    End Sub

    Private Sub fBoardJobOverview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cleared so the shared id no longer names this job once the form is gone.
        PB.OverviewJobID = 0
        JobBoard.ClearRows()
    End Sub

    Private Sub fBoardJobOverview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed after closing and a collection is forced.
        Me.Dispose()
        GC.Collect()
    End Sub

    Public Property JobID As Long
        Get
            Return PB.OverviewJobID
        End Get
        Set(value As Long)
            PB.OverviewJobID = value
            ' Every assignment triggers a full reload, even when the value is unchanged.
            RefreshCurrentView()
        End Set
    End Property

    Public Sub RefreshCurrentView()
        Me.Cursor = Cursors.WaitCursor

        Dim rsJob As DataTable = DBM.OpenTable("*", "Jobs", "ID=" & PB.OverviewJobID)
        JobData = DictionaryFromRSRow(rsJob, 0)

        lnkJobNum.Text = XsysConverter.cConverter.ToStr(JobData("JobNum"))
        lblDateOut.Text = XsysConverter.cConverter.ToDateStr(JobData("DateOut"), "dd MMM yyyy")
        lblCustomer.Text = XsysConverter.cConverter.ToStr(JobData("Customer"))
        lblVehicle.Text = Trim(XsysConverter.cConverter.ToStr(JobData("Vehicle")) & " " & XsysConverter.cConverter.ToStr(JobData("Model")))

        ' When the id is not positive, TasksTable keeps whatever it held before.
        If PB.OverviewJobID > 0 Then TasksTable = Job.GetPlannedTasks(PB.OverviewJobID, SQLOrderBy)

        TaskCount = TasksTable.Rows.Count

        If TaskCount > 0 Then
            LoadTasks()
        Else
            JobBoard.ClearRows()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LoadTasks()
        ' Any failing statement is skipped and execution continues, so the loop goes on past a bad
        ' row.
        On Error Resume Next

        ' The panel stays hidden while rows are rebuilt. It is shown again and scrolled to the
        ' rows at the end.
        JobBoard.PanelBoard.Visible = False

        With JobBoard
            .ClearRows()

            For Each Row As DataRow In TasksTable.Rows
                Dim TaskID = CLng(Row("ID"))
                Dim dtDate As Date = XsysConverter.cConverter.ToDate(Row("DateEntry"))
                Dim TaskName = XsysConverter.cConverter.ToStr(Row("Task"))

                Dim dateDay = XsysConverter.cConverter.ToDateStr(dtDate, "dddd, dd MMM yyyy")
                Dim Time = XsysConverter.cConverter.ToDateStr(Row("Time"), "h:mm tt")
                Dim Dept = XsysConverter.cConverter.ToStr(Row("Department"))
                Dim Emp = XsysConverter.cConverter.ToStr(Row("Employee"))
                Dim Notes = XsysConverter.cConverter.ToStr(Row("Notes"))
                Dim Record As Boolean
                ' Only the exact text "Y" marks a task as recording.
                If XsysConverter.cConverter.ToStr(Row("Recording")) = "Y" Then Record = True Else Record = False

                ' Every row gets the same job out date from JobData alongside its own task values.
                Dim [REM] As JobRow = PBFunc.CreateJobOverviewRow(TaskID, TaskName, dateDay, JobData("DateOut"), Time, Dept, Emp, Record, Notes)
                [REM].TaskPanel.DayDate = dtDate

                Dim tasks As New TaskElement
                tasks = PBFunc.CreateTaskElement(TaskID, Row)
                tasks.Text1 = ""
                ' Text1 is blanked and Text2 carries the expected hours. The "Overview" tag marks
                ' elements created by this form.
                tasks.Text2 = cConverter.ToDbl(Row("ExpectedHours"))
                tasks.Tag = "Overview"

                [REM].TaskPanel.AddTask(tasks)
                .AddRow([REM])
            Next

            .ResizeAll()
        End With

        JobBoard.PanelBoard.Visible = True
        JobBoard.PanelBoard.ScrollControlIntoView(JobBoard.PanelRows)

    End Sub

    Private Sub lnkJobNum_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkJobNum.LinkClicked
        ' The view is reloaded only when the details dialog reports True.
        If PB.OpenJobDetails(PB.OverviewJobID, JobStartupTab.Details) = True Then
            RefreshCurrentView()
        End If
    End Sub

    Private Sub JobBoard_Load(sender As Object, e As EventArgs) Handles JobBoard.Load

    End Sub

    Private Sub JobBoard_Header_TitleClick(SourceHeaderLabel As Label, e As EventArgs, Optional bReloadBoard As Boolean = True) Handles JobBoard.Header_TitleClick

        Select Case SourceHeaderLabel.Name
            ' Titles named "" or "Time" are not sortable, so the click leaves the order untouched.
            Case "", "Time"
            Case Else
                ' A second click on the same ascending field flips it to descending. For example,
                ' Employee gives "Employee ASC", then "Employee DESC", then "Employee ASC" again.
                ' Clicking a different field always starts ascending.
                If SortedField = SourceHeaderLabel.Name And Not SortedDescending Then
                    SortedDescending = True
                Else
                    SortedDescending = False
                End If
                SortedField = SourceHeaderLabel.Name
                JobBoard.SortLabel(SourceHeaderLabel, SortedDescending)

                If SortedDescending Then
                    ' DateEntry uses Pos as a tiebreaker in the same direction. Other fields put
                    ' the title name straight into the ORDER BY text.
                    If SortedField = "DateEntry" Then
                        SQLOrderBy = "B.DateEntry DESC,B.Pos DESC"
                    Else
                        SQLOrderBy = SortedField & " DESC"
                    End If
                Else
                    If SortedField = "DateEntry" Then
                        SQLOrderBy = "B.DateEntry ASC,B.Pos ASC"
                    Else
                        SQLOrderBy = SortedField & " ASC"
                    End If
                End If

                If bReloadBoard Then RefreshCurrentView()
        End Select

    End Sub

    Private Sub JobBoard_Task_MouseUp(SourceTaskElement As TaskElement, e As System.EventArgs) Handles JobBoard.Task_MouseUp
        PB.HighlightTask(SourceTaskElement.ID, SourceTaskElement)
    End Sub

    Private Sub JobBoard_Row_TitleClick(SourceLabel As Label, SourceJobRow As JobRow, e As EventArgs) Handles JobBoard.Row_TitleClick

        Select Case SourceLabel.Name
            ' Only date cells act. Text that parses as a date moves the main board to that day and
            ' highlights this job's tasks there.
            Case "DateEntry"
                If IsDate(SourceLabel.Text) Then
                    fBoard.SetDate(XsysConverter.cConverter.ToDate(SourceLabel.Text, "yyyy-MM-dd"))
                    PB.HighlightJobTasks(PB.OverviewJobID)
                End If
        End Select

    End Sub

    Private Sub butBack_Click(sender As Object, e As EventArgs) Handles butBack.Click
        Me.Close()
    End Sub


End Class
