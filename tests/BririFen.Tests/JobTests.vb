Imports System.IO

''' <summary>
''' The job window (fJob and its details, notes, photos and files tabs) and fMain's job menu: the
''' status report, duplicate job and delete job, each run through the program's own handlers.
''' </summary>
<Collection("Program")>
Public Class JobTests
    ''' <summary>
    ''' Shared by every test in the Program collection, so its database, folder and Boxes list carry
    ''' over from earlier tests. Tests take a count of Boxes before acting and look only at what
    ''' comes after it.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain
    ''' <summary>The file a user picks in the next file dialog, or "" to close it.</summary>
    Private PickFile As String = ""

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test logs in again and works on the fMain
    ''' that Fx.LogIn returns.
    ''' </summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>
    ''' Finds the control by name anywhere under c, and calls PerformClick late-bound through
    ''' Object. This works for any control type that has such a method, not only Button.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control, ByVal sName As String)
        DirectCast(ProgramFixture.Find(c, sName), Object).PerformClick()
    End Sub

    ''' <summary>
    ''' fJob hosts each of its tabs as a form inside panForm. First throws if no form of type T is
    ''' loaded there yet, so callers use this only once AsUser has seen panForm visible.
    ''' </summary>
    Private Shared Function Tab(Of T As Form)(ByVal f As fJob) As T
        Return ProgramFixture.Find(f, "panForm").Controls.OfType(Of T).First
    End Function

    ''' <summary>
    ''' The count comes from the program's own database manager, and sWhere is pasted in as a raw
    ''' SQL condition.
    ''' </summary>
    Private Shared Function Count(ByVal sTable As String, ByVal sWhere As String) As Integer
        Return mGlobal.DBM.RecordCount(sTable, sWhere)
    End Function

    ''' <summary>
    ''' Runs open (which shows the job window) while timers play the user: once the window is up,
    ''' work runs on it and the window is closed; a message box is answered with sAnswer (or closed
    ''' when it has no such button), and a file dialog gets PickFile. Box texts go to Fx.Boxes.
    ''' </summary>
    Private Sub AsUser(ByVal open As Action, Optional ByVal work As Action(Of fJob) = Nothing, Optional ByVal sAnswer As String = "Yes")
        ' started makes work run once, although the timer keeps ticking. failure carries an
        ' exception out of the Tick handler so that it can be rethrown on the caller's stack once
        ' open returns.
        Dim started As Boolean = False
        Dim failure As Exception = Nothing
        ' Windows Forms timers tick on the UI thread through the message loop. They therefore fire
        ' while open is still blocked inside the job window's loop.
        Dim jobTimer As New Timer With {.Interval = 200}
        AddHandler jobTimer.Tick, Sub()
                                      Dim f As fJob = Application.OpenForms.OfType(Of fJob).FirstOrDefault
                                      ' panForm is hidden while a tab is still loading.
                                      If f Is Nothing OrElse started OrElse work Is Nothing OrElse Not ProgramFixture.Find(f, "panForm").Visible Then Return
                                      ' Set before work runs, so a tick raised while work pumps
                                      ' messages (a nested dialog, say) cannot start work a second
                                      ' time.
                                      started = True
                                      Try
                                          work(f)
                                      Catch ex As Exception
                                          failure = ex
                                      End Try
                                      ' Closing the window lets open return; butOk may already
                                      ' have closed and disposed it. When work is Nothing this
                                      ' timer never closes anything, so open must return by
                                      ' itself.
                                      If Not f.IsDisposed Then f.Close()
                                  End Sub
        ' A file dialog is only recorded on the tick that first sees it and is filled on a later
        ' tick, which gives its folder listing at least one 150 ms interval to finish.
        Dim dialogsSeen As New HashSet(Of Form)
        Dim boxTimer As New Timer With {.Interval = 150}
        AddHandler boxTimer.Tick, Sub()
                                      ' ToList copies OpenForms first, because clicking or closing
                                      ' a form inside the loop changes the collection.
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                          ' The job window can itself be modal, so it is skipped
                                          ' here and never answered or closed as a box.
                                          If Not f.Modal OrElse TypeOf f Is fJob Then Continue For
                                          If f.GetType.Name = "DialogForm" AndAlso PickFile <> "" Then
                                              ' Mono's file dialog: the file name box, then Open, once its folder is listed (its
                                              ' listing thread and an Open clicked meanwhile can wait on each other for ever).
                                              If dialogsSeen.Add(f) Then Continue For
                                              ' The file name box is taken to be the first combo
                                              ' box whose text is still empty.
                                              f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = PickFile
                                              f.Controls.OfType(Of Button).First(Function(c) c.Text = "Open").PerformClick()
                                              Continue For
                                          End If
                                          ' Each box is recorded as its title, a colon, then the
                                          ' text of all its lblText labels joined by spaces.
                                          Fx.Boxes.Add(f.Text & ": " & String.Join(" ", f.Controls.Find("lblText", True).Select(Function(x) x.Text)))
                                          ' With the default sAnswer this looks for btnYes. A box
                                          ' without that button, such as an OK-only message, is
                                          ' closed instead.
                                          Dim answer As Button = f.Controls.Find("btn" & sAnswer, True).OfType(Of Button).FirstOrDefault
                                          If answer IsNot Nothing Then answer.PerformClick() Else f.Close()
                                      Next
                                  End Sub
        ' Both timers must be running before open is called, because open does not return until
        ' the window is gone.
        jobTimer.Start() : boxTimer.Start()
        Try
            open()
        Finally
            ' Stopped in Finally so that neither timer goes on answering forms during later tests,
            ' even when open throws.
            jobTimer.Stop() : boxTimer.Stop()
        End Try
        ' The original exception is kept as the inner exception, so the stack trace from the job
        ' window survives.
        If failure IsNot Nothing Then Throw New Exception("In the job window: " & failure.Message, failure)
    End Sub

    ''' <summary>Rows a test starts from, put in as SQL; any box it shows fails the test.</summary>
    Private Sub Insert(ByVal ParamArray sSql() As String)
        ' Only the boxes added after this count are checked, since Fx.Boxes keeps those from
        ' earlier tests.
        Dim n As Integer = Fx.Boxes.Count
        ' ToList forces the lazy Select, so each query actually runs inside WithBoxesClosed.
        ' Without it nothing would execute.
        Fx.WithBoxesClosed(Function() sSql.Select(Function(q) mGlobal.DBM.ExecuteNonQuery(q)).ToList)
        ' An empty expected array means the test fails if any statement raised a box.
        Assert.Equal(Of String)({}, Fx.Boxes.Skip(n))
    End Sub

    ''' <summary>A new job through butJobAdd and fJob's Save &amp; Close, as MainTests adds one; the grid then selects it.</summary>
    Private Function NewJob(ByVal sJobNum As String, Optional ByVal sEstNum As String = "") As Long
        ' The All tab lists the job whatever status it is saved with, so the selection check below
        ' can find it.
        Main.UpdateTabSelection(Main.butTabAll)
        AsUser(AddressOf Main.butJobAdd.PerformClick, Sub(f)
                                                          ' When no estimate number is given, the job number
                                                          ' is used for it as well.
                                                          ProgramFixture.Find(f, "txtJobNum").Text = sJobNum : ProgramFixture.Find(f, "txtEstNum").Text = If(sEstNum = "", sJobNum, sEstNum)
                                                          ProgramFixture.Find(f, "txtCustomer").Text = "Job Test " & sJobNum : ProgramFixture.Find(f, "txtRego").Text = "R" & sJobNum
                                                          ProgramFixture.Find(f, "lstVehicle").Text = "Mazda"
                                                          Click(f, "butOk")
                                                      End Sub)
        ' Looks the ID up by JobNum, which relies on each test using a job number no other test
        ' uses.
        Dim lJob As Long = CLng(mGlobal.DBM.GetFieldValue("ID", "Jobs", "JobNum='" & sJobNum & "'"))
        ' Saving reloads fMain's grid and selects the saved row; later steps act on the selected
        ' job through that selection.
        Assert.Equal(lJob, CLng(Main.grdJobs.SelectedRows(0).Cells("ID").Value))
        Return lJob
    End Function

    <Fact>
    Public Sub EditedDetailsAreSavedToTheJob()
        Dim lJob As Long = NewJob("9201")
        AsUser(AddressOf Main.butJobEdit.PerformClick, Sub(f)
                                                           Dim d As fJobDetails = Tab(Of fJobDetails)(f)
                                                           d.txtCustomer.Text = "Job Test Changed"
                                                           ' Status index 1 is saved as the code "C", as the
                                                           ' assertion below checks.
                                                           d.lstStatus.SelectedIndex = 1
                                                           ' The target date is saved only with its check box
                                                           ' ticked.
                                                           d.chkDateOutTarget.Checked = True
                                                           d.dtpDateOutTarget.Value = New Date(2026, 3, 4)
                                                           d.chkIsAuthorized.Checked = True
                                                           Click(f, "butOk")
                                                       End Sub)
        Dim r As DataRow = mGlobal.DBM.OpenTable("*", "Jobs", "ID=" & lJob).Rows(0)
        Assert.Equal("Job Test Changed", r("Customer"))
        Assert.Equal("C", r("Status"))
        Assert.Equal(New Date(2026, 3, 4), CDate(r("DateOutTarget")).Date)
        ' Setting the target date once on this job leaves the change count at 1.
        Assert.Equal(1, CInt(r("DateOutTargetChangeCount")))
        ' Ticking authorised stamps the date of the save, so this compares against today's date.
        Assert.Equal(Today, CDate(r("DateAuthorized")).Date)
    End Sub

    <Fact>
    Public Sub DaysToCompleteShowsTheTargetHoursInWholeDaysRoundedUp()
        Dim lJob As Long = NewJob("9205")
        ' 640 of labour at 80 an hour is 8 target hours (ratio 1): 2 days at the 4 hours a vehicle of a new database.
        Dim lDept As Long = mGlobal.DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "9205 Dept"}, {"LabourRate", "80"}}, False, True)
        Dim lTask As Long = mGlobal.DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "D9205"}, {"Label", "9205 Panel"}, {"DeptID", lDept}}, False, True)
        ' Ratio 1 keeps the target hours at labour amount divided by rate: 640 / 80 = 8 hours, and
        ' 8 / 4 = 2 days. Nine hours would round up to 3.
        Insert("INSERT INTO SubTasks (TaskID,Label,Color,Ratio) VALUES (" & lTask & ",'Beat','#E08030',1)",
               "INSERT INTO TaskValues (JobID,TaskID,TaskCode,Amount,SyncAmount) VALUES (" & lJob & "," & lTask & ",'D9205',640,640)")
        Dim sDays As String = ""
        AsUser(AddressOf Main.butJobEdit.PerformClick, Sub(f) sDays = Tab(Of fJobDetails)(f).txtDaysToComplete.Text)
        ' Both figures shown in the box come out as 2 for this job.
        Assert.Equal("2  /  2", sDays)
    End Sub

    <Fact>
    Public Sub PayrollFinalisedDateIsNullUntilTickedThenToday()
        ' An active employee with pay type P exists before the job is made and the payroll tab is
        ' opened.
        Insert("INSERT INTO Employees (Label,PayType,IsActive,IsDeleted) VALUES ('Job Payroll','P',1,0)")
        Dim lJob As Long = NewJob("9203")
        ' GetFieldValue gives "" for the still-null column, so the date is null after the add.
        Assert.Equal("", CStr(mGlobal.DBM.GetFieldValue("PayrollFinalisedDate", "Jobs", "ID=" & lJob)))
        AsUser(AddressOf Main.butJobEdit.PerformClick, Sub(f)
                                                           Dim d As fJobDetails = Tab(Of fJobDetails)(f)
                                                           d.tabsMain.SelectedTab = d.TabPayroll
                                                           ' Checks that the tab switch took, so that the
                                                           ' checks below act on the payroll page.
                                                           Assert.Same(d.TabPayroll, d.tabsMain.SelectedTab)
                                                           ' "--/--" is shown while the job has no finalised
                                                           ' date.
                                                           Assert.Equal("--/--", d.lblPayrollFinalisedDate.Text)
                                                           d.chkPayrollFinalised.Checked = True
                                                           Click(f, "butOk")
                                                       End Sub)
        ' Ticking finalised and saving stamps today's date.
        Assert.Equal(Today, CDate(mGlobal.DBM.GetFieldValue("PayrollFinalisedDate", "Jobs", "ID=" & lJob)).Date)
    End Sub

    <Fact>
    Public Sub PartsCountsAreStoredAndReadBackAsCounts()
        Dim lJob As Long = NewJob("9206")
        AsUser(AddressOf Main.butJobEdit.PerformClick, Sub(f)
                                                           ' Both values go through the numeric boxes and are
                                                           ' saved together with butOk.
                                                           Tab(Of fJobDetails)(f).numPartsOrdered.Value = 3
                                                           Tab(Of fJobDetails)(f).numPartsReceived.Value = 2
                                                           Click(f, "butOk")
                                                       End Sub)
        Dim counts() As Decimal = {}
        ' Opens the window a second time, so the counts are read back from the database rather
        ' than from the controls that set them.
        AsUser(AddressOf Main.butJobEdit.PerformClick, Sub(f) counts = {Tab(Of fJobDetails)(f).numPartsOrdered.Value, Tab(Of fJobDetails)(f).numPartsReceived.Value})
        Assert.Equal({3D, 2D}, counts)
        ' The stored column holds the plain count 3.
        Assert.Equal(3, CInt(mGlobal.DBM.GetFieldValue("PartsOrdered", "Jobs", "ID=" & lJob)))
    End Sub

    <Fact>
    Public Sub NotesAreAddedEditedAndDeletedAgainstTheJob()
        Dim lJob As Long = NewJob("9211")
        AsUser(AddressOf Main.JobNotesMenuItem.PerformClick, Sub(f)
                                                                 Dim n As fJobNotes = Tab(Of fJobNotes)(f)
                                                                 For Each sNote As String In {"Parts ordered", "Customer rang"}
                                                                     ' Each note needs Add first, then Save; Save writes
                                                                     ' the typed text as a new note.
                                                                     n.butNoteAdd.PerformClick()
                                                                     n.txtJobNote.Text = sNote
                                                                     n.butNoteEditSave.PerformClick()
                                                                 Next
                                                                 ' The saved note stays selected: edit it, then delete it.
                                                                 n.butNoteEditSave.PerformClick()
                                                                 n.txtJobNote.Text = "Customer rang back"
                                                                 n.butNoteEditSave.PerformClick()
                                                                 ' Checked while the window is still open, which
                                                                 ' shows that Save writes to the database straight
                                                                 ' away.
                                                                 Assert.Equal(1, Count("Notes", "JobID=" & lJob & " AND Details='Customer rang back'"))
                                                                 ' The edited note is still selected, so this deletes
                                                                 ' it and leaves only the first note (checked after
                                                                 ' the window closes).
                                                                 n.butNoteDeleteCancel.PerformClick()
                                                             End Sub)
        Assert.Equal({"Parts ordered"}, mGlobal.DBM.OpenTable("Details", "Notes", "JobID=" & lJob).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub NoteAddedAfterACustomerVisibleNoteIsNotCustomerVisible()
        Dim lJob As Long = NewJob("9213")
        ' ForCustomer=1 makes this existing note customer-visible.
        Insert("INSERT INTO Notes (JobID,Created,Details,ForCustomer) VALUES (" & lJob & ",GETDATE(),'Ready Friday',1)")
        AsUser(AddressOf Main.JobNotesMenuItem.PerformClick, Sub(f)
                                                                 Dim n As fJobNotes = Tab(Of fJobNotes)(f)
                                                                 ' The customer-visible note selected first.
                                                                 n.grdJobNotes.Rows(0).Selected = True
                                                                 ' Selecting the row loads that note's flag into the
                                                                 ' check box.
                                                                 Assert.True(n.chkCustomerVisibleNote.Checked)
                                                                 n.butNoteAdd.PerformClick()
                                                                 n.txtJobNote.Text = "Parts ordered"
                                                                 n.butNoteEditSave.PerformClick()
                                                             End Sub)
        ' The new note is saved with ForCustomer=0, even though the check box was ticked by the
        ' previously selected note.
        Assert.Equal(1, Count("Notes", "JobID=" & lJob & " AND Details='Parts ordered' AND ForCustomer=0"))
    End Sub

    <Fact>
    Public Sub CommLogEntryIsStoredAgainstTheJob()
        Dim lJob As Long = NewJob("9216")
        AsUser(AddressOf Main.JobNotesMenuItem.PerformClick, Sub(f)
                                                                 Dim n As fJobNotes = Tab(Of fJobNotes)(f)
                                                                 n.butCommAdd.PerformClick()
                                                                 n.txtCommNote.Text = "Rang the insurer"
                                                                 ' Save adds the entry to the comm grid straight
                                                                 ' away; one row means it was added once.
                                                                 n.butCommEditSave.PerformClick()
                                                                 Assert.Equal(1, n.grdJobComms.Rows.Count)
                                                             End Sub)
        ' An entry typed into the window is stored with MessageType 4.
        Assert.Equal(1, Count("CommLog", "JobID=" & lJob & " AND MessageType=4 AND Message='Rang the insurer'"))
    End Sub

    <Fact>
    Public Sub PngPhotoAddedIsStoredAsJpgAndShown()
        Dim lJob As Long = NewJob("9221")
        Dim sPhoto As String = Path.Combine(Fx.Folder, "front.png")
        ' A small real PNG is needed, because the photo is converted to JPG when it is imported.
        Using b As New Drawing.Bitmap(64, 48)
            b.Save(sPhoto, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' AsUser's box timer types this path into the file dialog that butAddImages opens.
        PickFile = sPhoto
        AsUser(AddressOf Main.JobPhotosMenuItem.PerformClick, Sub(f)
                                                                  Tab(Of fJobPhotos)(f).butAddImages.PerformClick()
                                                                  ' With the first photo added, the position label
                                                                  ' shows it as 1 of 1.
                                                                  Assert.Equal("Photo 1 / 1", Tab(Of fJobPhotos)(f).lblPhotoPosition.Text)
                                                              End Sub)
        ' The photo folder is Images under the fixture folder, named JobNum-ID. The file keeps its
        ' base name but gets the .jpg extension.
        Assert.True(File.Exists(Path.Combine(Fx.Folder, "Images", "9221-" & lJob, "front.jpg")))
    End Sub

    <Fact>
    Public Sub FileAddedIsCopiedToTheJobFolderAndListed()
        Dim lJob As Long = NewJob("9226")
        Dim sFile As String = Path.Combine(Fx.Folder, "quote.txt")
        File.WriteAllText(sFile, "quote")
        PickFile = sFile
        ' Only boxes from this test are later searched for the "already exists" message.
        Dim n As Integer = Fx.Boxes.Count
        AsUser(AddressOf Main.JobFilesMenuItem.PerformClick, Sub(f)
                                                                 Dim fl As fJobFiles = Tab(Of fJobFiles)(f)
                                                                 fl.butFileAdd.PerformClick()
                                                                 ' The grid lists the file by its name without the
                                                                 ' extension.
                                                                 Assert.Equal({"quote"}, fl.grdFiles.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value)).ToArray)
                                                                 ' Renamed in the grid, to a name no other file has.
                                                                 fl.grdFiles.Rows(0).Selected = True
                                                                 fl.butFileRename.PerformClick()
                                                                 ' EditingControl is available here only because
                                                                 ' butFileRename has put the selected name cell into
                                                                 ' edit mode.
                                                                 fl.grdFiles.EditingControl.Text = "quote v2"
                                                                 fl.grdFiles.EndEdit()
                                                             End Sub)
        Assert.DoesNotContain(Fx.Boxes.Skip(n), Function(s) s.Contains("already exists"))
        ' The copy sits under Files/Jobs/<job ID>. Renaming changes the base name, keeps .txt, and
        ' leaves the contents as they were.
        Assert.Equal("quote", File.ReadAllText(Path.Combine(Fx.Folder, "Files", "Jobs", CStr(lJob), "quote v2.txt")))
    End Sub

    <Fact>
    Public Sub RenamedFileKeepsItsComments()
        Dim lJob As Long = NewJob("9227")
        Dim sFile As String = Path.Combine(Fx.Folder, "estimate.txt")
        File.WriteAllText(sFile, "estimate")
        PickFile = sFile
        Dim comments() As String = {}
        AsUser(AddressOf Main.JobFilesMenuItem.PerformClick, Sub(f)
                                                                 Dim fl As fJobFiles = Tab(Of fJobFiles)(f)
                                                                 fl.butFileAdd.PerformClick()
                                                                 ' A comment typed in the grid, as its double-click begins the edit.
                                                                 fl.grdFiles.CurrentCell = fl.grdFiles.Rows(0).Cells("Comments")
                                                                 ' The double-click handler is private, so it is
                                                                 ' invoked through reflection with the arguments for
                                                                 ' column Comments, row 0.
                                                                 GetType(fJobFiles).GetMethod("grdFiles_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fl, {fl.grdFiles, New DataGridViewCellEventArgs(fl.grdFiles.Columns("Comments").Index, 0)})
                                                                 fl.grdFiles.EditingControl.Text = "Insurer's copy"
                                                                 fl.grdFiles.EndEdit()
                                                                 fl.grdFiles.Rows(0).Selected = True
                                                                 fl.butFileRename.PerformClick()
                                                                 fl.grdFiles.EditingControl.Text = "estimate v2"
                                                                 fl.grdFiles.EndEdit()
                                                                 ' Each row is read as "name: comment";
                                                                 ' Convert.ToString turns a null comment into "".
                                                                 comments = fl.grdFiles.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value) & ": " & Convert.ToString(r.Cells("Comments").Value)).ToArray
                                                             End Sub)
        Assert.Equal({"estimate v2: Insurer's copy"}, comments)
        ' The comments are also kept in info.xml inside the job's file folder, so the rename must
        ' carry them there too.
        Assert.Contains("Insurer's copy", File.ReadAllText(Path.Combine(Fx.Folder, "Files", "Jobs", CStr(lJob), "info.xml")))
    End Sub

    <Fact>
    Public Sub StatusReportShowsTheJobInThePreview()
        NewJob("9231")
        ' No job window opens here; the report's box is answered with btnOk.
        AsUser(AddressOf Main.butJobStatusReport.PerformClick, , "Ok")
        ' Last takes the most recently opened preview, in case an earlier one is still open.
        Dim preview As fPrintPreview = Application.OpenForms.OfType(Of fPrintPreview).Last
        Try
            Assert.Equal("Job Status", preview.Text)
            ' Flattens every cell of every grid at any depth in the preview, as strings, so the
            ' customer name can be found wherever the report puts it.
            Dim shown = AllControls(preview).OfType(Of DataGridView).SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) Convert.ToString(c.Value))
            Assert.Contains("Job Test 9231", shown)
        Finally
            ' Closed in Finally so that a failed assertion does not leave the preview open for
            ' later tests.
            preview.Close()
        End Try
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first and lazy: each control is followed by all of its descendants before its next
        ' sibling.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    <Fact>
    Public Sub DuplicateWithNotesAndFiguresCopiesTheJobItsNotesAndFigures()
        Dim lJob As Long = NewJob("9241")
        Insert("INSERT INTO Notes (JobID,Created,Details) VALUES (" & lJob & ",GETDATE(),'Bumper scratched')",
               "INSERT INTO TaskValues (JobID,TaskID,TaskCode,Amount,SyncAmount,Hours) VALUES (" & lJob & ",3,'PAINT',120,120,2)")
        ' The duplicate's result box is answered with btnOk, and its text lands in Fx.Boxes.
        AsUser(AddressOf Main.DuplicateJobNotesFiguresMenuItem.PerformClick, , "Ok")
        ' The grid selects the copy after duplicating, so its ID is read from the selection.
        Dim lNew As Long = CLng(Main.grdJobs.SelectedRows(0).Cells("ID").Value)
        Assert.NotEqual(lJob, lNew)
        Assert.Equal("Job Test 9241", mGlobal.DBM.GetFieldValue("Customer", "Jobs", "ID=" & lNew))
        Assert.Equal(1, Count("Notes", "JobID=" & lNew & " AND Details='Bumper scratched'"))
        Assert.Equal(1, Count("TaskValues", "JobID=" & lNew & " AND TaskID=3 AND Amount=120"))
        ' The box reports how many notes and figures were copied, here 1 of each.
        Assert.Contains(Fx.Boxes, Function(s) s.Contains("Job 9241 was duplicated including 1 notes, 1 figures"))
    End Sub

    <Fact>
    Public Sub DeleteJobRemovesTheJobItsRowsAndPhotos()
        ' A separate estimate number, so the job and estimate numbers differ in this test.
        Dim lJob As Long = NewJob("9251", "E9251")
        ' One row in each dependent table, so the delete must clear all four.
        Insert("INSERT INTO Notes (JobID,Created,Details) VALUES (" & lJob & ",GETDATE(),'Note')",
               "INSERT INTO Board (JobID,DateEntry) VALUES (" & lJob & ",GETDATE())",
               "INSERT INTO TaskValues (JobID,TaskID,Amount,SyncAmount) VALUES (" & lJob & ",3,50,50)",
               "INSERT INTO CommLog (JobID,DateTimeSentReceived,DateSentReceived,MessageType,Sender,Receiver,Message) VALUES (" & lJob & ",GETDATE(),GETDATE(),4,'','','Msg')")
        ' The photo folder as ImportPhoto makes it: ImagePath & JobNum-ID.
        Dim sPhotos As String = Path.Combine(Fx.Folder, "Images", "9251-" & lJob)
        Directory.CreateDirectory(sPhotos)
        ' No work runs; the confirmation box gets the default answer, Yes.
        AsUser(AddressOf Main.butJobDelete.PerformClick)
        For Each sTable As String In {"Notes", "Board", "TaskValues", "CommLog"}
            Assert.Equal(0, Count(sTable, "JobID=" & lJob))
        Next
        Assert.Equal(0, Count("Jobs", "ID=" & lJob))
        ' Deleting the job also removes its photo folder from disk.
        Assert.False(Directory.Exists(sPhotos))
    End Sub

    <Fact>
    Public Sub JobFileDoubleClickedOpensThroughExplorer()
        Dim lJob As Long = NewJob("9261")
        ' The file is placed straight into the job's file folder, without the add dialog, so the
        ' grid lists it when the tab loads.
        Dim sFile As String = Path.Combine(Fx.Folder, "Files", "Jobs", CStr(lJob), "invoice.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(sFile))
        File.WriteAllText(sFile, "invoice")
        ' The program's folder (with explorer.exe beside it) on PATH, as the README's start puts it.
        Environment.SetEnvironmentVariable("PATH", AppDomain.CurrentDomain.BaseDirectory & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        AsUser(AddressOf Main.JobFilesMenuItem.PerformClick, Sub(f)
                                                                 Dim g As DataGridView = Tab(Of fJobFiles)(f).grdFiles
                                                                 ' A mouse double-click on the file's name, in the order Mono's X11 driver hands it to the
                                                                 ' grid (each button up raises the click before OnMouseUp); OnDoubleClick finds the cell
                                                                 ' under the pointer (put back after: left there, it upset a later test's SMS form).
                                                                 Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(g.Columns("FileName").Index, 0, False)
                                                                 ' The second event has Clicks = 2 at the same point,
                                                                 ' which makes it the double-click.
                                                                 Dim m1 As New MouseEventArgs(MouseButtons.Left, 1, r.X + 5, r.Y + r.Height \ 2, 0), m2 As New MouseEventArgs(MouseButtons.Left, 2, m1.X, m1.Y, 0)
                                                                 Dim pWas As Drawing.Point = Cursor.Position
                                                                 ' Cursor.Position takes screen coordinates, hence
                                                                 ' PointToScreen.
                                                                 Cursor.Position = g.PointToScreen(m1.Location)
                                                                 For Each m As MouseEventArgs In {m1, m2}
                                                                     For Each sOn As String In If(m.Clicks = 1, {"OnMouseDown", "OnClick", "OnMouseClick", "OnMouseUp"}, {"OnMouseDown", "OnDoubleClick", "OnMouseDoubleClick", "OnMouseUp"})
                                                                         ' These On* methods are protected, so they are
                                                                         ' reached through reflection with each event's
                                                                         ' arguments.
                                                                         GetType(DataGridView).GetMethod(sOn, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {m})
                                                                     Next
                                                                 Next
                                                                 Cursor.Position = pWas
                                                                 ' A double-click on the name must open the file, not
                                                                 ' begin editing the cell.
                                                                 Assert.False(g.IsCurrentCellInEditMode)
                                                             End Sub)
        ' explorer.exe says what it opens in explorer.log in the temp folder.
        Dim sLog As String = Path.Combine(Path.GetTempPath(), "explorer.log")
        ' The opener runs as a separate process, so the log is polled up to 100 times, 100 ms
        ' apart (about 10 seconds).
        For i As Integer = 1 To 100
            ' Each entry is expected to have a tab before the full path and a line feed after it;
            ' matching both ends avoids matching part of a longer path.
            If File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains(vbTab & sFile & vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Asserting against the log text shows what was written if the path never appeared.
        Assert.Contains(vbTab & sFile & vbLf, File.ReadAllText(sLog))
    End Sub

    <Fact>
    Public Sub NotesTabShowsTheNotesTextInFormattedColumns()
        Dim lJob As Long = NewJob("9271")
        Insert("INSERT INTO Notes (JobID,Created,Details) VALUES (" & lJob & ",GETDATE(),'Bumper scratched')")
        Dim cols() As String = {}, dark As Integer = 0
        AsUser(AddressOf Main.JobNotesMenuItem.PerformClick, Sub(f)
                                                                 Dim g As DataGridView = Tab(Of fJobNotes)(f).grdJobNotes
                                                                 ' The checks cover ID hidden, the Created date
                                                                 ' format, and the translated Details header,
                                                                 ' compared after the window closes.
                                                                 cols = {CStr(g.Columns("ID").Visible), g.Columns("Created").DefaultCellStyle.Format, g.Columns("Details").HeaderText}
                                                                 ' The note's cell as the grid draws it (first opening of the tab): its text shows as dark pixels.
                                                                 Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(g.Columns("Details").Index, 0, False)
                                                                 Using b As New Drawing.Bitmap(g.Width, g.Height)
                                                                     g.DrawToBitmap(b, New Drawing.Rectangle(0, 0, g.Width, g.Height))
                                                                     ' Counts the pixels with brightness below 0.5 inside
                                                                     ' the Details cell of row 0.
                                                                     dark = Enumerable.Range(r.Left, r.Width).Sum(Function(x) Enumerable.Range(r.Top, r.Height).Count(Function(y) b.GetPixel(x, y).GetBrightness < 0.5))
                                                                 End Using
                                                             End Sub)
        ' The Created format is the program's short date pattern followed by " h:mm tt".
        Assert.Equal({"False", mGlobal.DTShort & " h:mm tt", mTranslate.Translate("Details")}, cols)
        ' More than 20 dark pixels is taken as the note's text having been drawn.
        Assert.True(dark > 20, "dark pixels in the note's cell: " & dark)
    End Sub
End Class
