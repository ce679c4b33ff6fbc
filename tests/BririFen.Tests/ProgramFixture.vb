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

    ''' <summary>Runs work while a timer closes the modal boxes it shows, and notes their texts.</summary>
    Public Function WithBoxesClosed(Of T)(ByVal work As Func(Of T)) As T
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If f.Modal Then
                                            Boxes.Add(f.Text & ": " & Texts(f))
                                            f.Close()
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
