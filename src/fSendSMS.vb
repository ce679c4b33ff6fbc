' Lets a user pick a job, check the customer and assessor mobile numbers, choose or type a text
' message and send it through Messaging.SendSms. A job is loaded either from the ID given to
' LoadForm or from a search whose results grid loads the clicked job. UpdateJobDetails is the only
' place that sets RetrievedJobID, and the template list and OK button use it to merge job fields
' into the text. OK validates recipients, text and numbers, can store the text as a template, and
' closes the form only when sending succeeds, leaving ReturnResult for a modal caller.
Imports XsysConverter

Public Class fSendSMS

    ''' <summary>
    ''' ID of the loaded job, or 0 when no job is loaded or the last lookup found nothing.
    ''' </summary>
    Dim RetrievedJobID As Long
    ''' <summary>
    ''' Set to True only after a successful send, and returned by LoadForm when the form is shown
    ''' modally.
    ''' </summary>
    Dim ReturnResult As Boolean


    ''' <summary>
    ''' With an owner, blocks until the form closes and returns ReturnResult; without one, the form
    ''' opens modelessly and the function returns its default False at once.
    ''' </summary>
    Public Function LoadForm(Optional ByVal lJobID As Long = 0, Optional ByRef fOwner As Form = Nothing) As Boolean
        If lJobID > 0 Then
            ' The job number only fills the search box for display, while the details are loaded
            ' by ID.
            Dim strJobNum As String = DBM.GetFieldValue("JobNum", "Jobs", "ID=" & lJobID, "")
            Me.txtJobSearch.Text = strJobNum
            UpdateJobDetails(lJobID)
        End If

        If fOwner IsNot Nothing Then ' Show modally
            Me.ShowDialog(fOwner)
            Return ReturnResult
        Else ' Show normally
            Me.Show()
            Me.BringToFront()
        End If
    End Function

    Private Sub fSendSMS_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown fires after LoadForm has preloaded any job, so a preloaded job sends focus
        ' straight to the message.
        If RetrievedJobID > 0 Then
            txtMessage.Focus()
        Else
            txtJobSearch.Focus()
        End If
    End Sub

    Private Sub fSendSMS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' Clean up
        Me.Dispose()
    End Sub

    Private Sub fSendSMS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Save form position and state
        SaveFormPos(Me, True)
    End Sub

    Private Sub fSendSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Prevent form triggers
        Loading = True
        ' Translate Form
        DoTranslation(Me)
        ' Stop preventing form triggers
        Loading = False

        ' Restore form position and state
        LoadFormPos(Me, True, FormWindowState.Normal)

        ' Places the results panel directly under the search box so it drops down like a list.
        panJobResults.Location = New Point(txtJobSearch.Left, txtJobSearch.Bottom)

        ' Load templates
        FillList(lstTemplate, DBM.OpenTable("Message", "MessageTemplates", "MessageType=" & MSG_SMS, ""), "Message", "", True)
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub txtJobSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJobSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same search as the Find button, passing Nothing as event args, which
            ' butFind_Click does not use.
            butFind_Click(sender, Nothing)
        End If
    End Sub

    Private Sub butFind_Click(sender As Object, e As EventArgs) Handles butFind.Click
        ' Called without an ID, so UpdateJobDetails runs a search instead of loading a job.
        UpdateJobDetails()
    End Sub

    Private Sub grdJobs_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdJobs.CellContentClick
        ' Loads the job from the ID cell of the clicked row, then hides the results.
        UpdateJobDetails(cConverter.ToLng(grdJobs.Rows(e.RowIndex).Cells("ID").Value))
        panJobResults.Visible = False
    End Sub

    Private Sub lblStatsClickToClose_Click(sender As Object, e As EventArgs) Handles lblStatsClickToClose.Click
        panJobResults.Visible = False
    End Sub

    Private Sub lstTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTemplate.SelectedIndexChanged
        If Not Loading Then
            If RetrievedJobID > 0 Then
                ' With a job loaded, the template's merge fields are filled from that job's row;
                ' otherwise the raw template is copied.
                txtMessage.Text = MergeFields(lstTemplate.Text, DBM.OpenTable("*", "Jobs", "ID=" & RetrievedJobID, ""), 0)
            Else
                txtMessage.Text = lstTemplate.Text
            End If
        End If
    End Sub

    Private Sub txtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged
        On Error Resume Next

        ' Display character count
        Dim charCount As Integer = txtMessage.TextLength
        ' Calculate how many messages are needed
        Dim SMScount As Integer
        ' The first message holds 160 characters and each later part 153, giving limits of 306,
        ' 459 and 612; 200 characters shows "(2 SMS)". Above 612 no branch matches and SMScount
        ' stays 0, so 700 characters shows "700  (0 SMS)".
        If charCount <= 160 Then
            SMScount = 1
        ElseIf charCount <= 306 Then
            SMScount = 2
        ElseIf charCount <= 459 Then
            SMScount = 3
        ElseIf charCount <= 612 Then
            SMScount = 4
        End If
        ' Update label
        lblCharCount.Text = charCount & "  (" & SMScount & " SMS)"
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        ' If job id given, replace any merge fields (protects against user editing job ref!)
        If RetrievedJobID > 0 Then
            ' Merging runs before any checks, so the box shows the merged text even when sending
            ' is later refused.
            txtMessage.Text = MergeFields(txtMessage.Text, DBM.OpenTable("*", "Jobs", "ID=" & RetrievedJobID, ""), 0)
        End If

        ' Check if One of the check boxes are Checked
        If chkSMSCustomer.Checked = False And chkSMSAssessor.Checked = False Then
            Msg(Translate("You must select at least one mobile recipient"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

        ' Check message has been entered
        If txtMessage.Text = "" Then
            Msg(Translate("You cannot send a blank message"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


        ' Check mobiles are all ok
        Dim customerMobile As String = Messaging.ConvertMobile(txtCustomerMobile.Text)
        ' Both numbers are converted, but only the ticked recipients are checked below.
        Dim assessorMobile As String = Messaging.ConvertMobile(txtAssessorMobile.Text)

        'new field to compose a string with customer mobile number, assessor mobile number or both 
        Dim MobilesSent As String = ""


        ' Builds a comma-separated list with the customer first, so ticking both gives
        ' "customer,assessor".
        If chkSMSCustomer.Checked Then
            If cConverter.IsNumber(customerMobile) Then
                MobilesSent = IIf(MobilesSent = "", customerMobile, MobilesSent & "," & customerMobile)
            Else
                Msg(Translate("The Customer's mobile number is invalid"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        End If


        If chkSMSAssessor.Checked Then
            If cConverter.IsNumber(assessorMobile) Then
                MobilesSent = IIf(MobilesSent = "", assessorMobile, MobilesSent & "," & assessorMobile)
            Else
                Msg(Translate("The Assessor's mobile number is invalid"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        End If

        ' Should we save the message?
        If chkSaveMessage.Checked Then
            ' Save current message as template
            ' Create data pairs
            Dim DataPairs As New Dictionary(Of String, String)
            ' Saved before sending, so the template is kept even when sending fails.
            DataPairs("MessageType") = MSG_SMS
            DataPairs("Message") = txtMessage.Text
            ' Update / Add record in database
            DBM.UpdateRSRow("ID=0", "MessageTemplates", DataPairs, False, True)
        End If

        'Send Message 
        If Messaging.SendSms(MobilesSent, txtMessage.Text, RetrievedJobID, 0, "", True, True) = "" Then
            ' SendSms returning an empty string is treated as success.
            ReturnResult = True
            Me.Close()
        Else
            ' Unticked so that pressing OK again does not store the same template a second time.
            chkSaveMessage.Checked = False
        End If

    End Sub

    Private Sub txtCustomerMobile_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCustomerMobile.KeyUp
        ' Runs on KeyUp only, so text set by UpdateJobDetails does not change the tick.
        chkSMSCustomer.Checked = (txtCustomerMobile.Text <> "")
    End Sub

    Private Sub txtAssessorMobile_KeyUp(sender As Object, e As KeyEventArgs) Handles txtAssessorMobile.KeyUp
        chkSMSAssessor.Checked = (txtAssessorMobile.Text <> "")
    End Sub

    ''' <summary>
    ''' With an ID, loads that job into the form; with none, searches jobs by the search box text
    ''' and shows the results panel.
    ''' </summary>
    Private Sub UpdateJobDetails(Optional lJobID As Long = 0)
        Dim row As DataRow = Nothing

        If lJobID > 0 Then
            row = DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "ID='" & lJobID & "'", ""), "", "")

            ' Both boxes are cleared first, so a job that is not found leaves no recipient ticked.
            chkSMSCustomer.Checked = False
            chkSMSAssessor.Checked = False
            If row Is Nothing Then
                RetrievedJobID = 0
                lblCustomer.Text = Translate("Not found")
                lblAssessor.Text = Translate("Not found")
            Else
                RetrievedJobID = cConverter.ToLng(row.Item("ID"))
                Dim strMobile As String = cConverter.ToStr(row.Item("Mobile"))
                Dim strAssessorMobile As String = cConverter.ToStr(row.Item("AssessorMobile"))
                lblCustomer.Text = cConverter.ToStr(row.Item("Customer"))
                lblAssessor.Text = cConverter.ToStr(row.Item("AssessorName"))
                ' A missing number shows a placeholder instead of an empty box.
                txtCustomerMobile.Text = IIf(strMobile <> "", strMobile, Translate("No number"))
                txtAssessorMobile.Text = IIf(strAssessorMobile <> "", strAssessorMobile, Translate("No number"))

                ' Only the customer is ticked automatically; the assessor is left for the user to
                ' choose.
                If strMobile <> "" Then chkSMSCustomer.Checked = True
            End If
        Else
            ' Matches the typed text against any job field.
            Dim strWhereClause As String = GetJobSearchQuery("Any Field", txtJobSearch.Text, Nothing, Nothing, "")
            Dim D As DataTable = DBM.OpenTable("ID,JobNum,Customer,DateIn,DateOut", "Jobs", strWhereClause, "JobNum")
            LoadDataGrid(grdJobs, D, True, -1, SortOrder.Ascending, "", Nothing, True, False)
            ' Columns are formatted only when rows came back, but the panel is shown even for zero
            ' results.
            If D.Rows.Count > 0 Then
                HideColumns(grdJobs, "JobNum,Customer")
                FormatColumn(grdJobs.Columns("JobNum"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, "--")
                FormatColumn(grdJobs.Columns("Customer"), -1, "NONE", DataGridViewContentAlignment.NotSet, -1, "--")
            End If

            panJobResults.Visible = True
        End If

    End Sub

End Class
