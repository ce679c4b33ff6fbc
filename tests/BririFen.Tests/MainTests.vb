''' <summary>fMain after a login: the job grid with its tabs and search, and the buttons that open forms.</summary>
<Collection("Program")>
Public Class MainTests
    Private ReadOnly Fx As ProgramFixture
    Private ReadOnly Main As fMain

    ''' <summary>
    ''' Each test gets a new instance, so each logs in and works on the fMain that Fx.LogIn returns.
    ''' </summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
        Main = Fx.LogIn()
    End Sub

    ''' <summary>butJobAdd opens fJob; a timer fills its details as a user would and clicks Save &amp; Close.</summary>
    Private Sub AddJob(ByVal sJobNum As String, ByVal sCustomer As String)
        ' Unlike JobTests' AsUser, this fills and saves any open fJob on every tick. It records
        ' and closes every other modal form, without answering it.
        Dim filler As New Timer With {.Interval = 200}
        AddHandler filler.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is fJob Then
                                            ProgramFixture.Find(f, "txtJobNum").Text = sJobNum : ProgramFixture.Find(f, "txtEstNum").Text = sJobNum
                                            ProgramFixture.Find(f, "txtCustomer").Text = sCustomer : ProgramFixture.Find(f, "txtRego").Text = "R" & sJobNum
                                            ProgramFixture.Find(f, "lstVehicle").Text = "Toyota"
                                            ' Status index 0 is what the job is saved with, and
                                            ' with it the job shows in the Open tab but not the
                                            ' Completed tab.
                                            DirectCast(ProgramFixture.Find(f, "lstStatus"), ComboBox).SelectedIndex = 0
                                            DirectCast(ProgramFixture.Find(f, "butOk"), Button).PerformClick()
                                        ElseIf f.Modal Then
                                            Fx.Boxes.Add(f.Text) : f.Close()
                                        End If
                                    Next
                                End Sub
        filler.Start()
        Try
            Main.butJobAdd.PerformClick()
        Finally
            filler.Stop()
        End Try
    End Sub

    Private Function ListedJobNums() As List(Of String)
        ' JobNum values in the grid's current row order.
        Return Main.grdJobs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("JobNum").Value)).ToList
    End Function

    <Fact>
    Public Sub AddedJobIsListedAndTheTabsAndSearchNarrowTheGrid()
        Main.UpdateTabSelection(Main.butTabOpen)
        AddJob("9101", "Main Test Alpha")
        AddJob("9102", "Main Test Beta")
        Assert.Contains("9101", ListedJobNums())
        ' The grid reloads on the saved job and selects it.
        Assert.Equal(CLng(mGlobal.DBM.GetFieldValue("ID", "Jobs", "JobNum='9102'")), CLng(Main.grdJobs.SelectedRows(0).Cells("ID").Value))

        Main.UpdateTabSelection(Main.butTabCompleted)
        ' The Completed tab leaves out the job just added.
        Assert.DoesNotContain("9101", ListedJobNums())

        Main.UpdateTabSelection(Main.butTabOpen)
        Main.lstFind.SelectedValue = "Customer"
        Main.txtFind.Text = "Test Alpha"
        Main.butFind.PerformClick()
        ' Searching Customer for "Test Alpha" narrows the Open tab to the one matching job.
        Assert.Equal({"9101"}, ListedJobNums())

        ' support (the upgrade's user, given a known password) sees File → Push All Data To Cloud,
        ' which queues the jobs for the cloud.
        DBM.UpdateRSRow("Username='support'", "Users", New Dictionary(Of String, String) From {{"Password", BCryptHash("supp0rt")}})
        ' Logging in as support is what makes the Push All Data To Cloud item available.
        Fx.LogInAs("support", "supp0rt")
        Try
            Assert.True(Main.PushAllDataToCloudMenuItem.Available)
            Main.PushAllDataToCloudMenuItem.PerformClick()
            ' Exactly one queue row for job 9101 is expected after the push.
            Assert.Equal(1, DBM.RecordCount("CloudQueue", "TableName='Jobs' AND RowID=" & DBM.GetFieldValue("ID", "Jobs", "JobNum='9101'")))
        Finally
            ' Logging back in as admin in Finally means later tests run as admin even if an
            ' assertion fails.
            Fx.LogInAs("admin", "admin123")
        End Try
    End Sub

    <Fact>
    Public Sub VehicleSearchStaysInTheTabAndDateSearchFindsTheSuggestedDate()
        ' Added directly with "ID=0"; status O puts this job in the Open tab, while the next job,
        ' with status C, stays out of it.
        DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "9201"}, {"Vehicle", "Toyota"}, {"Model", "Corolla"}, {"Status", "O"}, {"DateIn", "2026-12-15 00:00:00"}}, False, True)
        DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "9202"}, {"Vehicle", "Mazda"}, {"Model", "Corolla"}, {"Status", "C"}}, False, True)
        ' The search must stay within the Open tab, so 9202 is left out even though its model
        ' matches.
        Main.butTabOpen.PerformClick()
        Main.lstFind.SelectedValue = "Vehicle"
        Main.txtFind.Text = "Corolla"
        Main.butFind.PerformClick()
        Assert.Equal({"9201"}, ListedJobNums())

        ' The Date In search takes the date as the autocomplete suggests it (style 106).
        Main.lstFind.SelectedValue = "Date In"
        ' Single requires exactly one suggestion ending in that month and year.
        Main.txtFind.Text = Main.txtFind.AutoCompleteCustomSource.Cast(Of String).Single(Function(s) s.EndsWith("Dec 2026"))
        Main.butFind.PerformClick()
        Assert.Equal({"9201"}, ListedJobNums())
    End Sub

    <Fact>
    Public Sub RightClickSelectsTheRowAloneAndOpensTheJobMenu()
        AddJob("9103", "Main Test Gamma")
        AddJob("9104", "Main Test Delta")
        Main.UpdateTabSelection(Main.butTabAll)
        Dim iRow As Integer = ListedJobNums().IndexOf("9103")
        Main.grdJobs.ClearSelection()
        ' Another row is selected first, so the test shows that the right-click replaces the
        ' selection instead of adding to it.
        Main.grdJobs.Rows(ListedJobNums().IndexOf("9104")).Selected = True
        Dim e As New DataGridViewCellMouseEventArgs(1, iRow, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnCellMouseDown and OnCellMouseUp are protected, so they are invoked through reflection
        ' on column 1 of the target row.
        GetType(DataGridView).GetMethod("OnCellMouseDown", bf).Invoke(Main.grdJobs, {e})
        GetType(DataGridView).GetMethod("OnCellMouseUp", bf).Invoke(Main.grdJobs, {e})
        Try
            Assert.Equal(1, Main.grdJobs.SelectedRows.Count)
            Assert.Equal("9103", CStr(Main.grdJobs.SelectedRows(0).Cells("JobNum").Value))
            Assert.True(Main.popMenuJob.Visible)
        Finally
            ' The menu is closed in Finally so it does not stay open for later tests.
            Main.popMenuJob.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LoanCarsButtonOpensTheLoanCarBoard()
        Main.butLoanCars.PerformClick()
        ' The form is read through the project's My.Forms default instance, which is what the
        ' button shows.
        Dim f As Form = Global.BririFen.My.MyProject.Forms.fLoanCarBoard
        Try
            Assert.True(f.Visible)
        Finally
            f.Close()
        End Try
    End Sub
End Class
