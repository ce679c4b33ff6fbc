''' <summary>The planning board as fMain's Board button opens it, and the employee form's save.</summary>
<Collection("Program")>
Public Class BoardTests
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub PlanningBoardShowsTheEmployeeRowWithTheTaskInItsDayCell()
        Dim main As fMain = Fx.LogIn()
        Dim lDept As Long = DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Board Dept"}, {"LabourRate", "80"}}, False, True)
        Dim dEmp As New Dictionary(Of String, String) From {{"Label", "Board Tech"}, {"DeptID", lDept}, {"IsPlannable", "1"}}
        For Each sDay As String In {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
            dEmp(sDay & "Hrs") = "8"
        Next
        Dim lEmp As Long = DBM.UpdateRSRow("ID=0", "Employees", dEmp, False, True)
        Dim lJob As Long = DBM.UpdateRSRow("ID=0", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "B100"}, {"Vehicle", "Toyota"}}, False, True)
        Dim lTask As Long = DBM.UpdateRSRow("ID=0", "Tasks", New Dictionary(Of String, String) From {{"Code", "BDY"}, {"Label", "Body"}, {"DeptID", lDept}}, False, True)
        Dim lSubTask As Long = DBM.UpdateRSRow("ID=0", "SubTasks", New Dictionary(Of String, String) From {{"TaskID", lTask}, {"Label", "Panel"}, {"Color", "#3080E0"}}, False, True)

        ' Opened as fMain's Board button opens it (closed first when the login launched it).
        Fx.WithBoxesClosed(Function()
                               If Application.OpenForms("fBoard") IsNot Nothing Then Application.OpenForms("fBoard").Close()
                               main.butBoard.PerformClick()
                               Return 0
                           End Function)
        Dim board As fBoard = Global.BririFen.My.MyProject.Forms.fBoard
        Dim oRow As PPControls.Row = board.Board.RowByID(lEmp)
        Assert.Equal("Board Tech", oRow.TitleText)
        Dim oCell As PPControls.RowColumn = oRow.Column(1)
        Assert.Equal(8D, oCell.Hours)

        ' The job's unplanned task as the job panel makes it, placed on that day and drawn again
        ' by the board's Refresh button.
        Dim te As PPControls.TaskElement = PBFunc.CreateTaskElementManually(0, lTask, lSubTask, lJob, 3, 3, 0, False, "B100", "Panel", Drawing.Color.Blue, False)
        te.ParentID = lEmp : te.DayDate = oCell.DayDate
        Dim lBoardID As Long = Fx.WithBoxesClosed(Function() PBFunc.AddTaskToBoard(0, te, 0.25D))
        Fx.WithBoxesClosed(Function()
                               board.butRefresh.PerformClick()
                               Return 0
                           End Function)

        Dim oTask As PPControls.TaskElement = board.Board.RowByID(lEmp).Column(1).TaskByID(lBoardID)
        Assert.NotNull(oTask)
        Assert.Equal("B100", oTask.Text1)
        Assert.Equal(3D, oTask.Hours)
    End Sub

    <Fact>
    Public Sub EmployeeFormSaveWritesTheEmployeeRow()
        Dim main As fMain = Fx.LogIn()
        DBM.UpdateRSRow("ID=0", "Departments", New Dictionary(Of String, String) From {{"Label", "Paint Shop"}, {"LabourRate", "80"}}, False, True)
        Dim fe As fEmployee = Global.BririFen.My.MyProject.Forms.fEmployee
        Dim tmr As New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 fe.txtEmployee.Text = "Dana Lee" : fe.txtInitials.Text = "DL" : fe.lstDepartments.Text = "Paint Shop"
                                 fe.numWeighting.Value = 1 : fe.CheckBox1.Checked = True : fe.chkIsPlannable.Checked = True : fe.rbPayHourly.Checked = True
                                 Fx.WithBoxesClosed(Function()
                                                        fe.butOk.PerformClick()
                                                        If fe.Visible Then fe.Close()
                                                        Return 0
                                                    End Function)
                             End Sub
        tmr.Start()
        Dim lID As Long = fe.Edit(0, main)

        Dim r As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "Employees", "ID=" & lID, ""))
        Assert.NotNull(r)
        Assert.Equal("Dana Lee", r("Label"))
        Assert.Equal("Paint Shop", DBM.GetFieldValue("Label", "Departments", "ID=" & r("DeptID")))
        Assert.True(CBool(r("IsActive")) And CBool(r("IsPlannable")))
        Assert.Equal("H", r("PayType"))
        ' The roster starts from the workshop's hours: Monday 08:00 to 16:30.
        Assert.Equal(8.5, CDbl(r("MonHrs")))
    End Sub
End Class
