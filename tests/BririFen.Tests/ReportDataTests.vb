<Collection("Program")>
Public Class ReportDataTests
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
    End Sub

    ''' <summary>
    ''' The task time log report as fReports asks for it (PrintTimeLog for tasks loads
    ''' cReports.GetTimeLogData): a non-chargeable task clocked on with the time clock's function
    ''' comes back with every column of the dsReportData TimeLogTasks table the report is laid out
    ''' on, and its row fills that typed table.
    ''' </summary>
    <Fact>
    Public Sub TaskTimeLogFillsTheReportTable()
        Fx.WithBoxesClosed(Function() Fx.LogIn())
        Dim db As cDatabase = mGlobal.DBM
        Dim lDeptID As Long = db.UpdateRSRow("", "Departments", New Dictionary(Of String, String) From {{"Label", "Report Panel"}}, False, False)
        Dim lEmployeeID As Long = db.UpdateRSRow("", "Employees", New Dictionary(Of String, String) From {{"Label", "Report Tester"}, {"DeptID", lDeptID}}, False, False)
        Dim lTaskID As Long = db.UpdateRSRow("", "NCTasks", New Dictionary(Of String, String) From {{"Label", "Workshop cleaning"}}, False, False)
        Assert.True(Fx.WithBoxesClosed(Function() mGlobal.PBFunc.TimeLogNCTask(lEmployeeID, lTaskID, "START")) > 0)

        Dim oData As DataTable = mPrint.ReportData.GetTimeLogData(Today, Today, True)

        Dim oDs As New dsReportData
        Assert.Equal(oDs.TimeLogTasks.TableName, oData.TableName)
        Assert.Empty(oDs.TimeLogTasks.Columns.Cast(Of DataColumn).Where(Function(c) Not oData.Columns.Contains(c.ColumnName)))
        oDs.TimeLogTasks.Load(oData.CreateDataReader())
        Dim oRow As dsReportData.TimeLogTasksRow = oDs.TimeLogTasks.Single(Function(r) Not r.IsEmployeeNameNull AndAlso r.EmployeeName = "Report Tester")
        Assert.Equal("Report Panel", oRow.DepartmentName)
        Assert.Equal("Workshop cleaning", oRow.Task)
        Assert.Equal(Today, oRow.DateStart)
        ' Still clocked on: the report lists open entries that started in the range.
        Assert.True(oRow.IsDateTimeEndNull)
    End Sub

End Class
