' Lets the user review and send an SMS and/or email about one job to its customer and assessor,
' and shows the job's communication log. Notify is the entry point: it reads the job's contact
' fields into four recipient checkboxes, fills the message from a template or a given text, loads
' the log grid and shows the form modally. The Shown handler then ticks default recipients per
' event and channel availability, and butSend_Click validates, joins addresses and sends. JobID
' and NotifyEvent are set in Notify and read by every later step, so Notify must run before the
' form is shown.
Imports XsysConverter.cConverter

Public Class fAutoMessage
    Private JobID As Long
    Private NotifyEvent As String
    Private Sub fBoardAutoMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        Icon = My.Resources.ppicon
        ' Pairs with SaveFormPos in FormClosing, so the window reopens where it was last closed.
        LoadFormPos(Me)
    End Sub
    Public Sub Notify(sEvent As String, lJobID As Long, Optional sMessage As String = "")
        ' Any runtime error jumps to L0, where ShowError reports it under the name "Notify".
        On Error GoTo L0

        ' A job id of zero or less, or an SMS setting of "N", closes the form without showing it.
        ' Or does not short-circuit, so UA.SMS is read even when the id is already invalid.
        If lJobID <= 0 Or UA.SMS = "N" Then
            Me.Close()
            Exit Sub
        End If

        NotifyEvent = sEvent

        JobID = lJobID
        ' The message is editable only when the setting is exactly "F"; any other value that got
        ' past the check above shows it disabled.
        txtMessage.Enabled = UA.SMS = "F"

        ' If no Jobs row matches, the checkboxes keep their designer text and state, but the log
        ' grid is still loaded and the dialog still shown.
        Dim tJobs As DataRow = DBM.SelectFirstRow(DBM.OpenTable("JobNum,Mobile,Email,AssessorMobile,AssessorEmail", "Jobs", "ID=" & lJobID))
        If Not tJobs Is Nothing Then
            Dim bNotModifiedEvent = sEvent = "" Or sEvent = "TMC_Access" Or sEvent = "TMC_Update"

            chkSMSCustomer.Text = ToStr(tJobs("Mobile"))
            chkSMSAssessor.Text = ToStr(tJobs("AssessorMobile"))
            chkEmailCustomer.Text = ToStr(tJobs("Email"))
            chkEmailAssessor.Text = ToStr(tJobs("AssessorEmail"))

            ' Example: for "TMC_Update", bNotModifiedEvent is True and sEvent is not empty, so
            ' (False Or False) leaves customer SMS disabled; for an empty event it is enabled
            ' whenever a mobile number exists.
            chkSMSCustomer.Enabled = chkSMSCustomer.Text <> "" And (Not bNotModifiedEvent Or sEvent = "")
            chkSMSAssessor.Enabled = chkSMSAssessor.Text <> ""
            chkEmailCustomer.Enabled = chkEmailCustomer.Text <> ""
            chkEmailAssessor.Enabled = chkEmailAssessor.Text <> ""

            lblTitleAssessor.Visible = Not bNotModifiedEvent
            chkSMSAssessor.Visible = Not bNotModifiedEvent
            chkEmailAssessor.Visible = Not bNotModifiedEvent

            ' A caller-supplied message overrides the event's AutoMessage template; either way
            ' merge fields are filled from the full Jobs row.
            If sMessage <> "" Then
                txtMessage.Text = MergeFields(sMessage, DBM.OpenTable("*", "Jobs", "ID=" & JobID))
            Else
                txtMessage.Text = MergeFields(AutoMessage(sEvent), DBM.OpenTable("*", "Jobs", "ID=" & JobID))
            End If

            lblEdit.Text = Translate("Job") & " " & ToStr(tJobs("JobNum")) & " " & Translate(sEvent)
        End If

        UpdateCommLogGrid()

        ' ShowDialog blocks until the form closes, and the Shown handler runs inside this call.
        ShowDialog()

