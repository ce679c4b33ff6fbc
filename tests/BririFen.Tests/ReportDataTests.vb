Imports System.IO

Public Class ReportDataTests

    ''' <summary>
    ''' The task time log report (PrintTimeLog for tasks): the data cReports.GetTimeLogData loads
    ''' from the database holds every column of the dsReportData TimeLogTasks table the report is
    ''' laid out on, and its rows fill that typed table.
    ''' </summary>
    <Fact>
    Public Sub TimeLogTasksDataFillsTheTypedTable()
        ' The program's own database object (mGlobal.DBM; the module is Friend) on a new, empty
        ' database: a folder holding BririFen.db.
        Dim oDBM As cDatabase = CType(GetType(cReports).Assembly.GetType("BririFen.mGlobal").GetField("DBM").GetValue(Nothing), cDatabase)
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "BririFenReportData_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        File.Create(Path.Combine(sFolder, "BririFen.db")).Dispose()
        oDBM.Disconnect()
        oDBM.ConnectionString = "Provider=SQLOLEDB;Data Source=" & sFolder & ";Database=BririFen"
        oDBM.UpdateConnectionString()
        For Each sSQL As String In {
                "CREATE TABLE Departments (ID int IDENTITY(1,1) PRIMARY KEY, Label varchar(50) NULL)",
                "CREATE TABLE Employees (ID int IDENTITY(1,1) PRIMARY KEY, Label varchar(50) NULL, DeptID int NULL)",
                "CREATE TABLE SubTasks (ID int IDENTITY(1,1) PRIMARY KEY, Label varchar(50) NULL)",
                "CREATE TABLE NCTasks (ID int IDENTITY(1,1) PRIMARY KEY, Label varchar(50) NULL)",
                "CREATE TABLE TimeLogTasks (ID int IDENTITY(1,1) PRIMARY KEY, EmployeeID int NOT NULL, JobID int NULL, TaskID int NOT NULL DEFAULT(0), SubTaskID int NULL, BoardID int NULL, " &
                    "Description varchar(100) NULL, DateStart datetime NULL, DateEnd datetime NULL, DateTimeStart datetime NULL, DateTimeEnd datetime NULL, Hours decimal(18,2) NULL, Minutes decimal(18,2) NULL)",
                "INSERT INTO Departments (Label) VALUES ('Panel')",
                "INSERT INTO Employees (Label, DeptID) VALUES ('Sam Hale', 1)",
                "INSERT INTO SubTasks (Label) VALUES ('Strip front bar')",
                "INSERT INTO TimeLogTasks (EmployeeID, JobID, TaskID, SubTaskID, BoardID, Description, DateStart, DateEnd, DateTimeStart, DateTimeEnd, Hours, Minutes) " &
                    "VALUES (1, 1, 0, 1, NULL, 'Bumper', '2024-03-04', '2024-03-04', '2024-03-04 08:00:00', '2024-03-04 09:30:00', 1.5, 90)"}
            oDBM.ExecuteNonQuery(sSQL, False, False)
        Next

        ' As PrintTimeLog(dtFrom, dtTo, True) loads it.
        Dim oData As DataTable = New cReports().GetTimeLogData(#3/1/2024#, #3/31/2024#, True)

        Dim oDs As New dsReportData
        Dim sColumns As String() = oDs.TimeLogTasks.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
        Assert.Equal("TimeLogTasks", oData.TableName)
        Assert.Empty(sColumns.Where(Function(s) Not oData.Columns.Contains(s)))

        oDs.TimeLogTasks.Load(oData.CreateDataReader())
        Assert.Equal(1, oDs.TimeLogTasks.Count)
        Dim oRow As dsReportData.TimeLogTasksRow = oDs.TimeLogTasks(0)
        Assert.Equal("Panel", oRow.DepartmentName)
        Assert.Equal("Sam Hale", oRow.EmployeeName)
        Assert.Equal("Strip front bar", oRow.Task)
        Assert.Equal("Bumper", oRow.Description)
        Assert.Equal(#3/4/2024 9:30:00 AM#, oRow.DateTimeEnd)
        Assert.Equal(1.5D, oRow.Hours)
        Assert.Equal(90D, oRow.Minutes)
    End Sub

End Class
