''' <summary>
''' Exercises cDatabase through the program's shared connection. It covers UpdateRSRow inserting
''' with an empty criteria and updating by ID or by a date, and config values written and read
''' through the default property, including after Disconnect. It also checks the column types
''' OpenSchema reports and the planned-tasks query of cJob, which is reached through a small derived
''' class. Each test writes rows or values first and then reads them back with OpenTable,
''' SelectFirstRow, GetFieldValue or RecordCount to check what was stored.
''' </summary>
<Collection("Program")>
Public Class DatabaseTests
    <Fact>
    Public Sub UpdateRSRowInsertsThenUpdates()
        Dim d As New Dictionary(Of String, String) From {{"Label", "Panel"}, {"LabourRate", "55.5"}, {"IsAdministrative", "False"}}
        ' With an empty criteria a row is inserted and its new ID is returned. The update by "ID="
        ' below must return that same ID.
        Dim id As Long = mGlobal.DBM.UpdateRSRow("", "Departments", d, False, False)
        Assert.True(id > 0)
        Assert.Equal(id, mGlobal.DBM.UpdateRSRow("ID=" & id, "Departments", New Dictionary(Of String, String) From {{"Label", "Paint"}}, False, False))
        Dim r As DataRow = mGlobal.DBM.SelectFirstRow(mGlobal.DBM.OpenTable("*", "Departments", "ID=" & id))
        Assert.Equal("Paint", r("Label"))
        ' LabourRate is not in the update, so it keeps its inserted value, stored as a number.
        Assert.Equal(55.5, r("LabourRate"))
        Assert.Equal(False, r("IsAdministrative"))
    End Sub

    <Fact>
    Public Sub UpdateRSRowByADateUpdatesWithoutQueuingAnotherRowsID()
        Dim db As cDatabase = mGlobal.DBM
        Dim d As New Dictionary(Of String, String) From {{"DateEntry", "2031-02-03"}, {"Reason", "Closed"}, {"IsPaid", "0"}}
        Dim leaveID As Long = db.UpdateRSRow("", "CompanyLeave", d, False, False)
        Assert.True(leaveID > 0)
        db.UpdateRSRow("", "Departments", New Dictionary(Of String, String) From {{"Label", "Glass"}}, False, False)
        ' The highest queue ID, taken after an unrelated insert, marks where the queue rows of the
        ' date update begin.
        Dim lLastQueued As Long = CLng(db.GetFieldValue("MAX(ID)", "CloudQueue"))
        ' Blocking the day again updates it by its date, as fSettings does.
        d("Reason") = "Stocktake"
        Assert.True(db.UpdateRSRow("DateEntry='2031-02-03'", "CompanyLeave", d, False, False) > 0)
        Assert.Equal("Stocktake", db.GetFieldValue("Reason", "CompanyLeave", "ID=" & leaveID))
        ' No CompanyLeave queue row after that mark may name a row other than the updated one.
        Assert.Equal(0, db.RecordCount("CloudQueue", "TableName='CompanyLeave' AND ID>" & lLastQueued & " AND RowID<>'" & leaveID & "'"))
    End Sub

    <Fact>
    Public Sub ConfigValueReadsAndWrites()
        mGlobal.DBM("BusinessEmail") = "office@example.com"
        ' The lookup with different casing must still find the value.
        Assert.Equal("office@example.com", mGlobal.DBM("businessemail"))
    End Sub

    <Fact>
    Public Sub ConfigValueIsReadAfterTheCheckerTimerClosedTheConnection()
        mGlobal.DBM("BusinessEmail") = "office@example.com"
        ' fMain's tmrChecker ends each tick with this.
        mGlobal.DBM.Disconnect()
        Assert.Equal("office@example.com", mGlobal.DBM("BusinessEmail"))
    End Sub

    <Fact>
    Public Sub OpenSchemaReportsSqlServerTypes()
        Dim t As DataTable = mGlobal.DBM.OpenSchema("SELECT TOP 1 * FROM Jobs")
        Assert.Equal(GetType(Boolean), t.Columns("IsLocked").DataType)
        ' Rego reports a maximum length of 15.
        Assert.Equal(15, t.Columns("Rego").MaxLength)
        Assert.True(t.Columns("ID").AutoIncrement)
    End Sub

    <Fact>
    Public Sub PlannedTasksQueryReturnsBoardRows()
        Dim db As cDatabase = mGlobal.DBM
        Dim jobID As Long = db.UpdateRSRow("", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "T100"}, {"Status", "O"}, {"DateIn", "2024-03-04"}}, False, False)
        Dim taskID As Long = db.UpdateRSRow("", "Tasks", New Dictionary(Of String, String) From {{"Code", "REF"}, {"Label", "Refinish"}}, False, False)
        ' The job gets a Sublet attribute whose Value is the task's ID.
        db.ExecuteNonQuery("INSERT INTO JobAttributes (JobID,Attribute,[Value]) VALUES (" & jobID & ",'Sublet','" & taskID & "')")
        For Each sDay In {"2024-03-05", "2024-03-06"}
            ' Two Board rows of the same job and task are inserted, one on each of two consecutive
            ' days.
            db.ExecuteNonQuery("INSERT INTO Board (JobID,TaskID,SubTaskID,EmployeeID,DeptID,DateEntry,Pos,ChargedHours) VALUES (" & jobID & "," & taskID & ",0,0,0,'" & sDay & "',2,3)")
        Next
        ' GetInsertedID is read after the loop, so it gives the second row, dated 2024-03-06.
        Dim lBoardID As Long = db.GetInsertedID()
        ' A time log on that second row makes the query mark it as recording.
        db.ExecuteNonQuery("INSERT INTO TimeLogTasks (EmployeeID,BoardID,SubTaskID,DateStart) VALUES (0," & lBoardID & ",0,'2024-03-06')")

        Dim dt As DataTable = New JobQueries().PlannedTasks(jobID)
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("Sublet", dt.Rows(0)("Attribute"))
        Assert.Equal(DBNull.Value, dt.Rows(0)("Recording"))
        ' Only the logged row has "Y" in Recording; the other has no value.
        Assert.Equal("Y", dt.Rows(1)("Recording"))
        Assert.Equal(New Date(2024, 3, 6), dt.Rows(1)("DateEntry"))
    End Sub

    Private Class JobQueries
        Inherits cJob
        ''' <summary>
        ''' Calls cJob's GetPlannedTasks from a derived class and returns its table unchanged.
        ''' </summary>
        Public Function PlannedTasks(ByVal lJobID As Long) As DataTable
            Return GetPlannedTasks(lJobID)
        End Function
    End Class
End Class
