''' <summary>
''' A modal dialog that creates or edits one loan-car booking row in LoanCarsBoard. A caller runs
''' Edit, which fills the car list, loads either the stored row or the supplied defaults, sets a
''' default duration from the task, and then shows the form modally. The Working flag stops the
''' picker handlers from reacting while Edit sets values, so only user changes move the return time
''' or refresh the duration label. OK validates the car and schedule, saves the row and sets
''' ReturnID. Closing without a successful save leaves ReturnID at zero.
''' </summary>
Public Class fLoanCarBooking2

    ''' <summary>
    ''' Holds the stored LoanCarsBoard row when an existing booking is edited.
    ''' </summary>
    Dim ItemData As New Dictionary(Of String, String)
    ''' <summary>
    ''' Built only when OK saves successfully, and passed back through dReturnData. It stays empty
    ''' otherwise.
    ''' </summary>
    Dim FormData As New Dictionary(Of String, String)
    Dim Working As Boolean
    Dim MadeChanges As Boolean
    Dim UserAccess As String
    Dim ItemID As Long
    Dim TaskID As Integer
    Dim JobID As Integer
    Dim ReturnID As Long
    ''' <summary>
    ''' Hours added to the pickup time to give the return time. A value of 0 turns off the automatic
    ''' shift in dtTimePickup_ValueChanged.
    ''' </summary>
    Dim DefaultDuration As Double
    Dim ChangedReturnTime As Boolean

    Dim SQLSelect As String
    Dim SQLFrom As String
    Private Sub fLoanCarBooking2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
        Me.Icon = My.Resources.ppicon

    End Sub

    Private Sub fLoanCarBooking2Details_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        Exit Sub


    End Sub

    Function Edit(ByVal lItemID As Long,
                ByRef fOwner As Form,
                Optional dDefaultData As Dictionary(Of String, String) = Nothing,
                Optional ByRef dReturnData As Dictionary(Of String, String) = Nothing) As Long

        ' Any failing step, such as a missing dictionary key or an unparseable date, is skipped
        ' and the next line runs.
        On Error Resume Next

        'SET OPTIONS FOR ENTERING
        UserAccess = UA.LoanCars
        Working = True       'so value changes do not trigger update of various fields

        ItemID = lItemID
        If dDefaultData Is Nothing Then dDefaultData = New Dictionary(Of String, String)

        ' Lists only cars that are neither deleted nor inactive, sorted and labelled by
        ' make/model, build year and rego.
        Dim dt As DataTable = DBM.OpenTable("ID,MakeModel+' '+BuildYear+' '+Rego [Car]", "LoanCars", "IsDeleted=0 AND IsInactive=0", "MakeModel,BuildYear,Rego")
        FillList(lstLoanCar, dt, "Car", "ID", False)

        If ItemID > 0 Then

            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "LoanCarsBoard", "ID=" & ItemID), 0)
            LoadFormData(Me, ItemData, "LoanCarsBoard")
            TaskID = cConverter.ToLng(ItemData.Item("TaskID"))
            JobID = cConverter.ToLng(ItemData.Item("JobID"))

            dtTimePickup.Value = CDate(ItemData.Item("DateTimePickup"))
            dtTimeReturn.Value = CDate(ItemData.Item("DateTimeReturn"))
            lblEdit.Text = Translate("Database ID:") & " " & ItemID

        Else
            LoadFormData(Me, dDefaultData, "LoanCarsBoard")
            If dDefaultData.ContainsKey("TaskID") Then
                TaskID = dDefaultData.Item("TaskID")
            End If
            If dDefaultData.ContainsKey("JobID") Then
                JobID = dDefaultData.Item("JobID")
            End If

            If dDefaultData.ContainsKey("DatePickup") Then

                'Need to make sure HH:mm has no time
                Dim StartTime = mCalcs.GetWorkDayInfo(dtDatePickup.Value).StartTime
                Dim ZeroDate = cConverter.ToDate(StartTime, "h:mm tt")

                dtTimePickup.Value = JoinDateTime(dtTimePickup.Value, ZeroDate)

            End If


            If TaskID = 2 Then
                DefaultDuration = 0.75
                dtDateReturn.Value = dtDatePickup.Value
            ElseIf TaskID = 3 Then
                DefaultDuration = 1.5
                dtDateReturn.Value = dtDatePickup.Value
            ElseIf TaskID = 4 Then
                DefaultDuration = 0
                dtDateReturn.Value = dtDatePickup.Value.AddDays(1)
                dtTimeReturn.Value = dtTimePickup.Value
            End If

            dtTimeReturn.Value = dtTimePickup.Value.AddHours(DefaultDuration)
            lblEdit.Text = Translate("New record")
        End If

        lblTitle.BackColor = LCB.GetTaskColour(TaskID)
        lblTitle.Text = LCB.GetTaskLabel(TaskID)

        ' Working must be cleared first, because UpdateDurationDisplay does nothing while it is
        ' set.
        Working = False
        UpdateDurationDisplay()
        ' Blocks until the form closes, so ReturnID and FormData are read only after OK or Cancel.
        Me.ShowDialog(fOwner)

        Edit = ReturnID
        ' dReturnData is replaced only when the caller passed a dictionary.
        If dReturnData IsNot Nothing Then dReturnData = FormData

    End Function

    'only used for display
    Private Sub UpdateDurationDisplay()

        If Not Working Then

            ' A same-day booking shows hours rounded to two places, so 9:00 to 10:30 gives "1.5
            ' hrs". Otherwise it shows the number of days in the range.
            If dtDatePickup.Value = dtDateReturn.Value Then
                lblDays.Text = Math.Round(TimeDifference(dtTimePickup.Value, dtTimeReturn.Value).TotalHours, 2) & " " & Translate("hrs")
            Else
                lblDays.Text = GetTotalDaysInRange(dtDatePickup.Value, dtDateReturn.Value) & " " & Translate("days")
            End If

        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        MadeChanges = False
        Me.Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click

        Dim StartDateTime As Date
        Dim EndDateTime As Date
        Dim CarID As Long

        If ValidEntry(lstLoanCar, Translate("Loan Car"), False) Then

            StartDateTime = JoinDateTime(dtDatePickup.Value, dtTimePickup.Value)
            EndDateTime = JoinDateTime(dtDateReturn.Value, dtTimeReturn.Value)
            CarID = lstLoanCar.SelectedValue

            ' The booking's own ID is passed with the schedule, and the check runs before anything
            ' is written.
            If LCB.ValidateSchedule(CarID, TaskID, StartDateTime, EndDateTime, ItemID, 0.25) Then

                FormData = New Dictionary(Of String, String)
                DictionaryFromControls(Me, FormData, "LoanCarsBoard")

                ' These values overwrite whatever the controls produced. The pickup and return
                ' values are joined into single date-times in "yyyy-MM-dd HH:mm:ss" form.
                FormData.Item("JobID") = JobID
                FormData.Item("TaskID") = TaskID
                FormData.Item("DateTimePickup") = cConverter.ToDateStr(StartDateTime, "yyyy-MM-dd HH:mm:ss")
                FormData.Item("DateTimeReturn") = cConverter.ToDateStr(EndDateTime, "yyyy-MM-dd HH:mm:ss")
                ' For a new booking the filter is "ID=0". If the returned ID is not positive, the
                ' form stays open and nothing is returned.
                Dim SavedID As Long = DBM.UpdateRSRow("ID=" & ItemID, "LoanCarsBoard", FormData)

                If SavedID > 0 Then
                    ItemID = SavedID
                    ReturnID = ItemID
                    FormData.Item("ID") = ReturnID
                    Me.Close()
                End If

            End If
        End If
    End Sub

    Private Sub dtDate_ValueChanged(sender As Object, e As EventArgs) Handles dtDatePickup.ValueChanged, dtDateReturn.ValueChanged
        UpdateDurationDisplay()
    End Sub

    Private Sub dtTimePickup_ValueChanged(sender As Object, e As EventArgs) Handles dtTimePickup.ValueChanged


        If Not Working Then

            ' Only same-day bookings with a nonzero default duration have their return time moved
            ' along with the pickup time.
            If DefaultDuration > 0 And (dtDatePickup.Value = dtDateReturn.Value) Then
                dtTimeReturn.Value = dtTimePickup.Value.AddHours(DefaultDuration)
            End If
            UpdateDurationDisplay()
        End If

    End Sub
    Private Sub dtTimeReturn_ValueChanged(sender As Object, e As EventArgs) Handles dtTimeReturn.ValueChanged
        UpdateDurationDisplay()
    End Sub

    Private Sub lnkInsertDTNotes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInsertDTNotes.LinkClicked
        Dim strNow As String = cConverter.ToDateStr(Now(), "ddd " & DTShort2 & " h:mm tt")

        With txtNotes
            ' The new timestamp goes on top. Any earlier notes follow after a blank line and a
            ' "---" separator, and the caret is placed on the blank line beneath the timestamp.
            .Text = strNow & vbCrLf & IIf(.Text <> "", vbCrLf & "---" & vbCrLf & .Text, "")
            .SelectionStart = Len(strNow & vbCrLf)
            .SelectionLength = 0
            .Focus()
        End With
    End Sub

End Class
