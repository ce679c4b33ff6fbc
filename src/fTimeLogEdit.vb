''' <summary>
''' Runs a modal dialog that edits one time-log row, either an attendance record or a task record,
''' held in a table chosen by the log type. Edit fills the employee list, loads the row into
''' ItemData and the controls, shows the dialog and returns ReturnID. ReturnID stays 0 unless OK
''' saves a row with a positive ID. The Working flag keeps DateTime_ValueChanged idle while Edit
''' loads values into the pickers. butOK_Click builds a column-to-value dictionary from the pickers,
''' adds rounded times for attendance, and writes it with DBM.UpdateRSRow.
''' </summary>
Public Class fTimeLogEdit

    ''' <summary>
    ''' Holds the loaded row's columns as strings. Edit adds suggested DateEnd and DateTimeEnd
    ''' values to it before LoadFormData copies it into the controls.
    ''' </summary>
    Dim ItemData As New Dictionary(Of String, String)
    ''' <summary>
    ''' Zero means a new record. After a successful save it holds the saved ID, which forms the
    ''' "ID=" filter given to UpdateRSRow and RoundAttendance.
    ''' </summary>
    Dim ItemID As Long
    ''' <summary>
    ''' Only a save that returns an ID above 0 sets this, so Cancel or a failed save makes Edit
    ''' return 0.
    ''' </summary>
    Dim ReturnID As Long
    ''' <summary>
    ''' Starts True so picker events raised while Edit fills the form do not recompute the
    ''' actual-hours label.
    ''' </summary>
    Dim Working As Boolean = True
    ''' <summary>
    ''' Set only in the two type branches of Edit, and used both to load the row and to save it.
    ''' </summary>
    Dim ActiveTableName As String
    Dim TimeLogType As TimeLogTypes

    Public Function Edit(ByVal oType As TimeLogTypes,
                         ByVal lItemID As Long,
                         Optional ByRef fOwner As Form = Nothing) As Long

        Dim oClientWorkDay As mStructures.ClientWorkDay
        Dim dclExpectedHours As Decimal
        Dim dtEnd As Date

        TimeLogType = oType
        ItemID = lItemID

        ' Attendance accepts ItemID 0 and gets the new-record title. Rounding is offered only for
        ' this type.
        If TimeLogType = TimeLogTypes.Attendance Then
            ActiveTableName = "TimeLogAttendance"

            lblRelatedHoursTitle.Text = Translate("Rostered Hours")

            If ItemID = 0 Then
                lblTitle.Text = Translate("New record")
            End If

            chkApplyRounding.Visible = True

        ElseIf TimeLogType = TimeLogTypes.Tasks Then
            ' Task records cannot be created here. With no ID the dialog closes before it is
            ' shown, and Edit returns the default 0.
            If ItemID <= 0 Then
                Me.Close()
                Exit Function
            End If

            ActiveTableName = "TimeLogTasks"
            lblRelatedHoursTitle.Text = Translate("Task Expected Hours")
            chkApplyRounding.Visible = False

        End If


        ' Non-deleted employees are loaded before the record, so SelectedValue can match the
        ' record's EmployeeID further down.
        mData.FillList(Me.lstEmployees,
                       DBM.OpenTable("ID,Label", "Employees", "IsDeleted=0", "Label"),
                       "Label", "ID", True)

        Me.Working = True

        ' For a new attendance record nothing is loaded, and the pickers keep their designer
        ' values.
        If lItemID > 0 Then
            ' Takes row 0 of the single-ID query as a column-name-to-string dictionary.
            Me.ItemData = DictionaryFromRSRow(DBM.OpenTable("*", ActiveTableName, "ID=" & lItemID, ""), 0, Nothing)
            Dim lEmployeeID As Long = cConverter.ToLng(Me.ItemData("EmployeeID"))

            If (TimeLogType = TimeLogTypes.Attendance) Then
                'title
                Me.lblTitle.Text = DBM.GetFieldValue("Label", "Employees", "ID=" & Me.ItemData("EmployeeID"), "") & " - " & cConverter.ToDateStr(Me.ItemData("DateStart"), "dddd, dd MMM yyyy", "", Nothing)
                'workinghours
                oClientWorkDay = mCalcs.GetEmployeeWorkHours(lEmployeeID, cConverter.ToDate(Me.ItemData("DateStart"), ""))
                ' On a non-working day the label shows "-", and an open record later defaults its
                ' end time to Now.
                If oClientWorkDay.WorkingDay Then
                    Me.lblRelatedHours.Text = oClientWorkDay.DayKeyLocale & "  " & cConverter.ToDateStr(oClientWorkDay.StartTime, "H:mm", "", Nothing) & " - " &
                                              cConverter.ToDateStr(oClientWorkDay.EndTime, "H:mm", "", Nothing) & "  (" & cConverter.ToDec(oClientWorkDay.Hours, 2) & " " & Translate("hrs") & ")"
                Else
                    Me.lblRelatedHours.Text = "-"
                End If


            ElseIf (TimeLogType = TimeLogTypes.Tasks) Then
                'title
                If (cConverter.ToLng(Me.ItemData("SubTaskID")) > 0) Then
                    '... details
                    Me.lblTitle.Text = Translate("Job") & " " &
                                       DBM.GetFieldValue("CONCAT(J.JobNum,' > ',ST.Label)",
                                                         "Jobs [J],SubTasks [ST]",
                                                         "J.ID=" & Me.ItemData("JobID") & " AND ST.ID=" & Me.ItemData("SubTaskID"), "")
                Else
                    '... details (old tasks)
                    Me.lblTitle.Text = DBM.GetFieldValue("Label", "NCTasks", "ID=" & Me.ItemData("TaskID"), "")
                End If

                'workinghours
                dclExpectedHours = cConverter.ToDec(DBM.GetFieldValue("ExpectedHours", "Board", "ID=" & Me.ItemData("BoardID"), ""), -1)
                Me.lblRelatedHours.Text = cConverter.ToCur(dclExpectedHours, True) & " " & Translate("hrs")

            End If

            ' An empty DateEnd marks an open record. It is shown as not clocked off, and the end
            ' fields are prefilled with a suggested end. Attendance uses the rostered end on a
            ' working day, otherwise Now. A task uses its start plus the expected hours: a 09:00
            ' start with 2.5 expected hours gives 11:30.
            If Me.ItemData.Item("DateEnd") = "" Then
                Me.chkClockedOff.Checked = False
                Me.ItemData("DateEnd") = Me.ItemData("DateStart")

                If (TimeLogType = TimeLogTypes.Attendance) Then
                    dtEnd = IIf(oClientWorkDay.WorkingDay, oClientWorkDay.EndTime, Now)

                ElseIf (TimeLogType = TimeLogTypes.Tasks) Then
                    dtEnd = cConverter.ToDate(Me.ItemData("DateTimeStart"), "").AddHours(dclExpectedHours)

                End If

                ' Written back in the same text format as the stored columns, so LoadFormData can
                ' load it like any other row value.
                Me.ItemData("DateTimeEnd") = cConverter.ToDateStr(dtEnd, "yyyy-MM-dd HH:mm:ss", "", Nothing)
            Else
                Me.chkClockedOff.Checked = True
            End If

            'Fill the fields
            LoadFormData(Me, Me.ItemData, "Employees")
            ' -1 leaves no employee selected when the record has none. The value is given in the
            ' type of the list's ID column (Int32), since the list matches it with Equals.
            lstEmployees.SelectedValue = IIf(lEmployeeID > 0, CInt(lEmployeeID), -1)

        End If

        Me.Working = False
        ' Events raised during loading were ignored, so the handler is called once directly to
        ' show the duration of the loaded times.
        Me.DateTime_ValueChanged(Nothing, Nothing)

        ' Blocks until the form closes. ReturnID is read only afterwards.
        Me.ShowDialog(fOwner)

        Edit = ReturnID

    End Function

    Private Sub fTimeLogEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
        ' Reset on every Load, so each display starts out returning 0.
        ReturnID = 0
    End Sub

    Private Sub fTimeLogEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The instance is disposed once closed, so each Edit call needs a new fTimeLogEdit.
        MyBase.Dispose()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click

        Dim lEmployeeID As Long
        Dim dtDateTimeStart As Date
        Dim dtDateTimeEnd As Date
        Dim tsDuration As TimeSpan
        Dim dclHours As Decimal
        Dim dclMinutes As Decimal
        Dim dclSeconds As Decimal
        Dim Updates As Dictionary(Of String, String)

        If Not ValidEntry(Me.lstEmployees, Translate("Employee"), False, False, 0D, -1D, True) Then Exit Sub

        lEmployeeID = cConverter.ToLng(Me.lstEmployees.SelectedValue)
        ' Combines the date picker's day with the time picker's hour and minute, and drops
        ' seconds.
        dtDateTimeStart = New Date(Me.dtDateStart.Value.Year, Me.dtDateStart.Value.Month, Me.dtDateStart.Value.Day, Me.dtTimeStart.Value.Hour, Me.dtTimeStart.Value.Minute, 0)
        dtDateTimeEnd = New Date(Me.dtDateEnd.Value.Year, Me.dtDateEnd.Value.Month, Me.dtDateEnd.Value.Day, Me.dtTimeEnd.Value.Hour, Me.dtTimeEnd.Value.Minute, 0)
        tsDuration = dtDateTimeEnd - dtDateTimeStart
        ' Durations come from the whole-minute times. For 09:00 to 17:30, hours are 8.5 and
        ' minutes 510.
        dclHours = cConverter.ToDec(tsDuration.TotalHours, 2)
        dclMinutes = cConverter.ToDec(tsDuration.TotalMinutes, 1)
        dclSeconds = cConverter.ToDec(tsDuration.TotalSeconds, 0)
        Updates = New Dictionary(Of String, String)

        If Me.chkClockedOff.Checked Then
            ' Start and end are compared only when clocked off. For an open record the end pickers
            ' are ignored.
            If dtDateTimeEnd <= dtDateTimeStart Then
                Msg(Translate("The clock off date/time must be greater than the clock on date/time"), Translate("Invalid Times"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        End If


        ' The dictionary holds strings, so numbers are converted to text here and in the Hours and
        ' Minutes entries.
        Updates("EmployeeID") = lEmployeeID
        Updates("DateStart") = cConverter.ToDateStr(dtDateTimeStart, "yyyy-MM-dd", "", Nothing)
        Updates("DateTimeStart") = cConverter.ToDateStr(dtDateTimeStart, "yyyy-MM-dd HH:mm:ss", "", Nothing)

        'if clocked on an off
        If Me.chkClockedOff.Checked Then
            Updates("DateEnd") = cConverter.ToDateStr(dtDateTimeEnd, "yyyy-MM-dd", "", Nothing)
            Updates("DateTimeEnd") = cConverter.ToDateStr(dtDateTimeEnd, "yyyy-MM-dd HH:mm:ss", "", Nothing)
            Updates("Hours") = dclHours
            Updates("Minutes") = dclMinutes
        Else
            ' An open record saves "NULL" ends and zero hours.
            Updates("DateEnd") = "NULL"
            Updates("DateTimeEnd") = "NULL"
            Updates("Hours") = 0
            Updates("Minutes") = 0
            If TimeLogType = TimeLogTypes.Attendance Then
                Updates("RoundedDateTimeStart") = "NULL"
                Updates("RoundedDateTimeEnd") = "NULL"
                Updates("RoundedHours") = 0
                Updates("RoundedMinutes") = 0
            End If
        End If


        'rounded values
        If TimeLogType = TimeLogTypes.Attendance Then
            ' These default to the raw values, so with rounding unchecked the rounded columns
            ' repeat the actual times.
            Dim dtRoundedStart As Date = dtDateTimeStart
            Dim dtRoundedEnd As Date = dtDateTimeEnd
            Dim dclRoundedHours As Decimal = dclHours
            Dim dclRoundedMinutes As Decimal = dclMinutes
            Dim tsRoundedDuration As TimeSpan

            If chkApplyRounding.Checked Then

                ' Start and end are each rounded for the employee with their own clock direction.
                dtRoundedStart = mCalcs.RoundAttendance(lEmployeeID, dtDateTimeStart, mCalcs.ClockDirection.ClockIn, ItemID)
                dtRoundedEnd = mCalcs.RoundAttendance(lEmployeeID, dtDateTimeEnd, mCalcs.ClockDirection.ClockOut, ItemID)

                tsRoundedDuration = dtRoundedEnd - dtRoundedStart

                ' if is negative pass zero
                If tsRoundedDuration.Ticks < 0 Then tsRoundedDuration = TimeSpan.FromTicks(0)

                dclRoundedHours = cConverter.ToDec(tsRoundedDuration.TotalHours, 2)
                ' Rounded minutes keep two decimals, while the raw minutes above keep one.
                dclRoundedMinutes = cConverter.ToDec(tsRoundedDuration.TotalMinutes, 2)

            End If

            Updates("RoundedDateTimeStart") = cConverter.ToDateStr(dtRoundedStart, "yyyy-MM-dd HH:mm:ss", "", Nothing)
            If Me.chkClockedOff.Checked Then
                Updates("RoundedDateTimeEnd") = cConverter.ToDateStr(dtRoundedEnd, "yyyy-MM-dd HH:mm:ss", "", Nothing)
                Updates("RoundedHours") = dclRoundedHours
                Updates("RoundedMinutes") = dclRoundedMinutes
            Else
                Updates("RoundedDateTimeEnd") = "NULL"
                Updates("RoundedHours") = 0
                Updates("RoundedMinutes") = 0
            End If
        End If


        'save the record
        Dim lSavedID As Long = DBM.UpdateRSRow("ID=" & Me.ItemID, Me.ActiveTableName, Updates, False, True)
        If lSavedID > 0 Then
            Me.ItemID = lSavedID

            'update parent task element and job status (if task)
            If (TimeLogType = TimeLogTypes.Tasks) Then
                ' BoardID and JobID are read back from the saved row, so the status updates use
                ' the stored values.
                With DBM.SelectFirstRow(DBM.OpenTable("BoardID,JobID", "TimeLogTasks", "ID=" & Me.ItemID, ""), "", "")
                    PBFunc.UpdateTaskElementStatus(cConverter.ToLng(.Item("BoardID")), Nothing)
                    mEvents.UpdateJobEventStatus(cConverter.ToLng(.Item("JobID")), False, False, Nothing)
                End With
            End If

            'allows return to know if record has been added or not
            ReturnID = Me.ItemID

            ' Closing fires FormClosed, which disposes the form. Edit then returns the ReturnID
            ' set just above.
            Me.Close()

        End If

    End Sub

    Private Sub chkClockedOff_CheckedChanged(sender As Object, e As EventArgs) Handles chkClockedOff.CheckedChanged
        ' The end pickers can be edited only when clocked off, matching the save logic that
        ' ignores them otherwise.
        Me.dtDateEnd.Enabled = Me.chkClockedOff.Checked
        Me.dtTimeEnd.Enabled = Me.chkClockedOff.Checked
    End Sub

    Private Sub DateTime_ValueChanged(sender As Object, e As EventArgs) Handles dtTimeStart.ValueChanged, dtTimeEnd.ValueChanged, dtDateStart.ValueChanged, dtDateEnd.ValueChanged
        'calc the actual hours
        Dim dtClockedOn As Date
        Dim dtClockedOff As Date
        Dim tsDuration As TimeSpan

        ' Skipped while Edit is loading. Afterwards every date or time change refreshes the label.
        If Not Me.Working Then
            'clocked on
            dtClockedOn = cConverter.ToDate(cConverter.ToDate(Me.dtDateStart.Value, "yyyy-MM-dd") & " " & cConverter.ToDate(Me.dtTimeStart.Value, "h:mm:ss tt"), "")
            'clocked off
            dtClockedOff = cConverter.ToDate(cConverter.ToDate(Me.dtDateEnd.Value, "yyyy-MM-dd") & " " & cConverter.ToDate(Me.dtTimeEnd.Value, "h:mm:ss tt"), "")
            ' The label shows hours to two decimals, so 08:00 to 16:45 displays 8.75. An end
            ' before the start shows a negative figure, because only OK checks the order.
            tsDuration = dtClockedOff - dtClockedOn
            'set label
            Me.lblActualHours.Text = cConverter.ToDec(tsDuration.TotalHours, 2) & " " & Translate("hrs")
        End If

    End Sub

End Class
