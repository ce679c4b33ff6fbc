' Runs the program's background timers and job-event bookkeeping. Three System.Threading timers
' poll on thread-pool threads: one shuts the program down when a kill file appears, one purges old
' rows from Messages, and one marshals CheckMessages onto the main form's UI thread. CheckMessages
' reads comma-separated network commands, clears them, and dispatches each through ActionMessage.
' UpdateJobEventStatus recomputes a job's time metrics and milestone flags, writes its EventStatus
' row, and calls TriggerEvent for each milestone that has just turned on, which sends automatic
' SMS or email. The remaining routines query the online service for program updates, translation
' data and subscription status, keeping their last-check times in the registry or DBM settings.
Imports System.Threading
Imports XsysConverter.cConverter
Module mEvents
    ''' <summary>
    ''' Command texts that ActionMessage matches exactly against each item split out of
    ''' RegisteredMessage; changing a value changes which incoming text is recognised.
    ''' </summary>
    Public Structure Networkmessages
        Const Logoff As String = "Logoff"
        Const Shutdown As String = "Shutdown"
        Const RefreshBoard As String = "RefreshBoard"
        Const RefreshUsers As String = "RefreshUsers"
    End Structure
    ''' <summary>
    ''' Intervals in milliseconds as System.Threading.Timer expects: 3 seconds, one hour (60 × 60 ×
    ''' 1000) and 5 seconds.
    ''' </summary>
    Public Structure TimerDurations
        Const KillTimerInterval As Integer = 3000
        Const HourlyTimerInterval As Integer = 3600000
        Const MsgTimerInterval As Integer = 5000
    End Structure
    ''' <summary>
    ''' Its MainForm is the form MsgTimerTick invokes CheckMessages on, so it must be assigned
    ''' before MsgTimer first fires.
    ''' </summary>
    Public WithEvents AppContext As ApplicationContext
    Public KillTimer As Timer
    Public HourlyTimer As Timer
    Public MsgTimer As Timer

    ''' <summary>
    ''' Filled by GetActionMessage and read by CheckMessages as a comma-separated list of
    ''' Networkmessages commands.
    ''' </summary>
    Public RegisteredMessage As String
    ' An empty message makes BroadcastMessage clear the queue of the rows it targets, so sending it
    ' to this workstation's own RegisteredID clears the messages once they have been read.
    Public Const MessagesBroadcastHereCmd As String = ""
    Public SoftwareUpdateThread As Thread
    ''' <summary>
    ''' Set by CheckForUpdate when either online version is greater than the running program or
    ''' database version.
    ''' </summary>
    Public UpdateAvailable As Boolean
    Enum MsgBoxActions
        InvalidTimeLogAttendance
        InvalidTimeLogTasks
    End Enum
    ''' <summary>
    ''' The due time of 0 runs the first kill-file check at once; after that it repeats every 3
    ''' seconds on a thread-pool thread.
    ''' </summary>
    Public Sub InitKillTimer()
        KillTimer = New Timer(AddressOf KillTimerTick, Nothing, 0, TimerDurations.KillTimerInterval)
    End Sub
    Public Sub InitEventTimers()
        ' Created before either timer because both timers start with a due time of 0 and
        ' MsgTimerTick reads AppContext.MainForm immediately.
        AppContext = New ApplicationContext(fMain)
        HourlyTimer = New Timer(AddressOf HourlyTimerTick, Nothing, 0, TimerDurations.HourlyTimerInterval)
        MsgTimer = New Timer(AddressOf MsgTimerTick, Nothing, 0, TimerDurations.MsgTimerInterval)
    End Sub
    Public Sub KillTimerTick(state As Object)
        ' Timer callbacks run on thread-pool threads, where an unhandled exception would end the
        ' process, so every error is swallowed here.
        On Error Resume Next
        ' No shutdown is started while an update is in progress; the check simply repeats on the
        ' next tick.
        If UpdateInProgress Then Exit Sub
        If FileExists(KillFile) Then
            ShutDown(True)
        End If
    End Sub
    Public Sub HourlyTimerTick(state As Object)
        On Error Resume Next
        ' A retention of zero or less disables purging altogether; this exit leaves the timer
        ' running on its normal hourly schedule.
        If UpdateInProgress Or MessageRetentionDays < 1 Then Exit Sub
        ' Stopping the timer (-1 is Timeout.Infinite) keeps a slow delete from overlapping the
        ' next tick; because of Resume Next, the timer is re-armed even if the delete fails.
        HourlyTimer.Change(-1, -1)
        ' With a retention of 30 days the cutoff is the calendar date 30 days before today,
        ' formatted as yyyy-MM-dd with the time part dropped.
        Dim sDate As String = ToDateStr(Now.AddDays(-1 * MessageRetentionDays), "yyyy-MM-dd", "", Nothing)
        ' Rows whose SendDate is earlier than the date-only literal are deleted, so messages from
        ' the cutoff day itself and later are kept.
        DBM.ExecuteNonQuery("DELETE FROM Messages WHERE SendDate<'" & sDate & "'", False, True)
        HourlyTimer.Change(TimerDurations.HourlyTimerInterval, TimerDurations.HourlyTimerInterval)
    End Sub
    Private Sub MsgTimerTick(state As Object)
        On Error Resume Next
        If UpdateInProgress Then Exit Sub
        ' Invoke blocks until CheckMessages returns on the UI thread, so the stopped timer cannot
        ' queue further calls while the UI is busy.
        MsgTimer.Change(-1, -1)
        ' CheckMessages touches forms through ActionMessage, so it has to run on the thread that
        ' owns the main form.
        AppContext.MainForm.Invoke(New Action(AddressOf CheckMessages))
        MsgTimer.Change(TimerDurations.MsgTimerInterval, TimerDurations.MsgTimerInterval)
    End Sub
    Public Sub CheckMessages()
        On Error Resume Next
        ' Guards against a second entry while a check is still running, for example from another
        ' caller while a message box raised by ActionMessage is open; Resume Next ensures the flag
        ' is reset at the end even after an error.
        If CheckingMessages Then Exit Sub
        ' Without a database connection nothing is read or cleared, and the commands wait for a
        ' later tick.
        If Not DBM.ConnectedOk Then Exit Sub
        CheckingMessages = True
        GetActionMessage()
        If RegisteredMessage <> "" Then
            ' The queue is cleared before acting, so a Shutdown or Logoff command that ends
            ' processing is not replayed on the next tick.
            BroadcastMessage(MessagesBroadcastHereCmd, RegisteredID)
            ' "RefreshBoard,Logoff," splits into three items; the empty trailing item is skipped,
            ' and unknown texts make ActionMessage return False and are otherwise ignored.
            Dim arMsgs() As String = RegisteredMessage.Split(",")
            For i = 0 To UBound(arMsgs)
                If arMsgs(i) <> "" Then ActionMessage(arMsgs(i))
            Next
        End If
        ' Inbound messages are checked on every pass, whether or not any commands were waiting.
        Messaging.CheckInboundMessages()
        CheckingMessages = False
    End Sub
    ''' <summary>
    ''' Acts only when the event is listed in AutoNotify and switched on, the user's SMS setting is
    ''' not "N", and SMS or email is available. A silent call sends directly; otherwise the choice
    ''' passes to fAutoMessage.Notify.
    ''' </summary>
    Public Sub TriggerEvent(sEvent As String, lJobID As Long, Optional bSilent As Boolean = False)
        If AutoNotify.ContainsKey(sEvent) AndAlso AutoNotify(sEvent) AndAlso UA.SMS <> "N" AndAlso (Messaging.SMSAvailable Or Messaging.EmailAvailable) Then
            If bSilent Then
                ' This row supplies only contact details; the message body is merged from a
                ' separate full Jobs query at row 0.
                Dim rJob As DataRow = DBM.SelectFirstRow(DBM.OpenTable("JobNum,Mobile,Email,AssessorMobile,AssessorEmail", "Jobs", "ID=" & lJobID, ""), "", "")
                If rJob IsNot Nothing Then
                    Dim smsNumbers As String = ""
                    Dim emailAddresses As String = ""

                    Dim sMsg As String = MergeFields(AutoMessage(sEvent), DBM.OpenTable("*", "Jobs", "ID=" & lJobID, ""), 0)
                    Dim sMobile As String = Messaging.ConvertMobile(rJob("Mobile"))
                    ' A number is added only when the event's flag for that recipient is set and
                    ' the converted mobile is not empty; the customer is listed first and then the
                    ' assessor, each followed by a comma.
                    smsNumbers &= IIf((AutoSMSCustomer(sEvent) And sMobile <> ""), sMobile & ",", "")
                    sMobile = Messaging.ConvertMobile(rJob("AssessorMobile"))
                    smsNumbers &= IIf((AutoSMSAssessor(sEvent) And sMobile <> ""), sMobile & ",", "")
                    TrimEnd(smsNumbers, ",")
                    If smsNumbers <> "" Then Messaging.SendSms(smsNumbers, sMsg, lJobID, 0, sEvent, True, False)

                    ' Plain assignment starts the email list; each address is included under the
                    ' same flag-and-non-empty rule as the numbers.
                    emailAddresses = IIf((AutoEmailCustomer(sEvent) And ToStr(rJob("Email")) <> ""), ToStr(rJob("Email")) & ",", "")
                    emailAddresses &= IIf((AutoEmailAssessor(sEvent) And ToStr(rJob("AssessorEmail")) <> ""), ToStr(rJob("AssessorEmail")) & ",", "")
                    TrimEnd(emailAddresses, ",")
                    If emailAddresses <> "" Then Messaging.SendEmail(emailAddresses, Translate("Automatic Notification"), sMsg, True, False, lJobID, sEvent)
                End If
            Else
                ' The non-silent path sends nothing itself and passes the event, the job and an
                ' empty third argument to fAutoMessage.Notify.
                If UA.SMS <> "N" Then fAutoMessage.Notify(sEvent, lJobID, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' sStatusColumn is placed into the query as a column name, so it must be an EventStatus column
    ''' such as Start or Repair; ToBool converts the value that is read.
    ''' </summary>
    Public Function EventStatus(lJobID As Long, sStatusColumn As String) As Boolean
        Return ToBool(DBM.GetFieldValue(sStatusColumn, "EventStatus", "JobID=" & lJobID, ""))
    End Function
    ''' <summary>
    ''' Stores the count of logged-on users with UserID above 0 in ActiveUsers; with 5 licensed
    ''' workstations, 4 users returns True and 5 returns False, and a negative count also returns
    ''' False.
    ''' </summary>
    Public Function GetActiveUsers() As Boolean
        On Error GoTo badcode
        ActiveUsers = DBM.RecordCount("LoggedOn", "UserID>0", False)
        Return (ActiveUsers >= 0 And ActiveUsers < Client.Workstations)
badcode:
        ' Reached only on error, because the normal path has already returned; callers then get
        ' False after the error is shown.
        If Err.Number Then
            ShowError(Err, "GetActiveUsers")
            Return False
        End If
    End Function
    Public Sub CheckForUpdate()
        On Error GoTo badcode
        ' A day ago is passed as the default, so a missing registry value still leads to a check.
        Dim sLastCheck As String = ReadReg("LastUpdateCheck", Now.AddDays(-1), REGMainPath, RegistryRootTypes.HKCU)
        ' Only the date parts are compared, so a check runs once the calendar day has changed,
        ' even if fewer than 24 hours have passed.
        If DateDiff(DateInterval.Day, ToDate(sLastCheck, "yyyy-MM-dd"), ToDate(Now, "yyyy-MM-dd")) > 0 Then
            DoCheckForUpdate(AppLatestVersion, DBLatestVersion)
            ' DoCheckForUpdate falls back to -1 when a part fails to parse, and -1 never exceeds a
            ' real version, so a bad part does not signal an update.
            UpdateAvailable = (AppLatestVersion > AppVersion Or DBLatestVersion > DBMVersion)
            DBM("AppLatestVersion", Nothing, Nothing) = AppLatestVersion
            DBM("DBLatestVersion", Nothing, Nothing) = DBLatestVersion
            ' The timestamp is written only after the check succeeds; an error jumps to badcode
            ' and leaves it unchanged, so the next call checks again.
            WriteReg("LastUpdateCheck", ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing), REGMainPath, RegistryRootTypes.HKCU)
        End If
        ' Both exit paths end with SoftwareUpdateThread aborted and set to Nothing, so it must be
        ' assigned before this method runs.
        SoftwareUpdateThread.Abort()
        SoftwareUpdateThread = Nothing
        Exit Sub
