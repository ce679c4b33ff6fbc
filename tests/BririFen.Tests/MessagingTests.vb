''' <summary>Messaging behind the licence check: the messenger, notifications, the SMS form and the messaging settings.</summary>
<Collection("Program")>
Public Class MessagingTests
    ''' <summary>
    ''' Same shared fixture as the other classes in the "Program" collection.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>
    ''' Raises a control's event as a user action would, by calling its protected On… method through
    ''' reflection. GetMethod returns Nothing when no such non-public instance method exists, and
    ''' Invoke then throws.
    ''' </summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal sMethod As String, ByVal e As EventArgs)
        c.GetType().GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>A second user, saved as fUsers' Save saves one.</summary>
    Private Shared Function OtherUser() As Long
        ' Val turns a missing or empty value into 0, so the user is created only when it is not
        ' there yet and is reused by later tests.
        Dim lID As Long = CLng(Val(mGlobal.DBM.GetFieldValue("ID", "Users", "Username='msgbob'", "")))
        If lID > 0 Then Return lID
        Dim d As New Dictionary(Of String, String) From {{"UserType", "U"}, {"Username", "msgbob"}, {"Password", mGlobal.BCryptHash("pw")},
            {"FullName", "Bob Messenger"}, {"Initials", "BM"}, {"Color", "#808080"}}
        Return mGlobal.DBM.UpdateRSRow("ID=0", "Users", d, False, True)
    End Function

    ''' <summary>Runs work while a timer has fill done on the form of type T it opens, once the form is shown
    ''' (posted, so that the timer goes on closing the modal boxes fill shows), and closes other modal boxes.</summary>
    Private Sub WithForm(Of T As Form)(ByVal fill As Action(Of T), ByVal work As Action)
        ' Counts ticks on which the form was visible; fill runs on the second one, so the form
        ' gets one more 200 ms tick to finish loading first.
        Dim nSeen As Integer
        Dim filler As New Timer With {.Interval = 200}
        AddHandler filler.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is T Then
                                            If f.Visible Then nSeen += 1
                                            ' BeginInvoke posts fill and returns, so this tick
                                            ' handler finishes and the timer keeps closing the
                                            ' modal boxes fill raises.
                                            Dim ft As T = f : If nSeen = 2 Then f.BeginInvoke(Sub() fill(ft))
                                        ElseIf f.Modal Then
                                            ' Each other modal form is recorded in Fx.Boxes as
                                            ' "title: texts" before being closed, so tests can
                                            ' assert on what was shown.
                                            Fx.Boxes.Add(f.Text & ": " & ProgramFixture.Texts(f))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        filler.Start()
        Try
            work()
        Finally
            filler.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub MessageSentInTheMessengerIsStoredAsTypedAndIsTheRecipientsUnreadNotification()
        Dim lBob As Long = OtherUser()
        Main.butMessenger.PerformClick()
        Dim f As fMessenger = Global.BririFen.My.MyProject.Forms.fMessenger
        Try
            ' Tiles are named "UserTile" plus the user ID; clicking one picks the recipient.
            Raise(f.panUsers.Controls("UserTile" & lBob), "OnClick", EventArgs.Empty)
            f.txtMessage.Text = "Bob, it's ready"
            f.butSend.PerformClick()

            ' The newest message to that user, by ID descending.
            Dim r As DataRow = mGlobal.DBM.OpenTable("*", "Messages", "RecipientID=" & lBob, "ID DESC").Rows(0)
            Assert.Equal("Bob, it's ready", CStr(r("Message")))
            Assert.Equal(mGlobal.UserID, CLng(r("SenderID")))
            ' The sent message is drawn as a control named "Message" plus its ID.
            Assert.NotNull(f.panMessages.Controls("Message" & r("ID")))
        Finally
            f.Close()
        End Try
        Dim lMe As Long = mGlobal.UserID
        ' Acts as the recipient to read the notification count; Finally restores the real user and
        ' refreshes the indicator again.
        mGlobal.UserID = lBob
        Try
            Main.RefreshNotificationsIndicator()
            Assert.True(Main.NotificationsMenuItem.Visible)
            Assert.StartsWith("1 ", Main.NotificationsMenuItem.Text)
        Finally
            mGlobal.UserID = lMe
            Main.RefreshNotificationsIndicator()
        End Try
    End Sub

    <Fact>
    Public Sub QuickTextDeletedInTheMessengerIsTheOneTypedNotAnotherItsUnderscoreMatches()
        ' Two templates of the same type. In a LIKE pattern "_" matches any single character, so
        ' "Bay_1 free" also matches "Bay21 free"; only the typed one may go.
        Dim d As New Dictionary(Of String, String) From {{"MessageType", "1"}, {"Message", "Bay21 free"}}
        Dim lOther As Long = mGlobal.DBM.UpdateRSRow("ID=0", "MessageTemplates", d, False, True)
        d("Message") = "Bay_1 free"
        Dim lTyped As Long = mGlobal.DBM.UpdateRSRow("ID=0", "MessageTemplates", d, False, True)
        Main.butMessenger.PerformClick()
        Dim f As fMessenger = Global.BririFen.My.MyProject.Forms.fMessenger
        Try
            f.txtQuickText.Text = "Bay_1 free"
            Fx.WithBoxesClosed(Function()
                                   ' The Delete key deletes the typed text's template; the
                                   ' confirmation is answered Yes.
                                   Raise(f.txtQuickText, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                                   Return 0
                               End Function, "Yes")
        Finally
            f.Close()
        End Try
        ' The deleted template reads as the empty default.
        Assert.Equal("", CStr(mGlobal.DBM.GetFieldValue("Message", "MessageTemplates", "ID=" & lTyped, "")))
        Assert.Equal("Bay21 free", CStr(mGlobal.DBM.GetFieldValue("Message", "MessageTemplates", "ID=" & lOther, "")))
    End Sub

    <Fact>
    Public Sub InboundMessageAndSmsAreNotifiedListedAndMarkedRead()
        Dim lBob As Long = OtherUser(), lMe As Long = mGlobal.UserID
        ' Sends the chat message as the other user, then switches back so the current user is its
        ' recipient.
        mGlobal.UserID = lBob
        Messaging.SendChatMessage("Are you free?", lMe)
        mGlobal.UserID = lMe
        ' An unread inbound SMS (MessageType 2) for the current user.
        mGlobal.DBM.UpdateRSRow("ID=0", "CommLog", New Dictionary(Of String, String) From {{"DateTimeSentReceived", Now.ToString("yyyy-MM-dd HH:mm:ss")},
            {"DateSentReceived", Now.ToString("yyyy-MM-dd")}, {"MessageType", "2"}, {"Sender", "0400111222"}, {"Receiver", "BririFen"},
            {"Message", "On my way"}, {"UserID", lMe}, {"IsInbound", "1"}, {"IsUnread", "1"}}, False, True)

        Messaging.CheckInboundMessages()
        Dim f As fNotifications = Global.BririFen.My.MyProject.Forms.fNotifications
        Try
            Assert.True(f.Visible)
            ' The automatic check lists only the chat message and marks it received, while the
            ' menu counts both unread items.
            Assert.Equal({"Are you free?"}, f.grdNotifications.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("Message").Value)).ToArray)
            Assert.Equal(0, mGlobal.DBM.RecordCount("Messages", "IsReceived=0 AND RecipientID=" & lMe, True))
            Assert.StartsWith("2 ", Main.NotificationsMenuItem.Text)
            f.Close()

            Main.NotificationsMenuItem.PerformClick()
            f = Global.BririFen.My.MyProject.Forms.fNotifications
            ' Opened from the menu, both items are listed; sorting makes the check independent of
            ' grid order.
            Assert.Equal({"Are you free?", "On my way"}, f.grdNotifications.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("Message").Value)).OrderBy(Function(x) x).ToArray)
            f.butMarkAllRead.PerformClick()
            Assert.Equal(0, mGlobal.DBM.RecordCount("CommLog", "IsInbound=1 AND IsUnread=1 AND UserID=" & lMe, True))
            Assert.Equal(0, mGlobal.DBM.RecordCount("Messages", "IsUnread=1 AND RecipientID=" & lMe, True))
            ' With nothing unread left, the notifications item is hidden.
            Assert.False(Main.NotificationsMenuItem.Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SmsFromTheSendFormWithATemplateReachesTheGatewaysOutboxAndIsLoggedAgainstTheJob()
        ' The customer mobile has spaces; the outbox and log expect it as digits only.
        Dim lJob As Long = mGlobal.DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "9802"}, {"Customer", "Sam Sender"},
            {"Mobile", "0400 111 222"}, {"AssessorMobile", "0400333444"}, {"DateIn", Now.ToString("yyyy-MM-dd")}}, False, True)
        mGlobal.DBM.UpdateRSRow("ID=0", "MessageTemplates", New Dictionary(Of String, String) From {{"MessageType", mGlobal.MSG_SMS}, {"Message", "Job [jobnum] is ready for pickup"}}, False, True)
        Dim nBoxes As Integer = Fx.Boxes.Count, sOutbox As String = ""
        ' The test expects the balance read after the two sends to be 3, that is 5 less 2.
        Dim p As Process = Fx.StartGateway(5, sOutbox)
        Try
            WithForm(Of fSendSMS)(Sub(f)
                                      f.txtJobSearch.Text = "9802"
                                      f.butFind.PerformClick()
                                      ' Clicking the JobNum cell of the first result loads that
                                      ' job into the form.
                                      Raise(f.grdJobs, "OnCellContentClick", New DataGridViewCellEventArgs(f.grdJobs.Columns("JobNum").Index, 0))
                                      CType(ProgramFixture.Find(f, "chkSMSAssessor"), CheckBox).Checked = True
                                      f.lstTemplate.SelectedIndex = f.lstTemplate.FindStringExact("Job [jobnum] is ready for pickup")
                                      f.butOk.PerformClick()
                                  End Sub, Sub() Main.butSendSMS.PerformClick())
            Assert.Equal("3", Messaging.GetSMSBalance())
        Finally
            ProgramFixture.StopGateway(p)
        End Try
        Assert.Contains(Fx.Boxes.Skip(nBoxes), Function(b) b.Contains("2 message(s) sent"))
        Assert.Equal({mGlobal.SMSFrom & vbTab & "0400111222" & vbTab & "Job 9802 is ready for pickup", mGlobal.SMSFrom & vbTab & "0400333444" & vbTab & "Job 9802 is ready for pickup"},
                     IO.File.ReadAllLines(sOutbox).Select(Function(x) x.Substring(x.IndexOf(vbTab) + 1)).ToArray)
        Dim rows As DataTable = mGlobal.DBM.OpenTable("*", "CommLog", "JobID=" & lJob, "ID")
        Assert.Equal({"0400111222|Job 9802 is ready for pickup|1", "0400333444|Job 9802 is ready for pickup|1"},
                     rows.Rows.Cast(Of DataRow).Select(Function(r) r("Receiver") & "|" & r("Message") & "|" & r("SmsID")).ToArray)
    End Sub

    <Fact>
    Public Sub SmsTheGatewayRefusesOrCantTakeLeavesTheSendFormOpenAndLogsNothing()
        ' Outbound SMS log rows before the test; the count must not change.
        Dim nLog As Integer = mGlobal.DBM.RecordCount("CommLog", "MessageType=2 AND IsInbound=0", True)
        Dim nBoxes As Integer = Fx.Boxes.Count, sOutbox As String = "", sNoCredit As String = "", sUnreachable As String = ""
        ' With 0 credit the gateway refuses the first send; it is then stopped so the second send
        ' cannot reach it.
        Dim p As Process = Fx.StartGateway(0, sOutbox)
        Try
            WithForm(Of fSendSMS)(Sub(f)
                                      f.txtCustomerMobile.Text = "0400 111 222"
                                      f.chkSMSCustomer.Checked = True
                                      f.txtMessage.Text = "Your car is ready"
                                      f.butOk.PerformClick()
                                      ' If the form is still open, the message text is kept;
                                      ' "closed" would show that the form closed instead.
                                      sNoCredit = If(f.Visible, f.txtMessage.Text, "closed")
                                      ProgramFixture.StopGateway(p)
                                      f.butOk.PerformClick()
                                      sUnreachable = If(f.Visible, f.txtMessage.Text, "closed")
                                      f.butCancel.PerformClick()
                                  End Sub, Sub() Main.butSendSMS.PerformClick())
        Finally
            ProgramFixture.StopGateway(p)
        End Try
        Assert.Equal("Your car is ready", sNoCredit)
        Assert.Equal("Your car is ready", sUnreachable)
        Assert.Contains(Fx.Boxes.Skip(nBoxes), Function(b) b.Contains("Send SMS Error") And b.Contains("Not enough credit"))
        Assert.Contains(Fx.Boxes.Skip(nBoxes), Function(b) b.StartsWith("XsysConverter - Error"))
        ' Neither failed send wrote an outbox file.
        Assert.False(IO.File.Exists(sOutbox))
        Assert.Equal(nLog, mGlobal.DBM.RecordCount("CommLog", "MessageType=2 AND IsInbound=0", True))
    End Sub

    <Fact>
    Public Sub MessagingSettingsAreSavedAndReadBackWithTheEmailPasswordEncrypted()
        WithForm(Of fMessaging)(Sub(f)
                                    f.txtSMSMobile.Text = "0400999888"
                                    f.txtSMSFrom.Text = "Workshop"
                                    f.txtEmailUsername.Text = "mailer"
                                    f.txtEmailPassword.Text = "s3cret"
                                    f.txtSMSCompletionOfJob.Text = "Job {JobNum} is ready for pickup"
                                    f.butOk.PerformClick()
                                End Sub, Sub() Main.MessagingToolStripMenuItem.PerformClick())
        ' The stored email password differs from the text typed.
        Assert.NotEqual("s3cret", CStr(mGlobal.DBM("EmailPassword")))
        ' Blanks the globals so that only SetDBVariables, which returns "" here, can bring the
        ' values back.
        mGlobal.SMSMobile = "" : mGlobal.SMSFrom = "" : mGlobal.EmailPassword = ""
        Assert.Equal("", mGlobal.SetDBVariables())
        Assert.Equal("0400999888", mGlobal.SMSMobile)
        Assert.Equal("Workshop", mGlobal.SMSFrom)
        Assert.Equal("mailer", mGlobal.EmailUsername)
        Assert.Equal("s3cret", mGlobal.EmailPassword)
        ' The completion text is read back as the Pickup auto message.
        Assert.Equal("Job {JobNum} is ready for pickup", mGlobal.AutoMessage("Pickup"))
    End Sub

    <Fact>
    Public Sub BuyCreditOpensTheSmsCreditPageWithTheClientCode()
        ' sError catches any exception the Buy button throws, so a failure shows in the assertion
        ' rather than inside the timer.
        Dim sUrl As String = "", sError As String = ""
        WithForm(Of fMessaging)(Sub(f)
                                    f.TabsManage.SelectedTab = f.tabSettings
                                    Try
                                        f.butBuyText.PerformClick()
                                    Catch ex As Exception
                                        sError = ex.Message
                                    End Try
                                    Dim b As fBrowser = Application.OpenForms.OfType(Of fBrowser).FirstOrDefault(Function(x) x.Text = "Buy Credit")
                                    ' The address the browser opened is compared with the expected
                                    ' page plus the client code.
                                    If b IsNot Nothing Then sUrl = b.WB.Url.OriginalString : b.Close()
                                    f.butCancel.PerformClick()
                                End Sub, Sub() Main.MessagingToolStripMenuItem.PerformClick())
        Assert.Equal("", sError)
        Assert.Equal("https://sms-credit.example/buysms.php?clientcode=" & mGlobal.Client.Code, sUrl)
    End Sub

    <Fact>
    Public Sub JobReadyForPickupOpensTheAutoMessageWithTheMergedRule()
        Dim lJob As Long = mGlobal.DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "9801"}, {"Customer", "Auto Message"},
            {"Email", "owner@mail.test"}, {"DateIn", Now.ToString("yyyy-MM-dd")}, {"IsReadyForPickup", "1"}}, False, True)
        ' The Pickup rule as SetDBVariables reads it from CommRules: on, by email to the customer.
        mGlobal.AutoNotify("Pickup") = True : mGlobal.AutoEmailCustomer("Pickup") = True
        mGlobal.AutoSMSCustomer("Pickup") = False : mGlobal.AutoSMSAssessor("Pickup") = False : mGlobal.AutoEmailAssessor("Pickup") = False
        mGlobal.AutoMessage("Pickup") = "Job [jobnum] is ready"
        ' InitMessaging is called after the email settings change so messaging uses them.
        mGlobal.EmailServer = "mail.test" : mGlobal.EmailPort = "25" : mGlobal.EmailAddress = "shop@mail.test" : Messaging.InitMessaging()
        Dim sShown As String = "", bEmail As Boolean
        Try
            WithForm(Of fAutoMessage)(Sub(f)
                                          sShown = f.txtMessage.Text : bEmail = f.chkEmailCustomer.Checked
                                          f.butCancel.PerformClick()
                                      End Sub, Sub() mEvents.UpdateJobEventStatus(lJob, True))
        Finally
            mGlobal.AutoNotify("Pickup") = False
            mGlobal.EmailServer = "" : mGlobal.EmailAddress = "" : Messaging.InitMessaging()
        End Try
        Assert.Equal("Job 9801 is ready", sShown)
        Assert.True(bEmail)
    End Sub
End Class
