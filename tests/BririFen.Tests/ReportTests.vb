Imports System.IO

''' <summary>
''' Reports as fMain's Reports button opens them: fReports prints a report into the preview
''' (fPrintPreview), whose viewer prints it to the stand-in printer (the CUPS PDF queue).
''' </summary>
<Collection("Program")>
Public Class ReportTests
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>An employee with today's attendance and, when sJobNum is given, production on that job.</summary>
    Private Shared Sub AddPaidEmployee(ByVal sName As String, Optional ByVal sJobNum As String = "")
        Dim lEmp As Long = DBM.UpdateRSRow("ID=0", "Employees", New Dictionary(Of String, String) From {{"Label", sName}, {"Initials", "RT"}, {"WorkingDays", "Mon,Tue,Wed,Thu,Fri"}, {"HourlyRate", "31.5"}, {"IsPlannable", "1"}}, False, True)
        Dim sToday As String = Today.ToString("yyyy-MM-dd")
        DBM.ExecuteNonQuery("INSERT INTO Attendance (EmployeeID,DateEntry,RosteredHours,RegularHours,PaidHours,PaidAmount,PaidSuper) VALUES (" & lEmp & ",'" & sToday & "',8,8,8,252,25.2)")
        If sJobNum = "" Then Return
        DBM.ExecuteNonQuery("INSERT INTO Jobs (JobNum,Customer,Vehicle) VALUES ('" & sJobNum & "','Report Customer','Mazda')")
        Dim lJob As Long = CLng(DBM.GetFieldValue("ID", "Jobs", "JobNum='" & sJobNum & "'"))
        DBM.ExecuteNonQuery("INSERT INTO Board (JobID,EmployeeID,DateEntry,EntitledHours) VALUES (" & lJob & "," & lEmp & ",'" & sToday & "',1.5)")
    End Sub

    ''' <summary>
    ''' Opens fReports with fMain's Reports button; once it shows, picks today, the report and its
    ''' options as a user ticks them, clicks Print and closes the window. Returns the preview shown.
    ''' </summary>
    Private Function PrintFromReports(ByVal sReport As String, ByVal ParamArray sOptions() As String) As fPrintPreview
        Dim n As Integer = Application.OpenForms.OfType(Of fPrintPreview).Count
        Dim nBoxes As Integer = Fx.Boxes.Count
        Dim actor As New Timer With {.Interval = 200}
        AddHandler actor.Tick, Sub()
                                   Dim f As fReports = Application.OpenForms.OfType(Of fReports).FirstOrDefault
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   actor.Stop()
                                   f.dtDateFrom.Value = Today : f.dtDateTo.Value = Today
                                   DirectCast(ProgramFixture.Find(f, sReport), RadioButton).PerformClick()
                                   For Each sOption As String In sOptions
                                       DirectCast(ProgramFixture.Find(f, sOption), CheckBox).Checked = True
                                   Next
                                   f.butPrint.PerformClick()
                                   f.Close()
                               End Sub
        actor.Start()
        AnsweringBoxes(AddressOf Main.butReports.PerformClick)
        actor.Stop()
        Assert.True(Application.OpenForms.OfType(Of fPrintPreview).Count = n + 1, "No preview; boxes: " & String.Join(" | ", Fx.Boxes.Skip(nBoxes)))
        Return Application.OpenForms.OfType(Of fPrintPreview).Last
    End Function

    ''' <summary>
    ''' Runs work while a timer answers the modal boxes it shows (fReports aside): the print dialog
    ''' with OK, any other closed. Their texts go to Fx.Boxes.
    ''' </summary>
    Private Sub AnsweringBoxes(ByVal work As Action)
        Dim answer As New Timer With {.Interval = 150}
        AddHandler answer.Tick, Sub()
                                    For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not TypeOf f Is fReports).ToList
                                        Fx.Boxes.Add(d.Text & ": " & ProgramFixture.Texts(d))
                                        Dim ok As Button = d.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                                        If d.Text = "Print" AndAlso ok IsNot Nothing Then ok.PerformClick() Else d.Close()
                                    Next
                                End Sub
        answer.Start()
        Try
            work()
        Finally
            answer.Stop()
        End Try
    End Sub

    ''' <summary>The tables the preview shows, by name.</summary>
    Private Shared Function Shown(ByVal preview As fPrintPreview) As Dictionary(Of String, DataTable)
        Return AllControls(preview).OfType(Of DataGridView).Select(Function(g) DirectCast(g.DataSource, DataTable)).ToDictionary(Function(t) t.TableName)
    End Function

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' "Hide pay rates" on the pay slip leaves the rate and pay columns out of the preview; the
    ''' daily attendance with "Show production data" shows the production table, and without the
    ''' hide option its rates.
    ''' </summary>
    <Fact>
    Public Sub PayOptionsHideRatesAndShowProduction()
        AddPaidEmployee("Rates Tester", "R1701")

        Dim preview As fPrintPreview = PrintFromReports("rbPaySlip", "chkOption3")
        Try
            Dim t = Shown(preview)
            Assert.Contains("Rates Tester", t("PayEmpHeaders").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Employee"))))
            Assert.True(t("PayslipAttendance").Columns.Contains("PaidHours"))
            For Each sColumn In {"HourlyRate", "LabourWage", "Labour Cost", "PaidAmount", "PaidSuper"}
                Assert.False(t("PayEmpHeaders").Columns.Contains(sColumn), sColumn)
            Next
            Assert.False(t("PayslipAttendance").Columns.Contains("PaidAmount"))
        Finally
            preview.Close()
        End Try

        preview = PrintFromReports("rbDailyAttendance", "chkOption1")
        Try
            Dim t = Shown(preview)
            Assert.Equal("Daily Attendance", preview.Text)
            Assert.Contains("R1701", t("PayslipProduction").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("JobNum"))))
            Assert.True(t("PayEmpHeaders").Columns.Contains("HourlyRate"))
            Assert.True(t("PayslipAttendance").Columns.Contains("PaidAmount"))
        Finally
            preview.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The preview's Print, answered OK in the print dialog on the default printer, writes the
    ''' report to the PDF queue: a new file in ~/PDF whose text (pdftotext) holds the report, every
    ''' row of it over more than one page, to the last column (AbsentReason) of its wide rows.
    ''' </summary>
    <Fact>
    Public Sub PrintFromThePreviewWritesTheReportToThePdfPrinter()
        AddPaidEmployee("Printed Tester")
        Dim lEmp As Long = CLng(DBM.GetFieldValue("ID", "Employees", "Label='Printed Tester'"))
        For i As Integer = 1 To 60
            DBM.ExecuteNonQuery("INSERT INTO Attendance (EmployeeID,DateEntry,PaidHours,AbsentReason) VALUES (" & lEmp & ",'" & Today.ToString("yyyy-MM-dd") & "',0,'Away" & i.ToString("00") & If(i = 60, " then on leave to the end of the school holidays", "") & "')")
        Next
        Dim sOut As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        Dim oBefore As New HashSet(Of String)(If(Directory.Exists(sOut), Directory.GetFiles(sOut, "*.pdf"), {}))
        Dim nBoxes As Integer = Fx.Boxes.Count

        Dim preview As fPrintPreview = PrintFromReports("rbPaySlip")
        Try
            AnsweringBoxes(Sub() preview.crvViewer.Controls.OfType(Of ToolStrip).Single.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Print").PerformClick())
        Finally
            preview.Close()
        End Try

        ' CUPS hands the job to cups-pdf, which writes the file a little later.
        Dim sText As String = "", sFound As String = ""
        Dim sw As Stopwatch = Stopwatch.StartNew
        While sw.Elapsed < TimeSpan.FromSeconds(60) AndAlso Not sText.Contains("Printed Tester")
            Threading.Thread.Sleep(500)
            If Not Directory.Exists(sOut) Then Continue While
            For Each sFile As String In Directory.GetFiles(sOut, "*.pdf").Where(Function(s) Not oBefore.Contains(s))
                Dim psi As New ProcessStartInfo("pdftotext", "-layout """ & sFile & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False}
                Using p As Process = Process.Start(psi)
                    sText = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                End Using
                sFound = sFile
                If sText.Contains("Printed Tester") Then Exit For
            Next
        End While
        Assert.True(sText.Contains("Printed Tester"), "No new PDF in " & sOut & " holds the report; boxes: " & String.Join(" | ", Fx.Boxes.Skip(nBoxes)))
        Assert.Contains("Pay Slips", sText)
        For i As Integer = 1 To 60
            Assert.Contains("Away" & i.ToString("00"), sText)
        Next
        Assert.Contains("holidays", sText)
        File.Delete(sFound)
    End Sub
End Class
