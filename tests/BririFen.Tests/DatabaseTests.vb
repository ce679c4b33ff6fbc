Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' A new database made from src/Database/schema.sql with the README's command, opened and
''' upgraded by the program's own mGlobal.OpenConnection (cDatabase and mUpdate over the SQLite
''' replacement of OleDb).
''' </summary>
Public Class DatabaseFixture
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "bririfen-dbtest-" & Guid.NewGuid.ToString("N"))
    Public ReadOnly OpenResult As String
    ''' <summary>Texts of the message boxes the start showed (closed by the test).</summary>
    Public ReadOnly Boxes As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' sqlite3 <folder>/<Database>.db < src/Database/schema.sql
        Dim psi As New Diagnostics.ProcessStartInfo("sqlite3", """" & Path.Combine(Folder, "BririFen.db") & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(psi)
            p.StandardInput.Write(File.ReadAllText(Path.Combine(RepoRoot(), "src", "Database", "schema.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        Dim v As Version = GetType(cDatabase).Assembly.GetName().Version
        mGlobal.AppVersion = CDec(v.Major & "." & v.Minor.ToString.PadLeft(2, "0"c) & If(v.Build > 0, v.Build.ToString, ""))
        mGlobal.KillFile = Path.Combine(Folder, "kill")
        mGlobal.SQL.Client = "SQLOLEDB"
        mGlobal.SQL.Address = Folder
        mGlobal.SQL.Database = "BririFen"
        mGlobal.SQL.ConnectionString = ""

        ' The start shows message boxes (the licence server cannot be reached here); close them.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If f.Modal Then
                                            Boxes.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        OpenResult = mGlobal.OpenConnection()
        closer.Stop()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mGlobal.DBM.Disconnect()
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function RepoRoot(<CallerFilePath> Optional sourceFile As String = "") As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(sourceFile), "..", ".."))
    End Function
End Class

Public Class DatabaseTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly Fx As DatabaseFixture

    Public Sub New(ByVal fixture As DatabaseFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub NewDatabaseIsUpgradedTo265()
        Assert.Equal(2.65D, mGlobal.DBMVersion)
        Assert.Equal("2.65", mGlobal.DBM("DBVersion"))
        Assert.True(mGlobal.DBM.RecordCount("PayrollPercentageData") = 0)
    End Sub

    <Fact>
    Public Sub UpdateRSRowInsertsThenUpdates()
        Dim d As New Dictionary(Of String, String) From {{"Label", "Panel"}, {"LabourRate", "55.5"}, {"IsAdministrative", "False"}}
        Dim id As Long = mGlobal.DBM.UpdateRSRow("", "Departments", d, False, False)
        Assert.True(id > 0)
        Assert.Equal(id, mGlobal.DBM.UpdateRSRow("ID=" & id, "Departments", New Dictionary(Of String, String) From {{"Label", "Paint"}}, False, False))
        Dim r As DataRow = mGlobal.DBM.SelectFirstRow(mGlobal.DBM.OpenTable("*", "Departments", "ID=" & id))
        Assert.Equal("Paint", r("Label"))
        Assert.Equal(55.5, r("LabourRate"))
        Assert.Equal(False, r("IsAdministrative"))
    End Sub

    <Fact>
    Public Sub ConfigValueReadsAndWrites()
        mGlobal.DBM("BusinessEmail") = "office@example.com"
        Assert.Equal("office@example.com", mGlobal.DBM("businessemail"))
    End Sub

    <Fact>
    Public Sub OpenSchemaReportsSqlServerTypes()
        Dim t As DataTable = mGlobal.DBM.OpenSchema("SELECT TOP 1 * FROM Jobs")
        Assert.Equal(GetType(Boolean), t.Columns("IsLocked").DataType)
        Assert.Equal(15, t.Columns("Rego").MaxLength)
        Assert.True(t.Columns("ID").AutoIncrement)
    End Sub

    <Fact>
    Public Sub PlannedTasksQueryReturnsBoardRows()
        Dim db As cDatabase = mGlobal.DBM
        Dim jobID As Long = db.UpdateRSRow("", "Jobs", New Dictionary(Of String, String) From {{"JobNum", "T100"}, {"Status", "O"}, {"DateIn", "2024-03-04"}}, False, False)
        Dim taskID As Long = db.UpdateRSRow("", "Tasks", New Dictionary(Of String, String) From {{"Code", "REF"}, {"Label", "Refinish"}}, False, False)
        db.ExecuteNonQuery("INSERT INTO JobAttributes (JobID,Attribute,[Value]) VALUES (" & jobID & ",'Sublet','" & taskID & "')")
        For Each sDay In {"2024-03-05", "2024-03-06"}
            db.ExecuteNonQuery("INSERT INTO Board (JobID,TaskID,SubTaskID,EmployeeID,DeptID,DateEntry,Pos,ChargedHours) VALUES (" & jobID & "," & taskID & ",0,0,0,'" & sDay & "',2,3)")
        Next
        Dim lBoardID As Long = db.GetInsertedID()
        db.ExecuteNonQuery("INSERT INTO TimeLogTasks (EmployeeID,BoardID,SubTaskID,DateStart) VALUES (0," & lBoardID & ",0,'2024-03-06')")

        Dim dt As DataTable = New JobQueries().PlannedTasks(jobID)
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("Sublet", dt.Rows(0)("Attribute"))
        Assert.Equal(DBNull.Value, dt.Rows(0)("Recording"))
        Assert.Equal("Y", dt.Rows(1)("Recording"))
        Assert.Equal(New Date(2024, 3, 6), dt.Rows(1)("DateEntry"))
    End Sub

    Private Class JobQueries
        Inherits cJob
        Public Function PlannedTasks(ByVal lJobID As Long) As DataTable
            Return GetPlannedTasks(lJobID)
        End Function
    End Class
End Class
