''' <summary>The maker's online service (forms data, update check, translation download) at the setting OnlineServiceURL, answered by stubs/SmsGateway.</summary>
<Collection("Program")>
Public Class OnlineServiceTests
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>Runs work while stubs/SmsGateway (built beside the tests) answers on a free port from a new folder
    ''' holding the files given (name, text), with the program's OnlineServiceURL pointed at it.</summary>
    Private Sub WithService(ByVal files As Dictionary(Of String, String), ByVal work As Action)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start() : Dim iPort As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim sFolder As String = IO.Path.Combine(Fx.Folder, "online-" & iPort)
        IO.Directory.CreateDirectory(sFolder)
        For Each f In files
            IO.File.WriteAllText(IO.Path.Combine(sFolder, f.Key), f.Value)
        Next
        Dim sExe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(OnlineServiceTests).Assembly.Location), "SmsGateway.exe")
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & sExe & """ " & iPort & " """ & sFolder & """ 0") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine() ' its first line tells it listens
        Global.BririFen.My.MySettings.Default("OnlineServiceURL") = "http://localhost:" & iPort & "/"
        Try
            work()
        Finally
            p.Kill() : p.WaitForExit()
            Global.BririFen.My.MySettings.Default.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub BoardLoadsWithoutABoxAndATasksFormsMenuListsTheFormsThatApplyWithTheirStatus()
        Dim lDept As Long = DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Forms Dept"}, {"LabourRate", "80"}}, False, True)
        Dim dEmp As New Dictionary(Of String, String) From {{"Label", "Forms Tech"}, {"DeptID", lDept}, {"IsPlannable", "1"}, {"Weighting", "1"}}
        For Each sDay As String In {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
            dEmp(sDay & "Hrs") = "8"
        Next
        Dim lEmp As Long = DBM.UpdateRSRow("ID=0", "Employees", dEmp, False, True)
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "F100"}, {"Vehicle", "Kia"}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "FRM"}, {"Label", "Forms Paint"}, {"DeptID", lDept}}, False, True)
        Dim lSubTask As Long = DBM.UpdateRSRow("ID=0", "SubTasks", New Dictionary(Of String, String) From {{"TaskID", lTask}, {"Label", "Spray"}, {"Color", "#E08030"}}, False, True)
        ' What a passed licence check leaves for a client with eForms.
        DBM("Features") = mGlobal.Encrypt("{""eforms"":true}", "KEY_PREFIX_PLACEHOLDER" & "TEST") : mSubscription.SetSubscriptionVariables()
        Dim n As Integer = Fx.Boxes.Count, items As ToolStripMenuItem() = Nothing
        Try
            WithService(New Dictionary(Of String, String) From {
                {"forms.txt", "1|Pre-repair check|any|" & vbLf & "2|Paint sheet|department|" & lDept & vbLf & "3|Frame check|department|" & lDept + 1000 & vbLf & "4|Spray record|subtask|" & lSubTask & vbLf},
                {"jobforms.txt", lJob & "|1|C" & vbLf & lJob & "|4|A" & vbLf & lJob + 1000 & "|2|C" & vbLf}},
                Sub()
                    Dim board As fBoard = Fx.WithBoxesClosed(Function()
                                                                 If Application.OpenForms("fBoard") IsNot Nothing Then Application.OpenForms("fBoard").Close()
                                                                 Main.butBoard.PerformClick()
                                                                 Return Global.BririFen.My.MyProject.Forms.fBoard
                                                             End Function)
                    Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, lTask, lSubTask, lJob, 2, 2, 0, False, "F100", "Spray", Drawing.Color.Orange, False)
                    te.ParentID = lEmp : te.DayDate = board.Board.RowByID(lEmp).Column(1).DayDate
                    Dim lBoardID As Long = Fx.WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, 0D))
                    Fx.WithBoxesClosed(Function()
                                           board.butRefresh.PerformClick()
                                           Return 0
                                       End Function)
                    ' The task is right-clicked.
                    te = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
                    Dim a As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)
                    board.Board_Task_MouseDown(te, a)
                    GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(te, {a})
                    items = board.eFormsMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).ToArray
                    board.TaskContextMenu.Close()
                    Fx.WithBoxesClosed(Function()
                                           board.Close()
                                           Return 0
                                       End Function)
                End Sub)
        Finally
            DBM("Features") = mGlobal.Encrypt("{}", "KEY_PREFIX_PLACEHOLDER" & "TEST") : mSubscription.SetSubscriptionVariables()
        End Try

        Assert.Equal(Of String)({}, Fx.Boxes.Skip(n))
        ' Each form with its status' colour: C green, A blue, none gray.
        Assert.Equal({"Pre-repair check " & COLOR_FORMS_GREEN.ToArgb, "Paint sheet " & COLOR_FORMS_GRAY.ToArgb, "Spray record " & COLOR_FORMS_BLUE.ToArgb},
                     items.Select(Function(i) i.Text & " " & CType(i.Image, Drawing.Bitmap).GetPixel(15, 15).ToArgb).ToArray)
    End Sub

    <Fact>
    Public Sub UpdateCheckWithANewerVersionShowsUpdateAvailable()
        mSystem.WriteReg("LastUpdateCheck", Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss"), "Software\BririFen 2", RegistryRootTypes.HKCU)
        mGlobal.AutoUpdates = True : mEvents.SoftwareUpdateThread = Nothing
        Try
            WithService(New Dictionary(Of String, String) From {{"version.txt", (mGlobal.AppVersion + 1) & "|" & mGlobal.DBMVersion & vbLf}},
                        Sub() Fx.WithBoxesClosed(Function()
                                                     ' The check fMain's Shown starts, then the next login.
                                                     GetType(fMain).GetMethod("StartUpdateCheck", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, Nothing)
                                                     While mEvents.SoftwareUpdateThread.IsAlive
                                                         Application.DoEvents()
                                                     End While
                                                     Main.Login("admin", "admin123")
                                                     Return 0
                                                 End Function))
            Assert.True(Main.UpdateAvailableMenuItem.Visible)
        Finally
            mEvents.UpdateAvailable = False
            mSystem.WriteReg("LastUpdateCheck", Now.ToString("yyyy-MM-dd HH:mm:ss"), "Software\BririFen 2", RegistryRootTypes.HKCU)
        End Try
    End Sub

    <Fact>
    Public Sub TranslationDownloadFillsTheTranslationTable()
        mGlobal.Language = "Thai"
        Try
            ' As fSplash's load starts the translation, with the language Settings saved.
            WithService(New Dictionary(Of String, String) From {{"translation-Thai.txt", "Save" & vbTab & "บันทึก" & vbLf & "Close" & vbTab & vbLf & "Job" & vbTab & "งาน" & vbLf}},
                        Sub() Fx.WithBoxesClosed(Function()
                                                     mTranslate.InitTranslation()
                                                     Return 0
                                                 End Function))
            Assert.Equal({"Job|งาน", "Save|บันทึก"}, DBM.OpenTable("*", "Translation", "", "English").Rows.Cast(Of DataRow).Select(Function(r) r("English") & "|" & r("Translation")).ToArray)
            Assert.Equal("บันทึก", mTranslate.Translate("Save"))
        Finally
            mGlobal.Language = "English" : mTranslate.InitTranslation()
        End Try
    End Sub
End Class
