''' <summary>The management forms as fMain's menu opens them: users, active users, employees, tasks, delete data, loan cars.</summary>
<Collection("Program")>
Public Class ManageTests
    ''' <summary>
    ''' Fixture shared by every class in the "Program" xUnit collection, so these tests never run in
    ''' parallel with the other classes there; logins and the record of shown boxes go through it.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so every test starts by logging in through the
    ''' fixture and keeps the main form it returns for its menu clicks.
    ''' </summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>
    ''' Opens a form as its menu item does, acts in it once it shows and closes it; a message box
    ''' shown meanwhile is answered with the button sAnswer (closed when it has none).
    ''' </summary>
    Private Sub InForm(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T), Optional ByVal sAnswer As String = "Yes")
        ' Acting timer: it polls every 200 ms for the first open form of type T. These are
        ' WinForms timers, so their ticks run on the UI thread inside the message loop that open
        ' keeps pumping while the form is shown.
        Dim actor As New Timer With {.Interval = 200}
        AddHandler actor.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   ' Waits until the form exists and is visible, so the controls
                                   ' act touches are loaded; with two forms of type T open, the
                                   ' first in OpenForms order is taken.
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   ' Stopped before act runs, because act can pump messages
                                   ' (DoEvents, nested InForm calls) and a later tick would
                                   ' otherwise act on the same form a second time.
                                   actor.Stop()
                                   act(f)
                                   ' act may already have closed the form, for example through a
                                   ' save that closes it, and calling Close on a disposed form
                                   ' throws ObjectDisposedException.
                                   If Not f.IsDisposed Then f.Close()
                               End Sub
        ' Answering timer: every 100 ms it answers message boxes raised during act so the clicks
        ' that raised them can return. The button is looked up by name through all child controls,
        ' so sAnswer "Yes" finds btnYes.
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      ' ToList takes a snapshot, since closing a box changes
                                      ' Application.OpenForms while it is being enumerated.
                                      For Each box As fMsgBox In Application.OpenForms.OfType(Of fMsgBox).Where(Function(b) b.Visible).ToList
                                          Dim btn As Button = box.Controls.Find("btn" & sAnswer, True).OfType(Of Button).FirstOrDefault
                                          If btn IsNot Nothing Then btn.PerformClick() Else box.Close()
                                      Next
                                      ' The framework's own boxes (ShowError) are closed.
                                      For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(b) b.Modal AndAlso b.GetType.Assembly IsNot GetType(fMain).Assembly).ToList
                                          box.Close()
                                      Next
                                  End Sub
        ' Both timers start before open, because open may not return until the form it shows has
        ' closed.
        actor.Start() : answerer.Start()
        Try
            open()
        Finally
            ' The timers stop even when open or act throws, so no ticks reach the forms of later
            ' tests.
            actor.Stop() : answerer.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Reads back what a form saved: the first row of the table matching sWhere, all columns.
    ''' sWhere goes into the query as written, so callers quote their own values.
    ''' </summary>
    Private Function Row(ByVal sTable As String, ByVal sWhere As String) As DataRow
        Return DBM.SelectFirstRow(DBM.OpenTable("*", sTable, sWhere, ""))
    End Function

    <Fact>
    Public Sub UserAddedInUsersFormLogsInWithItsPasswordAndNotAnother()
        InForm(Of fUsers)(Sub() Main.UsersToolStripMenuItem.PerformClick(),
                          Sub(f)
                              f.butUserAdd.PerformClick()
                              ' The access values asserted below (Planning "R", Users "N") are
                              ' what picking this class fills in before save.
                              f.lstClass.SelectedIndex = 3 ' U - User: its access defaults
                              f.txtUsername.Text = "kim" : f.txtPassword.Text = "s3cret!" : f.txtFullName.Text = "Kim Tran" : f.txtInitials.Text = "KT"
                              f.butUserSave.PerformClick()
                          End Sub)
        Dim r As DataRow = Row("Users", "Username='kim'")
        Assert.NotNull(r)
        Assert.Equal("U", r("UserType")) : Assert.Equal("R", r("Planning")) : Assert.Equal("N", r("Users"))
        ' Only proves the password is not stored as typed; the login below shows the stored value
        ' still verifies.
        Assert.NotEqual("s3cret!", r("Password"))

        ' Finally logs back in as admin, so the tests that follow in the shared collection do not
        ' run as this user, even when an assertion fails.
        Try
            Fx.LogInAs("kim", "s3cret!")
            Assert.True(mGlobal.LoggedIn)
            Assert.Equal(CLng(r("ID")), mGlobal.UserID)
            Assert.Equal("R", UA.Planning)

            ' Counts the boxes shown so far, so that Skip(n) checks only the boxes raised by the
            ' wrong-password attempt.
            Dim n As Integer = Fx.Boxes.Count
            Fx.LogInAs("kim", "wrong")
            Assert.False(mGlobal.LoggedIn)
            Assert.Contains(Fx.Boxes.Skip(n), Function(s) s.Contains("incorrect"))
        Finally
            Fx.LogInAs("admin", "admin123")
        End Try
    End Sub

    <Fact>
    Public Sub OwnerAddedInUsersFormReachesSettingsAndRenamesAFrequentFile()
        InForm(Of fUsers)(Sub() Main.UsersToolStripMenuItem.PerformClick(),
                          Sub(f)
                              f.butUserAdd.PerformClick()
                              f.lstClass.SelectedIndex = 0 ' O - Owner
                              f.txtUsername.Text = "olga" : f.txtPassword.Text = "0wner!" : f.txtFullName.Text = "Olga Berg" : f.txtInitials.Text = "OB"
                              f.butUserSave.PerformClick()
                          End Sub)
        ' Gives the Files tab a row to rename. FilesPath is joined by plain concatenation, so it
        ' must already end with a path separator.
        IO.Directory.CreateDirectory(FilesPath)
        IO.File.WriteAllText(FilesPath & "terms.txt", "terms")
        Try
            Fx.LogInAs("olga", "0wner!")
            Assert.Equal("olga", UserName)
            Assert.True(Main.SettingsToolStripMenuItem.Available)
            Assert.True(Main.BackupDatabaseMenuItem.Available And Main.RestoreDatabaseMenuItem.Available)
            ' Settings, Files: the file is renamed and the tab leaves edit mode.
            Dim bEditing As Boolean = True
            InForm(Of fSettings)(Sub() Main.SettingsToolStripMenuItem.PerformClick(),
                                 Sub(f)
                                     f.TabsSetup.SelectedTab = f.tabFiles
                                     Dim gr As DataGridViewRow = f.grdFiles.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("FileName").Value) = "terms.txt")
                                     ' Clears the selection first so the edit applies to this row
                                     ' alone.
                                     f.grdFiles.ClearSelection() : gr.Selected = True
                                     f.butFileEdit.PerformClick()
                                     ' Typed without an extension; the assertion expects the old
                                     ' one kept, so "terms.txt" renamed to "conditions" must give
                                     ' "conditions.txt".
                                     f.txtFileName.Text = "conditions"
                                     f.butFileSave.PerformClick()
                                     ' The Save button showing is taken as the tab still being in
                                     ' edit mode.
                                     bEditing = f.butFileSave.Visible
                                 End Sub)
            Assert.False(bEditing)
            Assert.True(IO.File.Exists(FilesPath & "conditions.txt"))
        Finally
            Fx.LogInAs("admin", "admin123")
        End Try
    End Sub

    <Fact>
    Public Sub EditingAUserWithoutTouchingThePasswordDeactivatesItAndKeepsThePassword()
        ' A where of "ID=0" matches no row, so the call adds one; its return value is used as the
        ' new row's ID.
        Dim lID As Long = DBM.UpdateRSRow("ID=0", "Users", New Dictionary(Of String, String) From {{"Username", "lee"}, {"Password", BCryptHash("pw1")}, {"UserType", "U"}, {"FullName", "Lee Park"}, {"Initials", "LP"}}, False, True)
        InForm(Of fUsers)(Sub() Main.UsersToolStripMenuItem.PerformClick(),
                          Sub(f)
                              Dim tile As PPControls.UserTile = f.panUsers.Controls.OfType(Of PPControls.UserTile).First(Function(t) t.ID = lID)
                              ' DoEvents lets the focus handlers run, so the form has taken this
                              ' tile as the selected user before Edit is clicked.
                              tile.Focus() : Application.DoEvents()
                              f.butUserEdit.PerformClick()
                              ' The password box is left as loaded; only CheckBox1 changes, and
                              ' the test expects that to clear IsActive.
                              f.CheckBox1.Checked = False
                              f.butUserSave.PerformClick()
                          End Sub)
        Dim r As DataRow = Row("Users", "ID=" & lID)
        Assert.False(CBool(r("IsActive")))
        ' BCryptVerify confirms the stored hash still matches "pw1", so an untouched password
        ' field did not overwrite it.
        Assert.True(BCryptVerify("pw1", r("Password")))
    End Sub

    <Fact>
    Public Sub FormsAccessPickedUnderTheLimitedHeadingIsStoredAsLimited()
        Dim lID As Long = DBM.UpdateRSRow("ID=0", "Users", New Dictionary(Of String, String) From {{"Username", "rae"}, {"Password", BCryptHash("pw1")}, {"UserType", "U"}, {"FullName", "Rae Lim"}, {"Initials", "RL"}}, False, True)
        InForm(Of fUsers)(Sub() Main.UsersToolStripMenuItem.PerformClick(),
                          Sub(f)
                              Dim tile As PPControls.UserTile = f.panUsers.Controls.OfType(Of PPControls.UserTile).First(Function(t) t.ID = lID)
                              tile.Focus() : Application.DoEvents()
                              f.butUserEdit.PerformClick()
                              ' The Forms row's button that stands under the heading "Limited".
                              Dim x As Integer = f.Label26.PointToScreen(New Drawing.Point(f.Label26.Width \ 2, 0)).X
                              Dim rb As RadioButton = f.tblForms.Controls.OfType(Of RadioButton).First(Function(b) b.RectangleToScreen(b.ClientRectangle).Left <= x AndAlso x < b.RectangleToScreen(b.ClientRectangle).Right)
                              rb.PerformClick()
                              f.butUserSave.PerformClick()
                          End Sub)
        Assert.Equal("L", Row("Users", "ID=" & lID)("Forms"))
    End Sub

    <Fact>
    Public Sub ActiveUsersKickOffRemovesTheSelectedSession()
        ' The session row takes an explicit ID from NextID, so the test knows which row the
        ' kick-off must remove.
        Dim lID As Long = DBM.NextID("LoggedOn")
        ' A session from another computer. The date is written as "yyyy-MM-dd HH:mm:ss" text, the
        ' same format the other inserts use.
        DBM.UpdateRSRow("ID=0", "LoggedOn", New Dictionary(Of String, String) From {{"ID", lID}, {"UserID", "1"}, {"Username", "admin"}, {"ComputerUsername", "sam"}, {"ComputerName", "FRONT-DESK"}, {"DateLoggedOn", Now.ToString("yyyy-MM-dd HH:mm:ss")}, {"Message", ""}})
        Dim listed As Boolean
        InForm(Of fUsersActive)(Sub() Main.ActiveUsersToolStripMenuItem.PerformClick(),
                                Sub(f)
                                    Dim gr As DataGridViewRow = f.grdUsers.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Computer Name").Value) = "FRONT-DESK")
                                    listed = CStr(gr.Cells("Logged on User").Value) = "admin"
                                    f.grdUsers.ClearSelection() : gr.Selected = True
                                    f.butShutdown.PerformClick()
                                End Sub)
        Assert.True(listed)
        ' Only the picked session is gone; the fixture's own session, RegisteredID, still counts
        ' exactly one.
        Assert.Equal(0, DBM.RecordCount("LoggedOn", "ID=" & lID))
        Assert.Equal(1, DBM.RecordCount("LoggedOn", "ID=" & RegisteredID))
    End Sub

    <Fact>
    Public Sub DepartmentAddedInManageEmployeesIsStoredAsTypedWithItsTotalRate()
        InForm(Of fManageEmployees)(Sub() Main.EmployeesDepartmentsMenuItem.PerformClick(),
                                    Sub(f)
                                        f.TabsManage.SelectedTab = f.tabDepartments
                                        f.butDepartmentAdd.PerformClick()
                                        ' The apostrophe checks that the save quotes text values.
                                        ' 90 labour plus 15.5 material gives the 105.5 total
                                        ' asserted below.
                                        f.txtDepartmentName.Text = "Mechanical's" : f.txtDepartmentLabourRate.Text = "90" : f.txtDepartmentMaterialRate.Text = "15.5"
                                        f.butDepartmentSave.PerformClick()
                                    End Sub)
        ' LIKE with a wildcard finds the row without having to quote the apostrophe in the lookup.
        Dim r As DataRow = Row("Departments", "Label LIKE 'Mechanical%'")
        Assert.NotNull(r)
        Assert.Equal(105.5, CDbl(r("TotalRate")))
        Assert.Equal("Mechanical's", r("Label"))
    End Sub

    <Fact>
    Public Sub EmployeeAddedThroughManageEmployeesIsListedEditedAndDeleted()
        ' A department the employee form can pick by its label.
        DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Detailing"}, {"LabourRate", "60"}}, False, True)
        Dim lID As Long, sLoaded As String = "", bListed As Boolean
        InForm(Of fManageEmployees)(Sub() Main.EmployeesDepartmentsMenuItem.PerformClick(),
            Sub(f)
                f.TabsManage.SelectedTab = f.tabEmployees
                ' A nested InForm call: the outer acting timer has already stopped, while both
                ' answering timers keep closing boxes raised by the employee form.
                InForm(Of fEmployee)(Sub() f.butEmployeeAdd.PerformClick(),
                                     Sub(fe)
                                         fe.txtEmployee.Text = "Ravi Shah" : fe.txtInitials.Text = "RS" : fe.lstDepartments.Text = "Detailing"
                                         fe.numWeighting.Value = 1 : fe.CheckBox1.Checked = True : fe.rbPayHourly.Checked = True
                                         fe.butOk.PerformClick()
                                     End Sub)
                lID = CLng(DBM.GetFieldValue("ID", "Employees", "Label='Ravi Shah'"))
                ' After the add, the grid is expected to select exactly the new employee's row.
                bListed = f.grdEmployees.SelectedRows.Count = 1 AndAlso CLng(f.grdEmployees.SelectedRows(0).Cells("ID").Value) = lID
                InForm(Of fEmployee)(Sub() f.butEmployeeEdit.PerformClick(),
                                     Sub(fe)
                                         sLoaded = fe.txtEmployee.Text
                                         fe.txtEmployee.Text = "Ravi K Shah"
                                         fe.butOk.PerformClick()
                                     End Sub)
                ' Deletes the still-selected employee; the answering timer answers any
                ' confirmation with Yes. The row stays in the table with IsDeleted set, as
                ' asserted.
                f.butEmployeeDelete.PerformClick()
            End Sub)
        Assert.True(bListed)
        Assert.Equal("Ravi Shah", sLoaded)
        Dim r As DataRow = Row("Employees", "ID=" & lID)
        Assert.Equal("Ravi K Shah", r("Label"))
        Assert.True(CBool(r("IsDeleted")))
    End Sub

    <Fact>
    Public Sub TaskAddedInManageTasksWithASubtaskIsStored()
        DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Refinish"}, {"LabourRate", "70"}}, False, True)
        InForm(Of fManageTasks)(Sub() Main.TasksFlagsMenuItem.PerformClick(),
            Sub(f)
                f.butTaskAdd.PerformClick()
                f.txtTaskName.Text = "Paint" : f.txtTaskCode.Text = "PNT" : f.lstTaskDepartment.Text = "Refinish"
                f.butTaskSave.PerformClick()
                f.TabsManage.SelectedTab = f.tabSubTasks
                Dim gr As DataGridViewRow = f.grdTasks2.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Task Name").Value) = "Paint")
                f.grdTasks2.ClearSelection() : gr.Selected = True
                f.butSubTaskAdd.PerformClick()
                ' 40 percent is stored as a ratio: 40 / 100 = 0.4, compared to three decimals.
                f.txtSubTaskName.Text = "Prime" : f.numSubTaskPercentage.Value = 40
                f.butSubTaskSave.PerformClick()
            End Sub)
        Dim t As DataRow = Row("Tasks", "Code='PNT'")
        Assert.Equal("Paint", t("Label"))
        Assert.Equal("Refinish", DBM.GetFieldValue("Label", "Departments", "ID=" & t("DeptID")))
        Dim st As DataRow = Row("SubTasks", "TaskID=" & t("ID"))
        Assert.Equal("Prime", st("Label"))
        Assert.Equal(0.4, CDbl(st("Ratio")), 3)
        Assert.True(CBool(st("IsPlannable")))
    End Sub

    <Fact>
    Public Sub GroupTaskDeletedAndMadeAgainIsStored()
        ' A task that already has one group subtask, which the form deletes before a new group is
        ' made.
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "GRP"}, {"Label", "Grouped"}}, False, True)
        DBM.UpdateRSRow("ID=0", "SubTasks", New Dictionary(Of String, String) From {{"TaskID", lTask}, {"Label", "Old group"}, {"Ratio", "1"}, {"Color", "#FFFFFF"}, {"IsGroup", "1"}, {"GroupLabourMaxValue", "5"}}, False, True)
        InForm(Of fManageTasks)(Sub() Main.TasksFlagsMenuItem.PerformClick(),
            Sub(f)
                f.TabsManage.SelectedTab = f.tabSubTasks
                Dim gr As DataGridViewRow = f.grdTasks2.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Task Name").Value) = "Grouped")
                f.grdTasks2.ClearSelection() : gr.Selected = True
                f.butGroupTaskDelete.PerformClick()
                f.chkGroupTask.Checked = True
                f.txtGroupedTaskName.Text = "New group" : f.numGroupTaskPercentage.Value = 50
                f.butGroupTaskSave.PerformClick()
            End Sub)
        ' Row returns the first match, so a surviving "Old group" row listed first would fail the
        ' label check.
        Dim st As DataRow = Row("SubTasks", "TaskID=" & lTask & " AND IsGroup=1")
        Assert.NotNull(st)
        Assert.Equal("New group", st("Label"))
        Assert.Equal(0.5, CDbl(st("Ratio")), 3)
    End Sub

    <Fact>
    Public Sub FlagAddedForOneTaskIsStoredWithItsTaskAndPlace()
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "GLS"}, {"Label", "Glass"}}, False, True)
        InForm(Of fManageTasks)(Sub() Main.TasksFlagsMenuItem.PerformClick(),
            Sub(f)
                f.TabsManage.SelectedTab = f.tabFlags
                f.butFlagAdd.PerformClick()
                f.txtFlagLabel.Text = "Urgent"
                f.rbFlagTask.Checked = True
                ' FindStringExact gives -1 when "Glass" is absent, which leaves no task picked.
                f.lstFlagTasks.SelectedIndex = f.lstFlagTasks.FindStringExact("Glass")
                f.lstFlagTopBottom.SelectedIndex = 1
                f.butFlagSave.PerformClick()
            End Sub)
        Dim r As DataRow = Row("Flags", "Label='Urgent'")
        Assert.Equal(lTask, CLng(r("TaskID")))
        ' A flag set for a whole task leaves SubTaskID null.
        Assert.True(IsDBNull(r("SubTaskID")))
        Assert.Equal("T", r("TopBottom"))
    End Sub

    <Fact>
    Public Sub BoardSettingsOkStoresTheSharedSettings()
        ' The board is opened only when it is not open already; the OpenForms name lookup returns
        ' Nothing for a form that is not open.
        Fx.WithBoxesClosed(Function()
                               If Application.OpenForms("fBoard") Is Nothing Then Main.butBoard.PerformClick()
                               Return 0
                           End Function)
        ' The board's default instance under My.Forms is the one the button opened.
        Dim board As fBoard = Global.BririFen.My.MyProject.Forms.fBoard
        ' Sets the opposite of the current value, so the save is seen to change the setting
        ' whatever it started as.
        Dim bAuto As Boolean = Not PB.Settings.AutoSizeTask
        InForm(Of fBoardSettings)(Sub() board.SettingsMenuItem.PerformClick(),
            Sub(f)
                f.numJobDisplayLimit.Value = 40 : f.chkAutoSizeTask.Checked = bAuto : f.numTimeLogMinTime.Value = 90
                f.butOk.PerformClick()
            End Sub)
        Assert.Equal("40", CStr(DBM("JobDisplayLimit")))
        Assert.Equal(If(bAuto, "1", "0"), CStr(DBM("AutoSizeTask")))
        Assert.Equal("90", CStr(DBM("TimeLogMinTime")))
        ' Besides the stored values, the in-memory settings must have been reloaded after OK.
        Assert.Equal(40, CInt(PB.Settings.JobDisplayLimit))
    End Sub

    <Fact>
    Public Sub DeleteDataTicksTheWorkTablesAndClearsOnlyTheTicked()
        ' Puts one row in NCTasks so that clearing it can be seen.
        DBM.UpdateRSRow("ID=0", "NCTasks", New Dictionary(Of String, String) From {{"Label", "Clean up"}}, False, True)
        Dim ticked As New List(Of String)
        InForm(Of fDeleteData)(Sub() Main.DeleteAllDataToolStripMenuItem.PerformClick(),
            Sub(f)
                ' Records which boxes were ticked when the form opened, then ticks NCTasks alone.
                ' Every control in panFlow must be a CheckBox, or the loop throws
                ' InvalidCastException.
                For Each chk As CheckBox In f.panFlow.Controls
                    If chk.Checked Then ticked.Add(chk.Text)
                    chk.Checked = chk.Text = "NCTasks"
                Next
                f.butDeleteData.PerformClick()
            End Sub)
        Assert.Contains("Jobs", ticked) : Assert.Contains("TimeLogTasks", ticked)
        Assert.DoesNotContain("Users", ticked) : Assert.DoesNotContain("Employees", ticked)
        Assert.Equal(0, DBM.RecordCount("NCTasks"))
        ' Unticked tables keep their rows.
        Assert.True(DBM.RecordCount("Users") > 0)
    End Sub

    <Fact>
    Public Sub LoanCarBookingReopenedKeepsItsCarAndRecordsTheReturn()
        ' The loan car board is opened without InForm, and the Finally block closes it.
        Main.butLoanCars.PerformClick()
        Dim board As fLoanCarBoard = Global.BririFen.My.MyProject.Forms.fLoanCarBoard
        ' The user waits the second the board takes to load (tmrRefreshBoard).
        Do While board.tmrRefreshBoard.Enabled : Application.DoEvents() : Loop
        Try
            Dim lCar As Long = DBM.UpdateRSRow("ID=0", "LoanCars", New Dictionary(Of String, String) From {{"MakeModel", "Corolla"}, {"BuildYear", "2019"}, {"Colour", "White"}, {"Rego", "LC01"}}, False, True)
            Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "9301"}, {"EstNum", "9301"}, {"Customer", "Loan Test"}}, False, True)
            ' Books the car on the board's period start, so the booking falls inside the period
            ' shown.
            Dim sDay As String = LCB.PeriodStart.ToString("yyyy-MM-dd")
            Dim lID As Long = DBM.UpdateRSRow("ID=0", "LoanCarsBoard", New Dictionary(Of String, String) From {{"TaskID", "1"}, {"LoanCarID", lCar}, {"JobID", lJob},
                {"DateTimePickup", sDay & " 09:00:00"}, {"DatePickup", sDay}, {"DateTimeReturn", sDay & " 15:00:00"}, {"DateReturn", sDay}}, False, True)
            ' Redraws the board so the new booking has a task that GetTasksByID can find.
            board.UpdateBoard()
            ' The user clicks the booking and picks Details from its menu.
            board.Board_Task_MouseDown(board.Board.GetTasksByID(lID)(1), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Dim sCar As String = ""
            InForm(Of fLoanCarBooking)(Sub() board.DetailsToolStripMenuItem.PerformClick(),
                                       Sub(f)
                                           sCar = f.lstLoanCar.Text
                                           f.TextBox2.Text = "45120" : f.txtInRemarks.Text = "Returned clean"
                                           f.butOk.PerformClick()
                                       End Sub)
            ' The car list shows make and model, build year and rego joined by spaces.
            Assert.Equal("Corolla 2019 LC01", sCar)
            Dim r As DataRow = Row("LoanCarsBoard", "ID=" & lID)
            Assert.Equal(lCar, CLng(r("LoanCarID")))
            Assert.Equal("45120", r("ReturnOdo"))
            Assert.Equal("Returned clean", r("ReturnNotes"))
            ' Completed from the booking's menu: stored, and the menu ticks it.
            board.Board_Task_MouseDown(board.Board.GetTasksByID(lID)(1), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            board.MarkAsCompletedMenuItem.PerformClick()
            Assert.True(board.MarkAsCompletedMenuItem.Checked)
            Assert.True(CBool(Row("LoanCarsBoard", "ID=" & lID)("IsCompleted")))
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LoanCarFlagMovedDownSwapsWithTheNextFlagOnly()
        Main.butLoanCars.PerformClick()
        Dim board As fLoanCarBoard = Global.BririFen.My.MyProject.Forms.fLoanCarBoard
        Do While board.tmrRefreshBoard.Enabled : Application.DoEvents() : Loop
        Dim before, after As List(Of String)
        ' Reads the Label column of every row in grid order.
        Dim labels = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Label").Value.ToString).ToList
        Try
            InForm(Of fLoanCars)(Sub() board.ManageFlagsMenuItem.PerformClick(),
                                 Sub(f)
                                     ' Three flags, so the first has a next flag to swap with and
                                     ' a third that must stay put.
                                     For Each sLabel As String In {"Dent", "Scratch", "Smoker"}
                                         f.butFlagAdd.PerformClick() : f.txtFlagLabel.Text = sLabel : f.butFlagSave.PerformClick()
                                     Next
                                     before = labels(f.grdFlags)
                                     f.grdFlags.CurrentCell = f.grdFlags.Rows(0).Cells("Label")
                                     f.butFlagDown.PerformClick()
                                     after = labels(f.grdFlags)
                                 End Sub)
        Finally
            board.Close()
        End Try
        ' Flags A, B, C become B, A, C. The grid must hold only these three flags, or the lists
        ' differ in length.
        Assert.Equal({before(1), before(0), before(2)}, after)
    End Sub
End Class
