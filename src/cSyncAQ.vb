' Stages data from Jet database files under SyncPath into a SQL Server work table named SyncTemp,
' then hands it to Sync for merging into the Jobs data. SetFieldList fills the column maps first.
' SyncJobs and SyncNotes then turn the map they use into a SELECT list whose aliases are the map
' keys, so each staged column carries a name that Sync.ProcessJobs or Sync.ProcessNotes receives
' along with the map. SyncFigures builds its own maps, accumulates totals in SyncTemp from three
' source files, writes job and parts totals to Jobs, then calls Sync.ProcessFigures. Each sync
' returns -1 when a source file is missing, and DateValidater separately lists implausible dates
' in the job file.
Imports System.IO
Imports System.Data.OleDb
Imports XsysConverter.cConverter
Imports System.Text.RegularExpressions

Public Class cSyncAQ

    ''' <summary>
    ''' Maps a SyncTemp column name to the source SQL expression that fills it; JobMap and NotesMap
    ''' stay Nothing until SetFieldList runs.
    ''' </summary>
    Private JobMap As Dictionary(Of String, String)
    Private FiguresMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Holds whichever of JobMap or NotesMap the most recent SyncJobs or SyncNotes call assigned.
    ''' </summary>
    Private Map As Dictionary(Of String, String)

    ''' <summary>
    ''' Returns the dictionary itself, not a copy, so a caller that edits it changes the columns the
    ''' next SyncJobs stages.
    ''' </summary>
    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Must run before SyncJobs or SyncNotes: while the maps are still Nothing, the For Each over
    ''' Map raises an error and the call returns -1. Calling it again replaces both maps with fresh
    ''' ones.
    ''' </summary>
    Sub SetFieldList()
        JobMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        'MUST have these fields populated
        JobMap("EstNum") = "ovd.Est_no"
        JobMap("JobNum") = "ovd.Job_no"
        JobMap("Status") = "ovd.Job_status"
        ' For any other Country value no JobTotal key is added, so that column is absent from
        ' SyncTemp. In Australia an Est_total of 110 becomes ROUND(110/1.1, 2) = 100.00; in New
        ' Zealand 115 becomes 100.00.
        If Client.Country = "Australia" Then JobMap("JobTotal") = "ROUND(ovd.Est_total/1.1, 2)"
        If Client.Country = "New Zealand" Then JobMap("JobTotal") = "ROUND(ovd.Est_total/1.15, 2)"
        JobMap("DateIn") = "ovd.Date_in"
        JobMap("DateOut") = "ovd.Date_out"

        'The rest are optional
        JobMap("Customer") = "ovd.Owner"
        JobMap("Address1") = "ovd.Address1"
        JobMap("Address2") = "ovd.Address2"
        JobMap("City") = "ovd.Town"
        JobMap("State") = "ovd.State"
        JobMap("PostCode") = "ovd.Post_code"
        JobMap("PhoneHome") = "ovd.Phone_h"
        JobMap("PhoneWork") = "ovd.Phone_w"
        JobMap("Fax") = "ovd.Fax"
        JobMap("Mobile") = "ovd.Mobile"
        ' The EmailAdr and Assessor prefixes refer to the OUTER APPLY aliases built in SyncJobs,
        ' so these entries only resolve inside that query.
        JobMap("Email") = "EmailAdr.OwnerEmail"
        JobMap("Insurer") = "ovd.Debtor"
        JobMap("ClaimNum") = "ovd.Claim_no"
        JobMap("Vehicle") = "ovd.Vehicle"
        JobMap("Model") = "ovd.Model"
        JobMap("Badge") = "ovd.Badge"
        JobMap("BuildYear") = "ovd.Year"
        JobMap("Transmission") = "ovd.Transmission"
        JobMap("Rego") = "ovd.Rego"
        JobMap("VIN") = "ovd.Vin"
        JobMap("Colour") = "ovd.Color"
        JobMap("EstimatorName") = "ovd.Est_by"
        JobMap("AssessorName") = "ovd.Est_assessor"
        JobMap("AssessorMobile") = "Assessor.AssessorPhone"
        JobMap("AssessorPhone") = "Assessor.AssessorCoPhone"
        JobMap("AssessorEmail") = "EmailAdr.Assessor1Email"
        JobMap("PartsOrdered") = "ovd.Part_ord_no"
        ' Evaluated per row: 10 parts ordered with 3 still to come gives 7 received.
        JobMap("PartsReceived") = "ovd.Part_ord_no-ovd.Part_to_come"
        ' Yields the string '1' when LoanCarDesp is non-empty and '0' otherwise, including NULL,
        ' because NULL<>'' is not true.
        JobMap("LoanCar") = "(CASE WHEN ovd.LoanCarDesp<>'' THEN '1' ELSE '0' END)"
        JobMap("SUP9") = "ovd.Own_book"
        ' LIKE 'Y' has no wildcard, so it acts as an equality test; any other value, NULL
        ' included, becomes '0'.
        JobMap("IsAuthorized") = "(CASE WHEN ovd.Est_ass_fg LIKE 'Y' THEN '1' ELSE '0' END)"

        ' Used only by SyncNotes; these keys are the required fields listed above SyncNotes.
        NotesMap("EstNum") = "AqNotes.Est_no"
        NotesMap("Created") = "AqNotes.aDate"
        NotesMap("Details") = "AqNotes.aNotes"


    End Sub

    ''' <summary>
    ''' Returns whatever Sync.ProcessJobs returns, or -1 when AqQte.mdb is missing or a step raises
    ''' an error; lUpdated and lInserted are passed by reference on to ProcessJobs.
    ''' </summary>
    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo eh

        Map = JobMap

        Dim FilePath = SyncPath & "AqQte.mdb"
        If Not FileExists(FilePath) Then
            Msg(FilePath & vbcrlf & vbcrlf & Translate("The above file cannot be found or is inaccessible") & "!",
                    Translate("Missing File"),
                    MsgIcon.None)
            Return -1
        End If

        ' SELECT INTO below creates SyncTemp and fails if the table already exists, so any earlier
        ' copy is dropped first.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim SelectList As String
        Dim FrameSelect As String
        Dim Pair As KeyValuePair(Of String, String)
        ' Each pair becomes text such as 'ovd.Job_no AS [JobNum],', giving staged columns named
        ' after the map keys.
        For Each Pair In Map
            SelectList &= Pair.Value & " AS [" & Pair.Key & "],"
        Next
        Pair = Nothing
        TrimEnd(SelectList, ",")

        'Create a Temporary Table based on the Jobs table, with the correct field names
        FrameSelect = "SELECT " & SelectList & "
                INTO SyncTemp
                FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(FilePath, "'", "''") & "')...ovd [ovd]
                OUTER APPLY (SELECT TOP 1 * FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(SyncPath, "'", "''") & "AQOvdEmail.mdb')...EmailAdr [EmailAdr] WHERE EmailAdr.Est_no=ovd.Est_no) [EmailAdr]
                OUTER APPLY (SELECT TOP 1 * FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(SyncPath, "'", "''") & "AQPAINT.mdb')...Assessor [Assessor] WHERE Assessor.Assessor=ovd.Est_assessor) [Assessor]
                WHERE " & Map("JobNum") & ">0 AND (" & Map("Status") & "='O' OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & "))"
        ' The two OUTER APPLY joins keep every ovd row even without a matching email or assessor
        ' record, and TOP 1 keeps duplicates there from multiplying rows. The WHERE stages only
        ' jobs with a positive job number that are either open (status O) or already have their
        ' estimate in Jobs. Single quotes in the paths are doubled so the paths stay inside the
        ' SQL string literals.
        DBM.Execute(FrameSelect, bHandleError, bHandleError)

        ' ProcessJobs receives the same map whose keys became the SyncTemp column names.
        Return Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)

eh:
        ' The handler is reached only through an error, because Return comes before it. With
        ' bHandleError False an error is not shown and still returns -1.
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If
    End Function


    'Required fields
    '   EstNum
    '   Created
    '   Details

    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        ' Follows the same flow as SyncJobs, but stages rows from AQNOTES.mdb. Returns the result
        ' of Sync.ProcessNotes, or -1 on a missing file or an error.
        On Error GoTo eh

        Map = NotesMap

        Dim FilePath = SyncPath & "AQNOTES.mdb"
        If Not FileExists(FilePath) Then
            Msg(FilePath & vbcrlf & vbcrlf & Translate("The above file cannot be found or is inaccessible") & "!",
                    Translate("Missing File"),
                    MsgIcon.None)
            Return -1
        End If

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim SelectList As String
        Dim FrameSelect As String
        Dim Pair As KeyValuePair(Of String, String)
        For Each Pair In Map
            SelectList &= Pair.Value & " AS [" & Pair.Key & "],"
        Next
        Pair = Nothing
        TrimEnd(SelectList, ",")

        'Create a Temporary Table based on the Jobs table, with the correct field names
        FrameSelect = "SELECT " & SelectList & "
                INTO SyncTemp
                FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(FilePath, "'", "''") & "')...AqNotes [AqNotes]
                WHERE " & Map("EstNum") & ">0 AND EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & IIf(bOnlyOpenJobs, " AND Jobs.Status='O'", "") & ")"
        ' The EXISTS test means notes are never staged for an estimate absent from Jobs, and with
        ' bOnlyOpenJobs True (the default) only jobs whose Status is O qualify; estimate numbers
        ' of zero or below are skipped.
        DBM.Execute(FrameSelect, bHandleError, bHandleError)

        Return Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError, False)
eh:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncNotes")
            SyncNotes = -1
        End If
    End Function

    ''' <summary>
    ''' Builds per-estimate figures in four steps that must run in order, because steps two and
    ''' three add to the totals step one stores. There is no On Error handler here, so an error
    ''' raised in this method is not turned into -1 by it.
    ''' </summary>
    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long

        'FIRST - GET TOTAL BASIC VALUES
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        ' Both work tables are dropped up front; only SyncTemp is rebuilt here, and the SyncTemp2
        ' name is passed to Sync.ProcessFigures at the end.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)

        Dim FilePath = SyncPath & "aqesttot.mdb"
        If Not FileExists(FilePath) Then
            Msg(FilePath & vbcrlf & vbcrlf & Translate("The above file cannot be found or is inaccessible") & "!",
                    Translate("Missing File"),
                    MsgIcon.None)
            Return -1
        End If

        ' Step one copies stored totals per estimate; RI combines three stored amounts into one
        ' column.
        FiguresMap = New Dictionary(Of String, String)
        FiguresMap("RR") = "AAmt_RR"
        FiguresMap("RI") = "AAmt_RI+AAmt_RA+AAmt_UF"
        FiguresMap("REF") = "AAmt_RF"
        FiguresMap("MEC") = "AAmt_MEC"
        FiguresMap("MISC") = "AAmt_MIS"
        FiguresMap("SUBLET") = "AAmt_Sub"
        FiguresMap("DC") = "AAmt_DC"

        ' TEMP_TOTAL and TEMP_PARTS start as stored totals and are raised by steps two and three
        ' before step four copies them into Jobs.
        FiguresMap("TEMP_TOTAL") = "AAmt_Tax1"
        FiguresMap("TEMP_PARTS") = "AAmt_Parts"

        Dim SelectList As String = ""
        For Each Pair As KeyValuePair(Of String, String) In FiguresMap
            SelectList &= Pair.Value & " AS [" & Pair.Key & "],"
        Next
        TrimEnd(SelectList, ",")

        Dim sql = "SELECT EstNo AS [EstNum]," & SelectList & "
                INTO SyncTemp
                FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(FilePath, "'", "''") & "')...QteTotal [QteTotal]
                WHERE EXISTS (
                            SELECT Jobs.EstNum FROM Jobs
                            WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND", "") & " QteTotal.EstNo=Jobs.EstNum
                            )"

        ' Only estimates present in Jobs are staged, and with bOnlyOpenJobs True only those with
        ' Status O.
        DBM.Execute(sql, bHandleError, bHandleError)


        'SECOND - GET FIGURES PER LINE ITEM
        FilePath = SyncPath & "aqqtet.mdb"
        If Not FileExists(FilePath) Then
            Msg(FilePath & vbcrlf & vbcrlf & Translate("The above file cannot be found or is inaccessible") & "!",
                    Translate("Missing File"),
                    MsgIcon.None)
            ' If this file is missing, SyncTemp keeps only the step one values and Jobs is not
            ' updated.
            Return -1
        End If

        FiguresMap = New Dictionary(Of String, String)
        FiguresMap("RR") = "SUM(qtet.Adj_RR_amt)"
        FiguresMap("RI") = "SUM(qtet.Adj_RI_amt)+SUM(qtet.Adj_RA_amt)+SUM(qtet.Adj_UF_amt)"
        FiguresMap("REF") = "SUM(qtet.Adj_REF_amt)"
        FiguresMap("MEC") = "SUM(qtet.Adj_MEC_amt)"
        FiguresMap("MISC") = "SUM(qtet.Adj_MISC_amt)"
        FiguresMap("SUBLET") = "SUM(qtet.Adj_SUBLET_amt)"
        FiguresMap("DC") = "SUM(qtet.Adj_DC_amt)"

        Dim UpdateList As String = ""
        Dim ValueList As String = ""
        Dim SelectList2 As String = ""
        For Each Pair As KeyValuePair(Of String, String) In FiguresMap
            ' Produces text such as 'RR=(SyncTemp.RR+A.RR)': a stored RR of 500 plus 120 summed
            ' from line items gives 620.
            UpdateList &= Pair.Key & "=(SyncTemp." & Pair.Key & "+A." & Pair.Key & "),"
        Next
        For Each Pair As KeyValuePair(Of String, String) In FiguresMap
            ' ValueList joins every expression with +, so once the alias below is appended it
            ' forms one LABOUR column summing all seven groups.
            ValueList &= Pair.Value & "+"
            SelectList2 &= Pair.Value & " [" & Pair.Key & "],"
        Next
        TrimEnd(UpdateList, ",")
        TrimEnd(ValueList, "+")
        TrimEnd(SelectList2, ",")


        'Special Cases: 
        'AQ does not populate these value unless the job is reacalculated, so this needs to be to the TEMP_XXXX values.
        'TEMP values are stored totals that will be checked against flagged line item totals
        'Two extra groups added to properly reflect your AQ calculations.  This effectively keeps the web portal figures in sync, as if AQ had done a recalculation


        'This gets the TEMP_TOTAL & TEMP_PARTS from the known stored total value
        UpdateList &= ",TEMP_TOTAL=TEMP_TOTAL+(A.LABOUR+A.PARTS), TEMP_PARTS=TEMP_PARTS+A.PARTS"
        ' Closes the derived LABOUR column and adds PARTS from the part amounts, so TEMP_TOTAL
        ' rises by labour plus parts; for example, 300 labour and 200 parts add 500.
        ValueList &= " [LABOUR],SUM(qtet.Adj_part_amt) [PARTS]"

        ' Only supplement 9 lines are summed, and only for jobs whose SUP9 is Y. Unless
        ' SyncParameter1 converts to True, lines whose Desp starts with .C are left out. Supp_no
        ' is fixed by the WHERE, so grouping by Est_no and Supp_no yields one row per estimate.
        sql = "UPDATE SyncTemp SET " & UpdateList & "
                FROM (
                    SELECT Est_no [EstNum]," & ValueList & "," & SelectList2 & "
                    FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(FilePath, "'", "''") & "')...qtet [qtet]
                    WHERE qtet.Supp_no=9 " & IIf(ToBool(SyncParameter1), "", " AND NOT qtet.Desp Like '.C%'") & "
                    GROUP BY Est_no,Supp_no
                ) [A]
                INNER JOIN Jobs ON Jobs.EstNum=A.EstNum
                WHERE A.EstNum=SyncTemp.EstNum AND Jobs.SUP9='Y'"

        DBM.Execute(sql, bHandleError, bHandleError)


        'THIRD - ADD THE MATERIAL TOTAL AS CALCULATED BY AQ
        FilePath = SyncPath & "AQMatLst.mdb"
        If Not FileExists(FilePath) Then
            Msg(FilePath & vbcrlf & vbcrlf & Translate("The above file cannot be found or is inaccessible") & "!",
                    Translate("Missing File"),
                    MsgIcon.None)
            Return -1
        End If

        ' Step three adds supplement 9 material amounts to TEMP_TOTAL only, under the same
        ' SUP9='Y' condition, so TEMP_PARTS is unchanged.
        sql = "UPDATE SyncTemp SET TEMP_TOTAL=TEMP_TOTAL+A.MATERIAL
                FROM (
                    SELECT Est_no [EstNum],SUM(Mat_amt) [MATERIAL]
                    FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & Replace(FilePath, "'", "''") & "')...MatList [mat]
                    WHERE Supp_no=9
                    GROUP BY Est_no,Supp_no
                ) [A]
                INNER JOIN Jobs ON Jobs.EstNum=A.EstNum
                WHERE A.EstNum=SyncTemp.EstNum AND Jobs.SUP9='Y'"
        DBM.Execute(sql, bHandleError, bHandleError)

        'FOURTH - UPDATE THE JOB TOTAL CALLED 'JobTotal' AND  NOT CALLED TEMP_XXXX
        DBM.UpdateQuery("Jobs", "JobTotal=ISNULL(SyncTemp.TEMP_TOTAL,0), PartsTotal=ISNULL(SyncTemp.TEMP_PARTS,0) FROM SyncTemp", "(Jobs.JobTotal<>ISNULL(SyncTemp.TEMP_TOTAL,0) OR Jobs.PartsTotal<>ISNULL(SyncTemp.TEMP_PARTS,0)) AND Jobs.EstNum=SyncTemp.EstNum And Jobs.OriginEMS='AQ'", True, bHandleError)


        ' The UpdateQuery above touches only Jobs rows from AQ whose totals differ, and it writes
        ' NULL totals as 0. FiguresMap now holds the line-item map from step two, and that map is
        ' what ProcessFigures receives.
        Return Sync.ProcessFigures(FiguresMap, "SyncTemp2", lUpdated, lInserted, bHandleError, False)

    End Function

    ''' <summary>
    ''' Opens AqQte.mdb directly over OLE DB and returns one line per out-of-range date in ovd, or
    ''' an empty string when none is found. A missing file returns Nothing, and so does an error
    ''' caught by eh, after ShowError reports it.
    ''' </summary>
    Private Function DateValidater() As String
        On Error GoTo eh

        If Not FileExists(SyncPath & "AqQte.mdb") Then
            Msg(SyncPath & "AqQte.mdb" & vbCrLf & vbCrLf & Translate("The above file cannot be found or is inaccessible") & "!",
                Translate("Missing File"),
                MsgIcon.None)
            Exit Function
        End If

        Dim cn As New OleDbConnection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SyncPath & "AqQte.mdb;"
        cn.Open()
        ' The value 1 is ConnectionState.Open.
        If cn.State <> 1 Then
            cn.Close()
            Return Translate("Failed To connect To Jobs database 'AqQte.mdb'")
        End If

        Dim da As New OleDbDataAdapter
        da.SelectCommand = New OleDbCommand("Select Est_no,Est_date,Date_in,Date_out FROM ovd", cn)
        Dim dt As New DataTable
        da.Fill(dt)

        Dim strMsg As String = ""
        Dim dDate As Date

        ' Continue if a row cannot be read for any reason
        On Error Resume Next

        For Each DR As DataRow In dt.Rows
            ' Check est_date
            If Not IsDBNull(DR("Est_date")) Then
                dDate = CDate(DR("Est_date"))
                ' A year is accepted from 1999 up to next year: with the current year N, a date in
                ' year N+1 passes and one in year N+2 is listed.
                If dDate.Year < 1999 Or dDate.Year > Now.Year + 1 Then
                    strMsg &= "Est. " & DR("Est_no") & "  ->  " & "Est_date = " & dDate.ToShortDateString & vbCrLf
                End If
            End If

            ' Check date_in
            If Not IsDBNull(DR("Date_in")) Then
                dDate = CDate(DR("Date_in"))
                If dDate.Year < 1999 Or dDate.Year > Now.Year + 1 Then
                    strMsg &= "Est. " & DR("Est_no") & "  ->  " & "Date_in  = " & dDate.ToShortDateString & vbCrLf
                End If
            End If

            ' Check date_out
            If Not IsDBNull(DR("Date_out")) Then
                dDate = CDate(DR("Date_out"))
                If dDate.Year < 1999 Or dDate.Year > Now.Year + 1 Then
                    strMsg &= "Est. " & DR("Est_no") & "  ->  " & "Date_out = " & dDate.ToShortDateString & vbCrLf
                End If
            End If
        Next




        cn.Close()
        Return strMsg


eh:
        ' Reached only through an error raised before On Error Resume Next; cn is still Nothing if
        ' the error came before it was created.
        If cn IsNot Nothing Then cn.Close()
        ShowError(Err, "DateValidater")
    End Function

End Class
