' Handles the settings dialog's actions for sync paths, subscription, business hours, company
' leave and saving. butOk_Click validates the form, copies control values into mGlobal and
' mGlobal.Client, and writes them to the registry and, if connected, to the database before
' closing with OK. SetBusinessHours turns a panel of tagged day checkboxes and From/To time
' pickers into per-day dictionaries and totals. BusinessHoursValid reuses it as a check before
' saving. The leave calendar shows the month of CalendarCurrentDate: FillDatesInGrid lays out the
' day numbers, UpdateLeaveGridData colours days with CompanyLeave rows, and the assign and
' unassign handlers add or delete those rows for the selected cells.
Imports XsysConverter.cConverter
Imports PPControls.fAuthenticatePassword
Imports PPControls.fChangePassword
Imports PPControls.cLookupTable

Partial Public Class fSettings
    Inherits Form


    Private Sub lnkFlushEMS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFlushEMS.LinkClicked
        ' The answer is the button text returned by mForms.Msg, so it is compared with the
        ' translated "Yes" rather than a fixed string.
        If mForms.Msg(mTranslate.Translate("Are you sure you want to clear all data in the EMS database") & "?", "", MsgIcon.Exclamation, mTranslate.Translate("Yes|No"), 0) = mTranslate.Translate("Yes") Then
            ' Jobs is counted before truncating so the message can report how many jobs were
            ' removed; after a TRUNCATE the table is empty, so this is in effect the prior count.
            Dim Before As Integer = mGlobal.DBM.RecordCount("pp2_ems.dbo.Jobs")

            mGlobal.DBM.ExecuteNonQuery("TRUNCATE TABLE pp2_ems.dbo.Jobs")
            mGlobal.DBM.ExecuteNonQuery("TRUNCATE TABLE pp2_ems.dbo.Notes")
            mGlobal.DBM.ExecuteNonQuery("TRUNCATE TABLE pp2_ems.dbo.TaskValues")

            mForms.Msg(Before - mGlobal.DBM.RecordCount("pp2_ems.dbo.Jobs") & " " & mTranslate.Translate("jobs deleted"), , MsgIcon.Information)
        End If
    End Sub


    Private Sub butClearDataPath_Click(sender As Object, e As EventArgs) Handles butClearDataPath.Click
        txtDataPath.Text = ""
    End Sub


    Private Sub butClearImagesPath_Click(sender As Object, e As EventArgs) Handles butClearImagesPath.Click
        txtImagePath.Text = ""
    End Sub

    ''' <summary>
    ''' Each quoting package has its own marker file that the user picks in the file dialog. The
    ''' data and image folders are both derived from that file's folder, and the image subfolder
    ''' name differs per package. An empty file name means the dialog was cancelled, and both text
    ''' boxes are left unchanged. Any other package name matches no case, so nothing happens.
    ''' </summary>
    Private Sub butDataPath_Click(sender As Object, e As EventArgs) Handles butDataPath.Click
        Dim FName As String

        Select Case lstQuotingSoftware.Text
            Case "AutoQuote"
                FName = mSystem.GetFilePath(OpenFileDialog, txtDataPath.Text, , "AutoQuote Application|AQWIN.exe")
                If FName = "" Then Exit Sub
                txtDataPath.Text = mSystem.GetPathOnly(FName)
                txtImagePath.Text = mSystem.GetPathOnly(FName) & "Images\"

            Case "PanelNPaint"
                FName = mSystem.GetFilePath(OpenFileDialog, txtDataPath.Text, , "XML Files|*.xml")
                If FName = "" Then Exit Sub
                txtDataPath.Text = mSystem.GetPathOnly(FName)
                txtImagePath.Text = mSystem.GetPathOnly(FName) & "images\"

            Case "PPG"
                FName = mSystem.GetFilePath(OpenFileDialog, txtDataPath.Text, , "PPG Application|eq32.exe")
                If FName = "" Then Exit Sub
                ' For PPG the data lives in a db subfolder beside eq32.exe, not in the
                ' executable's own folder.
                txtDataPath.Text = mSystem.GetPathOnly(FName) & "db\"
                txtImagePath.Text = mSystem.GetPathOnly(FName) & "images\"

            Case "QCQ"
                FName = mSystem.GetFilePath(OpenFileDialog, txtDataPath.Text, , "QCQ Database|Qcq_Data.mdb")
                If FName = "" Then Exit Sub
                txtDataPath.Text = mSystem.GetPathOnly(FName)
                txtImagePath.Text = mSystem.GetPathOnly(FName) & "pictures\"
        End Select
    End Sub


    Private Sub butImagesPath_Click(sender As Object, e As EventArgs) Handles butImagesPath.Click
        Dim ImagePath As String
        Dim FPath As String

        ' The folder browser opens at the current image path, or at the data path when no image
        ' path is set yet.
        ImagePath = IIf(txtImagePath.Text <> "", txtImagePath.Text, txtDataPath.Text)

        FPath = mSystem.GetFolderPath(OpenFolderDialog, ImagePath)
        If FPath <> "" Then
            txtImagePath.Text = FPath
        End If
    End Sub

    Private Sub txtClientCode_TextChanged(sender As Object, e As EventArgs) Handles txtClientCode.TextChanged
        ' Loading suppresses the link while the form fills its controls, so only a user edit
        ' offers to apply the new client code.
        If Not Loading Then lnkApplyClientCode.Visible = True
    End Sub


    Private Sub txtLicense_TextChanged(sender As Object, e As EventArgs) Handles txtSubscriptionKey.TextChanged
        butValidateSubscription.Enabled = (txtSubscriptionKey.Text <> "")
    End Sub


    Private Sub lnkApplyClientCode_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkApplyClientCode.LinkClicked
        ' The new client code is checked against the stored subscription key, not the key text
        ' box, and the displayed values are then refreshed from the result.
        mSubscription.CheckSubscription(txtClientCode.Text, Client.SubscriptionKey, True)
        RefreshDisplayValues()
        lnkApplyClientCode.Visible = False
    End Sub


    Private Sub butValidate_Click(sender As Object, e As EventArgs) Handles butValidateSubscription.Click
        If mData.ValidEntry(txtClientCode, mTranslate.Translate("Client Code")) Then
            ' The first call passes False and its return value is the only thing used. An empty
            ' string means the key was accepted, and any other text is the message shown to the
            ' user. Only after acceptance is the call repeated with True. The key box is then
            ' cleared, so the validate button disables itself through txtLicense_TextChanged.
            Dim SubscriptionResult As String = mSubscription.CheckSubscription(txtClientCode.Text, txtSubscriptionKey.Text, False)

            If SubscriptionResult = "" Then
                mSubscription.CheckSubscription(txtClientCode.Text, txtSubscriptionKey.Text, True)
                RefreshDisplayValues()
                txtSubscriptionKey.Text = ""
                mForms.Msg(mTranslate.Translate("Your subscription key has been accepted") & "!", mTranslate.Translate("Subscription Check"), MsgIcon.Information)
            Else
                mForms.Msg(SubscriptionResult, mTranslate.Translate("Subscription Check"), MsgIcon.Exclamation)
            End If
        End If
    End Sub


    Private Sub butRefreshSubscription_Click(sender As Object, e As EventArgs) Handles butRefreshSubscription.Click
        mSubscription.CheckSubscription(mGlobal.Client.Code, mGlobal.Client.SubscriptionKey, True)
        RefreshDisplayValues()
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order. The client code and both business-hour panels are validated
    ''' first, and any failure exits with the dialog left open. An invalid sync path only warns and
    ''' does not stop the save. The values are then copied into the globals, persisted, and pushed
    ''' to the sync variables. DialogResult is set only when every check passes.
    ''' </summary>
    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        Dim QuotingSoftware As String = lstQuotingSoftware.Text
        Dim ErrTxt As String

        If mData.ValidEntry(txtClientCode, mTranslate.Translate("Client Code")) Then

            If Not BusinessHoursValid(panOfficeHours) OrElse Not BusinessHoursValid(panProductionHours) Then Exit Sub

            If QuotingSoftware <> "" AndAlso Not mGlobal.Sync.DataPathValid(QuotingSoftware, txtDataPath.Text) Then

                ErrTxt = mTranslate.Translate("The sync data path is not specified or is inaccessible") & "!" & vbCrLf & mTranslate.Translate("Synchronisation will be disabled.")
                mForms.Msg(ErrTxt, , MsgIcon.Exclamation)
            End If

            mGlobal.AutoUpdates = chkAutoUpdates.Checked
            mGlobal.SyncInterval = CInt(numSynchronise.Value)
            mGlobal.Language = lstLanguage.Text
            mGlobal.ExtractLabour = chkExtractLabour.Checked
            mGlobal.IncludeSuperInCosts = chkIncludeSuperInCosts.Checked
            mGlobal.TimeLogEnabled = chkTimeLogEnabled.Checked
            mGlobal.TimeLogMinTime = CInt(numTimeLogMinTime.Value)
            mGlobal.MessageRetentionDays = CInt(numMessageRetention.Value)
            mGlobal.InvalidLogHours = CInt(numInvalidLogHours.Value)
            mGlobal.Client.Code = txtClientCode.Text
            mGlobal.Client.PayPeriodStart = dtPayPeriodStart.Value
            mGlobal.Client.PayPeriodLength = CInt(numPayPeriodDays.Value)
            mGlobal.TargetHoursPerVehicle = numHoursPerVehicle.Value
            mGlobal.TargetCycleTime = numCycleTime.Value
            mGlobal.TargetKeyToKey = numKeyToKey.Value


            ' When the insurer exception list changes, the old and new lists are joined, so
            ' insurers that were removed and insurers that were added are both included. For
            ' example, old "A" and new "B" give the list 'A','B'. Blank entries are skipped, and
            ' single quotes are doubled so a name can sit inside the SQL literal. Every TaskValues
            ' row of a locked job whose insurer is in the list then has its SyncAmount set to 0.
            If txtInsurerMaterialException.Text <> mGlobal.InsurerMaterialException Then
                Dim TheseInsurers() As String = {}
                Dim TheseList As String = ""
                Dim Q As Integer
                Dim Insurer As String
                Dim SQL As String

                TheseInsurers = Split(mGlobal.InsurerMaterialException & "," & txtInsurerMaterialException.Text, ",")

                For Q = 0 To UBound(TheseInsurers)
                    Insurer = Trim(TheseInsurers(Q)).Replace("'", "''")
                    If Insurer <> "" Then TheseList = TheseList & "'" & Insurer & "',"
                Next
                TrimEnd(TheseList, ",")

                If TheseList <> "" Then
                    SQL = ""
                    SQL = "UPDATE TaskValues SET TaskValues.SyncAmount=0 FROM Jobs [J]WHERE TaskValues.JobID=J.ID AND J.IsLocked=1 AND J.Insurer IN (" & TheseList & ")"
                    mGlobal.DBM.ExecuteNonQuery(SQL)
                End If
            End If
            mGlobal.InsurerMaterialException = txtInsurerMaterialException.Text
            ' Mutable properties of mGlobal.Client are passed ByRef here, so VB copies the new
            ' dictionaries and totals back into those properties when the call returns.
            SetBusinessHours(panOfficeHours, mGlobal.Client.OfficeWorkDays, mGlobal.Client.OfficeWorkFrom, mGlobal.Client.OfficeWorkTo, mGlobal.Client.OfficeWorkHours,
                             mGlobal.Client.OfficeWorkingDays, mGlobal.Client.OfficeWorkingHours)
            SetBusinessHours(panProductionHours, mGlobal.Client.WorkDays, mGlobal.Client.WorkFrom, mGlobal.Client.WorkTo, mGlobal.Client.WorkHours,
                             mGlobal.Client.WorkingDays, mGlobal.Client.WorkingHours)

            'Finally persist the settings. Registry first
            Dim OfficeWorkDays As New Dictionary(Of String, String)
            Dim WorkDays As New Dictionary(Of String, String)

            For Each D In mGlobal.Client.OfficeWorkDays
                OfficeWorkDays(D.Key) = D.Value.ToString
            Next
            For Each D In mGlobal.Client.WorkDays
                WorkDays(D.Key) = D.Value.ToString
            Next


            mSystem.WriteReg("AutoUpdates", mGlobal.AutoUpdates, REGMainPath)
            mSystem.WriteReg("SynchroniseInterval", mGlobal.SyncInterval, REGMainPath)

            ' Only the auto-update flag and the sync interval go to the registry. Every other
            ' setting is written to the database only when it is connected, although the in-memory
            ' globals have already been updated either way.
            If mGlobal.DBM.ConnectedOk Then
                mGlobal.DBM("TranslationUpdated") = ""
                mGlobal.DBM("TranslationLanguage") = mGlobal.Language
                mGlobal.DBM("ExtractLabour") = mGlobal.ExtractLabour
                mGlobal.DBM("IncludeSuperInCosts") = mGlobal.IncludeSuperInCosts
                mGlobal.DBM("TimeLogEnabled") = mGlobal.TimeLogEnabled
                mGlobal.DBM("TimeLogMinTime") = mGlobal.TimeLogMinTime
                mGlobal.DBM("MessageRetentionDays") = mGlobal.MessageRetentionDays
                mGlobal.DBM("InvalidLogHours") = mGlobal.InvalidLogHours
                mGlobal.DBM("ClientCode") = mGlobal.Client.Code
                mGlobal.DBM("BusinessAddress") = txtAddress.Text
                mGlobal.DBM("BusinessEmail") = txtEmail.Text
                ' The pay period start and the last sync time are stored as fixed-format text so
                ' they read back the same whatever the regional settings are.
                mGlobal.DBM("PayPeriodStart") = ToDateStr(mGlobal.Client.PayPeriodStart, "yyyy-MM-dd HH:mm:ss")
                mGlobal.DBM("PayPeriodLength") = mGlobal.Client.PayPeriodLength
                mGlobal.DBM("TargetHoursPerVehicle") = mGlobal.TargetHoursPerVehicle
                mGlobal.DBM("TargetCycleTime") = mGlobal.TargetCycleTime
                mGlobal.DBM("TargetKeyToKey") = mGlobal.TargetKeyToKey
                mGlobal.DBM("OfficeWorkDays") = mGlobal.StringFromDictionary(OfficeWorkDays)
                mGlobal.DBM("OfficeWorkFrom") = mGlobal.StringFromDictionary(mGlobal.Client.OfficeWorkFrom)
                mGlobal.DBM("OfficeWorkTo") = mGlobal.StringFromDictionary(mGlobal.Client.OfficeWorkTo)
                mGlobal.DBM("WorkDays") = mGlobal.StringFromDictionary(WorkDays)
                mGlobal.DBM("WorkFrom") = mGlobal.StringFromDictionary(mGlobal.Client.WorkFrom)
                mGlobal.DBM("WorkTo") = mGlobal.StringFromDictionary(mGlobal.Client.WorkTo)
                mGlobal.DBM("QuotingSoftware") = QuotingSoftware
                mGlobal.DBM("SyncPath") = txtDataPath.Text
                mGlobal.DBM("ImagePath") = txtImagePath.Text
                mGlobal.DBM("SyncParameter1") = txtSyncParameter1.Text
                mGlobal.DBM("LastSync") = ToDateStr(dtpLastSync.Value, "yyyy-MM-dd HH:mm:ss")
                mGlobal.DBM("InsurerMaterialException") = mGlobal.InsurerMaterialException
            End If

            mGlobal.SetSyncVariables()

            DialogResult = DialogResult.OK

        End If

    End Sub

    ''' <summary>
    ''' Every output is replaced with a new dictionary or reset to zero first, so nothing carries
    ''' over from an earlier call. A control takes part only if its Tag holds a day key. A checkbox
    ''' marks whether that day is worked. A time picker whose name contains "From" sets the start
    ''' time, and one whose name contains "To" sets the end time, with "From" tested first. Times
    ''' are kept as "HH:mm" text.
    ''' </summary>
    Private Sub SetBusinessHours(ByRef pPanel As Panel, ByRef dWorkDays As Dictionary(Of String, Boolean), ByRef dWorkFrom As Dictionary(Of String, String), ByRef dWorkTo As Dictionary(Of String, String),
                                 ByRef dWorkHours As Dictionary(Of String, Double), ByRef dWorkingDays As Decimal, ByRef dWorkingHours As Decimal)
        Dim Key As String
        Dim Identifier As String
        Dim C As Control
        Dim Ctl As Object
        Dim BusinessHours As TimeSpan

        dWorkDays = New Dictionary(Of String, Boolean)
        dWorkFrom = New Dictionary(Of String, String)
        dWorkTo = New Dictionary(Of String, String)
        dWorkHours = New Dictionary(Of String, Double)
        dWorkingDays = 0
        dWorkingHours = 0

        For Each C In pPanel.Controls
            Key = C.Tag
            Identifier = C.Name
            Ctl = C
            If Key <> "" Then
                If TypeOf C Is CheckBox Then
                    dWorkDays(Key) = Ctl.Checked
                    ' dWorkingDays counts the checked days. For example, Monday to Friday checked
                    ' gives 5.
                    If Ctl.Checked Then dWorkingDays += 1
                ElseIf TypeOf C Is DateTimePicker Then
                    If Identifier.Contains("From") Then
                        dWorkFrom(Key) = Format(Ctl.Value, "HH:mm")
                    ElseIf Identifier.Contains("To") Then
                        dWorkTo(Key) = Format(Ctl.Value, "HH:mm")
                    End If
                End If
            End If
        Next

        ' A day's hours are set to 0 first, so unworked days still get an entry. A worked day gets
        ' its span from its From and To strings, and positive spans add up into dWorkingHours. For
        ' example, five days with 08:00 and 17:00, if TimeDifference returns the 9-hour span, give
        ' 45. A zero or negative span shows a message and stops at once, so any later days get no
        ' hours entry.
        For Each Key In dWorkDays.Keys
            dWorkHours(Key) = 0
            If dWorkDays(Key) Then

                BusinessHours = TimeDifference(dWorkFrom(Key), dWorkTo(Key))
                dWorkHours(Key) = BusinessHours.TotalHours
                If BusinessHours.TotalHours > 0 Then
                    dWorkingHours += BusinessHours.TotalHours
                ElseIf BusinessHours.TotalHours < 0 Then
                    mForms.Msg(mTranslate.Translate("At least 1 of your business hours is invalid! The starting time is greater than the ending time."), mTranslate.Translate("Invalid Work Hours"), MsgIcon.Exclamation)
                    Exit Sub
                Else
                    mForms.Msg(mTranslate.Translate("At least 1 of your business hours is invalid! The starting time is equal to the ending time."), mTranslate.Translate("Invalid Work Hours"), MsgIcon.Exclamation)
                    Exit Sub
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Fills throwaway dictionaries through SetBusinessHours and fails if any worked day has no
    ''' hours entry or hours of zero or less. The missing-key test covers days that SetBusinessHours
    ''' skipped after stopping early. Any warning message has already been shown by then.
    ''' </summary>
    Private Function BusinessHoursValid(ByVal pPanel As Panel) As Boolean
        Dim Days As Dictionary(Of String, Boolean) = Nothing
        Dim FromTimes As Dictionary(Of String, String) = Nothing
        Dim ToTimes As Dictionary(Of String, String) = Nothing
        Dim Hours As Dictionary(Of String, Double) = Nothing
        Dim DayCount As Decimal
        Dim HourCount As Decimal

        SetBusinessHours(pPanel, Days, FromTimes, ToTimes, Hours, DayCount, HourCount)
        For Each Key As String In Days.Keys
            If Days(Key) AndAlso (Not Hours.ContainsKey(Key) OrElse Hours(Key) <= 0) Then Return False
        Next
        Return True
    End Function


    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Lays out CalendarCurrentDate's month in a grid of seven columns with Monday first, and
    ''' records the month's first and last dates for the leave query.
    ''' </summary>
    Private Sub FillDatesInGrid()
        On Error GoTo L0

        Dim Dow As Integer = 0
        Dim C As Integer
        Dim R As Integer
        Dim DayCnt As Integer
        Dim DaysInMonth As Integer

        DaysInMonth = Date.DaysInMonth(CalendarCurrentDate.Year, CalendarCurrentDate.Month)
        CalendarFirstDate = New Date(CalendarCurrentDate.Year, CalendarCurrentDate.Month, 1)
        CalendarLastDate = New Date(CalendarCurrentDate.Year, CalendarCurrentDate.Month, DaysInMonth)
        Dow = CalendarFirstDate.DayOfWeek

        ' DayOfWeek counts from Sunday as 0, so it is shifted to a Monday-based column. Sunday
        ' becomes 6 and Monday becomes 0. For a month starting on Wednesday, DayOfWeek 3 gives
        ' column 2, so row 0 holds days 1 to 5.
        If Dow = 0 Then
            Dow = 6
        Else
            Dow -= 1
        End If

        DayCnt = 0
        grdCalendar.Rows.Clear()
        grdCalendar.Rows.Add(6)

        For C = 0 To 6
            If C >= Dow Then
                DayCnt = DayCnt + 1
                grdCalendar.Rows(0).Cells(C).Value = DayCnt
            End If
        Next

        ' Later rows continue the count from row 0. Cells beyond the month's last day stay empty.
        ' Exit For leaves only the inner column loop, and any remaining rows write nothing because
        ' the count is already past the month.
        For R = 1 To 6
            For C = 0 To 6
                DayCnt = DayCnt + 1

                If R <= 6 Then
                    If DayCnt <= DaysInMonth Then
                        grdCalendar.Rows(R).Cells(C).Value = DayCnt
                    End If

                    If DayCnt >= DaysInMonth Then Exit For
                End If
            Next
        Next

        UpdateLeaveGridData()


