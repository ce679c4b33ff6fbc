' Manages messaging setup in one dialog: message templates (type 1) and text templates (type 2) in
' the MessageTemplates table, per-event automatic notification rules in CommRules, SMS and email
' server settings, and a day-by-day view of the CommLog table. Each tab's grid is reloaded
' whenever that tab is selected, and the selection handlers keep the edit and delete buttons and
' the preview box in step with the selected row. Template saves and deletes, and the SMS or email
' Update buttons, write to the database at once. OK rewrites CommRules, saves both sets of server
' settings and calls Messaging.InitMessaging(False). The Working field, together with the global
' Loading flag, stops selection handling while the form is being filled.
Imports XsysConverter

Public Class fMessaging

    ''' <summary>
    ''' Access level taken from UA.Management; only "F" shows the add, edit and delete buttons on
    ''' both template tabs.
    ''' </summary>
    Private UserAccess As String
    ''' <summary>
    ''' True while Load fills the form, so UpdateMessagesSelection and UpdateTextsSelection return
    ''' early until TabSelected loads the grids.
    ''' </summary>
    Private Working As Boolean
    Private SQLSelect As String
    ''' <summary>
    ''' ID of the single selected message row, or 0 when there is none or a new message is being
    ''' added. TabSelected passes it back to reselect the row, and the save uses it as the row
    ''' criteria.
    ''' </summary>
    Private SelMessageID As Long
    ''' <summary>
    ''' Same role as SelMessageID, for the texts grid.
    ''' </summary>
    Private SelTextID As Long
    ''' <summary>
    ''' Set only by the OK path; FormClosing turns it into DialogResult.OK, and every other way of
    ''' closing gives Cancel.
    ''' </summary>
    Private MadeChanges As Boolean

    Private Sub fMessaging_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fMessaging_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If MadeChanges Then
            ' Caller sees OK only after OK has saved the settings, whether the form closes through
            ' butOk, butCancel or the window's close box.
            DialogResult = DialogResult.OK
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    ' *****FORM LOAD******************************************************************************************
    '     MODULES CALLED: DoTranslation, LoadFormData
    ' **********************************************************************************************************
    Private Sub fMessaging_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        ' Working stays True until every control is filled, so grid events raised during setup do
        ' not change the selection state.
        Working = True
        UserAccess = "N"
        ' The "N" set on the previous line is replaced here, so UA.Management alone decides which
        ' template buttons are shown.
        UserAccess = UA.Management

        butMessageAdd.Visible = UserAccess = "F"
        butMessageDelete.Visible = UserAccess = "F"
        butMessageEdit.Visible = UserAccess = "F"
        butTextAdd.Visible = UserAccess = "F"
        butTextDelete.Visible = UserAccess = "F"
        butTextEdit.Visible = UserAccess = "F"

        grdMessages.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdTexts.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        ' Load auto notify parameters
        Dim oRS As DataTable
        ' Each Panel's Tag holds an event name. That event's CommRules row is loaded into the
        ' panel's child controls, and a panel with no row keeps its designer values.
        For Each ctlPanel As Control In tblAutoNotifyPanels.Controls
            If TypeOf ctlPanel Is Panel Then
                oRS = DBM.OpenTable("*", "CommRules", "Event='" & ctlPanel.Tag & "'", "")
                If oRS.Rows.Count > 0 Then
                    LoadFormData(ctlPanel, DictionaryFromRSRow(oRS, 0, Nothing), "")
                End If
            End If

        Next
        txtSMSMobile.Text = SMSMobile
        txtSMSFrom.Text = SMSFrom
        ' Only RootOrSupport can save the SMS settings directly from the settings tab. OK still
        ' saves them through UpdateSMSSettings.
        butSMSUpdateSettings.Enabled = RootOrSupport
        txtEmailServer.Text = EmailServer
        ' A blank stored port shows as 25 in the box, and UpdateEmailSettings saves 25 from there.
        txtEmailPort.Text = IIf(EmailPort <> "", EmailPort, "25")
        chkEnableSSL.Checked = EmailSSL
        txtEmailAddress.Text = EmailAddress
        txtEmailUsername.Text = EmailUsername
        txtEmailPassword.Text = EmailPassword

        ' Working is cleared before TabSelected so that the first grid load also updates its
        ' selection and preview box.
        Working = False
        TabSelected()

    End Sub

    Private Sub TabsManage_Selected(sender As Object, e As TabControlEventArgs) Handles TabsManage.Selected
        TabSelected()
    End Sub

    ''' <summary>
    ''' Reloads only the grid on the tab now shown. Messages and texts reselect the last selected
    ''' ID, the log reloads for lstDate, and the settings tab needs no reload.
    ''' </summary>
    Private Sub TabSelected()
        ' This method takes the relevent action relating to the selection of a particular tab
        Select Case TabsManage.SelectedTab.Name
            Case tabMessages.Name
                UpdateMessagesGrid(SelMessageID)

            Case tabTexts.Name
                UpdateTextsGrid(SelTextID)

            Case tabSettings.Name

            Case tabLog.Name
                UpdateCommLogGrid()

        End Select

    End Sub

    ''' <summary>
    ''' Copies one event's values from the global Auto* dictionaries, keyed by sEvent, into the
    ''' given controls.
    ''' </summary>
    Private Sub LoadCommEventSettings(ByVal sEvent As String, ByRef oEnableNotify As CheckBox, ByRef oMessage As TextBox,
                                      ByRef oSMSCustomer As CheckBox, ByRef oSMSAssessor As CheckBox,
                                      ByRef oEmailCustomer As CheckBox, ByRef oEmailAssessor As CheckBox)
        oEnableNotify.Checked = AutoNotify.Item(sEvent)
        oMessage.Text = AutoMessage.Item(sEvent)
        oSMSCustomer.Checked = AutoSMSCustomer.Item(sEvent)
        oSMSAssessor.Checked = AutoSMSAssessor.Item(sEvent)
        oEmailCustomer.Checked = AutoEmailCustomer.Item(sEvent)
        oEmailAssessor.Checked = AutoEmailAssessor.Item(sEvent)
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the panels in two passes over the same controls: first into the global Auto*
    ''' dictionaries, then into fresh CommRules rows.
    ''' </summary>
    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        Dim sEvent As String

        ' Update automatic notification settings from the form
        For Each ctlPanel As Control In tblAutoNotifyPanels.Controls
            If TypeOf ctlPanel Is Panel Then
                sEvent = ctlPanel.Tag
                For Each ctlCheck As Object In ctlPanel.Controls
                    ' Inside a panel, a child's Tag names the setting it holds. Untagged children
                    ' are skipped, and a tag not listed below changes nothing.
                    If ctlCheck.Tag <> "" Then
                        Select Case ctlCheck.Tag
                            Case "IsEnabled"
                                AutoNotify.Item(sEvent) = ctlCheck.Checked
                            Case "Message"
                                AutoMessage.Item(sEvent) = ctlCheck.Text
                            Case "SMSCustomer"
                                AutoSMSCustomer.Item(sEvent) = ctlCheck.Checked
                            Case "SMSAssessor"
                                AutoSMSAssessor.Item(sEvent) = ctlCheck.Checked
                            Case "EmailCustomer"
                                AutoEmailCustomer.Item(sEvent) = ctlCheck.Checked
                            Case "EmailAssessor"
                                AutoEmailAssessor.Item(sEvent) = ctlCheck.Checked
                        End Select

                    End If
                Next

            End If
        Next

        ' Save Auto Notify settings
        ' ----------------------------------------------------------------------------------------------------
        ' Delete existing records
        DBM.ExecuteNonQuery("TRUNCATE TABLE CommRules", True, True)

        ' Open the CommRules table and update the changes for each record, creating a new one if appropriate
        Dim oDic As Dictionary(Of String, String)
        For Each ctlPanel As Control In tblAutoNotifyPanels.Controls
            If TypeOf ctlPanel Is Panel Then
                oDic = New Dictionary(Of String, String)
                DictionaryFromControls(ctlPanel, oDic, "CommRules", True, True)
                ' The event name comes from the panel's Tag, not from a child control.
                oDic.Item("Event") = ctlPanel.Tag
                DBM.UpdateRSRow("", "CommRules", oDic, False, True)
            End If
        Next

        UpdateSMSSettings()
        UpdateEmailSettings()
        ' Runs after both settings groups are saved, so messaging restarts with the values just
        ' entered.
        Messaging.InitMessaging(False)

        MadeChanges = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows message templates (MessageType 1) sorted by ID and selects lSelID if it is present.
    ''' LoadDataGrid runs first, then edit mode is left, then the preview and buttons are synced to
    ''' the resulting selection.
    ''' </summary>
    Private Sub UpdateMessagesGrid(Optional ByVal lSelID As Long = 0)
        SQLSelect = "ID,Message"
        LoadDataGrid(grdMessages, DBM.OpenTable(SQLSelect, "MessageTemplates", "MessageType=1", ""),
                     True, 1, SortOrder.Ascending, "ID", lSelID, True, False)
        With grdMessages.Columns
            ' The Count check skips formatting when no columns came back.
            If .Count > 0 Then
                FormatColumn(.Item("Message"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Message"))
            End If

        End With
        SetMessagesState(False)

        UpdateMessagesSelection()
    End Sub

    Private Sub UpdateTextsGrid(Optional ByVal lSelID As Long = 0)
        ' Aliases Message to Text and IsLocked to Locked. UpdateTextsSelection and FormatColumn
        ' read the columns under these names.
        SQLSelect = "ID,Message [Text],IsLocked [Locked]"
        LoadDataGrid(grdTexts, DBM.OpenTable(SQLSelect, "MessageTemplates", "MessageType=2", ""),
                     True, 1, SortOrder.Ascending, "ID", lSelID, True, False)
        With grdTexts.Columns
            If .Count > 0 Then
                FormatColumn(.Item("Text"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Text"))
            End If

        End With
        SetTextsState(False)

        UpdateTextsSelection()
    End Sub

    Private Sub UpdateCommLogGrid()
        ' The picker's date becomes a yyyy-MM-dd string and is matched exactly against
        ' DateSentReceived, so only that day's entries load, sorted by DateTimeSentReceived.
        Dim sDate As String = cConverter.ToDateStr(lstDate.Value, "yyyy-MM-dd", "", Nothing)

        SQLSelect = "DateTimeSentReceived [Time],Event,MessageType,Sender,Receiver,Message"
        LoadDataGrid(grdCommLog, DBM.OpenTable(SQLSelect, "CommLog", "DateSentReceived='" & sDate & "'", "DateTimeSentReceived"),
                     True, -1, SortOrder.Ascending, "", Nothing, True, False)
        With grdCommLog.Columns
            If .Count > 0 Then
                FormatColumn(.Item("Time"), 60, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Time"))
                FormatColumn(.Item("Event"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Event"))
                FormatColumn(.Item("Sender"), 100, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Sender"))
                FormatColumn(.Item("Receiver"), 120, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Receiver"))
                FormatColumn(.Item("Message"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Message"))
                ' MessageType is hidden but kept in the grid, because UpdateCommLogGridIcons reads
                ' it to choose each row's icon.
                .Item("MessageType").Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs after each data binding of the log grid. It adds the image column at position 0 only
    ''' once, then sets an icon per row: type "3" gets the email image and "2" the mobile image. Any
    ''' other type keeps no image.
    ''' </summary>
    Private Sub UpdateCommLogGridIcons()
        With grdCommLog.Columns
            If Not .Contains("Icon") Then
                Dim colIcon As New DataGridViewImageColumn(False)
                colIcon.Name = "Icon"
                ' With NullValue set to Nothing, rows without an icon stay blank instead of
                ' showing the grid's default missing-image picture.
                colIcon.DefaultCellStyle.NullValue = Nothing
                colIcon.SortMode = DataGridViewColumnSortMode.Programmatic
                .Insert(0, colIcon)
                FormatColumn(.Item("Icon"), 25, "NONE", DataGridViewContentAlignment.NotSet, .Item("MessageType").Index, "")
            End If
        End With
        For Each rowComm As DataGridViewRow In grdCommLog.Rows
            Select Case cConverter.ToStr(rowComm.Cells("MessageType").Value)
                Case "3"
                    rowComm.Cells("Icon").Value = My.Resources.email

                Case "2"
                    rowComm.Cells("Icon").Value = My.Resources.mobile

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Syncs buttons and preview to the grid selection. Edit needs exactly one selected row and
    ''' delete needs at least one. SelMessageID is reset first, so it is 0 unless exactly one row is
    ''' selected.
    ''' </summary>
    Private Sub UpdateMessagesSelection()
        Dim bRowSelected As Boolean

        If Loading Or Working Then Exit Sub

        SelMessageID = 0

        bRowSelected = grdMessages.SelectedRows.Count = 1
        butMessageEdit.Enabled = bRowSelected
        butMessageDelete.Enabled = grdMessages.SelectedRows.Count > 0

        If bRowSelected Then
            With grdMessages.SelectedRows(0)
                SelMessageID = cConverter.ToLng(.Cells("ID").Value)
                txtMessage.Text = .Cells("Message").Value.ToString
            End With

        Else
            txtMessage.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Works like UpdateMessagesSelection, but a single locked row disables delete. For a multi-row
    ''' selection, delete stays enabled and the IsLocked=0 condition in butTextDelete_Click keeps
    ''' locked rows.
    ''' </summary>
    Private Sub UpdateTextsSelection()
        Dim bRowSelected As Boolean

        If Loading Or Working Then Exit Sub

        SelTextID = 0

        bRowSelected = grdTexts.SelectedRows.Count = 1
        butTextEdit.Enabled = bRowSelected
        butTextDelete.Enabled = grdTexts.SelectedRows.Count > 0

        If bRowSelected Then
            With grdTexts.SelectedRows(0)
                butTextDelete.Enabled = Not cConverter.ToBool(.Cells("Locked").Value)
                SelTextID = cConverter.ToLng(.Cells("ID").Value)
                txtText.Text = .Cells("Text").Value.ToString
            End With

        Else
            txtText.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Edit mode locks the grid and the add/edit/delete buttons, shows Save and Cancel, and unlocks
    ''' the message box. Leaving edit mode re-enables edit for exactly one selected row and delete
    ''' for one or more.
    ''' </summary>
    Private Sub SetMessagesState(ByVal bEditMode As Boolean)
        grdMessages.Enabled = Not bEditMode

        butMessageAdd.Enabled = Not bEditMode
        butMessageEdit.Enabled = Not bEditMode
        butMessageDelete.Enabled = Not bEditMode
        butMessageSave.Visible = bEditMode
        butMessageCancel.Visible = bEditMode

        txtMessage.Enabled = bEditMode

        If Not bEditMode Then
            butMessageEdit.Enabled = grdMessages.SelectedRows.Count = 1
            butMessageDelete.Enabled = grdMessages.SelectedRows.Count > 0
        End If

        ' An empty grid leaves nothing to preview, so the box is cleared.
        If grdMessages.Rows.Count = 0 Then
            txtMessage.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Works like SetMessagesState, except that leaving edit mode enables delete only when exactly
    ''' one row is selected.
    ''' </summary>
    Private Sub SetTextsState(ByVal bEditMode As Boolean)
        grdTexts.Enabled = Not bEditMode

        butTextAdd.Enabled = Not bEditMode
        butTextEdit.Enabled = Not bEditMode
        butTextDelete.Enabled = Not bEditMode
        butTextSave.Visible = bEditMode
        butTextCancel.Visible = bEditMode

        txtText.Enabled = bEditMode

        If Not bEditMode Then
            butTextEdit.Enabled = grdTexts.SelectedRows.Count = 1
            butTextDelete.Enabled = grdTexts.SelectedRows.Count = 1
        End If

        If grdTexts.Rows.Count = 0 Then
            txtText.Text = ""
        End If

    End Sub

    ' *****MESSAGE GRID**********************************************************************************
    '     MODULES CALLED: UpdateMessagesSelection
    ' ***************************************************************************************************
    Private Sub grdMessages_SelectionChanged(sender As Object, e As EventArgs) Handles grdMessages.SelectionChanged
        UpdateMessagesSelection()
    End Sub

    Private Sub grdMessages_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdMessages.CellDoubleClick
        ' Double-click and the keys below act only when the matching button is both enabled and
        ' visible, so the access and selection rules also apply to mouse and keyboard shortcuts.
        If butMessageEdit.Enabled And butMessageEdit.Visible Then butMessageEdit_Click(sender, e)
    End Sub

    Private Sub grdMessages_KeyDown(sender As Object, e As KeyEventArgs) Handles grdMessages.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butMessageDelete.Enabled And butMessageDelete.Visible Then butMessageDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            If butMessageEdit.Enabled And butMessageEdit.Visible Then butMessageEdit_Click(sender, e)
        End If
    End Sub

    Private Sub butMessageAdd_Click(sender As Object, e As EventArgs) Handles butMessageAdd.Click
        SetMessagesState(True)
        ' With SelMessageID at 0, the save uses the criteria ID=0 instead of an existing row's ID.
        SelMessageID = 0
        txtMessage.Text = ""
        txtMessage.Select()
    End Sub

    Private Sub butMessageDelete_Click(sender As Object, e As EventArgs) Handles butMessageDelete.Click
        ' Deletes every selected row in one statement, using the IDs joined by commas, and reloads
        ' the grid with no preselected row only when DeleteRSRow reports success.
        If DBM.DeleteRSRow("MessageTemplates", "ID IN (" & SelRowsText(grdMessages, "ID", ",") & ")", True, False) Then
            UpdateMessagesGrid()
        End If

    End Sub

    Private Sub butMessageEdit_Click(sender As Object, e As EventArgs) Handles butMessageEdit.Click
        SetMessagesState(True)
        txtMessage.Select()
    End Sub

    Private Sub butMessageSave_Click(sender As Object, e As EventArgs) Handles butMessageSave.Click
        ' The values are read from every control on tabMessages, and MessageType is then forced to
        ' 1. Only a positive ID from UpdateRSRow reloads the grid, which also leaves edit mode and
        ' selects that row. Otherwise the form stays in edit mode.
        If ValidEntry(txtMessage, Translate("Message"), False, False, 0D, -1D, True) Then
            Dim oDic As New Dictionary(Of String, String)
            DictionaryFromControls(tabMessages, oDic, "MessageTemplates", True, True)
            oDic.Item("MessageType") = "1"

            Dim nID As Long = DBM.UpdateRSRow("ID=" & SelMessageID, "MessageTemplates", oDic, False, True)
            If nID > 0 Then UpdateMessagesGrid(nID)
        End If

    End Sub

    Private Sub butMessageCancel_Click(sender As Object, e As EventArgs) Handles butMessageCancel.Click
        ' Leaving edit mode and then resyncing the selection puts the selected row's text back
        ' into the box, discarding what was typed.
        SetMessagesState(False)
        UpdateMessagesSelection()
    End Sub

    Private Sub grdTexts_SelectionChanged(sender As Object, e As EventArgs) Handles grdTexts.SelectionChanged
        UpdateTextsSelection()
    End Sub

    Private Sub grdTexts_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTexts.CellDoubleClick
        If butTextEdit.Enabled And butTextEdit.Visible Then butTextEdit_Click(sender, e)
    End Sub

    Private Sub grdTexts_KeyDown(sender As Object, e As KeyEventArgs) Handles grdTexts.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butTextDelete.Enabled And butTextDelete.Visible Then butTextDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            If butTextEdit.Enabled And butTextEdit.Visible Then butTextEdit_Click(sender, e)
        End If
    End Sub

    Private Sub butTextAdd_Click(sender As Object, e As EventArgs) Handles butTextAdd.Click
        SetTextsState(True)
        ' Clears SelTextID, so the save uses the criteria ID=0, as for a new message.
        SelTextID = 0
        txtText.Text = ""
        txtText.Select()
    End Sub

    Private Sub butTextDelete_Click(sender As Object, e As EventArgs) Handles butTextDelete.Click
        If DBM.DeleteRSRow("MessageTemplates", "ID IN (" & SelRowsText(grdTexts, "ID", ",") & ") AND IsLocked=0", True, False) Then
            UpdateTextsGrid()
        End If

    End Sub

    Private Sub butTextEdit_Click(sender As Object, e As EventArgs) Handles butTextEdit.Click
        SetTextsState(True)
        txtText.Select()
    End Sub

    Private Sub butTextSave_Click(sender As Object, e As EventArgs) Handles butTextSave.Click
        If ValidEntry(txtText, Translate("Text"), False, False, 0D, -1D, True) Then
            Dim oDic As New Dictionary(Of String, String)
            DictionaryFromControls(tabTexts, oDic, "MessageTemplates", True, True)
            ' Same flow as butMessageSave_Click, with the values taken from tabTexts and
            ' MessageType forced to 2.
            oDic.Item("MessageType") = "2"

            Dim nID As Long = DBM.UpdateRSRow("ID=" & SelTextID, "MessageTemplates", oDic, False, True)
            If nID > 0 Then UpdateTextsGrid(nID)
        End If
    End Sub

    Private Sub butTextCancel_Click(sender As Object, e As EventArgs) Handles butTextCancel.Click
        SetTextsState(False)
        UpdateTextsSelection()
    End Sub

    ''' <summary>
    ''' Shows the length against whole 160-character SMS parts. For example, 161 characters gives
    ''' Ceiling(161/160) = 2 and the label "161 / 320   (2 SMS)". An empty box keeps the count at 0
    ''' and gives "0 / 0   (0 SMS)".
    ''' </summary>
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        On Error Resume Next
        Dim nLen As Integer = txtText.TextLength
        Dim nSMSCount As New Integer
        If nLen > 0 Then
            nSMSCount = cConverter.ToInt(Math.Ceiling(nLen / 160))
        End If
        lblCharsLeft.Text = nLen & " / " & 160 * nSMSCount & "   (" & nSMSCount & " SMS)"
    End Sub

    ''' <summary>
    ''' Copies both SMS boxes into the globals and then stores them through DBM under their setting
    ''' names. It always returns True.
    ''' </summary>
    Private Function UpdateSMSSettings() As Boolean

        SMSMobile = txtSMSMobile.Text
        SMSFrom = txtSMSFrom.Text

        DBM("SMSMobile", Nothing, Nothing) = SMSMobile
        DBM("SMSFrom", Nothing, Nothing) = SMSFrom

        Return True

    End Function

    Private Function UpdateEmailSettings() As Boolean

        EmailServer = txtEmailServer.Text
        EmailPort = txtEmailPort.Text
        EmailSSL = chkEnableSSL.Checked
        EmailAddress = txtEmailAddress.Text
        EmailUsername = txtEmailUsername.Text
        EmailPassword = txtEmailPassword.Text

        DBM("EmailServer", Nothing, Nothing) = EmailServer
        DBM("EmailPort", Nothing, Nothing) = EmailPort
        DBM("EmailSSL", Nothing, Nothing) = CStr(EmailSSL)
        DBM("EmailAddress", Nothing, Nothing) = EmailAddress
        DBM("EmailUsername", Nothing, Nothing) = EmailUsername
        ' The EmailPassword global keeps the typed text. Only the stored setting goes through
        ' Encrypt with CryptKey.
        DBM("EmailPassword", Nothing, Nothing) = Encrypt(EmailPassword, CryptKey)

        Return True

    End Function

    ''' <summary>
    ''' Disables buying while it asks for the balance. A numeric reply is shown and re-enables
    ''' buying. Any other reply shows "?" and displays the reply as the message. The cursor is reset
    ''' on both the normal path and the error path.
    ''' </summary>
    Private Sub UpdateSMSStatus()
        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor
        lblSMSRemaining.Text = Translate("Checking")
        butBuyText.Enabled = False
        Dim sResults As String = Messaging.GetSMSBalance()
        If IsNumeric(sResults) Then
            lblSMSRemaining.Text = sResults
            butBuyText.Enabled = True
        Else
            lblSMSRemaining.Text = "?"
            Msg(sResults, Translate("SMS Balance"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If
        butRefreshSMSBalance.Enabled = True
        Me.Cursor = Cursors.Default
        Return

ErrorHandler:
        Me.Cursor = Cursors.Default
        cConverter.ShowError(Err, "")
    End Sub

    Private Sub txtSMSFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSMSFrom.KeyDown
        If e.KeyCode = Keys.Space Then
            ' Spaces cannot be typed into the sender field.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub butSMSUpdateSettings_Click(sender As Object, e As EventArgs) Handles butSMSUpdateSettings.Click
        If UpdateSMSSettings() Then
            UpdateSMSStatus()
        End If
    End Sub

    Private Sub butSMSTest_Click(sender As Object, e As EventArgs) Handles butSMSTest.Click
        ' The test goes to the number in the box, and Msg returns the caption of the button the
        ' user chose. SendSms returns an empty string on success. Any other status is shown as the
        ' failure text.
        If txtSMSMobile.Text = "" Then
            Msg(Translate("You must specify the Test Mobile number"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

        If Msg(Translate("Do you want to send a test SMS to the test mobile number specified") & "?", "", MsgIcon.Question, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
            Dim sStatus As String = Messaging.SendSms(txtSMSMobile.Text, Translate("Test message from BririFen"), 0, 0, "", False, True)
            If sStatus <> "" Then Msg(sStatus, Translate("SMS Test Failed"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If
    End Sub

    Private Sub butEmailUpdateSettings_Click(sender As Object, e As EventArgs) Handles butEmailUpdateSettings.Click
        UpdateEmailSettings()
        Messaging.InitMessaging(False)
    End Sub

    Private Sub butEmailTest_Click(sender As Object, e As EventArgs) Handles butEmailTest.Click
        If Msg(Translate("This will save the email server settings and send a test to the email address specified") & "?" & vbCrLf & vbCrLf & _
               Translate("Do you want to continue") & "?", "", MsgIcon.Question, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
            ' Saving first means the test email uses the settings just typed, and it goes to the
            ' EmailAddress global set by that save.
            butEmailUpdateSettings_Click(sender, e)
            If Not Messaging.SendEmail(EmailAddress, Translate("BririFen Test"), Translate("This is a test message sent from BririFen"), True, True, 0, "") Then
                Msg("", Translate("Email Test Failed"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub butBuyText_Click(sender As Object, e As EventArgs) Handles butBuyText.Click
        ' The client code is appended to the purchase address so the purchase is linked to this
        ' client.
        Browser.NewInstance("https://sms-credit.example/buysms.php?clientcode=" & Client.Code, Translate("Buy Credit"), True).Show()
    End Sub

    Private Sub butRefreshSMSBalance_Click(sender As Object, e As EventArgs) Handles butRefreshSMSBalance.Click
        UpdateSMSStatus()
    End Sub

    Private Sub grdCommLog_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grdCommLog.DataBindingComplete
        UpdateCommLogGridIcons()
    End Sub

    Private Sub butPreviousDay_Click(sender As Object, e As EventArgs) Handles butPreviousDay.Click
        ' Only the picker value changes here. Its ValueChanged handler refreshes the log, and the
        ' same applies to the other date buttons.
        lstDate.Value = lstDate.Value.AddDays(-1)
    End Sub

    Private Sub butNextDay_Click(sender As Object, e As EventArgs) Handles butNextDay.Click
        lstDate.Value = lstDate.Value.AddDays(1)
    End Sub

    Private Sub lstDate_ValueChanged(sender As Object, e As EventArgs) Handles lstDate.ValueChanged
        ' Also records the chosen date in the global SelectedDate as a yyyy-MM-dd string.
        SelectedDate = Format(lstDate.Value, "yyyy-MM-dd")
        UpdateCommLogGrid()
    End Sub

    Private Sub butToday_Click(sender As Object, e As EventArgs) Handles butToday.Click
        lstDate.Value = Now
    End Sub

    Private Sub butYesterday_Click(sender As Object, e As EventArgs) Handles butYesterday.Click
        lstDate.Value = Now.AddDays(-1)
    End Sub

    Private Sub lnkMergeFields_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMergeFields.LinkClicked
        ShowMergeFields()
    End Sub

End Class
