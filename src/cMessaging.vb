' Handles in-app chat messages, inbound SMS log entries, outbound SMS through an HTTP gateway and
' outbound email over SMTP. CheckInboundMessages fetches rows with IsReceived=0, flags them
' received, shows a popup and refreshes open forms. UpdateNotificationsIndicator then counts rows
' with IsUnread=1, which stay counted until MarkAsRead clears them. InitMessaging must build the
' shared SMTP client from the email settings before SendEmail runs, because SendEmail copies its
' host, port and credentials into a fresh client for each message. SendEmailCallback logs each
' delivered email through CreateCommLog, the same logger SendSms uses.
Imports Newtonsoft.Json
Imports XsysConverter.cConverter

Public Class cMessaging
    ''' <summary>
    ''' Replaced or set to Nothing by InitMessaging. EmailAvailable treats Nothing as email being
    ''' off, and SendEmail uses it only as a template for its settings.
    ''' </summary>
    Public SMTP As New Net.Mail.SmtpClient


    ''' <summary>
    ''' Detaches the callback and disposes the old client before building a new one, so call it
    ''' again whenever the email settings change. Timeout 30000 means 30 seconds.
    ''' </summary>
    Protected Friend Sub InitMessaging(Optional ByVal bSkipEventHandlers As Boolean = False)
        ' The colon keeps Dispose inside the single-line If, so it runs only when a client exists.
        If SMTP IsNot Nothing Then RemoveHandler SMTP.SendCompleted, AddressOf SendEmailCallback : SMTP.Dispose()
        ' Needs both a server and a sender address; otherwise SMTP becomes Nothing and
        ' EmailAvailable returns False.
        If EmailServer <> "" And EmailAddress <> "" Then
            SMTP = New Net.Mail.SmtpClient(EmailServer, EmailPort)
            SMTP.EnableSsl = EmailSSL
            SMTP.UseDefaultCredentials = False
            SMTP.Credentials = New Net.NetworkCredential(EmailUsername, EmailPassword)
            SMTP.Timeout = 30000
            AddHandler SMTP.SendCompleted, New System.Net.Mail.SendCompletedEventHandler(AddressOf SendEmailCallback)
        Else
            SMTP = Nothing
        End If
    End Sub

    ''' <summary>
    ''' IsReceived means "already notified" and is separate from IsUnread, so flagging rows here
    ''' stops repeat popups but leaves them in the unread count.
    ''' </summary>
    Protected Friend Sub CheckInboundMessages()
        On Error GoTo ErrorHandler

        If Not LoggedIn Then Exit Sub

        Dim iNewNotifications As Integer
        Dim rsNewMessages, rsNewSMS As DataTable
        rsNewMessages = New DataTable : rsNewSMS = New DataTable

        GetNewNotifications(iNewNotifications, rsNewMessages, rsNewSMS)
        ' Zero means both tables are empty, so nothing is flagged and the indicator is not
        ' refreshed.
        If iNewNotifications = 0 Then Exit Sub

        Dim sMessageIDs As String = ""
        Dim sCommLogIDs As String = ""
        Dim lRecordID As Int64, lSenderID As Integer
        Dim bNewMessagesFromOtherClient, bNewMessages As Boolean
        Dim lLoggedInUserID As Int64 = fMessenger.SelUserID
        Dim iNewMessages, iNewSMS As Integer

        iNewMessages = rsNewMessages.Rows.Count
        iNewSMS = rsNewSMS.Rows.Count

        ' Builds comma-separated ID lists, for example IDs 7 and 9 give "7,9,". Values pass
        ' through ToLng, so the lists hold only numbers.
        For Each dr As DataRow In rsNewMessages.Rows
            lRecordID = ToLng(dr("ID"))
            lSenderID = ToLng(dr("SenderID"))

            sMessageIDs &= lRecordID & ","

            ' Set when any message has a sender other than fMessenger.SelUserID.
            If Not bNewMessagesFromOtherClient And lSenderID <> lLoggedInUserID Then bNewMessagesFromOtherClient = True
        Next

        For Each drNewSMS As DataRow In rsNewSMS.Rows
            lRecordID = ToLng(drNewSMS("ID"))

            sCommLogIDs &= lRecordID & ","
        Next

        If sMessageIDs <> "" Then
            TrimEnd(sMessageIDs, ",")
            DBM.ExecuteNonQuery("UPDATE Messages SET IsReceived=1 WHERE ID IN (" & sMessageIDs & ")", True, True)
        End If

        If sCommLogIDs <> "" Then
            TrimEnd(sCommLogIDs, ",")
            DBM.UpdateQuery("CommLog", "IsReceived=1", "ID IN (" & sCommLogIDs & ")", True, True)
        End If

        ' If the messenger window exists but is minimized or not the active window, the popup is
        ' forced even for messages from the selected user.
        If fMessenger.IsHandleCreated AndAlso _
                (fMessenger.WindowState = FormWindowState.Minimized Or mSystem.GetActiveWindow() <> fMessenger.Handle) Then
            bNewMessagesFromOtherClient = True
        End If

        ' The Messages popup wins: when new messages and new SMS arrive together and the message
        ' condition holds, only the Messages notification is loaded.
        If bNewMessagesFromOtherClient And iNewMessages > 0 Then
            fNotifications.LoadForm(NotificationTypes.Messages, True)
        ElseIf iNewSMS > 0 Then
            fNotifications.LoadForm(NotificationTypes.SMS, True)
        End If

        ' Every open fJob reloads its Notes tab, since inbound SMS are shown there.
        If iNewMessages > 0 AndAlso fMessenger.IsHandleCreated Then fMessenger.RefreshView()
        If iNewSMS > 0 Then
            Dim frm As Form
            For Each frm In System.Windows.Forms.Application.OpenForms
                If TypeOf frm Is fJob Then CType(frm, fJob).RefreshView(JobStartupTab.Notes)
            Next
        End If

        UpdateNotificationsIndicator()
        Exit Sub