L0:
        ShowError(Err, "FillDatesInGrid")
    End Sub


    ''' <summary>
    ''' Leave rows are loaded for the whole visible month at once. Each day cell is then matched in
    ''' memory against LeaveData by its date string. Empty cells get a white selection background,
    ''' so selecting outside the month shows no highlight.
    ''' </summary>
    Private Sub UpdateLeaveGridData()
        On Error GoTo L0
        Dim R As Integer
        Dim C As Integer

        LeaveData = mGlobal.DBM.OpenTable("*", "CompanyLeave", "DateEntry BETWEEN '" & ToDateStr(CalendarFirstDate, "yyyy-MM-dd") & "' AND '" & ToDateStr(CalendarLastDate, "yyyy-MM-dd") & "'", "DateEntry")

        For R = 0 To 5
            For C = 0 To 6
                If grdCalendar.Rows(R).Cells(C).Value Is Nothing Then
                    grdCalendar.Rows(R).Cells(C).Style.SelectionBackColor = Color.White
                Else
                    Dim SelDate As Date = New Date(CalendarCurrentDate.Year, CalendarCurrentDate.Month, ToInt(grdCalendar.Rows(R).Cells(C).Value))
                    If LeaveData.Select("DateEntry='" & ToDateStr(SelDate, "yyyy-MM-dd") & "'").Length > 0 Then
                        grdCalendar.Rows(R).Cells(C).Style.ForeColor = LeaveAssignedForeColour
                        grdCalendar.Rows(R).Cells(C).Style.SelectionForeColor = LeaveAssignedForeColour
                        grdCalendar.Rows(R).Cells(C).Style.BackColor = LeaveAssignedBackColour
                        grdCalendar.Rows(R).Cells(C).Style.SelectionBackColor = LeaveAssignedSelectionColour
                    End If
                End If
            Next
        Next


L0:
        ShowError(Err, "UpdateLeaveGridData")
    End Sub


    ''' <summary>
    ''' Each selected cell with a day number is coloured and saved to CompanyLeave with the chosen
    ''' reason and a paid flag of 1 or 0. The date is built from the shown year and month plus the
    ''' cell's day number. An existing row for that date is updated. Otherwise the empty filter
    ''' makes UpdateRSRow insert a new row. Blank cells, whose ToInt is 0, are skipped.
    ''' </summary>
    Private Sub btnAssign_Click(sender As Object, e As EventArgs) Handles btnAssign.Click
        Dim D As String
        Dim RecsAffected As Integer = 0
        Dim Affected As Integer
        Dim NameValues As New Dictionary(Of String, String)
        Dim DateString As String

        DateString = ToDateStr(CalendarCurrentDate, "yyyy-MM")
        NameValues("Reason") = lstLeaveReason.Text
        NameValues("IsPaid") = IIf(chkPaidClosure.Checked, 1, 0)

        For Each Cell As DataGridViewCell In grdCalendar.SelectedCells
            If ToInt(Cell.Value) > 0 Then
                Affected = 0
                Cell.Style.ForeColor = LeaveAssignedForeColour
                Cell.Style.SelectionForeColor = LeaveAssignedForeColour
                Cell.Style.BackColor = LeaveAssignedBackColour
                Cell.Style.SelectionBackColor = LeaveAssignedSelectionColour
                D = ToDateStr(DateString & "-" & Cell.Value, "yyyy-MM-dd")
                NameValues("DateEntry") = D
                If mGlobal.DBM.RecordCount("CompanyLeave", "DateEntry='" & D & "'") > 0 Then
                    Affected = mGlobal.DBM.UpdateRSRow("DateEntry='" & D & "'", "CompanyLeave", NameValues)
                    If Affected < 1 Then mForms.Msg(mTranslate.Translate("Could not update entry for") & " " & D, mTranslate.Translate("Error Updating Day"), MsgIcon.Critical)
                Else
                    Affected = mGlobal.DBM.UpdateRSRow("", "CompanyLeave", NameValues)
                    If Affected < 1 Then mForms.Msg(mTranslate.Translate("Could not block day for") & " " & D, mTranslate.Translate("Error Blocking Day"), MsgIcon.Critical)
                End If
                ' UpdateRSRow gives the new row's ID on an insert, so the days are counted.
                If Affected > 0 Then RecsAffected += 1
            End If
        Next
        If RecsAffected > 0 Then mForms.Msg(mTranslate.Translate("Successfully blocked") & " " & RecsAffected & " " & mTranslate.Translate("day/s"), , MsgIcon.Information)
        ' The whole month is recoloured from the database after saving, so the cell colours match
        ' the rows that were actually stored.
        UpdateLeaveGridData()

    End Sub


    ''' <summary>
    ''' Selected day cells go back to the grid's default styles, and their dates are joined into a
    ''' single OR filter so all of them are deleted in one statement. If no selected cell holds a
    ''' day, the method stops before any SQL runs. The count reported is the number of rows deleted,
    ''' taken from ExecuteNonQuery's return value.
    ''' </summary>
    Private Sub btnUnassign_Click(sender As Object, e As EventArgs) Handles btnUnassign.Click
        Dim SQL As String = ""
        Dim RecsAffected As Integer = 0
        Dim DateString As String

        DateString = ToDateStr(CalendarCurrentDate, "yyyy-MM")
        With grdCalendar
            For Each C As DataGridViewCell In .SelectedCells
                If ToInt(C.Value) > 0 Then
                    C.Style.ForeColor = .RowsDefaultCellStyle.ForeColor
                    C.Style.SelectionForeColor = .RowsDefaultCellStyle.SelectionForeColor
                    C.Style.BackColor = .RowsDefaultCellStyle.BackColor
                    C.Style.SelectionBackColor = .RowsDefaultCellStyle.SelectionBackColor
                    SQL = SQL & "DateEntry='" & ToDateStr(DateString & "-" & C.Value, "yyyy-MM-dd") & "' OR "
                End If
            Next
        End With

        TrimEnd(SQL, " OR ")
        If SQL = "" Then Exit Sub
        RecsAffected = mGlobal.DBM.ExecuteNonQuery("DELETE FROM CompanyLeave WHERE " & SQL)

        If RecsAffected > 0 Then mForms.Msg(mTranslate.Translate("Successfully unblocked") & " " & RecsAffected & " " & mTranslate.Translate("day/s"), , MsgIcon.Information)

    End Sub

End Class