L0: ShowError(Err, "Notify")
    End Sub

    Private Sub fBoardAutoMessage_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim bSMSAvailable = Messaging.SMSAvailable
        Dim bEmailAvailable = Messaging.EmailAvailable()
        ' Repeats Notify's test on the stored event so both handlers classify the event the same
        ' way.
        Dim bNotModifiedEvent = NotifyEvent = "" Or NotifyEvent = "TMC_Access" Or NotifyEvent = "TMC_Update"

        ' This early exit skips the Enabled settings below, so the states set in Notify remain,
        ' except that the customer SMS box is cleared and disabled when SMS is unavailable.
        If bNotModifiedEvent Then
            ' Checked follows SMS availability alone, so a box left disabled by Notify can still
            ' be ticked, and butSend_Click reads only Checked.
            chkSMSCustomer.Checked = bSMSAvailable
            chkSMSCustomer.Enabled = chkSMSCustomer.Enabled And bSMSAvailable
            Exit Sub
        Else
            ' A box is ticked only when the per-event setting, a non-empty address and that
            ' channel's availability all hold.
            chkSMSCustomer.Checked = AutoSMSCustomer.Item(NotifyEvent) And chkSMSCustomer.Text <> "" And bSMSAvailable
            chkSMSAssessor.Checked = AutoSMSAssessor.Item(NotifyEvent) And chkSMSAssessor.Text <> "" And bSMSAvailable
            chkEmailCustomer.Checked = AutoEmailCustomer.Item(NotifyEvent) And chkEmailCustomer.Text <> "" And bEmailAvailable
            chkEmailAssessor.Checked = AutoEmailAssessor.Item(NotifyEvent) And chkEmailAssessor.Text <> "" And bEmailAvailable
        End If

        ' Replaces Notify's Enabled states, so a recipient with an address is still disabled when
        ' its channel is unavailable.
        chkSMSCustomer.Enabled = chkSMSCustomer.Text <> "" And bSMSAvailable
        chkSMSAssessor.Enabled = chkSMSAssessor.Text <> "" And bSMSAvailable
        chkEmailCustomer.Enabled = chkEmailCustomer.Text <> "" And bEmailAvailable
        chkEmailAssessor.Enabled = chkEmailAssessor.Text <> "" And bEmailAvailable

    End Sub

    Private Sub fBoardAutoMessage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means the instance cannot be shown again; each notification needs a
        ' new form.
        Dispose()
    End Sub

    Private Sub fBoardAutoMessage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me)
    End Sub

    Private Sub UpdateCommLogGrid()
        ' The alias DateTime is the name the formatting code below uses to find the column.
        Dim sFields = "DateTimeSentReceived [DateTime],Event,MessageType,Sender,Receiver,Message"
        LoadDataGrid(grdCommLog, DBM.OpenTable(sFields, "CommLog", "JobID=" & JobID, "DateTimeSentReceived DESC"))
        With grdCommLog.Columns
            ' If the query yields no columns, formatting is skipped rather than failing on a
            ' missing name.
            If .Count > 0 Then
                FormatColumn(.Item("DateTime"), 110, DTShort & " h:mm tt", , , Translate("Date / Time"))
                FormatColumn(.Item("Event"), 60, , , , Translate("Event"))
                FormatColumn(.Item("Sender"), 100, , , , Translate("Sender"))
                FormatColumn(.Item("Receiver"), 120, , , , Translate("Receiver"))
                FormatColumn(.Item("Message"), -2, , , , Translate("Message"))

                ' MessageType stays in the grid, hidden, because UpdateCommLogGridIcons reads it
                ' to choose each row's icon.
                .Item("MessageType").Visible = False
            End If
        End With
    End Sub

    Private Sub UpdateCommLogGridIcons()
        With grdCommLog.Columns
            ' The icon column is added only once, so later rebinds reuse it instead of stacking
            ' extra columns.
            If Not .Contains("Icon") Then
                Dim tPP As New DataGridViewImageColumn(False)
                tPP.Name = "Icon"
                ' Without this, rows of other message types would show the image column's default
                ' missing-image placeholder.
                tPP.DefaultCellStyle.NullValue = Nothing
                tPP.SortMode = DataGridViewColumnSortMode.Programmatic
                .Insert(0, tPP)

                FormatColumn(.Item("Icon"), 25,,, .Item("MessageType").Index, "")
            End If
        End With

        For Each tRow As DataGridViewRow In grdCommLog.Rows
            Dim sMessageType = ToStr(tRow.Cells("MessageType").Value)

            If sMessageType = "3" Then ' email
                tRow.Cells("Icon").Value = My.Resources.email
            ElseIf sMessageType = "2" Then 'sms
                tRow.Cells("Icon").Value = My.Resources.mobile
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fires after each bind from LoadDataGrid, so icons are reapplied whenever the log is
    ''' reloaded.
    ''' </summary>
    Private Sub grdCommLog_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grdCommLog.DataBindingComplete
        UpdateCommLogGridIcons()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Close()
    End Sub

    Private Sub txtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged
        On Error Resume Next

        Dim l As Integer = txtMessage.TextLength
        Dim nSegments As Integer

        ' One SMS holds 160 characters; longer texts are counted at 153 per part. Example: 200
        ' characters shows "200  (2 SMS)". Above 612 no branch matches and the count stays 0.
        If l <= 160 Then
            nSegments = 1
        ElseIf l <= 306 Then
            nSegments = 2
        ElseIf l <= 459 Then
            nSegments = 3
        ElseIf l <= 612 Then
            nSegments = 4
        End If

        lblCharCount.Text = l & "  (" & nSegments & " " & Translate("SMS") & ")"
    End Sub

    Private Sub butSend_Click(sender As Object, e As EventArgs) Handles butSend.Click
        Dim sMessage As String = txtMessage.Text
        ' IIf evaluates both branches, so ConvertMobile runs even when the box is unticked; only
        ' the result is discarded.
        Dim sSMSCustomer As String = IIf(chkSMSCustomer.Checked, Messaging.ConvertMobile(chkSMSCustomer.Text), "")
        Dim sSMSAssessor As String = IIf(chkSMSAssessor.Checked, Messaging.ConvertMobile(chkSMSAssessor.Text), "")
        Dim sEmailCustomer As String = IIf(chkEmailCustomer.Checked, chkEmailCustomer.Text, "")
        Dim sEmailAssessor As String = IIf(chkEmailAssessor.Checked, chkEmailAssessor.Text, "")

        If sSMSCustomer = "" And sSMSAssessor = "" And sEmailCustomer = "" And sEmailAssessor = "" Then
            Msg(Translate("You must select at least one recipient"), , MsgIcon.Exclamation)
            Exit Sub
        End If

        If sMessage = "" Then
            Msg(Translate("You cannot send a blank message"), , MsgIcon.Exclamation)
            Exit Sub
        End If

        ' Merging again at send time fills any merge fields the user typed into the box.
        sMessage = MergeFields(sMessage, DBM.OpenTable("*", "Jobs", "ID=" & JobID))

        Dim sSMS As String = ""
        Dim sEmail As String = ""

        If sSMSCustomer <> "" Then
            ' The first invalid recipient aborts the whole send before anything is sent, so
            ' nothing goes out partially.
            If IsNumber(sSMSCustomer) Then
                sSMS = IIf(sSMS = "", sSMSCustomer, sSMS & "," & sSMSCustomer)
            Else
                Msg(Translate("The Customer's mobile number is invalid"), , MsgIcon.Exclamation)
                Exit Sub
            End If
        End If
        If sSMSAssessor <> "" Then
            If IsNumber(sSMSAssessor) Then
                sSMS = IIf(sSMS = "", sSMSAssessor, sSMS & "," & sSMSAssessor)
            Else
                Msg(Translate("The Assessor's mobile number is invalid"), , MsgIcon.Exclamation)
                Exit Sub
            End If
        End If
        If sEmailCustomer <> "" Then
            ' The only email check is for an "@" in the box text.
            If chkEmailCustomer.Text.Contains("@") Then
                sEmail = IIf(sEmail = "", chkEmailCustomer.Text, sEmail & "," & chkEmailCustomer.Text)
            Else
                Msg(Translate("The Customer's email address is invalid"), , MsgIcon.Exclamation)
                Exit Sub
            End If
        End If
        If sEmailAssessor <> "" Then
            If chkEmailAssessor.Text.Contains("@") Then
                sEmail = IIf(sEmail = "", chkEmailAssessor.Text, sEmail & "," & chkEmailAssessor.Text)
            Else
                Msg(Translate("The Assessor's email address is invalid"), , MsgIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Each channel is sent in one call with a comma-joined list, for example "A,B" when both
        ' mobiles are ticked; SMS goes before email.
        If sSMS <> "" Then
            Messaging.SendSms(sSMS, sMessage, JobID, 0, NotifyEvent, True, True)
        End If

        If sEmail <> "" Then
            Messaging.SendEmail(sEmail, Translate("Automatic Notification"), sMessage, True, True, JobID, NotifyEvent)
        End If

        ' The form closes only after both send calls return.
        Close()
    End Sub

    Private Sub lnkMergeFields_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMergeFields.LinkClicked
        ShowMergeFields()
    End Sub
End Class
