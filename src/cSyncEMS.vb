' Supplies the EMS sync with the field lists it carries and passes the work to the shared
' mGlobal.Sync engine. SetFieldList builds JobMap, NotesMap and FiguresMap, and it must run before
' any Sync method because each of those methods passes one of the maps straight on. The IsBigThree
' flag selects a variant with four differences. It drops several job columns and adds MiscTotal.
' It uses the BDY and FRA figure codes in place of RR and RI. It makes SyncJobs run an external
' program first, and it turns SyncNotes into a no-op. Each Sync method returns the engine's
' result, or -1 after an error.
Imports XsysConverter.cConverter

Public Class cSyncEMS
    Private JobMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    Private FiguresMap As Dictionary(Of String, String)
    Private Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Database and schema prefix; SyncFigures appends .TaskValues to it to name the table it
    ''' passes on.
    ''' </summary>
    Const EMSDB As String = "pp2_ems.dbo"

    ''' <summary>
    ''' Exposes the job field list built by SetFieldList; it is Nothing until that method has run.
    ''' </summary>
    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all three maps from scratch, so calling it again after IsBigThree changes gives the
    ''' matching field set. Every value is left empty.
    ''' </summary>
    Public Sub SetFieldList()
        Dim bBigThree As Boolean = mGlobal.Sync.IsBigThree

        JobMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)

        JobMap("EstNum") = ""
        JobMap("JobNum") = ""
        If Not bBigThree Then JobMap("Status") = ""
        If Not bBigThree Then JobMap("JobType") = ""
        JobMap("PartsTotal") = ""
        If bBigThree Then JobMap("MiscTotal") = ""
        JobMap("JobTotal") = ""
        JobMap("DateIn") = ""
        JobMap("DateOut") = ""
        JobMap("Customer") = ""
        JobMap("Address1") = ""
        JobMap("Address2") = ""
        JobMap("City") = ""
        JobMap("State") = ""
        JobMap("PostCode") = ""
        JobMap("PhoneHome") = ""
        JobMap("PhoneWork") = ""
        JobMap("Fax") = ""
        JobMap("Mobile") = ""
        JobMap("Email") = ""
        JobMap("Insurer") = ""
        JobMap("ClaimNum") = ""
        JobMap("Vehicle") = ""
        JobMap("Model") = ""
        JobMap("Badge") = ""
        JobMap("BuildYear") = ""
        JobMap("Transmission") = ""
        JobMap("Rego") = ""
        JobMap("VIN") = ""
        JobMap("Colour") = ""
        If Not bBigThree Then JobMap("LoanCar") = ""
        If Not bBigThree Then JobMap("SUP9") = ""
        If Not bBigThree Then JobMap("IsAuthorized") = ""
        If Not bBigThree Then JobMap("PartsOrdered") = ""
        If Not bBigThree Then JobMap("PartsReceived") = ""
        JobMap("EstimatorName") = ""
        JobMap("AssessorName") = ""
        JobMap("AssessorMobile") = ""
        JobMap("AssessorPhone") = ""
        JobMap("AssessorEmail") = ""
        JobMap("OriginEMS") = ""

        NotesMap("EstNum") = ""
        NotesMap("Created") = ""
        NotesMap("Details") = ""
        NotesMap("JobID") = ""

        ' Only the first two figure codes depend on the variant; the remaining five are common to
        ' both.
        If bBigThree Then
            FiguresMap("BDY") = ""
            FiguresMap("FRA") = ""
        Else
            FiguresMap("RR") = ""
            FiguresMap("RI") = ""
        End If

        FiguresMap("REF") = ""
        FiguresMap("MEC") = ""
        FiguresMap("MISC") = ""
        FiguresMap("SUBLET") = ""
        FiguresMap("DC") = ""

    End Sub

    ''' <summary>
    ''' Starts Process_Name without the shell and waits up to Process_TimeOut milliseconds. With
    ''' Read_Output it returns the text read from standard output, and otherwise it returns True.
    ''' Any exception while starting, waiting or reading the exit code yields Nothing.
    ''' </summary>
    Private Function Run_Process(Process_Name As String, Optional Process_Arguments As String = Nothing, Optional Read_Output As Boolean = Nothing, Optional Process_Hide As Boolean = False, Optional Process_TimeOut As Integer = 999999999)
        Try
            Dim exitCode As Integer
            Dim oProcess As New Process()
            Dim oProcessStartInfo As New ProcessStartInfo(Process_Name, Process_Arguments)

            oProcessStartInfo.CreateNoWindow = Process_Hide
            oProcessStartInfo.UseShellExecute = False
            oProcessStartInfo.RedirectStandardOutput = Read_Output
            oProcessStartInfo.RedirectStandardError = Read_Output

            oProcess.EnableRaisingEvents = True
            oProcess.StartInfo = oProcessStartInfo

            oProcess.Start()
            oProcess.WaitForExit(Process_TimeOut)
            exitCode = oProcess.ExitCode

            If Read_Output = True Then
                Dim Error_Output As String = oProcess.StandardOutput.ReadToEnd()
                Dim Output As String = oProcess.StandardOutput.ReadToEnd()

                If Error_Output IsNot Nothing Then
                    Return Error_Output
                ElseIf Output IsNot Nothing Then
                    Return Output
                End If
            End If

        Catch ex As Exception
            Return Nothing
        End Try

        Return True
    End Function

    Public Function SyncJobs(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True) As Long
        On Error GoTo ErrorHandler

        Dim bBigThree As Boolean = mGlobal.Sync.IsBigThree
        ' In the BigThree variant the program at SyncPath runs hidden, and Shell's wait flag
        ' blocks until it exits, before the jobs are processed.
        If bBigThree Then
            Dim ret = Shell(mGlobal.SyncPath, AppWinStyle.Hide, True)
        End If

        ' The caller's counters and error flag go straight to ProcessJobs, and its result becomes
        ' this method's result.
        Return mGlobal.Sync.ProcessJobs(JobMap, lUpdated, lInserted, bHandleError, True)

' Only reached through an error, since the Return above leaves first. An error returns -1; it is
' only shown when bHandleError is True.
ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If
    End Function

    Public Function SyncNotes(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = False) As Long
        On Error GoTo ErrorHandler

        Dim bBigThree As Boolean = mGlobal.Sync.IsBigThree
        ' The BigThree variant has no notes step: both counters are zeroed and 0 is returned
        ' without calling the engine.
        If bBigThree Then
            lInserted = 0
            lUpdated = 0
            Return 0
        End If

        Return mGlobal.Sync.ProcessNotes(NotesMap, lUpdated, lInserted, bHandleError, True)

ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncNotes")
            SyncNotes = -1
        End If
    End Function

    Public Function SyncFigures(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = False) As Long
        On Error GoTo ErrorHandler

        ' Passes FiguresMap and the TaskValues table name under EMSDB to ProcessFigures.
        Return mGlobal.Sync.ProcessFigures(FiguresMap, EMSDB & ".TaskValues", lUpdated, lInserted, bHandleError, True)

ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncFigures")
            SyncFigures = -1
        End If
    End Function


End Class