badcode:
        ShowError(Err, "CheckForUpdate")
        SoftwareUpdateThread.Abort()
        SoftwareUpdateThread = Nothing
    End Sub
    ''' <summary>
    ''' Expects the service to return two decimal numbers separated by a pipe; any other number of
    ''' parts shows a failure message and leaves both ByRef arguments unchanged.
    ''' </summary>
    Public Sub DoCheckForUpdate(ByRef dAppVersion As Decimal, ByRef dDBVersion As Decimal)
        On Error GoTo badcode
        Dim arResp() As String = Split(NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=updateCheck", False, Nothing, Nothing, Nothing), "|")
        If arResp.Length = 2 Then
            dAppVersion = ToDec(arResp(0), -1)
            dDBVersion = ToDec(arResp(1), -1)
        Else
            Msg(Translate("Failed to read the update file") & "!", Translate("Update Failed"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
        End If
badcode:
        ShowError(Err, "CheckForUpdates")
        If Err.Number Then
            Msg(Translate("An error occurred while checking for updates! Please check manually through the main menu."), Translate("Update Error"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Reloads database-held variables and, when PB exists, its settings, and then forces a garbage
    ''' collection.
    ''' </summary>
    Public Sub RefreshSettings()
        On Error GoTo badcode
        SetDBVariables(True, True)
        If PB IsNot Nothing Then PB.LoadSettings(True)
        GC.Collect()
badcode:
        If Err.Number Then ShowError(Err, "RefreshSettings")
    End Sub
    ''' <summary>
    ''' Returns an empty string on success or the error text from GetSubscriptionDetails. The stored
    ''' check date is encrypted in the StatusCheck setting; if it cannot be read as a date, bCheck
    ''' stays True and a check runs.
    ''' </summary>
    Public Function RoutineSubscriptionCheck(Optional bForceCheck As Boolean = False) As String
        Dim sLastCheck As Object, bCheck As Boolean = True, sError As String = ""
        If Not bForceCheck Then
            sLastCheck = Decrypt(DBM("StatusCheck", "", Nothing), "<DB_ENCRYPTION_KEY>")
            If IsDate(sLastCheck) Then
                Dim dLastCheck As Date = ToDate(sLastCheck, "yyyy-MM-dd")
                ' DateDiff counts day boundaries, so a check made earlier today gives 0 and is
                ' skipped, while one made yesterday gives 1 and runs.
                If DateDiff(DateInterval.Day, dLastCheck, Now) < 1 Then bCheck = False
            End If
            ' Overwritten only inside the branch where the caller did not force a check, so a
            ' caller's True is never lost; any missing client detail or a zero workstation count
            ' forces a check.
            bForceCheck = (Client.Name = "" Or Client.BN = "" Or Client.Country = "" Or Client.Workstations = 0)
        End If
        ' A change of program version since the last run forces a check no matter when the
        ' previous check happened.
        If bCheck Or bForceCheck Or LastAppVersion <> AppVersion Then
            sError = GetSubscriptionDetails(Client.Code, Client.SubscriptionKey, True, False)
            ' Only a successful check refreshes the stored date, so a failed one is retried on the
            ' next call.
            If sError = "" Then DBM("StatusCheck", Nothing, Nothing) = Encrypt(ToDateStr(Now, "yyyy-MM-dd", "", Nothing), "<DB_ENCRYPTION_KEY>")
        End If
        Return sError
    End Function
    ''' <summary>
    ''' Returns True when the service reports a translation date newer than the TranslationUpdated
    ''' setting. The service is asked at most once per calendar day, and the registry stamp is
    ''' written before the reply is parsed, so a bad reply is not retried until the next day.
    ''' </summary>
    Public Function CheckForUpdateTranslation() As Boolean
        On Error GoTo badcode
        Dim sLastCheck As String = ReadReg("LastTranslationUpdateCheck", Now.AddDays(-1), REGMainPath, RegistryRootTypes.HKCU)
        If DateDiff(DateInterval.Day, ToDate(sLastCheck, "yyyy-MM-dd"), ToDate(Now, "yyyy-MM-dd")) >= 1 Then
            Dim oReqParams As New Dictionary(Of String, String)
            oReqParams.Add("action", "getdate")
            oReqParams.Add("language", Language)
            Dim sResp As String = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getTranslation", False, oReqParams, Nothing, Nothing)
            WriteReg("LastTranslationUpdateCheck", ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing), REGMainPath, RegistryRootTypes.HKCU)
            If IsDate(sResp) Then
                ' Without a TranslationUpdated setting, the comparison date is one year before
                ' now, so any service date later than that counts as newer.
                Dim dUpdate As Date = ToDate(sResp, "yyyy-MM-dd"), dLastUpdate As Date = ToDate(DBM("TranslationUpdated", Now.AddYears(-1), Nothing), "yyyy-MM-dd")
                Return (dUpdate > dLastUpdate)
            Else
                Msg(Translate("Failed to check for update translation data") & "!", Translate("Translation Update Failed"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            End If
        End If
        Return False
badcode:
        If Err.Number Then
            Msg(Translate("Failed to check for update translation data") & "!" & vbCrLf & Err.Description, Translate("Translation Update Failed"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
        End If
    End Function
    ''' <summary>
    ''' The reply holds CRLF-separated lines, each giving the English text and its translation
    ''' separated by a tab. A reply of one line or none is treated as failure, and a non-empty
    ''' single line is shown as the error text. The showall flag follows
    ''' PopuplateTranslationLibrary.
    ''' </summary>
    Public Function UpdateTranslationData() As Boolean
        On Error GoTo badcode
        Dim oReqParams As New Dictionary(Of String, String)
        oReqParams.Add("language", Language)
        oReqParams.Add("showall", IIf(PopuplateTranslationLibrary, 1, 0))
        Dim sResp As String = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getTranslation", False, oReqParams, Nothing, Nothing)
        Dim arRows() As String = Split(sResp, vbCrLf)
        If arRows.Length <= 1 Then
            If sResp <> "" Then
                Msg(Translate(sResp), Translate("Translation Update Failed"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            Else
                Msg(Translate("Failed to update translation data") & "!", Translate("Translation Update Failed"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            End If
            Return False
        End If
        Dim arFields() As String, sEnglish As String, sTranslation As String
        Dim iAdded As Integer = 0
        ' The table is emptied only after the reply has passed the line-count check, so a failed
        ' download leaves the existing translations in place.
        DBM.ExecuteNonQuery("TRUNCATE TABLE Translation", True, True)
        For i = 0 To UBound(arRows)
            arFields = arRows(i).Split(vbTab)
            ' Lines without a tab, such as the empty line after a final CRLF, are skipped and not
            ' counted.
            If arFields.Length > 1 Then
                ' Single quotes are doubled to fit the SQL string literals; the translation goes
                ' in as an N'' literal so non-Latin text is kept.
                sEnglish = arFields(0).Replace("'", "''")
                sTranslation = arFields(1).Replace("'", "''")
                ' Rows with an empty translation are stored only when the library is being
                ' populated, and only stored rows are counted in iAdded.
                If sTranslation <> "" Or PopuplateTranslationLibrary Then
                    DBM.ExecuteNonQuery("INSERT INTO Translation (English,Translation) VALUES ('" & sEnglish & "', N'" & sTranslation & "')", True, True)
                    iAdded += 1
                End If
            End If
        Next
        ' Double check that all records were written to the table.
        ' Count the total records inserted
        Dim iTotalRecords As Integer = DBM.RecordCount("Translation", "", True)
        ' Read back the inserted data for immediate use
        TranslationTable = DBM.OpenTable("*", "Translation", "", "English")

        ' On a mismatch TranslationUpdated is left unchanged, so CheckForUpdateTranslation keeps
        ' reporting the update as pending.
        If iTotalRecords = iAdded Then
            ' All Data properly inserted

            ' Update translation update date
            DBM("TranslationUpdated", Nothing, Nothing) = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)

            Return True
        Else
            ' Translation data not inserted properly
            ' Notify user
            Msg(iTotalRecords & " " & Translate("of") & " " & iAdded & " " & Translate("records were inserted"), Translate("The translation data wasn't properly updated"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If
        Return False
' Reached only on error, since every normal path returns earlier.
Badcode:
        ShowError(Err, "UpdateTranslationData")
        Return False
    End Function
    ''' <summary>
    ''' Returns True for any recognised command and False for anything else. Logoff and Shutdown
    ''' show a notice only when a user is logged in, but Shutdown shuts the program down in every
    ''' case.
    ''' </summary>
    Public Function ActionMessage(sMsg As String) As Boolean
        Select Case sMsg
            Case Networkmessages.RefreshBoard
                If BoardOpened Then
                    fBoard.UpdateBoard(False, True, True, True, True)
                    fBoard.UpdatePopupView()
                End If
            Case Networkmessages.RefreshUsers
                ' Refreshing only when the window handle exists skips fMessenger when its window
                ' has not been created.
                If fMessenger.IsHandleCreated Then fMessenger.RefreshView()
            Case Networkmessages.Logoff
                If LoggedIn Then
                    fMain.ShowLogin()
                    Msg(Translate("You have been logged off due to a network request"), Translate("Network Requested Logoff"), MsgIcon.Exclamation, "Ok", 60, True, Nothing, Nothing)
                End If
            Case Networkmessages.Shutdown
                If LoggedIn Then
                    Msg(Translate("This program will be shut down due to a network request"), Translate("Network Requested Shutdown"), MsgIcon.Exclamation, "Ok", 10, True, Nothing, Nothing)
                End If
                ShutDown(False)
            Case Else
                Return False
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Three modes: bUpdateEvents computes the metrics and milestone flags, both flags False
    ''' computes the metrics only, and bUpdateCommunication adds the CommLog flags. A
    ''' caller-supplied rJob must contain DateIn, DateOut, DateAuthorized, DatePickupReady and
    ''' IsReadyForPickup; when rJob is Nothing it is loaded here and handed back through ByRef.
    ''' </summary>
    Public Sub UpdateJobEventStatus(lJobID As Long, bUpdateEvents As Boolean, Optional bUpdateCommunication As Boolean = False, Optional ByRef rJob As DataRow = Nothing)
        ' A job ID of 0 writes nothing, because no EventStatus row can belong to it.
        If lJobID = 0 Then Exit Sub
        If rJob Is Nothing Then rJob = DBM.SelectFirstRow(DBM.OpenTable("DateIn,DateOut,DateAuthorized,IsReadyForPickup,DatePickupReady", "Jobs", "ID=" & lJobID, ""), "", "")
        If rJob Is Nothing Then Exit Sub
        Dim dData As New Dictionary(Of String, String)
        ' Modified is set in every mode, so every call writes at least this column.
        dData("Modified") = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)

        ' Null dates become empty strings, and each calculation below is skipped unless every date
        ' it needs is non-empty.
        Dim sDateIn As String = ToDateStr(rJob("DateIn"), "yyyy-MM-dd", "", "")
        Dim sDateOut As String = ToDateStr(rJob("DateOut"), "yyyy-MM-dd", "", "")
        Dim sDateAuth As String = ToDateStr(rJob("DateAuthorized"), "yyyy-MM-dd", "", "")
        Dim sDateReady As String = ToDateStr(rJob("DatePickupReady"), "yyyy-MM-dd", "", "")

        ' Runs for bUpdateEvents, and also when both flags are False, so a default call still
        ' refreshes the metrics; it is skipped when only bUpdateCommunication is True.
        If bUpdateEvents = True Or (bUpdateEvents = False And bUpdateCommunication = False) Then
            'Get Production events
            Dim rTime As DataRow = DBM.SelectFirstRow(DBM.OpenTable("MIN(TLT.DateTimeStart) [First],MAX(TLT.DateTimeEnd) [Last]",
                                                                    "TimeLogTasks [TLT]
                                                                         INNER JOIN Board [B] ON B.ID=TLT.BoardID
                                                                         INNER JOIN Tasks [T] ON TLT.TaskID=T.ID
                                                                         INNER JOIN Departments [D] ON T.DeptID=D.ID",
                                                                    "TLT.JobID=" & lJobID & " AND D.IsAdministrative=0" & IIf(sDateOut <> "", " AND TLT.DateEnd<='" & sDateOut & "'", ""), ""), "", "")

            ' The production window is the earliest start and latest end of time logs in
            ' non-administrative departments that are joined to a Board row, limited to logs
            ' ending on or before DateOut when DateOut is set.
            Dim sFirstProduction As String = ""
            Dim sLastProduction As String = ""
            If rTime IsNot Nothing Then
                sFirstProduction = ToDateStr(rTime("First"), "yyyy-MM-dd HH:mm:ss", "", "")
                sLastProduction = ToDateStr(rTime("Last"), "yyyy-MM-dd HH:mm:ss", "", "")
            End If

            'Get production touch time
            Dim dTouchDays As Double = 0
            Dim dTouchHours As Double = 0
            Dim dAuthorizedHours As Double = 0
            Dim dTouchTime As Double = 0
            Dim dCycleTime As Double = 0
            Dim dCycleTimeHours As Double = 0
            Dim dLeadTime As Double = 0
            Dim dAuthorizedLeadTime As Double = 0
            Dim dProductionLeadTime As Double = 0
            ' Key-to-key values cover DateIn to DateOut as working days and working hours; either
            ' date missing leaves both at 0.
            If sDateIn <> "" And sDateOut <> "" Then
                dTouchDays = GetWorkingDaysInRange(ToDate(sDateIn, ""), ToDate(sDateOut, ""))
                dTouchHours = GetWorkingHours(ToDate(sDateIn, ""), ToDate(sDateOut, ""), True, False)
            End If

            'Get repair hours
            If sDateAuth <> "" And sDateReady <> "" Then
                dAuthorizedHours = GetWorkingHours(ToDate(sDateAuth, ""), ToDate(sDateReady, ""), False, True)
            End If

            'Get lead time
            If sDateIn <> "" And sFirstProduction <> "" Then
                ' Lead times are counted in calendar days through GetTotalDaysInRange, while the
                ' key-to-key and cycle values use working days.
                dLeadTime = GetTotalDaysInRange(ToDate(sDateIn, ""), ToDate(sFirstProduction, ""), False)
            End If
            If sDateIn <> "" And sDateAuth <> "" Then
                dAuthorizedLeadTime = GetTotalDaysInRange(ToDate(sDateIn, ""), ToDate(sDateAuth, ""), False)
            End If

            ' Counted from the later of DateIn and DateAuthorized; a job authorised before it
            ' arrived is measured from DateIn, and equal dates give the same result from either
            ' branch.
            If sDateIn <> "" And sDateAuth <> "" And sFirstProduction <> "" Then
                If ToDate(sDateAuth, "") < ToDate(sDateIn, "") Then
                    dProductionLeadTime = GetTotalDaysInRange(ToDate(sDateIn, ""), ToDate(sFirstProduction, ""), False)
                Else
                    dProductionLeadTime = GetTotalDaysInRange(ToDate(sDateAuth, ""), ToDate(sFirstProduction, ""), False)
                End If
            End If

            'Get cycle time
            If sFirstProduction <> "" And sLastProduction <> "" Then
                ' Cycle time spans the first to the last production log, in working days and in
                ' working hours.
                dCycleTime = GetWorkingDaysInRange(ToDate(sFirstProduction, ""), ToDate(sLastProduction, ""))
            End If
            If sFirstProduction <> "" And sLastProduction <> "" Then
                dCycleTimeHours = GetWorkingHours(ToDate(sFirstProduction, ""), ToDate(sLastProduction, ""), True, True)
            End If

            'Get touch time
            dTouchTime = ToDbl(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks [TLT] INNER JOIN Tasks [T] ON TLT.TaskID=T.ID INNER JOIN Departments [D] ON T.DeptID=D.ID", "TLT.JobID=" & lJobID & " AND D.IsAdministrative=0", ""), -1)

            ' TouchTime sums the logged hours in non-administrative departments across all logs,
            ' without the DateOut limit used for the production window.
            dData("KeyToKeyDays") = dTouchDays
            dData("KeyToKeyHours") = dTouchHours
            dData("AuthToReadyPickupHours") = dAuthorizedHours
            dData("TouchTime") = dTouchTime
            dData("CycleTime") = dCycleTime
            dData("CycleTimeHours") = dCycleTimeHours
            dData("LeadTime") = dLeadTime
            dData("AuthorizedLeadTime") = dAuthorizedLeadTime
            dData("ProductionLeadTime") = dProductionLeadTime

            If bUpdateEvents Then

                'JobEventStart
                If sFirstProduction = "" Then
                    ' With no time logs, the earliest board entry for a non-administrative task
                    ' stands in, so a job counts as started once it is on the board.
                    sFirstProduction = DBM.GetFieldValue("MIN(DateEntry)", "Board [B] INNER JOIN Tasks [T] ON B.TaskID=T.ID INNER JOIN Departments [D] ON T.DeptID=D.ID", "B.JobID=" & lJobID & " AND D.IsAdministrative=0", "")
                End If
                dData("Start") = IIf(sFirstProduction <> "", "1", "0")
                ' Missing dates are written as the text NULL here and in the later date fields.
                dData("StartDate") = IIf(sFirstProduction <> "", ToDateStr(sFirstProduction, "yyyy-MM-dd HH:mm:ss", "", Nothing), "NULL")

                'JobEventRepair
                Dim sTaskCode As String = "((T.Code='RI' OR T.Code='BDY') AND T.IsLocked=1)"
                ' Repair is 1 only when at least one locked RI or BDY task is completed and none
                ' remain open. With 2 completed and 1 open, Repair is 0 but RepairDate still holds
                ' the latest completion; with no such tasks, it is "NULL".
                Dim iTotalCompleted As Integer = DBM.RecordCount("Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID=" & lJobID & " AND " & sTaskCode & " AND B.IsCompleted=1", True)
                Dim iTotalNotComplete As Integer = DBM.RecordCount("Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID=" & lJobID & " AND " & sTaskCode & " AND B.IsCompleted=0", True)
                dData("Repair") = IIf(iTotalCompleted > 0 And iTotalNotComplete = 0, "1", "0")
                dData("RepairDate") = IIf(iTotalCompleted > 0 Or iTotalNotComplete > 0, DBM.GetFieldValue("MAX(DateCompleted)", "Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID='" & lJobID & "' AND B.IsCompleted=1 AND " & sTaskCode, ""), "NULL")
                If dData("RepairDate") <> "NULL" Then dData("RepairDate") = ToDateStr(dData("RepairDate"), "yyyy-MM-dd", "", Nothing)

                ' Refinish follows the same rule, using locked REF tasks.
                sTaskCode = "(T.Code='REF' AND T.IsLocked=1)"
                iTotalCompleted = DBM.RecordCount("Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID=" & lJobID & " AND " & sTaskCode & " AND B.IsCompleted=1", True)
                iTotalNotComplete = DBM.RecordCount("Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID=" & lJobID & " AND " & sTaskCode & " AND B.IsCompleted=0", True)
                dData("Refinish") = IIf(iTotalCompleted > 0 And iTotalNotComplete = 0, "1", "0")
                dData("RefinishDate") = IIf(iTotalCompleted > 0 Or iTotalNotComplete > 0, DBM.GetFieldValue("MAX(DateCompleted)", "Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID", "B.JobID='" & lJobID & "' AND B.IsCompleted=1 AND " & sTaskCode, ""), "NULL")
                If dData("RefinishDate") <> "NULL" Then dData("RefinishDate") = ToDateStr(dData("RefinishDate"), "yyyy-MM-dd", "", Nothing)

                'JobEventPickup
                Dim bIsReadyForPickup As Boolean = ToBool(rJob("IsReadyForPickup"))
                ' Pickup copies the job's ready-for-pickup flag.
                dData("Pickup") = IIf(bIsReadyForPickup, "1", "0")
            End If
        End If

        ' Track-my-car records the latest SMS logged for TMC_Access, and each milestone records
        ' whether an SMS and an email for it exist in CommLog.
        If bUpdateCommunication Then
            'Get track my car stats
            Dim sTrackMyCar As String = DBM.GetFieldValue("MAX(DateTimeSentReceived)", "CommLog", "JobID=" & lJobID & " AND Event='TMC_Access' AND MessageType=" & MSG_SMS, "")
            dData("TrackMyCarSMS") = IIf(sTrackMyCar <> "", "1", "0")
            dData("TrackMyCarSMSDate") = IIf(sTrackMyCar <> "", ToDateStr(sTrackMyCar, "yyyy-MM-dd HH:mm:ss", "", Nothing), "NULL")

            dData("StartSentSMS") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " And Event='Start' AND MessageType=" & MSG_SMS, True) > 0, "1", "0")
            dData("StartSentEmail") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Start' AND MessageType=" & MSG_Email, True) > 0, "1", "0")
            dData("RepairSentSMS") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Repair' AND MessageType=" & MSG_SMS, True) > 0, "1", "0")
            dData("RepairSentEmail") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Repair' AND MessageType=" & MSG_Email, True) > 0, "1", "0")
            dData("RefinishSentSMS") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Refinish' AND MessageType=" & MSG_SMS, True) > 0, "1", "0")
            dData("RefinishSentEmail") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Refinish' AND MessageType=" & MSG_Email, True) > 0, "1", "0")
            dData("PickupSentSMS") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Pickup' AND MessageType=" & MSG_SMS, True) > 0, "1", "0")
            dData("PickupSentEmail") = IIf(DBM.RecordCount("CommLog", "JobID=" & lJobID & " AND Event='Pickup' AND MessageType=" & MSG_Email, True) > 0, "1", "0")
        End If

        ' These names are both EventStatus columns and TriggerEvent event names, which is why they
        ' are passed straight to TriggerEvent as AutoNotify keys.
        Dim sFields As String = "Start,Repair,Refinish,Pickup"
        Dim rsES As DataTable = DBM.OpenTable(sFields, "EventStatus", "JobID=" & lJobID, "")
        Dim arFields() As String = sFields.Split(",")
        Dim lEventsAffected As Integer
        ' With no existing row, JobID is added to the data before writing, and every milestone
        ' already set to 1 fires its event.
        If rsES.Rows.Count = 0 Then
            dData("JobID") = lJobID
            lEventsAffected = DBM.UpdateRSRow("JobID=0", "EventStatus", dData, True, True)
            ' The trigger loops run only with bUpdateEvents, the only mode in which dData holds
            ' the four milestone keys.
            If bUpdateEvents And lEventsAffected > 0 Then
                'Trigger events
                For i = 0 To arFields.Length - 1
                    If ToBool(dData(arFields(i))) Then TriggerEvent(arFields(i), lJobID)
                Next
            End If
        Else
            lEventsAffected = DBM.UpdateRSRow("JobID=" & lJobID, "EventStatus", dData, True, True)
            If bUpdateEvents And lEventsAffected > 0 Then
                For i = 0 To arFields.Length - 1
                    ' Only milestones that change from 0 to 1 fire, so re-running does not notify
                    ' again; if Start was already 1 and Repair now becomes 1, only Repair fires.
                    If Not ToBool(rsES.Rows(0)(arFields(i))) And ToBool(dData(arFields(i))) Then TriggerEvent(arFields(i), lJobID)
                Next
            End If
        End If


        ' After a successful write, the job's row is refreshed in whichever board panel is open;
        ' when no row is affected, the user sees an error instead.
        If lEventsAffected > 0 Then
            If PB.PanelOpened Then
                If PB.PanelForm Is fBoardJobs Then
                    fBoardJobs.RefreshJobRow(Nothing, lJobID)
                ElseIf PB.PanelForm Is fBoardTracker Then
                    fBoardTracker.RefreshJobRow(Nothing, lJobID)
                End If
            End If
        Else
            Msg(Translate("There was a problem while trying to insert/update an event status record for job ID") & " " & lJobID & vbCrLf & ContactUsMsg, "", MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
        End If
    End Sub
End Module