ErrorHandler:
        ' Error 5 ends the routine silently, skipping the indicator refresh.
        If Err.Number = 5 Then Exit Sub 'Invalid procedure call or argument

        ShowError(Err, "CheckInboundMessages")
    End Sub

    ''' <summary>
    ''' Replaces whatever tables the caller passed with fresh query results, ordered by send time.
    ''' The total is the sum of both row counts.
    ''' </summary>
    Protected Friend Sub GetNewNotifications(ByRef iTotalUnread As Integer, Optional ByRef rNewMessages As DataTable = Nothing, _
                                           Optional ByRef rNewSMS As DataTable = Nothing)

        rNewMessages = DBM.OpenTable("*", "Messages", "IsReceived=0 AND RecipientID=" & UserID, "SendDate")
        rNewSMS = DBM.OpenTable("*", "CommLog", "IsInbound=1 AND IsReceived=0 AND UserID=" & UserID, "DateTimeSentReceived")

        iTotalUnread = rNewMessages.Rows.Count + rNewSMS.Rows.Count
    End Sub

    ''' <summary>
    ''' Counts IsUnread rather than IsReceived, so items already shown in a popup still count until
    ''' MarkAsRead clears them.
    ''' </summary>
    Protected Friend Sub GetUnreadNotifications(ByRef iTotalUnread As Integer, _
            Optional ByRef iUnreadMessages As Integer = 0, Optional ByRef iUnreadSMS As Integer = 0)

        iUnreadMessages = DBM.RecordCount("Messages", "IsUnread=1 AND RecipientID=" & UserID, True)
        iUnreadSMS = DBM.RecordCount("CommLog", "IsInbound=1 AND IsUnread=1 AND UserID=" & UserID, True)

        iTotalUnread = iUnreadMessages + iUnreadSMS
    End Sub

    ''' <summary>
    ''' Writes a Messages row through UpdateRSRow with the key filter ID=0 and returns that call's
    ''' result. Numbers and IIf results become strings because the dictionary holds String values.
    ''' </summary>
    Protected Friend Function SendChatMessage(ByVal sMessage As String, ByVal lRecipientUserID As Integer, Optional ByVal isImportant As Boolean = False, Optional ByVal isSMS As Boolean = False) As Int64
        Dim dict As New Dictionary(Of String, String)

        dict("SendDate") = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        dict("SenderID") = UserID
        dict("SenderDeviceName") = ComputerName
        dict("RecipientID") = lRecipientUserID
        dict("Message") = sMessage
        dict("IsUnread") = 1
        dict("IsImportant") = IIf(isImportant, 1, 0)
        dict("IsSMS") = IIf(isSMS, 1, 0)
        SendChatMessage = DBM.UpdateRSRow("ID=0", "Messages", dict, False, True)

    End Function


    ''' <summary>
    ''' Logs one communication event. An empty event, or zero job, SMS or message IDs, are sent as
    ''' the text NULL instead of empty or 0. MessageType is 2 when called from SendSms and 3 from
    ''' SendEmailCallback. On failure it shows a warning and returns the default 0.
    ''' </summary>
    Protected Friend Function CreateCommLog(ByVal bMessageType As Byte, ByVal sSender As String, ByVal sReceiver As String, _
                                          ByVal sMessage As String, Optional ByVal sEvent As String = "", Optional ByVal lRelatedJobID As Int64 = 0, _
                                          Optional ByVal lRelatedSmsID As Int64 = 0, Optional ByVal lRelatedMessageID As Int64 = 0) As Int64

        Dim dict As New Dictionary(Of String, String)
        dict("DateTimeSentReceived") = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        dict("DateSentReceived") = ToDateStr(Now, "yyyy-MM-dd", "", Nothing)
        dict("MessageType") = bMessageType
        dict("Event") = IIf(sEvent = "", "NULL", sEvent)
        dict("Sender") = sSender
        dict("Receiver") = sReceiver
        dict("Message") = sMessage
        dict("UserID") = UserID
        dict("JobID") = IIf(lRelatedJobID = 0, "NULL", lRelatedJobID)
        dict("SmsID") = IIf(lRelatedSmsID = 0, "NULL", lRelatedSmsID)
        dict("MessageID") = IIf(lRelatedMessageID = 0, "NULL", lRelatedMessageID)
        Dim lID As Int64 = DBM.UpdateRSRow("ID=0", "CommLog", dict, False, True)

        If lID > 0 Then
            ' A positive ID counts as a saved row; only then is the related job's event status
            ' updated.
            If lRelatedJobID > 0 Then UpdateJobEventStatus(lRelatedJobID, False, True, Nothing)

            CreateCommLog = lID
        Else
            Msg(Translate("There was an error while trying to log the communication event") & "!" & ContactUsMsg, "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If
    End Function

    ''' <summary>
    ''' Removes spaces only, for example "07 123 456" becomes "07123456"; dashes and other
    ''' characters are kept.
    ''' </summary>
    Protected Friend Function ConvertMobile(sMobile As String) As String
        sMobile = Replace(sMobile, " ", "")
        Return sMobile
    End Function

    ''' <summary>
    ''' Posts action=checkbalance to the gateway and returns the raw reply text. On error 6 it
    ''' returns a translated timeout text; on other errors it calls ShowError and returns Nothing.
    ''' </summary>
    Protected Friend Function GetSMSBalance() As String
        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the blocking request.
        Application.DoEvents()

        Dim sPostData As New Dictionary(Of String, String)
        sPostData("action") = "checkbalance"
        Dim sResponse As String = NetFunctions.GetResponseFromURL(My.Settings.SMSGatewayURL, False, Nothing, sPostData, Nothing)

        Cursor.Current = Cursors.Default
        Return sResponse

ErrorHandler:
        Cursor.Current = Cursors.Default
        If Err.Number = 6 Then
            Return Translate("Failed to check balance! Request timed out or no response.")
        Else
            ShowError(Err, "GetSMSBalance")
        End If
    End Function

    ''' <summary>
    ''' Returns "" on success, otherwise an error text; callers can test the result for emptiness.
    ''' sToMobile may list several numbers separated by commas.
    ''' </summary>
    Protected Friend Function SendSms(ByVal sToMobile As String, ByVal sMsg As String, Optional ByVal lRelatedJobID As Long = 0, _
                                     Optional ByVal lRelatedMessageID As Long = 0, Optional ByVal sFromEvent As String = "", _
                                     Optional bShowError As Boolean = True, Optional bShowSuccess As Boolean = True) As String
        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Dim sPostData As New Dictionary(Of String, String)
        sPostData("action") = "sendsms"
        sPostData("from") = SMSFrom
        sPostData("to") = sToMobile
        sPostData("msg") = sMsg

        Dim sResult As String = NetFunctions.GetResponseFromURL(My.Settings.SMSGatewayURL, False, Nothing, sPostData, Nothing)

        ' The reply is read as success|message|logID. For "1|Sent|55", success is 1, "Sent" is
        ' shown and 55 is stored as SmsID in each log row. For "0|Bad number", "Bad number" is
        ' returned.
        Dim arData As String() = sResult.Split("|")
        If UBound(arData) >= 1 Then
            Dim success As Integer = ToInt(arData(0))
            Dim sResponse As String = arData(1)
            If success = 1 Then
                ' A success reply must carry the third field, the gateway log ID.
                Dim lLogID As Long = ToLng(arData(2))

                sResult = ""
                Dim arNumbers As String() = sToMobile.Split(",")
                For n As Integer = 0 To UBound(arNumbers)
                    ' Empty entries are skipped, so "0711,0722," writes two log rows.
                    If arNumbers(n) <> "" Then CreateCommLog(2, SMSFrom, arNumbers(n), sMsg, sFromEvent, lRelatedJobID, lLogID, lRelatedMessageID)
                Next n

                If bShowSuccess Then Msg(sResponse, "", MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
            ElseIf sResponse <> "" Then
                sResult = sResponse
                If bShowError Then Msg(sResponse, Translate("Send SMS Error"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            End If
        ElseIf bShowError And sResult <> "" Then
            Msg(sResult, Translate("Send SMS Error"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If

        Cursor.Current = Cursors.Default
        Return sResult
ErrorHandler:
        Cursor.Current = Cursors.Default
        ' Error 6 is reported as a timeout or empty reply. Any other error goes to ShowError and
        ' the function returns its description, so the caller sees the send failed.
        If Err.Number = 6 Then
            Return Translate("An error occurred whilst sending the SMS! Request timed out or no response.")
        Else
            ShowError(Err, "SendSms")
            Return Err.Description
        End If
    End Function


    ''' <summary>
    ''' Returns True once the message is queued, not delivered; the outcome is reported by
    ''' SendEmailCallback. Each send gets its own SmtpClient because one SmtpClient cannot run a
    ''' second SendAsync while one is pending. The unavailable-settings warning ignores bShowError
    ''' and returns the default False.
    ''' </summary>
    Protected Friend Function SendEmail(sToEmail As String, sSubject As String, sMsg As String, _
                                      Optional bShowError As Boolean = True, Optional bShowSuccess As Boolean = True, _
                                      Optional lRelatedJobID As Int64 = 0, Optional sFromEvent As String = "") As Boolean
        On Error GoTo ErrorHandler

        If Not Messaging.EmailAvailable() Then
            Msg(Translate("Emails cannot be sent until your email server settings are configured") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)

            Exit Function
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim m As New Net.Mail.MailMessage

        ' MailAddress parses "Name <address>" into a display name and address. To.Add accepts a
        ' comma-separated list, which the callback splits again for logging.
        m.From = New Net.Mail.MailAddress(Client.Name & " <" & EmailAddress & ">")
        m.To.Add(sToEmail)
        m.Subject = sSubject
        m.IsBodyHtml = False
        m.Body = sMsg

        ' Passed as the SendAsync user state, so the callback knows the job, event and receivers
        ' to log.
        Dim dict As New Dictionary(Of String, String)
        dict("JobID") = lRelatedJobID
        dict("Event") = sFromEvent
        dict("Receiver") = sToEmail
        dict("Sender") = EmailAddress
        dict("Subject") = sSubject
        dict("Msg") = sMsg

        Dim c As New Net.Mail.SmtpClient(SMTP.Host, SMTP.Port)
        c.EnableSsl = SMTP.EnableSsl : c.UseDefaultCredentials = False : c.Credentials = SMTP.Credentials : c.Timeout = SMTP.Timeout
        AddHandler c.SendCompleted, AddressOf SendEmailCallback
        c.SendAsync(m, dict)
        Cursor.Current = Cursors.Default

        Return True
ErrorHandler:
        Cursor.Current = Cursors.Default
        ' Reached only through an error, since the success path returns True first.
        If Err.Number <> 0 Then
            If bShowError Then ShowError(Err, "SendEmail")

            Return False
        End If
    End Function


    ' Action Options When Clicking A Notification
    Protected Friend Sub ActionNotification(notificationType As String, lRelatedID As Long)
        ' A zero ID is ignored. The string type is compared to numbers: 1 opens the messenger on
        ' that message, and 2 treats the ID as a job and opens its Notes tab.
        If lRelatedID = 0 Then Exit Sub

        If notificationType = 1 Then 'Message
            fMessenger.LoadForm(lRelatedID)
        ElseIf notificationType = 2 Then 'SMS
            OpenJobForm(lRelatedID, Nothing, JobStartupTab.Notes)
        End If
    End Sub

    ''' <summary>
    ''' sWhere is appended raw after WHERE, so the caller must pass a complete condition. The
    ''' indicator is refreshed only when rows actually changed.
    ''' </summary>
    Protected Friend Sub MarkAsRead(notificationType As NotificationTypes, sWhere As String)
        Dim iNumRecs As Integer

        If notificationType = NotificationTypes.Messages Then
            iNumRecs = DBM.ExecuteNonQuery("UPDATE Messages SET IsUnread=0 WHERE " + sWhere, True, True)
        ElseIf notificationType = NotificationTypes.SMS Then
            iNumRecs = DBM.UpdateQuery("CommLog", "IsUnread=0", sWhere, True, True)
        End If

        If iNumRecs > 0 Then UpdateNotificationsIndicator()
    End Sub

    ''' <summary>
    ''' Pushes the total unread count to fMain, and to fBoard only if its handle exists.
    ''' </summary>
    Public Sub UpdateNotificationsIndicator()
        Dim iTotalUnread As Integer

        Messaging.GetUnreadNotifications(iTotalUnread)
        fMain.RefreshNotificationsIndicator(iTotalUnread)
        If fBoard.IsHandleCreated Then fBoard.RefreshNotificationsIndicator(iTotalUnread)
    End Sub

    ''' <summary>
    ''' SendSms does not check this itself; callers decide whether to use it.
    ''' </summary>
    Protected Friend Function SMSAvailable() As Boolean
        Return Client.Code <> "" And Client.SubscriptionKey <> ""
    End Function

    Protected Friend Function EmailAvailable() As Boolean
        Return SMTP IsNot Nothing And EmailServer <> "" And EmailAddress <> ""
    End Function

    ''' <summary>
    ''' Doubles single quotes so a key like O'Brien becomes O''Brien inside the SQL literal.
    ''' </summary>
    Protected Friend Function GetMessageTemplate(key As String) As String
        Return DBM.GetFieldValue("Message", "MessageTemplates", "[Key]='" & Replace(key, "'", "''") & "'", "")
    End Function

    ''' <summary>
    ''' Acts only when the pressed button's text equals the translated "Reply". Param must be a
    ''' String array with the mobile number at index 0.
    ''' </summary>
    Public Sub ReadSMSCallback(ByVal ButtonPressed As String, ByVal Param As Object)
        If ButtonPressed = Translate("Reply") Then
            Dim arParams As String() = DirectCast(Param, String())
            Dim frmSendSMS As New fSendSMS
            frmSendSMS.txtCustomerMobile.Text = arParams(0)
            frmSendSMS.chkSMSCustomer.Checked = True
            frmSendSMS.LoadForm(0, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs for both SMTP and the per-send clients, disposing only the per-send ones. On error it
    ''' shows the reason and logs nothing; on cancel it does nothing.
    ''' </summary>
    Private Sub SendEmailCallback(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim dict As Dictionary(Of String, String) = CType(e.UserState, Dictionary(Of String, String))
        If sender IsNot SMTP AndAlso TypeOf sender Is Net.Mail.SmtpClient Then CType(sender, Net.Mail.SmtpClient).Dispose()

        If Not e.Cancelled Then
            If e.Error IsNot Nothing Then
                Msg(Translate("Could not send email to") & " " & dict("Receiver") & vbCrLf & vbCrLf & e.Error.Message, Translate("Send Email Error"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If

            Application.DoEvents()
            Dim arReceivers As String() = dict("Receiver").Split(",")
            For n As Integer = 0 To UBound(arReceivers)
                ' One log row per receiver. The JobID text "0" becomes 0, which CreateCommLog
                ' stores as NULL.
                CreateCommLog(3, EmailAddress, arReceivers(n), dict("Msg"), dict("Event"), ToLng(dict("JobID")), 0, 0)
            Next n

            ' "a@x,b@y" is shown as "a@x, b@y".
            Msg(Translate("To:") & " " & dict("Receiver").Replace(",", ", "), Translate("Email Sent"), MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        End If
    End Sub
End Class
