Imports XsysConverter

''' <summary>
''' Chat window. One selected colleague shows their conversation. Several selected colleagues form a
''' group message with an empty history pane.
''' </summary>
Public Class fMessenger

    Private FormLoaded As Boolean
    Private UserAccess As String
    Private SelUserTile As PPControls.UserTile
    ''' <summary>
    ''' Tiles added by clicking are keyed by their ID. Tiles added by MultiSelectUsers have no key.
    ''' </summary>
    Private SelUserTiles As New Collection
    ''' <summary>
    ''' Lowest and highest message ID currently shown. They bound the queries for "Load more" (ID
    ''' below first) and refresh (ID above last). Zero means nothing is loaded.
    ''' </summary>
    Private FirstMessageID, LastMessageID As Long
    Private MessageCount As Integer
    Private LibraryPlaceholder As String = Translate("Quick text")
    Private MessagePlaceholder As String = Translate("Type message here")
    ''' <summary>
    ''' Page size for the first load and for each "Load more" click.
    ''' </summary>
    Private MaxMessagesToLoad As Integer = 30

    Property SelUserID As Long

    Public Sub LoadForm(Optional defaultSelUserID As Long = 0)

        ' The first call builds the tiles before Show raises Load. Later calls pass True and only
        ' refresh the existing tiles.
        UpdateUsersList(FormLoaded, defaultSelUserID)
        FormLoaded = True

        Me.Show()
        If Me.IsDisposed Then Exit Sub

        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Me.BringToFront()

        txtMessage.Select()

    End Sub

    Private Sub fMessenger_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DoTranslation(Me)
        DoTranslation(MessageBubbleMenu)
        Me.Icon = My.Resources.ppicon

        LoadFormPos(Me, True, FormWindowState.Normal)
        LoadFormSplitterPos(Me)

        'Access rights
        UserAccess = "N"
        UserAccess = UA.Messaging
        ' A user with "N" messaging access gets no window.
        If UserAccess = "N" Then
            Me.Close()
            Exit Sub
        End If

        panMessages.Dock = DockStyle.Fill

        UpdateAutoComplete()
        txtQuickText.Text = LibraryPlaceholder
        txtQuickText.ForeColor = Color.DarkGray

        txtMessage.Text = MessagePlaceholder
        txtMessage.ForeColor = Color.DarkGray

        chkSendAsSMS.Visible = UA.SMS <> "N"

        ' Only "F" access may save quick texts. Deleting them with the Delete key needs the same
        ' level.
        chkSaveToLibrary.Visible = UserAccess = "F"

        ' Builds the list only when LoadForm has not already done so.
        If Not FormLoaded Then UpdateUsersList()

        FormLoaded = True


    End Sub

    Private Sub fMessenger_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        SaveFormPos(Me, True)
        SaveFormSplitterPos(Me)

    End Sub

    Private Sub fMessenger_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        Dispose()

    End Sub

    Private Sub UpdateAutoComplete()

        SetAutoCompleteField(txtQuickText, "Message", "MessageTemplates", "MessageType=" & 1, "", AutoCompleteMode.SuggestAppend)

    End Sub


    Public Sub RefreshView()

        ' The conversation is reloaded only when a message from the selected user is newer than
        ' the last one shown. Only the newer ones are then appended.
        If SelUserID > 0 AndAlso cConverter.ToLng(DBM.GetFieldValue("MAX(ID)", "Messages", "RecipientID=" & UserID & " AND SenderID=" & SelUserID, "")) > LastMessageID Then
            UpdateUserMessages(True)
        End If

        UpdateUsersList(True)

    End Sub

    Private Sub UpdateUsersList(Optional ByVal bRefreshOnly As Boolean = False, Optional ByVal defaultSelUserID As Long = 0)

        ' In refresh mode no tile is created. A user without an existing tile comes back as
        ' Nothing, and that row is passed over. Such a user only appears after a full rebuild.
        On Error Resume Next

        ' UnreadCount counts unread messages from that user to the current user. Computer joins
        ' the user's logged-on computer names with commas and STUFF strips the leading comma. It
        ' is NULL when the user has no LoggedOn row, which marks them offline.
        Dim dt As DataTable = DBM.OpenTable("U.*,(SELECT COUNT(*) FROM Messages [M] WHERE M.SenderID=U.ID AND M.RecipientID=" & UserID & " AND M.IsUnread=1) [UnreadCount]," _
                            & "STUFF((SELECT ','+ComputerName FROM LoggedOn [L] WHERE L.UserID=U.ID  FOR XML PATH('')), 1, 1, '') [Computer]", "Users [U]", "IsActive=1 AND IsLocked=0 AND ID<>" & UserID, "Username")

        Dim oTile As PPControls.UserTile, sComputer As String
        Dim nOnline As Integer = 0

        If bRefreshOnly = False Then panUsers.Controls.Clear()

        For Each dr As DataRow In dt.Rows

            If bRefreshOnly Then
                oTile = panUsers.Controls("UserTile" & dr("ID"))
            Else
                oTile = New PPControls.UserTile
            End If
            With oTile

                sComputer = cConverter.ToStr(dr("Computer")).Trim

                If bRefreshOnly = False Then
                    .Padding = New Padding(0, 0, 0, 3)
                    ' Adds back the 3 pixels taken by the bottom padding, leaving a gap between
                    ' tiles.
                    .Height = .Height + 3
                    .Dock = DockStyle.Top
                    .Name = "UserTile" & dr("ID")
                    .ID = dr("ID")
                    .BaseBackColor = panUsers.BackColor
                    .ClickBackColor = Color.LightGray

                End If
                .Initials = dr("Initials")
                .InitialsColour = ColorTranslator.FromHtml(dr("Color"))
                .Line1.Text = IIf(dr("FullName") <> "", dr("FullName"), dr("Username"))
                If sComputer <> "" Then
                    'User is online
                    nOnline += 1
                    .IsOnline = True
                    .Line1ForeColor = Color.Black
                    .Line2ForeColor = Color.DimGray
                    .ClickLine1ForeColor = Color.Black
                    .ClickLine2ForeColor = Color.DimGray
                    .Line2.Text = sComputer
                Else
                    'User is offline
                    .IsOnline = False
                    .Line1ForeColor = Color.DarkGray
                    .Line2ForeColor = Color.LightGray
                    .ClickLine1ForeColor = Color.Gray
                    .ClickLine2ForeColor = Color.DarkGray
                    .Line2.Text = Translate("Offline")
                End If
                ' An empty string hides the counter when there are no unread messages.
                .Counter = IIf(CInt(dr("UnreadCount")) > 0, CInt(dr("UnreadCount")), "")

                If bRefreshOnly = False Then
                    AddHandler oTile.Click, AddressOf UserTile_Click
                    AddHandler oTile.KeyPress, AddressOf UserTile_KeyPress
                    AddHandler oTile.MouseUp, AddressOf UserTile_MouseUp
                    panUsers.Controls.Add(oTile)
                    ' With Dock Top, the control at the back is placed highest. Bringing each new
                    ' tile to the front therefore keeps the tiles in Username order from the top
                    ' down.
                    .BringToFront()
                End If

            End With

        Next

        lnkSelAll.Text = Translate("All") & " (" & dt.Rows.Count & ")"
        lnkSelOnline.Text = Translate("Online") & " (" & nOnline & ")"
        ' For example, 12 rows with 5 online gives "Offline (7)".
        lnkSelOffline.Text = Translate("Offline") & " (" & dt.Rows.Count - nOnline & ")"

        oTile = Nothing
        If panUsers.Controls.Count > 0 Then
            'Select default user
            If defaultSelUserID > 0 Then
                ' An ID not in the list gives no tile. Passing Nothing below then leaves the
                ' current selection as it is.
                oTile = panUsers.Controls.Item("UserTile" & defaultSelUserID)
                oTile.Select()
            ElseIf bRefreshOnly = False Then
                ' The last index is the tile added first, so the top entry is selected.
                oTile = panUsers.Controls.Item(panUsers.Controls.Count - 1)
                oTile.Select()
            End If
            ' On a refresh with no default this is called with Nothing. That re-reads the current
            ' selection, and for the same single user it appends only newer messages.
            UpdateUsersSelection(oTile)
        End If

    End Sub

    ''' <summary>
    ''' Nothing keeps the current set of tiles and only redraws the profile and messages. Ctrl
    ''' toggles a tile within a multi-selection, and a plain click replaces the selection.
    ''' </summary>
    Private Sub UpdateUsersSelection(ByRef oSelTile As PPControls.UserTile)

        If Loading Then Exit Sub
        Dim t As PPControls.UserTile
        ' The previous ID is kept to tell whether the same single user is still selected.
        Dim nSelUserID As Long = SelUserID, sToolTip As String
        Dim bSameUserID As Boolean

        If oSelTile IsNot Nothing Then

            SelUserID = 0
            Dim bDeselected As Boolean = False

            If Control.ModifierKeys = Keys.Control And oSelTile IsNot Nothing Then

                'Remove from collection
                For n As Integer = SelUserTiles.Count To 1 Step -1
                    t = SelUserTiles.Item(n)
                    If t.ID = oSelTile.ID Then
                        ' At least one tile always stays selected under Ctrl.
                        If SelUserTiles.Count = 1 Then
                            'Do not remove the last one
                            Exit Sub
                        Else
                            'Deselect
                            oSelTile.Selected = False
                            SelUserTiles.Remove(n)
                            bDeselected = True
                            Exit For
                        End If
                    End If

                Next

            Else

                'Deselect all
                For Each t In SelUserTiles
                    t.Selected = False
                Next

                SelUserTiles.Clear()
                SelUserTiles = New Collection

            End If

            If Not bDeselected Then
                'Select
                oSelTile.Selected = True
                ' An ID already present was removed just above, or the method exited, so the same
                ' key is never added twice.
                SelUserTiles.Add(oSelTile, oSelTile.ID)
            End If

        End If
        sToolTip = ""

        If SelUserTiles.Count = 1 Then

            SelUserTile = SelUserTiles.Item(1)
            SelUserID = SelUserTile.ID
            Dim rUserData As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Users", "ID=" & SelUserID, ""), "", "")

            If rUserData IsNot Nothing Then
                lblUserInitials.Text = SelUserTile.Initials
                lblUserInitials.BackColor = SelUserTile.InitialsColour
                lblUserName.Text = cConverter.ToStr(rUserData("FullName"))
                lblUserWorkstation.Text = SelUserTile.Line2.Text
                ' Offline is detected by comparing with the translated text that the tile shows
                ' for offline users.
                lblUserWorkstation.ForeColor = IIf(lblUserWorkstation.Text = Translate("Offline"), Color.LightGray, Color.DimGray)
                lblUserMobile.Text = cConverter.ToStr(rUserData("Mobile"))
                lblUserEmail.Text = cConverter.ToStr(rUserData("Email"))
            End If

        ElseIf SelUserTiles.Count > 1 Then

            SelUserID = 0
            ' For a group, the initials badge shows the number of recipients.
            lblUserInitials.Text = SelUserTiles.Count
            lblUserInitials.BackColor = Color.Black
            lblUserName.Text = Translate("Group message")
            lblUserWorkstation.Text = ""
            lblUserMobile.Text = ""
            lblUserEmail.Text = ""

            For Each t In SelUserTiles
                sToolTip &= t.Line1.Text & vbNewLine

            Next

            cConverter.TrimEnd(sToolTip, vbNewLine)

        End If

        ToolTip1.SetToolTip(lblUserInitials, sToolTip)
        ToolTip1.SetToolTip(lblUserName, sToolTip)

        ' A group may always choose SMS. Each recipient's mobile is checked when sending.
        chkSendAsSMS.Enabled = lblUserMobile.Text.Trim() <> "" Or SelUserTiles.Count > 1

        bSameUserID = (nSelUserID = SelUserID) And SelUserID > 0
        ' Switching to a different single user clears the SMS tick. Reselecting the same user or a
        ' group keeps it.
        If bSameUserID = False And SelUserTiles.Count <= 1 Then chkSendAsSMS.Checked = False

        ' The same user gets only new messages appended. Any other selection gets a full reload.
        UpdateUserMessages(bSameUserID)

    End Sub

    Private Sub UpdateUserMessages(Optional ByVal bAppendLatest As Boolean = False,
                                   Optional ByVal bAppendEarlier As Boolean = False)

        Dim oMessageBalloon As PPControls.MessageBubble = Nothing

        panMessages.SuspendLayout()

        If Not bAppendLatest And Not bAppendEarlier Then
            For n As Integer = panMessages.Controls.Count - 1 To 0 Step -1
                Dim oCtl As Control = panMessages.Controls(n)
                Dim oFont As Font = oCtl.Font
                oCtl.Dispose()
                oFont.Dispose()
            Next
            panMessages.Controls.Clear()
            GC.Collect()
            FirstMessageID = 0
            LastMessageID = 0
        End If

        If SelUserID > 0 Then

            Dim sCrit As String = "(RecipientID=" & SelUserID & " AND SenderID=" & UserID & ") OR (RecipientID=" & UserID & " AND SenderID=" & SelUserID & ")"
            If bAppendLatest Then sCrit = "(" & sCrit & ") AND ID>" & LastMessageID
            If bAppendEarlier Then sCrit = "(" & sCrit & ") AND ID<" & FirstMessageID
            Dim dt As DataTable = DBM.OpenTable("TOP " & MaxMessagesToLoad & " *", "Messages", sCrit, "ID DESC")
            ' The query returns the newest 30 by ID DESC. For a full load or an append they are
            ' re-sorted so bubbles are added oldest first. "Load more" keeps DESC order because
            ' each row is inserted right after its date label. For example, 70 then 69 inserted at
            ' the same index ends as 69, 70.
            If Not bAppendEarlier Then
                Dim dv As New DataView(dt)
                dv.Sort = "ID ASC"
                dt = dv.ToTable
            End If

            'Mark selected user's messages as read
            Messaging.MarkAsRead(NotificationTypes.Messages, "SenderID=" & SelUserID & " AND RecipientID=" & UserID)
            SelUserTile.Counter = ""

            Dim nWidth As Integer = GetContainerWidth(panMessages) - 5
            Dim nLastLoadLaterIndex As Integer = -1

            ' A full page suggests older messages may exist. An earlier page shorter than 30 means
            ' none remain. If exactly 30 remained, the next click returns nothing and hides the
            ' label.
            If Not bAppendLatest And Not bAppendEarlier And dt.Rows.Count = MaxMessagesToLoad Then
                CreateLoadMoreLabel()
            ElseIf bAppendEarlier And dt.Rows.Count < MaxMessagesToLoad Then
                ' After a full reload the label was added first, so it stays at index 0.
                panMessages.Controls("lblLoadMore").Visible = False
            End If

            For Each dr As DataRow In dt.Rows

                Dim dt1 As DateTime = cConverter.ToDate(dr("SendDate"), "")
                ' One date label per day, named "lbl" plus ddMMyyyy. An existing label has its
                ' text refreshed.
                Dim oDateLabel As Label = panMessages.Controls.Item("lbl" & cConverter.ToDateStr(dt1, "ddMMyyyy", "", Nothing))

                If oDateLabel Is Nothing Then
                    'Show date label when date changes
                    oDateLabel = CreateMessageDateLabel(dt1)
                    If bAppendEarlier Then
                        ' Older days go right below the "Load more" label at index 0.
                        panMessages.Controls.SetChildIndex(oDateLabel, 1)
                    End If
                Else
                    oDateLabel.Text = ToFriendlyDate(dt1, "dddd, dd MMM yyyy")
                End If

                oMessageBalloon = CreateMessageBalloon(dr)

                If bAppendEarlier Then
                    ' Older messages of a day that is already shown go right after its label,
                    ' ahead of that day's newer bubbles.
                    nLastLoadLaterIndex = panMessages.Controls.GetChildIndex(oDateLabel) + 1
                    panMessages.Controls.SetChildIndex(oMessageBalloon, nLastLoadLaterIndex)
                End If

            Next

            ' Sound plays only for newly arrived messages, not for full or earlier loads.
            If bAppendLatest And dt.Rows.Count > 0 Then
                My.Computer.Audio.Play(My.Resources.notification, AudioPlayMode.Background)
            End If

        End If

        panMessages.ResumeLayout()

        ' Scrolls to the newest bubble, except after "Load more", which keeps the reading
        ' position.
        If Not oMessageBalloon Is Nothing And Not bAppendEarlier Then panMessages.ScrollControlIntoView(oMessageBalloon)

    End Sub

    Private Sub CreateLoadMoreLabel()

        Dim lbl As New Label

        With lbl

            .Name = "lblLoadMore"
            .Size = New Size(GetContainerWidth(panMessages) - 5, 30)
            .Font = New Font("Open Sans", 8, FontStyle.Bold)
            .ForeColor = Color.SteelBlue
            .Cursor = Cursors.Hand
            .Text = Translate("Load more...")
            .TextAlign = ContentAlignment.TopCenter

            AddHandler .Click, AddressOf LoadMoreMessages

        End With

        panMessages.Controls.Add(lbl)

    End Sub

    Private Function CreateMessageDateLabel(ByVal dtDate As DateTime) As Label

        Dim lblDate As New Label

        lblDate.Name = "lbl" & cConverter.ToDateStr(dtDate, "ddMMyyyy", "", Nothing)
        With lblDate
            .Size = New Size(GetContainerWidth(panMessages) - 5, 30)
            .Font = New Font("Open Sans", 10, FontStyle.Bold)
            .Text = ToFriendlyDate(dtDate, "dddd, dd MMM yyyy")
            .TextAlign = ContentAlignment.MiddleCenter
        End With
        panMessages.Controls.Add(lblDate)

        Return lblDate

    End Function

    ''' <summary>
    ''' Adds the bubble at the end of the panel and widens the First/Last ID range. A message just
    ''' sent by this user needs its day label created here, because the load loop is not involved.
    ''' </summary>
    Private Function CreateMessageBalloon(ByRef rData As DataRow, Optional bUserSubmitted As Boolean = False) As PPControls.MessageBubble

        If rData Is Nothing Then Return Nothing

        If bUserSubmitted Then
            Dim dtSendDate As DateTime = cConverter.ToDate(rData("SendDate"), "")
            Dim lblDate As Label = panMessages.Controls.Item("lbl" & cConverter.ToDateStr(dtSendDate, "ddMMyyyy", "", Nothing))
            If lblDate Is Nothing Then CreateMessageDateLabel(dtSendDate)
        End If

        Dim nWidth As Integer = GetContainerWidth(panMessages) - 5
        Dim oMessageBalloon As New PPControls.MessageBubble
        Dim bIsImportant As Boolean = cConverter.ToBool(rData("IsImportant"))
        Dim nID As Long = cConverter.ToLng(rData("ID")), nFontColor As Color

        With oMessageBalloon
            .Name = "Message" & nID
            .Width = nWidth
            .Padding = New Padding(10)
            .Margin = New Padding(0, 0, 0, 10)
            ' Own messages are right-aligned in green and others are light blue. Important
            ' messages override both with coral and bold text.
            If cConverter.ToLng(rData("SenderID")) = UserID Then
                .RightAlign = True
                nFontColor = Color.FromArgb(199, 236, 210)
            Else
                nFontColor = Color.LightBlue
            End If
            If bIsImportant Then
                nFontColor = Color.LightCoral
                .Font = New Font("Open Sans", 9, FontStyle.Bold)
                .DateTimeColour = Color.LightCoral
                .MessageTextColour = Color.White
            Else
                .Font = New Font("Open Sans", 9)
            End If
            .BubbleColour = nFontColor
            .ShowSMSIcon = cConverter.ToBool(rData("IsSMS"))
            .DateTime = cConverter.ToDate(rData("SendDate"), "")
            .MessageText = cConverter.ToStr(rData("Message"))
            .TabStop = False
            AddHandler .MouseUp, AddressOf MessageBubble_MouseUp
        End With

        If FirstMessageID = 0 Or nID < FirstMessageID Then FirstMessageID = nID
        If nID > LastMessageID Then LastMessageID = nID

        panMessages.Controls.Add(oMessageBalloon)

        Return oMessageBalloon

    End Function

    ''' <summary>
    ''' Tiles are added without keys. Nothing is then passed so that UpdateUsersSelection keeps this
    ''' set.
    ''' </summary>
    Private Sub MultiSelectUsers(Optional ByVal bAll As Boolean = False, Optional ByVal bOnline As Boolean = False, Optional ByVal bOffline As Boolean = False)

        Dim oItem As PPControls.UserTile

        For Each oItem In SelUserTiles
            oItem.Selected = False
        Next

        SelUserTiles.Clear()
        SelUserTiles = New Collection

        For Each oItem In panUsers.Controls
            If bAll Then
                oItem.Selected = True
                SelUserTiles.Add(oItem)
            ElseIf bOnline And oItem.IsOnline Then
                oItem.Selected = True
                SelUserTiles.Add(oItem)
            ElseIf bOffline And Not oItem.IsOnline Then
                oItem.Selected = True
                SelUserTiles.Add(oItem)
            End If
        Next

        Dim oSel As PPControls.UserTile = Nothing
        UpdateUsersSelection(oSel)

    End Sub

    Private Sub lnkSelAll_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelAll.LinkClicked

        MultiSelectUsers(True)

    End Sub

    Private Sub lnkSelOnline_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelOnline.LinkClicked

        MultiSelectUsers(False, True)

    End Sub

    Private Sub lnkSelOffline_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelOffline.LinkClicked

        MultiSelectUsers(False, False, True)

    End Sub

    Private Sub txtMessage_GotFocus(sender As Object, e As EventArgs) Handles txtMessage.GotFocus

        If txtMessage.Text = MessagePlaceholder Then txtMessage.Text = ""
        txtMessage.ForeColor = Color.Black

    End Sub

    Private Sub txtMessage_LostFocus(sender As Object, e As EventArgs) Handles txtMessage.LostFocus

        If txtMessage.Text = "" Then
            txtMessage.Text = MessagePlaceholder
            txtMessage.ForeColor = Color.DarkGray
        End If

    End Sub

    Private Sub txtMessage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMessage.KeyDown

        ' Enter sends and Shift+Enter inserts a line break. Ctrl+Enter passes True as
        ' bAsOtherUser.
        If e.KeyCode = Keys.Enter And e.Modifiers <> Keys.Shift Then
            e.SuppressKeyPress = True
            SubmitChatMessage((e.Modifiers = Keys.Control))
        ElseIf e.KeyCode = Keys.A And e.Modifiers = Keys.Control Then
            txtMessage.SelectAll()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged

        ' The placeholder is real text, so it has to be excluded explicitly.
        butSend.Enabled = txtMessage.Text <> "" And txtMessage.Text <> MessagePlaceholder
        If txtMessage.Text <> MessagePlaceholder Then txtMessage.ForeColor = Color.Black

    End Sub

    Private Sub txtQuickText_GotFocus(sender As Object, e As EventArgs) Handles txtQuickText.GotFocus

        If txtQuickText.Text = LibraryPlaceholder Then txtQuickText.Text = ""
        txtQuickText.ForeColor = Color.Black

    End Sub

    Private Sub txtQuickText_LostFocus(sender As Object, e As EventArgs) Handles txtQuickText.LostFocus

        If txtQuickText.Text = "" Then
            txtQuickText.Text = LibraryPlaceholder
            txtQuickText.ForeColor = Color.DarkGray
        End If

    End Sub

    Private Sub txtQuickText_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuickText.KeyDown

        Dim sPh As String, nID As Long
        If e.KeyCode = Keys.Enter Then
            If txtQuickText.Text <> "" And txtQuickText.Text <> LibraryPlaceholder Then
                txtMessage.Text = txtQuickText.Text
                txtQuickText.Text = ""
                txtMessage.Select()
                txtMessage.SelectionStart = txtMessage.Text.Length
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            If txtQuickText.Text <> "" AndAlso UA.Messaging = "F" Then
                sPh = txtQuickText.Text.Replace("'", "''").Replace("\", "\\").Replace("[", "\[").Replace("%", "\%").Replace("_", "\_")
                ' Quotes are doubled for the SQL literal. The first template whose text matches is
                ' the one deleted.
                nID = cConverter.ToLng(DBM.GetFieldValue("ID", "MessageTemplates", "MessageType=" & 1 & " AND Message LIKE '" & sPh & "' ESCAPE '\'", ""))
                If nID > 0 Then
                    If Msg(Translate("Delete this entry from the Quick Text Library?") & vbNewLine & vbNewLine & """" & txtQuickText.Text & """",
                           "", MsgIcon.Exclamation, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
                        DBM.DeleteRSRow("MessageTemplates", "ID=" & nID, False, False)
                        txtQuickText.Text = ""
                        UpdateAutoComplete()
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub butSend_Click(sender As Object, e As EventArgs) Handles butSend.Click

        SubmitChatMessage()

    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        On Error Resume Next
        ' The menu's Tag holds the bubble name. If that bubble is gone, the error is skipped and
        ' the clipboard stays unchanged.
        Dim oMessageBalloon As PPControls.MessageBubble = panMessages.Controls.Item(CopyMenuItem.Tag)
        Clipboard.SetText(oMessageBalloon.MessageText)

    End Sub

    Private Sub SubmitChatMessage(Optional ByVal bAsOtherUser As Boolean = False)

        If txtMessage.Text = "" Or SelUserTiles.Count = 0 Then Exit Sub

        If chkSaveToLibrary.Checked Then
            ' Library entries hold at most 255 characters. A longer text aborts the whole send and
            ' stays in the box.
            If txtMessage.Text.Length > 255 Then
                Msg(Translate("Text cannot be saved to the library because it exceeds 255 characters"), Translate("Save to library"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            Else
                Dim dFields As New Dictionary(Of String, String)
                dFields("MessageType") = 1
                dFields("Message") = txtMessage.Text
                DBM.UpdateRSRow("ID=0", "MessageTemplates", dFields, False, True)
                chkSaveToLibrary.Checked = False
                UpdateAutoComplete()
            End If
        End If

        Dim nMessageID As Long, sMobile As String
        ' One message is stored per recipient. nMessageID ends as the last recipient's message,
        ' and only that one is shown as a bubble.
        For Each oTile As PPControls.UserTile In SelUserTiles
            sMobile = DBM.GetFieldValue("Mobile", "Users", "ID=" & oTile.ID, "").ToString.Trim
            ' The SMS flag is set only for recipients with a mobile number. The others get a plain
            ' chat message.
            nMessageID = Messaging.SendChatMessage(txtMessage.Text, oTile.ID, chkIsImportant.Checked, chkSendAsSMS.Checked And sMobile <> "")
            If chkSendAsSMS.Checked And sMobile <> "" Then
                Messaging.SendSms(sMobile, txtMessage.Text, 0, nMessageID, "", True, False)
            End If
        Next

        'Show message bubble
        If nMessageID > 0 Then
            Dim oMessageBalloon As PPControls.MessageBubble = CreateMessageBalloon(DBM.SelectFirstRow(DBM.OpenTable("*", "Messages", "ID=" & nMessageID, ""), "", ""), True)
            If oMessageBalloon IsNot Nothing Then panMessages.ScrollControlIntoView(oMessageBalloon)
        End If
        txtMessage.Text = ""
        chkIsImportant.Checked = False
        chkSendAsSMS.Checked = False

    End Sub

    Private Sub UserTile_Click(sender As Object, e As EventArgs)

        UpdateUsersSelection(sender)

    End Sub

    Private Sub UserTile_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' Lets a focused tile be selected with Enter or Space.
        If e.KeyChar = Chr(Keys.Return) Or e.KeyChar = Chr(Keys.Space) Then
            UpdateUsersSelection(sender)
        End If

    End Sub

    Private Sub UserTile_MouseUp(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub LoadMoreMessages(sender As Object, e As EventArgs)

        UpdateUserMessages(False, True)

    End Sub

    Private Sub MessageBubble_MouseUp(sender As Object, e As MouseEventArgs)

        Select Case e.Button
            Case Is = MouseButtons.Right
                ' The name is "Message" plus the message ID, set in CreateMessageBalloon.
                CopyMenuItem.Tag = sender.Name
                MessageBubbleMenu.Show(sender, e.X, e.Y)
        End Select

    End Sub

    Private Sub panMessages_Resize(sender As Object, e As EventArgs) Handles panMessages.Resize

        Dim nWidth As Integer = GetContainerWidth(panMessages) - 5

        ' Date labels and the "Load more" label are resized along with the bubbles.
        For Each lbl As Control In panMessages.Controls
            lbl.Width = nWidth
        Next

    End Sub

    Private Sub panMessages_ClientSizeChanged(sender As Object, e As EventArgs) Handles panMessages.ClientSizeChanged
        'Load smaller message size when users resizes window
        panMessages_Resize(Nothing, Nothing)
    End Sub

End Class
