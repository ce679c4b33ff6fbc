Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' The program as fSplash starts it, once for all tests: a folder holding sql.xml and a new
''' database made from src/Database/schema.sql with the README's command, then mGlobal.SetVariables,
''' OpenConnection, which upgrades the database to 2.65 and then stops on the licence details
''' that a new database lacks. Tests that need the main window begin behind the check (LogIn).
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "bririfen-test-" & Guid.NewGuid.ToString("N"))
    Public ReadOnly OpenResult As String
    ''' <summary>Texts of the message boxes the start showed (closed by the fixture).</summary>
    Public ReadOnly Boxes As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "Data"))
        ' No sound card here: ALSA's default device is a null one, or Mono never ends a box's sound and
        ' each keeps a CPU and a pool thread busy for good (the web clients' replies wait for one).
        File.WriteAllText(Path.Combine(Folder, "asound.conf"), "pcm.!default { type null }" & vbLf)
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", Path.Combine(Folder, "asound.conf"))
        MakeDatabase(Path.Combine(Folder, "Data", "BririFen.db"))
        WriteSettings(Path.Combine(Folder, "Data"))

        ' As fSplash_Load sets them.
        Dim v As Version = GetType(cDatabase).Assembly.GetName().Version
        mGlobal.AppVersion = CDec(v.Major & "." & v.Minor.ToString.PadLeft(2, "0"c) & If(v.Build > 0, v.Build.ToString, ""))
        mGlobal.AppPath = Folder & Path.DirectorySeparatorChar
        mGlobal.KillFile = mGlobal.AppPath & "kill"
        Using g As Drawing.Graphics = Drawing.Graphics.FromHwnd(IntPtr.Zero)
            mGlobal.DPIScale = g.DpiX / 96
        End Using

        OpenResult = WithBoxesClosed(Function()
                                         Dim sError As String = mGlobal.SetVariables()
                                         If sError = "" Then sError = mGlobal.OpenConnection(False)
                                         Return sError
                                     End Function)
    End Sub

    ''' <summary>sqlite3 file &lt; src/Database/schema.sql</summary>
    Public Shared Sub MakeDatabase(ByVal sFile As String)
        Dim psi As New ProcessStartInfo("sqlite3", """" & sFile & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            p.StandardInput.Write(File.ReadAllText(Path.Combine(RepoRoot(), "src", "Database", "schema.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>sql.xml beside the program, as fSQLSettings writes it.</summary>
    Public Sub WriteSettings(ByVal sAddress As String)
        File.WriteAllText(Path.Combine(Folder, "sql.xml"), "<SQLSERVER><Client>SQLOLEDB</Client><Address>" & sAddress & "</Address><Database>BririFen</Database></SQLSERVER>")
    End Sub

    ''' <summary>Runs work while a timer closes the modal boxes it shows (with the button sAnswer where a box has it), and notes their texts.</summary>
    Public Function WithBoxesClosed(Of T)(ByVal work As Func(Of T), Optional ByVal sAnswer As String = "") As T
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If f.Modal Then
                                            Boxes.Add(f.Text & ": " & Texts(f))
                                            Dim btn As Button = If(sAnswer = "", Nothing, TryCast(Find(f, "btn" & sAnswer), Button))
                                            If btn IsNot Nothing Then btn.PerformClick() Else f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            Return work()
        Finally
            closer.Stop()
        End Try
    End Function

    ''' <summary>
    ''' Behind the licence check: the test sets what a passed check leaves (the client's Config rows,
    ''' which fill Client's fields), the start goes on as fSplash's load timer does, the main window is
    ''' shown as fSplash.GoFinish shows it and admin logs in.
    ''' </summary>
    Public Function LogIn() As fMain
        Dim main As fMain = Global.BririFen.My.MyProject.Forms.fMain
        If mGlobal.LoggedIn Then Return main
        ' The Config rows that GetSubscriptionDetails writes when the licence server accepts a key.
        Dim db As cDatabase = mGlobal.DBM
        db("ClientCode") = "TEST" : db("SubscriptionKey") = "TEST-KEY" : db("ClientName") = "Test Workshop" : db("ClientBN") = "1" : db("ClientCountry") = "AU"
        db("ClientWorkstations") = mGlobal.Encrypt("5", "KEY_PREFIX_PLACEHOLDER" & "TEST") : db("Features") = mGlobal.Encrypt("{}", "KEY_PREFIX_PLACEHOLDER" & "TEST")
        ' The load runs again, as after the splash's Options; the update check is taken as done today.
        Assert.Equal("", mGlobal.SetVariables())
        Assert.Equal("", mGlobal.OpenConnection(False))
        mGlobal.SetVariablesAfterConnection()
        mGlobal.AppLoaded = True
        mSystem.WriteReg("LastUpdateCheck", Now.ToString("yyyy-MM-dd HH:mm:ss"), "Software\BririFen 2", RegistryRootTypes.HKCU)
        ' Here the outside services can't be reached, and the boxes that tell of it are closed.
        Return WithBoxesClosed(Function()
                                   main.Show()
                                   main.Login("admin", "admin123")
                                   Application.DoEvents()
                                   Return main
                               End Function)
    End Function

    ''' <summary>fMain's login as the user gives it, its boxes closed.</summary>
    Public Sub LogInAs(ByVal sUser As String, ByVal sPassword As String)
        WithBoxesClosed(Function()
                            Global.BririFen.My.MyProject.Forms.fMain.Login(sUser, sPassword)
                            Return 0
                        End Function)
    End Sub

    ''' <summary>A plannable employee and a job's task of dHours on the first day of the board opened from fMain.</summary>
    Public Function BoardWithTask(ByVal sJobNum As String, ByVal dHours As Decimal, ByRef lEmp As Long, ByRef lBoardID As Long) As fBoard
        Dim main As fMain = LogIn()
        Dim lDept As Long = DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", sJobNum & " Dept"}, {"LabourRate", "80"}}, False, True)
        Dim dEmp As New Dictionary(Of String, String) From {{"Label", sJobNum & " Tech"}, {"DeptID", lDept}, {"IsPlannable", "1"}, {"Weighting", "1"}}
        For Each sDay As String In {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
            dEmp(sDay & "Hrs") = "8"
        Next
        lEmp = DBM.UpdateRSRow("ID=0", "Employees", dEmp, False, True)
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", sJobNum}, {"Vehicle", "Mazda"}, {"EstNum", ""}, {"OriginEMS", ""}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", sJobNum}, {"Label", sJobNum & " Paint"}, {"DeptID", lDept}}, False, True)
        Dim lSubTask As Long = DBM.UpdateRSRow("ID=0", "SubTasks", New Dictionary(Of String, String) From {{"TaskID", lTask}, {"Label", "Spray"}, {"Color", "#E08030"}}, False, True)
        Dim board As fBoard = WithBoxesClosed(Function()
                                                  If Application.OpenForms("fBoard") IsNot Nothing Then Application.OpenForms("fBoard").Close()
                                                  main.butBoard.PerformClick()
                                                  Return Global.BririFen.My.MyProject.Forms.fBoard
                                              End Function)
        Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, lTask, lSubTask, lJob, dHours, dHours, 0, False, sJobNum, "Spray", Drawing.Color.Orange, False)
        te.ParentID = lEmp : te.DayDate = board.Board.RowByID(lEmp).Column(1).DayDate
        Dim lID As Long = WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, 0D))
        lBoardID = lID
        WithBoxesClosed(Function()
                            board.butRefresh.PerformClick()
                            Return 0
                        End Function)
        Return board
    End Function

    ''' <summary>Starts stubs/SmsGateway (built beside the tests) on a free port with a new outbox folder and
    ''' the credit given, and points the program's gateway setting at it; sOutbox is its outbox file.</summary>
    Public Function StartGateway(ByVal iCredit As Integer, ByRef sOutbox As String) As Process
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start() : Dim iPort As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim sFolder As String = IO.Path.Combine(Folder, "sms-" & iPort)
        Dim sExe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ProgramFixture).Assembly.Location), "SmsGateway.exe")
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & sExe & """ " & iPort & " """ & sFolder & """ " & iCredit) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine() ' its first line tells it listens
        Global.BririFen.My.MySettings.Default("SMSGatewayURL") = "http://localhost:" & iPort & "/?request=SMS"
        sOutbox = IO.Path.Combine(sFolder, "outbox.txt")
        Return p
    End Function

    Public Shared Sub StopGateway(ByVal p As Process)
        If Not p.HasExited Then p.Kill()
        p.WaitForExit()
        Global.BririFen.My.MySettings.Default.Reload()
    End Sub

    ''' <summary>The texts of a form's controls, nested ones included.</summary>
    Public Shared Function Texts(ByVal c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control).Select(Function(x) (x.Text & " " & Texts(x)).Trim()))
    End Function

    ''' <summary>A control of a form by its name, at any depth; Nothing where there is none.</summary>
    Public Shared Function Find(ByVal c As Control, ByVal sName As String) As Control
        Return c.Controls.Find(sName, True).FirstOrDefault
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mGlobal.DBM.Disconnect()
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function RepoRoot(<CallerFilePath> Optional sourceFile As String = "") As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(sourceFile), "..", ".."))
    End Function
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
