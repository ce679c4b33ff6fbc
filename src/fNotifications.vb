''' <summary>
''' Lists the logged-in user's notifications: chat messages sent to them and inbound SMS logged
''' for them, newest first. A double-click opens the item, as ActionNotification does, and marks it
''' read.
''' </summary>
Public Class fNotifications

    Private Working As Boolean
    ''' <summary>
    ''' 0 (no type) lists both kinds.
    ''' </summary>
    Private NotificationType As NotificationTypes
    Private UnreadOnly As Boolean

    ''' <summary>
    ''' bUnreadOnly lists only what is still unread, as when new notifications have just come in.
    ''' </summary>
    Public Sub LoadForm(notificationType As NotificationTypes, bUnreadOnly As Boolean)

        Me.NotificationType = notificationType
        UnreadOnly = bUnreadOnly

        ' Showing the form first raises its Load event on the first call, so the translation and
        ' saved position are applied before the grid is filled.
        Me.Show()

        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Me.BringToFront()

        ' The grid is rebuilt on every call, so calling LoadForm on a form that is already open
        ' refreshes it with the new type and filter.
        UpdateNotificationsGrid()

    End Sub

    Private Sub fNotifications_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Loading = True
        DoTranslation(Me)
        Loading = False
        Me.Icon = My.Resources.ppicon

        ' This reads back the position that SaveFormPos stores when the form closes.
        LoadFormPos(Me, True, FormWindowState.Normal)

        grdNotifications.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)

    End Sub

    Private Sub fNotifications_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        SaveFormPos(Me, True)

    End Sub

    Private Sub fNotifications_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        Dispose()

    End Sub

    Private Sub UpdateNotificationsGrid()

        ' Both kinds go into one table with the same columns so the grid can show them together.
        ' NotificationType and RelatedID are kept for the double-click handler.
        Dim dt As New DataTable
        With dt.Columns
            .Add("ID", GetType(Long))
            .Add("NotificationType", GetType(Integer))
            .Add("RelatedID", GetType(Long))
            .Add("Date", GetType(Date))
            .Add("Type", GetType(String))
            .Add("From", GetType(String))
            .Add("Message", GetType(String))
            .Add("Unread", GetType(Boolean))
        End With

        ' With a type of 0 both blocks run. Each takes at most 100 rows, so the merged list can
        ' hold up to 200.
        If NotificationType = 0 Or NotificationType = NotificationTypes.Messages Then
            ' The related ID of a message is its sender, whose conversation the messenger opens.
            For Each dr As DataRow In DBM.OpenTable("TOP 100 M.ID,M.SenderID,M.SendDate,U.Username,U.FullName,M.Message,M.IsUnread",
                                                    "Messages [M] LEFT JOIN Users [U] ON M.SenderID=U.ID",
                                                    "M.RecipientID=" & UserID & IIf(UnreadOnly, " AND M.IsUnread=1", ""), "M.SendDate DESC").Rows
                ' The sender's full name is shown when it has one, otherwise the user name.
                dt.Rows.Add(cConverter.ToLng(dr("ID")), NotificationTypes.Messages, cConverter.ToLng(dr("SenderID")), dr("SendDate"), Translate("Message"),
                            IIf(cConverter.ToStr(dr("FullName")) <> "", cConverter.ToStr(dr("FullName")), cConverter.ToStr(dr("Username"))),
                            cConverter.ToStr(dr("Message")), cConverter.ToBool(dr("IsUnread")))
            Next
        End If

        If NotificationType = 0 Or NotificationType = NotificationTypes.SMS Then
            ' The related ID of an SMS is its job, which opens at the Notes tab.
            For Each dr As DataRow In DBM.OpenTable("TOP 100 C.ID,C.JobID,C.DateTimeSentReceived,C.Sender,J.JobNum,C.Message,C.IsUnread",
                                                    "CommLog [C] LEFT JOIN Jobs [J] ON C.JobID=J.ID",
                                                    "C.IsInbound=1 AND C.UserID=" & UserID & IIf(UnreadOnly, " AND C.IsUnread=1", ""), "C.DateTimeSentReceived DESC").Rows
                ' From is the sender, followed by the job number when the join found a job, e.g.
                ' "Sender (Job 1234)". An SMS with no matching job shows the sender alone.
                dt.Rows.Add(cConverter.ToLng(dr("ID")), NotificationTypes.SMS, cConverter.ToLng(dr("JobID")), dr("DateTimeSentReceived"), Translate("SMS"),
                            cConverter.ToStr(dr("Sender")) & IIf(cConverter.ToStr(dr("JobNum")) <> "", " (" & Translate("Job") & " " & cConverter.ToStr(dr("JobNum")) & ")", ""),
                            cConverter.ToStr(dr("Message")), cConverter.ToBool(dr("IsUnread")))
            Next
        End If

        ' Each query is ordered on its own, so the merged rows are sorted again by date. ToTable
        ' below copies them in this view order.
        dt.DefaultView.Sort = "Date DESC"

        ' While Working is True, double-clicks are ignored until the columns are formatted.
        Working = True
        LoadDataGrid(grdNotifications, dt.DefaultView.ToTable(), True)
        With grdNotifications.Columns
            ' The columns are formatted only if the grid received any.
            If .Count > 0 Then
                .Item("NotificationType").Visible = False
                .Item("RelatedID").Visible = False
                FormatColumn(.Item("Date"), 130, DTFull, , , Translate("Date"))
                FormatColumn(.Item("Type"), 70, , , , Translate("Type"))
                FormatColumn(.Item("From"), 160, , , , Translate("From"))
                FormatColumn(.Item("Message"), -1, , , , Translate("Message"))
                FormatColumn(.Item("Unread"), 60, , , , Translate("Unread"))
            End If
        End With
        Working = False

        ' The count is of the merged rows, e.g. 3 messages and 2 SMS give "5 New Notifications"
        ' when only unread items are listed.
        lblTitle.Text = dt.Rows.Count & " " & IIf(UnreadOnly, Translate("New Notifications"), Translate("Notifications"))

    End Sub

    Private Sub grdNotifications_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdNotifications.CellDoubleClick

        ' A double-click on the header row gives a row index of -1 and is ignored, as is any
        ' double-click while the grid is loading.
        If Working Or e.RowIndex < 0 Then Exit Sub

        With grdNotifications.Rows(e.RowIndex)
            Dim iType As Integer = cConverter.ToInt(.Cells("NotificationType").Value)
            Dim lRelatedID As Long = cConverter.ToLng(.Cells("RelatedID").Value)

            ' The row is marked read by its own ID under its type. The Unread cell is set directly
            ' instead of reloading the grid.
            Messaging.MarkAsRead(iType, "ID=" & cConverter.ToLng(.Cells("ID").Value))
            .Cells("Unread").Value = False

            ' The item is opened after marking, with the sender or job ID held in RelatedID.
            Messaging.ActionNotification(iType, lRelatedID)
        End With

    End Sub

    Private Sub butMarkAllRead_Click(sender As Object, e As EventArgs) Handles butMarkAllRead.Click

        ' These conditions match the filters of the two queries, including rows beyond the 100
        ' each query shows.
        Messaging.MarkAsRead(NotificationTypes.Messages, "IsUnread=1 AND RecipientID=" & UserID)
        Messaging.MarkAsRead(NotificationTypes.SMS, "IsInbound=1 AND IsUnread=1 AND UserID=" & UserID)

        ' After marking, a list limited to unread items shows only what arrived since.
        UpdateNotificationsGrid()

    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click

        Me.Close()

    End Sub

End Class
