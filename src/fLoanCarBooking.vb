''' <summary>
''' A modal editor for one loan car booking. Edit loads the car list and either an existing
''' LoanCarsBoard row or caller defaults, then shows the form; butOk_Click validates, saves and
''' records the saved ID that Edit returns. The booking must be linked to a job, chosen either by ID
''' through UpdateJobDetails or from the search results grid. The Working flag stops the date and
''' time pickers from recalculating the duration while Edit fills the controls. The timestamp links
''' put a dated line at the top of their remarks box.
''' </summary>
Public Class fLoanCarBooking

    ''' <summary>
    ''' The loaded database row, keyed by column name; filled only when editing an existing record.
    ''' </summary>
    Private ItemData As New Dictionary(Of String, String)
    ''' <summary>
    ''' The values saved by butOk_Click, handed back to the caller of Edit through dReturnData.
    ''' </summary>
    Private FormData As New Dictionary(Of String, String)
    Private Working As Boolean
    Private MadeChanges As Boolean
    Private UserAccess As String
    ''' <summary>
    ''' Zero means a new booking; after a successful save it holds the saved row's ID.
    ''' </summary>
    Private ItemID As Long
    Private TaskID As Integer
    Private JobID As Integer
    ''' <summary>
    ''' Stays 0 unless a save succeeds, so a cancelled dialog makes Edit return 0.
    ''' </summary>
    Private ReturnID As Long
    Private SQLSelect, SQLFrom As String

    Private Sub fLoanCarBooking_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The shared Loading flag is raised only while the form's text is translated.
        Loading = True
        DoTranslation(Me)
        Loading = False

        Me.Icon = My.Resources.ppicon
        ' Places the job results panel directly under the search box so it drops down like a list.
        panJobResults.Location = New Point(txtJobSearch.Left, txtJobSearch.Bottom)
    End Sub

    Private Sub fLoanCarBookingDetails_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Edit still reads ReturnID and FormData after ShowDialog returns; Dispose frees the
        ' window, not these fields.
        Me.Dispose()
    End Sub

    Public Function Edit(lItemID As Int64, ByRef fOwner As Form, Optional dDefaultData As Dictionary(Of String, String) = Nothing, Optional ByRef dReturnData As Dictionary(Of String, String) = Nothing) As Int64
        ' Any runtime error inside Edit moves on to the next statement, so the dialog is still
        ' shown with whatever loaded.
        On Error Resume Next
        Dim dt As DataTable

        UserAccess = UA.LoanCars

        'now set the form as working so control events don't act while we are adding data
        Working = True

        'save the data as to the global variable
        ItemID = lItemID
        ' Replaced with an empty dictionary so the new-record branch can call ContainsKey without
        ' a null check.
        If dDefaultData Is Nothing Then dDefaultData = New Dictionary(Of String, String)

        'load the cars
        dt = DBM.OpenTable("ID,MakeModel+' '+BuildYear+' '+Rego [Car]", "LoanCars", "IsDeleted=0 AND IsInactive=0", "MakeModel,BuildYear,Rego")
        ' Only active, undeleted cars are listed, each labelled "make/model year rego" with its ID
        ' as the value.
        FillList(lstLoanCar, dt, "Car", "ID", False)

        'load the record
        If ItemID > 0 Then
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "LoanCarsBoard", "ID=" & ItemID, ""), 0, Nothing)
            LoadFormData(Me, ItemData, "LoanCarsBoard")
            TaskID = CInt(cConverter.ToLng(ItemData("TaskID")))
            JobID = CInt(cConverter.ToLng(ItemData("JobID")))
            dtTimePickup.Value = CDate(ItemData("DateTimePickup"))
            dtTimeReturn.Value = CDate(ItemData("DateTimeReturn"))
            ' Fills the job labels from JobID and may reset JobID to 0 if that job is no longer
            ' found.
            UpdateJobDetails(JobID)

            'general info
            lblEdit.Text = Translate("Database ID:") & " " & ItemID
        Else
            LoadFormData(Me, dDefaultData, "LoanCarsBoard")
            If dDefaultData.ContainsKey("TaskID") Then TaskID = dDefaultData("TaskID")
            lblEdit.Text = Translate("New record")
        End If

        Working = False
        ' Called after Working is cleared, because the guard inside would otherwise skip it.
        UpdateDurationDisplay()

        ' Blocks until the form closes; ReturnID and FormData are read only after that.
        Me.ShowDialog(fOwner)
        Edit = ReturnID
        ' The caller's dictionary is replaced only when one was passed in.
        If Not dReturnData Is Nothing Then dReturnData = FormData
    End Function

    Private Sub UpdateDurationDisplay()
        If Working Then Exit Sub
        ' For a same-day booking the label shows hours from the time pickers, rounded to two
        ' places (09:00 to 13:30 gives 4.5 hrs); otherwise it shows a count of days.
        If (dtDatePickup.Value = dtDateReturn.Value) Then
            lblDays.Text = Math.Round(TimeDifference(dtTimePickup.Value, dtTimeReturn.Value, True).TotalHours, 2) & " " & Translate("hrs")
        Else
            lblDays.Text = GetTotalDaysInRange(dtDatePickup.Value, dtDateReturn.Value, True) & " " & Translate("days")
        End If
    End Sub

    ''' <summary>
    ''' Has two modes: with a job ID it fills the job labels directly; with none it searches on the
    ''' text box and shows the results grid.
    ''' </summary>
    Private Sub UpdateJobDetails(Optional lJobID As Int64 = 0)
        Dim drJob As DataRow = Nothing
        Dim dt As DataTable

        'is the client updating from a specific job ID?
        If lJobID > 0 Then

            dt = DBM.OpenTable("ID,JobNum,Customer,DateIn,DateOut", "Jobs", "ID='" & lJobID & "'", "")
            drJob = DBM.SelectFirstRow(dt, "", "")
            If Not drJob Is Nothing Then
                txtJobSearch.Text = cConverter.ToStr(drJob("JobNum"))
                lblCustomer.Text = cConverter.ToStr(drJob("Customer"))
                lblJobInOut.Text = Translate("In") & "  " & cConverter.ToDateStr(drJob("DateIn"), DTShort, "", "") & "   " & Translate("Out") & "  " & cConverter.ToDateStr(drJob("DateOut"), DTShort, "", "")
                JobID = CInt(cConverter.ToLng(drJob("ID")))
            Else
                ' Clearing JobID makes butOk_Click refuse to save until a valid job is picked.
                JobID = 0
                lblCustomer.Text = ""
                lblJobInOut.Text = ""
            End If
            Exit Sub
        End If

        'from the job search box
        Dim sSQL As String = GetJobSearchQuery("Any Field", txtJobSearch.Text, Nothing, Nothing, "")
        dt = DBM.OpenTable("ID,JobNum,Customer,DateIn,DateOut", "Jobs", sSQL, "JobNum")
        LoadDataGrid(grdJobs, dt, True, -1, SortOrder.Ascending, "", Nothing, True, False)
        If dt.Rows.Count > 0 Then
            HideColumns(grdJobs, "JobNum,Customer")
            FormatColumn(grdJobs.Columns("JobNum"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, "--")
            FormatColumn(grdJobs.Columns("Customer"), -1, "NONE", DataGridViewContentAlignment.NotSet, -1, "--")
        End If
        ' The panel opens even when the search returns no rows.
        panJobResults.Visible = True

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        MadeChanges = False
        Me.Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        ' Checks run in order: a car must be chosen, then a job linked, then the schedule check;
        ' the first failure stops the save.
        If Not ValidEntry(lstLoanCar, Translate("Loan Car"), False, False, 0D, -1D, True) Then Exit Sub
        If JobID <= 0 Then
            Msg(Translate("This booking must be linked to a job"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

        Dim dtIn As Date = JoinDateTime(dtDatePickup.Value, dtTimePickup.Value, False)
        Dim dtOut As Date = JoinDateTime(dtDateReturn.Value, dtTimeReturn.Value, False)
        ' The value member set by FillList is the LoanCars ID.
        Dim lLoanCarID As Long = lstLoanCar.SelectedValue

        'check the job in schedule for crossing
        If Not LCB.ValidateSchedule(lLoanCarID, TaskID, dtIn, dtOut, ItemID, 2.0, True) Then Exit Sub

        'get all form data
        FormData = New Dictionary(Of String, String)
        DictionaryFromControls(Me, FormData, "LoanCarsBoard", True, True)
        ' Job, task and the combined date-times are not read from the controls, so they are set
        ' here over the collected values.
        FormData("JobID") = JobID
        FormData("TaskID") = TaskID
        ' Stored as sortable "yyyy-MM-dd HH:mm:ss" strings built from the joined date and time
        ' pickers.
        FormData("DateTimePickup") = cConverter.ToDateStr(dtIn, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        FormData("DateTimeReturn") = cConverter.ToDateStr(dtOut, "yyyy-MM-dd HH:mm:ss", "", Nothing)

        'save
        Dim lSavedID As Long = DBM.UpdateRSRow("ID=" & ItemID, "LoanCarsBoard", FormData, False, True)

        'return and close
        If lSavedID > 0 Then
            ItemID = lSavedID
            ReturnID = ItemID
            FormData("ID") = ReturnID
            Me.Close()
        End If
    End Sub

    Private Sub dtDate_ValueChanged(sender As Object, e As EventArgs) Handles dtDatePickup.ValueChanged, dtDateReturn.ValueChanged
        UpdateDurationDisplay()
    End Sub

    Private Sub dtTime_ValueChanged(sender As Object, e As EventArgs) Handles dtTimePickup.ValueChanged, dtTimeReturn.ValueChanged
        UpdateDurationDisplay()
    End Sub

    Private Sub txtJobSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJobSearch.KeyDown
        ' Enter runs the same search as the Find button; the event args are not used there.
        If e.KeyCode = Keys.Return Then butFind_Click(sender, Nothing)
    End Sub

    Private Sub butFind_Click(sender As Object, e As EventArgs) Handles butFind.Click
        UpdateJobDetails()
    End Sub

    Private Sub grdJobs_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdJobs.CellContentClick
        ' A negative row index is a header click, which carries no job ID.
        If e.RowIndex < 0 Then Exit Sub
        UpdateJobDetails(cConverter.ToLng(grdJobs.Rows(e.RowIndex).Cells("ID").Value))
        panJobResults.Visible = False
    End Sub

    Private Sub lblStatsClickToClose_Click(sender As Object, e As EventArgs) Handles lblStatsClickToClose.Click
        panJobResults.Visible = False
    End Sub

    Private Sub lnkInsertDTOut_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInsertDTOut.LinkClicked
        Dim s As String = cConverter.ToDateStr(Now, "ddd " & DTShort2 & " h:mm tt", "", Nothing)
        With txtOutRemarks
            ' The new stamp goes on top; existing text follows after a blank line and a "---"
            ' line, so "abc" becomes the stamp, an empty line, "---", then "abc".
            .Text = s & vbNewLine & IIf(.Text <> "", vbNewLine & "---" & vbNewLine & .Text, "")
            ' Puts the caret at the start of the line just after the stamp, ready for typing.
            .SelectionStart = Len(s & vbNewLine)
            .SelectionLength = 0
            .Focus()
        End With
    End Sub

    Private Sub lnkInsertDTIn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInsertDTIn.LinkClicked
        Dim s As String = cConverter.ToDateStr(Now, "ddd " & DTShort2 & " h:mm tt", "", Nothing)
        With txtInRemarks
            .Text = s & vbNewLine & IIf(.Text <> "", vbNewLine & "---" & vbNewLine & .Text, "")
            .SelectionStart = Len(s & vbNewLine)
            .SelectionLength = 0
            .Focus()
        End With
    End Sub

    Private Sub lnkInsertDTCustomer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInsertDTCustomer.LinkClicked
        Dim s As String = cConverter.ToDateStr(Now, "ddd " & DTShort2 & " h:mm tt", "", Nothing)
        With txtNotes
            .Text = s & vbNewLine & IIf(.Text <> "", vbNewLine & "---" & vbNewLine & .Text, "")
            .SelectionStart = Len(s & vbNewLine)
            .SelectionLength = 0
            .Focus()
        End With
    End Sub
End Class
