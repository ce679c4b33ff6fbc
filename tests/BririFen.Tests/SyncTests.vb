Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' Synchronise from an estimating system as a user does it: Tools → Settings (the Config rows its
''' OK writes), then Synchronise → All Jobs, against small sources made from SyncData: SQLite files
''' where the module reads a Jet .mdb or a linked server's database, XML files for PanelNPaint.
''' </summary>
<Collection("Program")>
Public Class SyncTests
    Implements IDisposable
    Private ReadOnly Fx As ProgramFixture
    ''' <summary>
    ''' The main window the fixture's login returns; its menu items and UpdateSyncInterval are what
    ''' the tests drive.
    ''' </summary>
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
        ' Each task code the sources' figures use is added only when missing, so rows joined
        ' through Tasks resolve to these codes. A second test class in the collection will then
        ' find the codes already there.
        For Each sCode In {"RR", "RI", "REF", "MEC"}
            If DBM.RecordCount("Tasks", "Code='" & sCode & "'") = 0 Then DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", sCode}, {"Label", sCode}}, False, True)
        Next
    End Sub

    ''' <summary>No estimating system is left set for the other tests.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing goes through Configure, so the sync variables and the main window's refresh
        ' stay in step with the empty rows.
        Configure("", "")
    End Sub

    ''' <summary>
    ''' CallerFilePath is filled at compile time with this source file's path, so SyncData is found
    ''' beside the test sources, not beside the build output.
    ''' </summary>
    Private Shared Function DataFile(ByVal sName As String, <CallerFilePath> Optional sourceFile As String = "") As String
        Return Path.Combine(Path.GetDirectoryName(sourceFile), "SyncData", sName)
    End Function

    ''' <summary>The sources of a SyncData script: each "-- name" line begins the SQLite file of that name in sFolder.</summary>
    Private Shared Sub MakeSources(ByVal sScript As String, ByVal sFolder As String)
        Directory.CreateDirectory(sFolder)
        ' Each part's first line is the database file name and the rest is its SQL. For example,
        ' "-- a.db" followed by "CREATE TABLE t(x);" yields a part whose text before the first
        ' line feed is "a.db". A script must therefore use "-- " only as these markers.
        For Each sPart In File.ReadAllText(DataFile(sScript)).Split({"-- "}, StringSplitOptions.RemoveEmptyEntries)
            ' The split is at the line feed, so a CRLF script leaves a carriage return on the
            ' name, which Trim removes.
            Dim nl As Integer = sPart.IndexOf(vbLf)
            ' The file path is quoted so folders with spaces work, and sqlite3 must be found on
            ' the PATH. The SQL itself goes through standard input, so no script file is written.
            Dim psi As New ProcessStartInfo("sqlite3", """" & Path.Combine(sFolder, sPart.Substring(0, nl).Trim) & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
            Using p As Process = Process.Start(psi)
                p.StandardInput.Write(sPart.Substring(nl + 1))
                ' Closing standard input gives sqlite3 its end of input. Without it, WaitForExit
                ' would wait on a process that is still reading.
                p.StandardInput.Close()
                p.WaitForExit()
            End Using
        Next
    End Sub

    ''' <summary>Tools → Settings → OK: the sync rows it writes, SetSyncVariables as it calls it, and fMain's refresh after it.</summary>
    Private Sub Configure(ByVal sSoftware As String, ByVal sPath As String, Optional ByVal sParameter As String = "")
        ' ImagePath is always cleared, so an image folder set by an earlier test does not carry
        ' over.
        DBM("QuotingSoftware") = sSoftware : DBM("SyncPath") = sPath : DBM("ImagePath") = "" : DBM("SyncParameter1") = sParameter
        Fx.WithBoxesClosed(Function()
                               ' SetSyncVariables can show boxes, such as the linked-server
                               ' message asserted below. They are closed so the call returns, and
                               ' they are still recorded in Fx.Boxes.
                               mGlobal.SetSyncVariables()
                               Return 0
                           End Function)
        Main.UpdateSyncInterval()
    End Sub

    ''' <summary>Synchronise → All Jobs; the boxes shown meanwhile.</summary>
    Private Function Synchronise() As List(Of String)
        ' Only the boxes added after this count are returned. For example, with 3 boxes before the
        ' sync and 5 after, Skip(3) yields the last 2.
        Dim n As Integer = Fx.Boxes.Count
        Fx.WithBoxesClosed(Function()
                               Main.SyncAllJobsMenuItem.PerformClick()
                               Return 0
                           End Function)
        Return Fx.Boxes.Skip(n).ToList
    End Function

    Private Function Job(ByVal sEstNum As String, ByVal sOrigin As String) As DataRow
        ' The tests rely on this returning Nothing when no job matches, as the Assert.Null checks
        ' show.
        Return DBM.SelectFirstRow(DBM.OpenTable("*", "Jobs", "EstNum='" & sEstNum & "' AND OriginEMS='" & sOrigin & "'", ""))
    End Function

    ''' <summary>A job's figures as "task=amount", one per row of TaskValues.</summary>
    Private Function Figures(ByVal oJobID As Object) As String()
        ' The rows are ordered by the task code, so arrays compare alphabetically, for example
        ' {"REF=200", "RI=50", "RR=100"}.
        Return DBM.OpenTable("T.Code,TV.Amount", "TaskValues [TV] INNER JOIN Tasks [T] ON TV.TaskID=T.ID", "TV.JobID=" & oJobID, "T.Code").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & "=" & r(1))).ToArray
    End Function

    <Fact>
    Public Sub AutoQuoteImportsFromItsJetFiles()
        Dim sFolder As String = Path.Combine(Fx.Folder, "AutoQuote") & Path.DirectorySeparatorChar
        ' The AutoQuote.sql script builds the SQLite files standing where the module reads its Jet
        ' files.
        MakeSources("AutoQuote.sql", sFolder)
        Configure("AutoQuote", sFolder, "N")
        Dim boxes = Synchronise()
        ' "rror" matches both "Error" and "error" in any box text.
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Dim j As DataRow = Job("7101", "AQ")
        Assert.Equal("Ana Silva", j("Customer")) : Assert.Equal("ana@example.com", j("Email")) : Assert.Equal("0499888777", j("AssessorMobile"))
        Assert.Null(Job("7102", "AQ"))
        Assert.Equal("Parts ordered from dealer", DBM.GetFieldValue("Details", "Notes", "JobID=" & j("ID")))
        Assert.Equal({"REF=200", "RI=50", "RR=100"}, Figures(j("ID")))
        Assert.Equal(550.0, CDbl(Job("7101", "AQ")("JobTotal")))
    End Sub

    <Fact>
    Public Sub CarQuoteImportsThroughItsLinkedServer()
        ' The sources are built in the Data folder, where the linked server's database is looked
        ' for.
        MakeSources("CarQuote.sql", Path.Combine(Fx.Folder, "Data"))
        ' a first server string of too few parts, then the right one: the module takes the second
        Configure("CarQuote", "CQ4", "1,4,8")
        ' The second call replaces the first server string, the one made of seven pipe-separated
        ' parts.
        Configure("CarQuote", "SQLNCLI|localhost|1433|SQLEXPRESS|CQ4|cquser|secret", "1,4,8")
        ' The whole of Fx.Boxes is searched, because this box comes from SetSyncVariables inside
        ' Configure, not from Synchronise.
        Assert.Contains(Fx.Boxes, Function(b) b.Contains("Successfully Added Linked Server 'carquote'"))
        Dim boxes = Synchronise()
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Dim j As DataRow = Job("7201", "CQ")
        Assert.Equal("Coastal Insurance", j("Insurer")) : Assert.Equal("Raj Patel", j("EstimatorName")) : Assert.Equal("0600", j("AssessorPhone"))
        Assert.Null(Job("7202", "CQ"))
        Assert.Equal("Waiting on insurer approval", DBM.GetFieldValue("Details", "Notes", "JobID=" & j("ID")))
        Assert.Equal({"REF=280", "RI=60", "RR=110"}, Figures(j("ID")))
    End Sub

    <Fact>
    Public Sub PanelNPaintImportsNotesAndEachFigureOnItsOwnJobAndTask()
        ' DataFile gives the checked-in folder of XML quotes, so this test needs no sources built.
        Configure("PanelNPaint", DataFile("PanelNPaint"))
        Dim boxes = Synchronise()
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Dim j1 As DataRow = Job("7301", "PNP"), j2 As DataRow = Job("7302", "PNP")
        Assert.True(CBool(j1("LoanCar"))) : Assert.False(CBool(j2("LoanCar")))
        Assert.Equal("Customer will drop keys early", DBM.GetFieldValue("Details", "Notes", "JobID=" & j1("ID")))
        ' 7301 has two R&R lines: one RR figure is kept
        Assert.Equal({"REF", "RR"}, Figures(j1("ID")).Select(Function(x) x.Split("="c)(0)).ToArray)
        ' Only the codes are pinned for 7301 in the line above. Here the REF amount is checked,
        ' while the amount of the kept RR figure is left open.
        Assert.Contains("REF=300", Figures(j1("ID")))
        Assert.Equal({"MEC=40", "RI=50"}, Figures(j2("ID")))
        ' 7302 has no notes and 7303 no item lines
        Assert.Equal("Quote started, no lines yet", DBM.GetFieldValue("Details", "Notes", "JobID=" & Job("7303", "PNP")("ID")))
    End Sub

    <Fact>
    Public Sub PanelNPaintSkipsAQuoteFileWithoutItsDetailAndImportsTheOthers()
        ' A folder of its own, so the sync sees only the two files written here.
        Dim sFolder As String = Path.Combine(Fx.Folder, "PanelNPaintPartial")
        Directory.CreateDirectory(sFolder)
        File.WriteAllText(Path.Combine(sFolder, "7311.xml"), "<Quote><QuoteDetail><EstNum>7311</EstNum><JobNum>7311</JobNum><Status>O</Status><Customer>Tama Rewi</Customer></QuoteDetail>" &
                          "<QuoteItemsDetail><TaskCode>REF</TaskCode><Amount>150</Amount></QuoteItemsDetail></Quote>")
        ' a file the estimating system left half written: item lines but no detail
        File.WriteAllText(Path.Combine(sFolder, "7312.xml"), "<Quote><QuoteItemsDetail><TaskCode>REF</TaskCode><Amount>90</Amount></QuoteItemsDetail></Quote>")
        ' The half-written file must give neither an error box nor a job, while 7311 still comes
        ' in with its one figure.
        Configure("PanelNPaint", sFolder)
        Dim boxes = Synchronise()
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Dim j As DataRow = Job("7311", "PNP")
        Assert.Equal("Tama Rewi", j("Customer"))
        Assert.Equal({"REF=150"}, Figures(j("ID")))
    End Sub

    <Fact>
    Public Sub PanelNPaintTakesAnEditedNoteWhoseNewTextHoldsAPercentSign()
        Dim sFolder As String = Path.Combine(Fx.Folder, "PanelNPaintEdited")
        Directory.CreateDirectory(sFolder)
        ' {0} is filled by String.Format. The note's Created value is the same in both writes, so
        ' the second sync meets the same note with only its text changed.
        Dim sQuote As String = "<Quote><QuoteDetail><EstNum>7321</EstNum><JobNum>7321</JobNum><Status>O</Status><Customer>Lee Wong</Customer></QuoteDetail>" &
                               "<QuoteNotesDetail><EstNum>7321</EstNum><Created>2024-05-07 10:00:00</Created><Details>{0}</Details></QuoteNotesDetail></Quote>"
        File.WriteAllText(Path.Combine(sFolder, "7321.xml"), String.Format(sQuote, "Discount 10% pending approval"))
        Configure("PanelNPaint", sFolder)
        Synchronise()
        Dim j As DataRow = Job("7321", "PNP")
        Assert.Equal("Discount 10% pending approval", DBM.GetFieldValue("Details", "Notes", "JobID=" & j("ID")))
        ' the estimator shortens the note in the estimating system
        File.WriteAllText(Path.Combine(sFolder, "7321.xml"), String.Format(sQuote, "Discount 10%"))
        Dim boxes = Synchronise()
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Assert.Equal("Discount 10%", DBM.GetFieldValue("Details", "Notes", "JobID=" & j("ID")))
    End Sub

    <Fact>
    Public Sub SyncWithAnUnusablePathReturnsAndImportsNothing()
        ' An empty folder path: the sync must return without adding any job.
        Configure("PanelNPaint", "")
        Dim nJobs As Integer = DBM.RecordCount("Jobs")
        Synchronise()
        Assert.Equal(nJobs, DBM.RecordCount("Jobs"))
        ' The automatic sync (fMain's tmrSync) with a usable folder that holds no quotes: fSync's
        ' countdown closes it and StartSync returns; only other boxes are closed here.
        Configure("PanelNPaint", Path.Combine(Fx.Folder, "Data"))
        ' A Windows Forms timer ticks on the UI thread, so it runs inside the modal loops
        ' StartSync enters. Every 200 ms it closes each modal form except fSync, which is left to
        ' close on its own countdown.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' ToList copies the open forms first, so closing one does not
                                    ' change the collection being enumerated.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not TypeOf x Is fSync).ToList
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Global.BririFen.My.MyProject.Forms.fSync.StartSync(Main, True, True)
        Finally
            closer.Stop()
        End Try
        ' After StartSync returns, no fSync may still be open.
        Assert.False(Application.OpenForms.OfType(Of fSync).Any)
    End Sub

    <Fact>
    Public Sub AudatexCccMitchellImportFromPp2EmsAfterTheConverter()
        MakeSources("Ems.sql", Path.Combine(Fx.Folder, "Data"))
        ' The program's folder as its build leaves it: the EMS converter beside the program.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ems.exe"), Path.Combine(Fx.Folder, "ems.exe"), True)
        ' An empty path: the module reads the pp2_ems source built above.
        Configure("Audatex, CCC, Mitchell", "")
        Dim boxes = Synchronise()
        Assert.DoesNotContain(boxes, Function(b) b.Contains("rror"))
        Dim j As DataRow = Job("7401", "ADX")
        ' One source gives jobs of three origins, ADX, CCC and MIT, one job each.
        Assert.Equal("Eva Novak", j("Customer")) : Assert.Equal(15.0, CDbl(j("MiscTotal"))) : Assert.Equal("O", j("Status"))
        Assert.Equal({"REF=200", "RR=100"}, Figures(j("ID")))
        Assert.Equal({"MEC=40"}, Figures(Job("7402", "CCC")("ID")))
        Assert.Equal({"REF=90"}, Figures(Job("7403", "MIT")("ID")))
    End Sub

    <Fact>
    Public Sub ClearEmsDatabaseEmptiesPp2EmsAndKeepsTheProgramsJobs()
        ' the EMS import test may have made pp2_ems already (its sync leaves its rows)
        If Not File.Exists(Path.Combine(Fx.Folder, "Data", "pp2_ems.db")) Then MakeSources("Ems.sql", Path.Combine(Fx.Folder, "Data"))
        ' The returned ID links the hand-entered note below to this job.
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "7501"}, {"Customer", "By Hand"}}, False, True)
        DBM.UpdateRSRow("", "Notes", New Dictionary(Of String, String) From {{"JobID", lJob}, {"Details", "Entered by hand"}}, True, True)
        ' The counts are taken after the hand-entered rows and before the clearing, so the assert
        ' after it proves those rows stayed.
        Dim nJobs As Integer = DBM.RecordCount("Jobs"), nNotes As Integer = DBM.RecordCount("Notes")
        Configure("Audatex, CCC, Mitchell", "")
        ' Tools → Settings → Synchronisation → Clear EMS database, answered Yes
        Dim n As Integer = Fx.Boxes.Count
        ' The form's default instance, the one the program itself would show.
        Dim f As fSettings = Global.BririFen.My.MyProject.Forms.fSettings
        f.Show()
        f.TabsSetup.SelectedTab = f.tabSync
        ' The link is expected to be shown once EMS software is configured.
        Assert.True(f.lnkFlushEMS.Visible)
        ' LinkLabel has no PerformClick and OnLinkClicked is protected, so reflection raises the
        ' click as a user's would.
        Fx.WithBoxesClosed(Function() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lnkFlushEMS, {New LinkLabelLinkClickedEventArgs(f.lnkFlushEMS.Links(0))}), "Yes")
        f.Close()
        ' Three jobs, matching the three the Ems.sql source holds (7401 to 7403).
        Assert.Contains(Fx.Boxes.Skip(n), Function(b) b.Contains("3 jobs deleted"))
        For Each sTable In {"Jobs", "Notes", "TaskValues"}
            ' The three-part names read the pp2_ems database directly, not the program's own
            ' tables.
            Assert.Equal(0, DBM.RecordCount("pp2_ems.dbo." & sTable))
        Next
        Assert.Equal({nJobs, nNotes}, {DBM.RecordCount("Jobs"), DBM.RecordCount("Notes")})
        Assert.Equal("By Hand", DBM.GetFieldValue("Customer", "Jobs", "ID=" & lJob))
    End Sub

End Class
