''' <summary>The maker's online service (forms data, update check, translation download) at the setting OnlineServiceURL, answered by stubs/SmsGateway.</summary>
<Collection("Program")>
Public Class OnlineServiceTests
    ''' <summary>
    ''' The fixture is shared by every test in the "Program" collection, so database rows and
    ''' settings a test changes are seen by later tests unless it restores them.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        ' LogIn returns at once when a user is already logged in, so every test class gets the
        ' same fMain instance.
        Main = Fx.LogIn()
    End Sub

    ''' <summary>Runs work while stubs/SmsGateway answers (Fx.StartGateway) at the program's OnlineServiceURL, work
    ''' given its folder to put the service's files in.</summary>
    Private Sub WithService(ByVal work As Action(Of String))
        Dim sOutbox As String = Nothing
        ' StartGateway fills sOutbox by reference; its folder is where work writes the files the
        ' stub serves.
        Dim p As Process = Fx.StartGateway(0, sOutbox)
        Global.BririFen.My.MySettings.Default("OnlineServiceURL") = Replace(Global.BririFen.My.MySettings.Default.SMSGatewayURL, "?request=SMS", "")
        Try
            work(IO.Path.GetDirectoryName(sOutbox))
        Finally
            ' StopGateway reloads the settings, which drops this unsaved OnlineServiceURL along
            ' with the gateway URL.
            ProgramFixture.StopGateway(p)
        End Try
    End Sub

    <Fact>
    Public Sub BoardLoadsWithoutABoxAndATasksFormsMenuListsTheFormsThatApplyWithTheirStatus()
        ' What a passed licence check leaves for a client with eForms.
        DBM("Features") = mGlobal.Encrypt("{""eforms"":true}", "KEY_PREFIX_PLACEHOLDER" & "TEST") : mSubscription.SetSubscriptionVariables()
        ' The box count is taken first, so the check after the run sees only boxes from this test.
        ' items lives outside the lambda so it can be checked after the Finally.
        Dim n As Integer = Fx.Boxes.Count, items As ToolStripMenuItem() = Nothing
        Try
            WithService(Sub(sFolder)
                    Dim lEmp, lBoardID As Long
                    Dim board As fBoard = Fx.BoardWithTask("F100", 2D, lEmp, lBoardID)
                    Dim lJob As Long = CLng(DBM.GetFieldValue("JobID", "Board", "ID=" & lBoardID))
                    Dim lSubTask As Long = CLng(DBM.GetFieldValue("SubTaskID", "Board", "ID=" & lBoardID))
                    Dim lDept As Long = CLng(DBM.GetFieldValue("DeptID", "Employees", "ID=" & lEmp))
                    ' Each line is id|name|scope|target. Form 3 targets department lDept+1000, not
                    ' the employee's, so it must stay off the menu.
                    IO.File.WriteAllText(IO.Path.Combine(sFolder, "forms.txt"), "1|Pre-repair check|any|" & vbLf & "2|Paint sheet|department|" & lDept & vbLf & "3|Frame check|department|" & lDept + 1000 & vbLf & "4|Spray record|subtask|" & lSubTask & vbLf)
                    ' Each line is job|form|status. The third row belongs to another job, so Paint
                    ' sheet has no status here and is drawn gray.
                    IO.File.WriteAllText(IO.Path.Combine(sFolder, "jobforms.txt"), lJob & "|1|C" & vbLf & lJob & "|4|A" & vbLf & lJob + 1000 & "|2|C" & vbLf)
                    Fx.WithBoxesClosed(Function()
                                           board.butRefresh.PerformClick()
                                           Return 0
                                       End Function)
                    ' The task is right-clicked.
                    Dim te As PPControls.TaskElement = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
                    Dim a As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)
                    ' OnMouseUp is protected, so reflection calls it after the handler. Together
                    ' the two calls act as a right-click on the task element.
                    board.Board_Task_MouseDown(te, a)
                    GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(te, {a})
                    ' The items are read while the menu is open, before it is closed on the next
                    ' line.
                    items = board.eFormsMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).ToArray
                    board.TaskContextMenu.Close()
                    Fx.WithBoxesClosed(Function()
                                           board.Close()
                                           Return 0
                                       End Function)
                End Sub)
        Finally
            ' Features returns to the empty set even if the work throws, so later tests do not run
            ' with eForms.
            DBM("Features") = mGlobal.Encrypt("{}", "KEY_PREFIX_PLACEHOLDER" & "TEST") : mSubscription.SetSubscriptionVariables()
        End Try

        ' No message box may have appeared during the board's load or the menu.
        Assert.Equal(Of String)({}, Fx.Boxes.Skip(n))
        ' Each form with its status' colour: C green, A blue, none gray.
        Assert.Equal({"Pre-repair check " & COLOR_FORMS_GREEN.ToArgb, "Paint sheet " & COLOR_FORMS_GRAY.ToArgb, "Spray record " & COLOR_FORMS_BLUE.ToArgb},
                     items.Select(Function(i) i.Text & " " & CType(i.Image, Drawing.Bitmap).GetPixel(15, 15).ToArgb).ToArray)
    End Sub

    <Fact>
    Public Sub UpdateCheckWithANewerVersionShowsUpdateAvailable()
        ' LogIn stamps the check as done now; moving it back a day lets this check go ahead.
        mSystem.WriteReg("LastUpdateCheck", Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss"), "Software\BririFen 2", RegistryRootTypes.HKCU)
        mGlobal.AutoUpdates = True : mEvents.SoftwareUpdateThread = Nothing
        Try
            WithService(Sub(sFolder) Fx.WithBoxesClosed(Function()
                                                     ' The served version is one whole number above the
                                                     ' program's, for example 2.65 becomes 3.65, with the
                                                     ' database version unchanged.
                                                     IO.File.WriteAllText(IO.Path.Combine(sFolder, "version.txt"), (mGlobal.AppVersion + 1) & "|" & mGlobal.DBMVersion & vbLf)
                                                     ' The check fMain's Shown starts, then the next login.
                                                     GetType(fMain).GetMethod("StartUpdateCheck", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, Nothing)
                                                     ' DoEvents keeps the UI thread pumping while the
                                                     ' thread runs, so the box-closing timer still ticks.
                                                     While mEvents.SoftwareUpdateThread.IsAlive
                                                         Application.DoEvents()
                                                     End While
                                                     Main.Login("admin", "admin123")
                                                     Return 0
                                                 End Function))
            Assert.True(Main.UpdateAvailableMenuItem.Visible)
        Finally
            ' Clearing the flag and stamping the check as done now keeps later logins from
            ' checking again or showing the menu item.
            mEvents.UpdateAvailable = False
            mSystem.WriteReg("LastUpdateCheck", Now.ToString("yyyy-MM-dd HH:mm:ss"), "Software\BririFen 2", RegistryRootTypes.HKCU)
        End Try
    End Sub

    <Fact>
    Public Sub TranslationDownloadFillsTheTranslationTable()
        mGlobal.Language = "Thai"
        Try
            ' As fSplash's load starts the translation, with the language Settings saved.
            WithService(Sub(sFolder) Fx.WithBoxesClosed(Function()
                                                     ' The file is tab separated as English, then
                                                     ' translation. "Close" has an empty translation, and
                                                     ' the assertion below expects only the two filled
                                                     ' rows in the table.
                                                     IO.File.WriteAllText(IO.Path.Combine(sFolder, "translation-Thai.txt"), "Save" & vbTab & "บันทึก" & vbLf & "Close" & vbTab & vbLf & "Job" & vbTab & "งาน" & vbLf)
                                                     mTranslate.InitTranslation()
                                                     Return 0
                                                 End Function))
            ' The table is ordered by English, so Job comes before Save.
            Assert.Equal({"Job|งาน", "Save|บันทึก"}, DBM.OpenTable("*", "Translation", "", "English").Rows.Cast(Of DataRow).Select(Function(r) r("English") & "|" & r("Translation")).ToArray)
            Assert.Equal("บันทึก", mTranslate.Translate("Save"))
        Finally
            ' The language goes back to English and the translation is re-run, so later tests see
            ' untranslated texts.
            mGlobal.Language = "English" : mTranslate.InitTranslation()
        End Try
    End Sub
End Class
