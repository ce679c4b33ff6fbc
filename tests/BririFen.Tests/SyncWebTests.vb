Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' stubs/EstimatingService started once for the class, as the README starts it, on a free port with a
''' folder of three quotes of company 77: 7101 and 7102 modified in the last days, 7103 closed and
''' modified weeks ago (left out by date, or by its status where a module looks further back).
''' </summary>
Public Class EstimatingServer
    Implements IDisposable

    ''' <summary>
    ''' The "N" format gives 32 hex digits with no dashes, so each run gets a fresh temporary
    ''' folder.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "bririfen-quotes-" & Guid.NewGuid.ToString("N"))
    Public ReadOnly Url As String
    Private ReadOnly oProcess As Process

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' D(n) is the timestamp n days from now, and fractional days give hours: -1.2 is 28.8
        ' hours back and -1.1 is 26.4. The two notes of 7101 therefore sort with "Customer wants…"
        ' first.
        Dim D = Function(n As Double) Now.AddDays(n).ToString("yyyy-MM-dd HH:mm:ss")
        ' The one login the services check. The same string serves as the configured path for the
        ' module that logs in that way.
        File.WriteAllText(Path.Combine(Folder, "logins.txt"), "77|anna|secret" & vbLf)
        ' Each figure is quantity times price: "0 RI 2 100" gives RI=200. With RR 120, REF 300 and
        ' PARTS 150 the job total is 120+200+300+150 = 770, and PARTS alone gives the parts total
        ' of 150.
        File.WriteAllLines(Path.Combine(Folder, "7101.quote"), {"Company = 77", "EstNum = 7101", "JobNum = J7101", "Status = open", "Modified = " & D(-1),
            "DateIn = " & D(-1).Substring(0, 10), "FirstName = Ann", "LastName = Smith", "Address1 = 4 Hill St", "Suburb = Riverton", "Mobile = 0400 111 222",
            "Insurer = Shield Insurance", "ClaimNo = CL-55", "Make = Toyota", "Model = Corolla", "Year = 2019", "Rego = ABC123", "Estimator = Ben",
            "Item = 0 RR 1 120", "Item = 0 RI 2 100", "Item = 0 REF 1 300", "Item = 0 PARTS 1 150",
            "Note = " & D(-1.2) & " | Printed | Customer wants the car by Friday", "Note = " & D(-1.1) & " | Internal | Check the rear sensor", "Image = front.jpg"})
        ' With Authorised = 1, items 0 and 1 count and item 2 does not: 50 + 80 = 130 is the total
        ' the tests expect.
        File.WriteAllLines(Path.Combine(Folder, "7102.quote"), {"Company = 77", "EstNum = 7102", "Status = open", "Modified = " & D(-2), "FirstName = Bob",
            "LastName = Jones", "Make = Mazda", "Rego = XYZ789", "Authorised = 1", "Item = 0 RR 1 50", "Item = 1 REF 1 80", "Item = 2 MEC 1 500"})
        ' Modified 20 days back, before the LastSync that SetSync sets three days back, and closed
        ' as well.
        File.WriteAllLines(Path.Combine(Folder, "7103.quote"), {"Company = 77", "EstNum = 7103", "Status = closed", "Modified = " & D(-20), "FirstName = Cy",
            "Make = Ford", "Rego = OLD1", "Item = 0 RR 1 10"})
        ' A blank 64×48 JPEG is the image file the quote's "Image = front.jpg" line names.
        Using bmp As New Drawing.Bitmap(64, 48)
            bmp.Save(Path.Combine(Folder, "front.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using

        ' Port 0 lets the system pick a free port. The listener is stopped at once so the service
        ' can bind that port.
        Dim oFree As New TcpListener(IPAddress.Loopback, 0)
        oFree.Start()
        Dim iPort As Integer = CType(oFree.LocalEndpoint, IPEndPoint).Port
        oFree.Stop()
        ' The service executable is looked for beside the test assembly and run under mono, with
        ' the port and quote folder as arguments.
        Dim sExe As String = Path.Combine(Path.GetDirectoryName(GetType(EstimatingServer).Assembly.Location), "EstimatingService.exe")
        oProcess = Process.Start(New ProcessStartInfo("mono", """" & sExe & """ " & iPort & " """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' It writes one line once it listens, then its log of calls on standard error (dropped here).
        oProcess.StandardOutput.ReadLine()
        ' Standard error is read asynchronously and discarded, so a full pipe cannot stall the
        ' service's logging.
        oProcess.BeginErrorReadLine()
        Url = "http://localhost:" & iPort & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The service is ended and waited for before the folder is deleted, so none of its files
        ' are still in use.
        oProcess.Kill()
        oProcess.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>Synchronise → Active Jobs with each web-service module pointed at the stand-in.</summary>
<Collection("Program")>
Public Class SyncWebTests
    Implements IClassFixture(Of EstimatingServer), IDisposable

    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Server As EstimatingServer
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture, ByVal server As EstimatingServer)
        Fx = fixture
        Me.Server = server
        Main = Fx.LogIn()
        ' Seven codes are added only when missing, so figure rows of every code the quotes use can
        ' link to a task.
        For Each sCode As String In {"RR", "RI", "REF", "MEC", "MISC", "SUBLET", "DC"}
            If DBM.RecordCount("Tasks", "Code='" & sCode & "'") = 0 Then DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", sCode}, {"Label", sCode}}, False, True)
        Next
    End Sub

    ''' <summary>No estimating system is left set for the other tests.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Unlike SetSync, this does not refresh the main window's menu.
        DBM("QuotingSoftware") = "" : DBM("SyncPath") = "" : DBM("SyncParameter1") = ""
        WithBoxes(Sub() mGlobal.SetSyncVariables())
    End Sub

    ''' <summary>The Config rows as fSettings' OK writes them, the sync variables it then sets, and the
    ''' menu as fMain sets it after the Settings dialog. The last sync is three days back.</summary>
    Private Sub SetSync(ByVal sSoftware As String, ByVal sPath As String, ByVal sParameter1 As String, Optional ByVal sImagePath As String = "")
        DBM("QuotingSoftware") = sSoftware
        DBM("SyncPath") = sPath
        DBM("ImagePath") = sImagePath
        DBM("SyncParameter1") = sParameter1
        ' LastSync three days back puts 7101 (one day) and 7102 (two days) after it and 7103
        ' (twenty days) before it.
        DBM("LastSync") = Now.AddDays(-3).ToString("yyyy-MM-dd HH:mm:ss")
        WithBoxes(Sub() mGlobal.SetSyncVariables())
        Main.UpdateSyncInterval()
    End Sub

    ''' <summary>Synchronise → Active Jobs.</summary>
    Private Function Synchronise() As List(Of String)
        ' PerformClick is passed as the Action, so the whole sync runs inside WithBoxes' timer.
        Return WithBoxes(AddressOf Main.SyncOpenJobsMenuItem.PerformClick)
    End Function

    ''' <summary>Runs work while a timer closes the boxes it shows (their texts are returned, with
    ''' fSync's own) and, once a sync has run, clicks fSync's Close.</summary>
    Private Function WithBoxes(ByVal work As Action) As List(Of String)
        Dim lTexts As New List(Of String)
        ' The timer ticks on the UI thread, so it runs while work sits in fSync's or a box's modal
        ' loop.
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     Dim fs As fSync = TryCast(f, fSync)
                                     If fs IsNot Nothing Then
                                         ' fSync is closed only once the jobs row shows a status
                                         ' image and no sync is in progress, so it is never closed
                                         ' mid-run.
                                         If fs.picStatusJobs.Image IsNot Nothing AndAlso Not mGlobal.SyncInProgress Then
                                             lTexts.Add(ProgramFixture.Texts(fs))
                                             fs.butClose.PerformClick()
                                         End If
                                     ElseIf f.Modal Then
                                         ' Any other modal form counts as a message box: its text
                                         ' is kept, then it is closed so work can continue.
                                         lTexts.Add(BoxText(f))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            work()
        Finally
            tmr.Stop()
        End Try
        Return lTexts
    End Function

    ''' <summary>A box's title and text (Mono's message box draws its text, held in msgbox_text).</summary>
    Private Shared Function BoxText(ByVal f As Form) As String
        ' When the field is missing, as on other modal forms, the fixture's Texts reads the form's
        ' controls instead.
        Dim fi As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return f.Text & ": " & If(fi Is Nothing, ProgramFixture.Texts(f), CStr(fi.GetValue(f)))
    End Function

    ''' <summary>The estimate numbers of the jobs a module imported.</summary>
    Private Function Imported(ByVal sOrigin As String) As String
        ' Ordered by EstNum, so two imports give "7101,7102" and none gives an empty string.
        Return String.Join(",", DBM.OpenTable("EstNum", "Jobs", "OriginEMS='" & sOrigin & "'", "EstNum").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Function

    ''' <summary>"Name=value; ..." of the imported job.</summary>
    Private Function JobFields(ByVal sOrigin As String, ByVal sEstNum As String, ByVal ParamArray sNames() As String) As String
        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "OriginEMS='" & sOrigin & "' AND EstNum='" & sEstNum & "'", ""))
        ' Dates become yyyy-MM-dd so DateIn can be compared with the date alone. Other values use
        ' ToString.
        Return String.Join("; ", sNames.Select(Function(s) s & "=" & If(TypeOf r(s) Is Date, CDate(r(s)).ToString("yyyy-MM-dd"), r(s).ToString())))
    End Function

    ''' <summary>"Code=amount ..." of the job's figures, by task code.</summary>
    Private Function Figures(ByVal sOrigin As String, ByVal sEstNum As String) As String
        Return String.Join(" ", DBM.OpenTable("T.TaskCode,T.Amount", "TaskValues [T] INNER JOIN Jobs [J] ON T.JobID=J.ID", "J.OriginEMS='" & sOrigin & "' AND J.EstNum='" & sEstNum & "'", "T.TaskCode").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & r(1)))
    End Function

    ''' <summary>The details of the job's notes, oldest first.</summary>
    Private Function NotesOf(ByVal sOrigin As String, ByVal sEstNum As String) As String
        ' Ordered by N.Created, so 7101's notes, made 28.8 and 26.4 hours back, come in that
        ' order.
        Return String.Join(" | ", DBM.OpenTable("N.Details", "Notes [N] INNER JOIN Jobs [J] ON N.JobID=J.ID", "J.OriginEMS='" & sOrigin & "' AND J.EstNum='" & sEstNum & "'", "N.Created").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Function

    <Fact>
    Public Sub UniqRefusesAWrongPasswordThenImportsJobsPrintedNotesFiguresAndImages()
        Dim sImages As String = Path.Combine(Server.Folder, "uniq-images")
        Directory.CreateDirectory(sImages)
        ' The second part of the path is the password, wrong here. The image folder is the fourth
        ' argument.
        SetSync("UNIQ", "77|wrong|" & Server.Url & "uniq", "50|80", sImages)
        Dim lTexts As List(Of String) = Synchronise()
        ' The refusal comes back as a box naming GetSyncData, and no job is imported.
        Assert.Contains(lTexts, Function(s) s.Contains("GetSyncData") AndAlso s.Contains("The company login or password is not valid"))
        Assert.Equal("", Imported("UNQ"))

        SetSync("UNIQ", "77|secret|" & Server.Url & "uniq", "50|80", sImages)
        ' One figure row a task code of each quote: 7101's three and 7102's two.
        Assert.Contains(Synchronise(), Function(s) s.Contains("Figures  (0 updated, 5 inserted)"))
        Assert.Equal("7101,7102", Imported("UNQ"))
        ' PARTS gives PartsTotal=150 and counts in the 770 total, but has no figure row below,
        ' since only task codes get one.
        Assert.Equal("JobNum=7101; Customer=Ann Smith; City=Riverton; Mobile=0400 111 222; Insurer=Shield Insurance; ClaimNum=CL-55; Vehicle=Toyota; Model=Corolla; BuildYear=2019; Rego=ABC123; EstimatorName=Ben; Status=O; JobTotal=770; PartsTotal=150",
                     JobFields("UNQ", "7101", "JobNum", "Customer", "City", "Mobile", "Insurer", "ClaimNum", "Vehicle", "Model", "BuildYear", "Rego", "EstimatorName", "Status", "JobTotal", "PartsTotal"))
        ' Only the Printed note is imported by this module, unlike the other web modules, which
        ' take the Internal note as well.
        Assert.Equal("Customer wants the car by Friday", NotesOf("UNQ", "7101"))
        Assert.Equal("REF=300 RI=200 RR=120", Figures("UNQ", "7101"))
        ' The authorised additional counts, the unauthorised one (MEC 500) does not.
        Assert.Equal("REF=80 RR=50", Figures("UNQ", "7102"))
        Assert.Equal("JobTotal=130", JobFields("UNQ", "7102", "JobTotal"))
        ' Images are saved in a subfolder named by the estimate number.
        Assert.True(File.Exists(Path.Combine(sImages, "7101", "front.jpg")))

        ' Then the main window's checker runs its ticks (its timer made quicker) against the database. A box
        ' it shows (a failed query, "de-registered") is noted and thrown out of, or the program would end itself.
        Dim nTicks As Integer = 0
        Dim lBoxes As New List(Of String)
        ' The handler is held in a variable so the very same delegate can be removed in the
        ' Finally.
        Dim oTick As EventHandler = Sub() nTicks += 1
        Dim tmrBoxes As New Timer With {.Interval = 100}
        AddHandler tmrBoxes.Tick, Sub()
                                      Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal)
                                      If f Is Nothing Then Return
                                      ' The box is closed before the throw, and its text is kept
                                      ' in lBoxes, which the assertion after the loop also checks.
                                      lBoxes.Add(BoxText(f))
                                      f.Close()
                                      Throw New Xunit.Sdk.XunitException("The checker's tick " & nTicks + 1 & " showed " & String.Join(" | ", lBoxes))
                                  End Sub
        AddHandler Main.tmrChecker.Tick, oTick
        ' The interval is set back to 5000 in the Finally.
        Main.tmrChecker.Interval = 200
        tmrBoxes.Start()
        Dim sw As Stopwatch = Stopwatch.StartNew
        Try
            ' DoEvents pumps messages so both timers tick on this thread. The loop stops at five
            ' ticks or after 30 seconds, whichever comes first.
            While nTicks < 5 AndAlso sw.Elapsed < TimeSpan.FromSeconds(30)
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        Finally
            tmrBoxes.Stop()
            Main.tmrChecker.Interval = 5000
            RemoveHandler Main.tmrChecker.Tick, oTick
        End Try
        Assert.Empty(lBoxes)
        ' This fails if the 30 seconds ran out before five ticks.
        Assert.Equal(5, nTicks)
        ' The checker's ticks must leave the user logged in.
        Assert.True(mGlobal.LoggedIn)
    End Sub

    <Fact>
    Public Sub AllalioImportsJobsNotesAndFigures()
        ' The company number is part of the service URL here, not of a login string.
        SetSync("ALLALIO", Server.Url & "allalio/77", "180")
        Synchronise()
        Assert.Equal("7101,7102", Imported("ALLALIO"))
        ' DateIn is the date part of 7101's D(-1), one day back.
        Assert.Equal("JobNum=J7101; Customer=Ann Smith; Address1=4 Hill St; Insurer=Shield Insurance; Vehicle=Toyota; Rego=ABC123; EstimatorName=Ben; Status=O; DateIn=" & Now.AddDays(-1).ToString("yyyy-MM-dd") & "; JobTotal=770; PartsTotal=150",
                     JobFields("ALLALIO", "7101", "JobNum", "Customer", "Address1", "Insurer", "Vehicle", "Rego", "EstimatorName", "Status", "DateIn", "JobTotal", "PartsTotal"))
        ' Both the Printed and the Internal note are imported, oldest first.
        Assert.Equal("Customer wants the car by Friday | Check the rear sensor", NotesOf("ALLALIO", "7101"))
        Assert.Equal("REF=300 RI=200 RR=120", Figures("ALLALIO", "7101"))
        Assert.Equal("REF=80 RR=50", Figures("ALLALIO", "7102"))
    End Sub

    <Fact>
    Public Sub JaldeVikImportsJobsAndTheFiguresOfTheirQuotes()
        Global.BririFen.My.MySettings.Default("BririFen_JALDEVIKAPI_Service") = Server.Url & "jaldevik"
        SetSync("JaldeVik", "77|anna|secret", "180", "Internal")
        Synchronise()
        ' This module's jobs carry the origin code CZ.
        Assert.Equal("7101,7102", Imported("CZ"))
        Assert.Equal("JobNum=7101; Customer=Ann Smith; Mobile=0400 111 222; Insurer=Shield Insurance; ClaimNum=CL-55; Vehicle=Toyota; Rego=ABC123; EstimatorName=Ben; Status=O; DateIn=" & Now.AddDays(-1).ToString("yyyy-MM-dd"),
                     JobFields("CZ", "7101", "JobNum", "Customer", "Mobile", "Insurer", "ClaimNum", "Vehicle", "Rego", "EstimatorName", "Status", "DateIn"))
        ' 7101 has one quote, from which the job's totals come too.
        Assert.Equal("REF=300 RI=200 RR=120", Figures("CZ", "7101"))
        Assert.Equal("JobTotal=770; PartsTotal=150", JobFields("CZ", "7101", "JobTotal", "PartsTotal"))
        ' 7102's job carries its quote with the authorised additional (REF 80), not the additional alone.
        Assert.Equal("REF=80 RR=50", Figures("CZ", "7102"))
        ' 7102 has no parts item, so PartsTotal is 0.
        Assert.Equal("JobTotal=130; PartsTotal=0", JobFields("CZ", "7102", "JobTotal", "PartsTotal"))
    End Sub

    <Fact>
    Public Sub PanelQuoteImportsJobsNotesFiguresAndImages()
        Dim sImages As String = Path.Combine(Server.Folder, "pq-images")
        Directory.CreateDirectory(sImages)
        ' Here the service URL goes in SyncParameter1 and the login string in SyncPath.
        SetSync("PanelQuote", "77|secret", Server.Url & "panelquote", sImages)
        Synchronise()
        Assert.Equal("7101,7102", Imported("PQ"))
        Assert.Equal("JobNum=7101; Customer=Ann Smith; Insurer=Shield Insurance; Vehicle=Toyota; Rego=ABC123; EstimatorName=Ben; Status=O; JobTotal=770; PartsTotal=150",
                     JobFields("PQ", "7101", "JobNum", "Customer", "Insurer", "Vehicle", "Rego", "EstimatorName", "Status", "JobTotal", "PartsTotal"))
        Assert.Equal("Customer wants the car by Friday | Check the rear sensor", NotesOf("PQ", "7101"))
        Assert.Equal("REF=300 RI=200 RR=120", Figures("PQ", "7101"))
        Assert.True(File.Exists(Path.Combine(sImages, "7101", "front.jpg")))
    End Sub

    <Fact>
    Public Sub AutolineImportsJobsWithTheirTotals()
        ' The URL is passed with its {CompanyID} placeholder as written.
        SetSync("Autoline", "77|secret", Server.Url & "autoline/{CompanyID}/", "Internal")
        Synchronise()
        Assert.Equal("7101,7102", Imported("AL"))
        ' Unlike the other web modules, City and Model are checked here alongside the address
        ' fields.
        Assert.Equal("JobNum=J7101; Customer=Ann Smith; Address1=4 Hill St; City=Riverton; Mobile=0400 111 222; Vehicle=Toyota; Model=Corolla; Rego=ABC123; Status=O; DateIn=" & Now.AddDays(-1).ToString("yyyy-MM-dd") & "; JobTotal=770; PartsTotal=150",
                     JobFields("AL", "7101", "JobNum", "Customer", "Address1", "City", "Mobile", "Vehicle", "Model", "Rego", "Status", "DateIn", "JobTotal", "PartsTotal"))
    End Sub

End Class
