''' <summary>
''' Pulls job and figure data from a remote quoting database, reached through a SQL Server linked
''' server named 'flexiquote', into a local SyncTemp table, then passes the chosen column map to
''' Sync.ProcessJobs or Sync.ProcessFigures. InitClass must run first. It parses SyncPath into the
''' FQ connection parts, builds the FQDB four-part name prefix, reads the open-stage range from
''' SyncParameter1, and can register the linked server. SetFieldList then builds both column maps
''' from that range. SyncJobs and SyncFigures each turn a map into a SELECT ... INTO SyncTemp before
''' calling Sync. The shared Map field holds whichever map the last sync used.
''' </summary>
Public Class cSyncFQ
    Dim JobMap As Dictionary(Of String, String)
    Dim FiguresMap As Dictionary(Of String, String)
    Dim Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Filled in InitClass under the keys Provider, Server, Port, Instance, Database, Uid and Pwd;
    ''' stays empty when SyncPath is malformed.
    ''' </summary>
    Dim FQ As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Dim FQDB As String
    ''' <summary>
    ''' Two strings giving the low and high JOBSTAGE.sortkey bounds for a job counted as open; they
    ''' default to "50" and "80".
    ''' </summary>
    Dim StageRange As String()

    ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    '' Initializes DB Connection
    Sub InitClass(Optional ByVal bAddLinkedServer As Boolean = False)
        On Error GoTo L0

        ' SyncPath needs exactly seven pipe-separated fields in the order provider, server, port,
        ' instance, database, uid, pwd. Six fields, for example, show the message, set the default
        ' range and leave FQ and FQDB unset.
        Dim l As String() = Split(SyncPath, "|")
        If l.Length <> 7 Then
            Call Msg(Translate("The server string is not in a correct format") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            StageRange = Split("50|80", "|")
            Return
        Else
            FQ("Provider") = l(0)
            FQ("Server") = l(1)
            FQ("Port") = l(2)
            FQ("Instance") = l(3)
            FQ("Database") = l(4)
            FQ("Uid") = l(5)
            FQ("Pwd") = l(6)
        End If
        ' A Database value of "FQ" gives "flexiquote.FQ.dbo", so remote tables are addressed by
        ' four-part names through the linked server.
        FQDB = "flexiquote." & FQ("Database") & ".dbo"
        StageRange = Split(SyncParameter1, "|")
        ' Anything other than two fields, such as "60" alone, falls back to the range 50 to 80.
        If StageRange.Length <> 2 Then StageRange = Split("50|80", "|")
        If bAddLinkedServer Then Call AddLinkedFQServer()
        Exit Sub
L0:
        Call ShowError(Err, "InitDBConnection")
    End Sub

    Sub AddLinkedFQServer()
        On Error GoTo L0
        ' Nothing is registered while the local connection is down.
        If DBM.ConnectedOk Then
            ' Single quotes are doubled so each value stays inside its T-SQL literal. The data
            ' source takes the form "server\instance,port".
            DBM.ExecuteNonQuery("EXEC sp_addlinkedserver @server='flexiquote',@srvproduct='',@provider='" & Replace(FQ("Provider"), "'", "''") & "',@datasrc='" & Replace(FQ("Server"), "'", "''") & "\" & Replace(FQ("Instance"), "'", "''") & "," & Replace(FQ("Port"), "'", "''") & "'", False, False)
            DBM.ExecuteNonQuery("EXEC sp_addlinkedsrvlogin 'flexiquote','false',null,'" & Replace(FQ("Uid"), "'", "''") & "','" & Replace(FQ("Pwd"), "'", "''") & "'", True, True)
            Call Msg("", Translate("Successfully Added Linked Server") & " 'flexiquote'", MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        End If
        Exit Sub
L0:
        ' Error 5 leaves the sub silently, without showing or clearing the error.
        If Err.Number = 5 Then Exit Sub
        Call ShowError(Err, "AddLinkedFQServer")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Must follow InitClass, because the Status expression reads StageRange; calling it again
    ''' replaces both maps. Keys become local column names and values are source SQL expressions.
    ''' </summary>
    Sub SetFieldList()
        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        JobMap("EstNum") = "QUOTE1.QTNNO"
        ' Both numbers come from QTNNO, so one quote number identifies the job on both sides.
        JobMap("JobNum") = "QUOTE1.QTNNO"
        ' ********************************************************************************************************************************
        ' * Status(CASE WHEN JOBSTAGE.sortkey>=50 AND JOBSTAGE.sortkey<=80 THEN 'O' ELSE 'C' END)
        ' ********************************************************************************************************************************
        JobMap("Status") = "(CASE WHEN JOBSTAGE.sortkey>=" & ToInt(StageRange(0)) & " AND JOBSTAGE.sortkey<=" & ToInt(StageRange(1)) & " THEN 'O' ELSE 'C' END)"
        JobMap("PartsTotal") = "QUOTE1.PRTTOTAL"
        JobMap("JobTotal") = "QUOTE1.TOTAL+QUOTE1.PRTTOTAL+QUOTE1.MISTOTAL"
        JobMap("DateIn") = "QUOTE1.CAR_IN"
        JobMap("DateOut") = "QUOTE1.TARGETDATE"
        JobMap("Customer") = "CUSTOMER.FIRSTNAME+' '+CUSTOMER.NAME"
        JobMap("Address1") = "CUSTOMER.STREET"
        JobMap("City") = "CUSTOMER.SUBURB"
        JobMap("PhoneHome") = "CUSTOMER.PHONE_P"
        JobMap("PhoneWork") = "CUSTOMER.PHONE_B"
        JobMap("Fax") = "CUSTOMER.FAX"
        JobMap("Mobile") = "CUSTOMER.MOBILE"
        JobMap("Email") = "CUSTOMER.EMAIL"
        JobMap("Insurer") = "INSURER.NAME"
        JobMap("ClaimNum") = "QUOTE1.CLAIM"
        JobMap("Vehicle") = "COALESCE(MODEL.MAKE,UNMODEL.MAKE)"
        JobMap("Model") = "COALESCE(MODEL.MODEL,UNMODEL.MODEL)"
        JobMap("BuildYear") = "CAR.YEAR"
        JobMap("Transmission") = "CAR.XMISSION"
        JobMap("Rego") = "CAR.REGO"
        JobMap("VIN") = "CAR.VIN"
        JobMap("Colour") = "CAR.COLOUR"
        JobMap("EstimatorName") = "QUOTE1.QUOTER"
        JobMap("AssessorName") = "QUOTE1.ASSESS"
        JobMap("IsAuthorized") = "(CASE WHEN QUOTE1.AUTHDATE IS NULL THEN '0' ELSE '1' END)"

        ' These are aggregates, so they only fit the GROUP BY query in SyncFigures.
        FiguresMap("RR") = "SUM(QUOTE1.RR_TOTAL)"
        FiguresMap("RI") = "SUM(QUOTE1.RA_TOTAL)"
        FiguresMap("REF") = "SUM(QUOTE1.PAINT_TOTAL)"
        FiguresMap("MISC") = "SUM(QUOTE1.MISTOTAL)"
    End Sub

    Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo L0
        Map = JobMap
        ' SELECT ... INTO needs the table to be absent, so it is dropped first.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        Dim Fxx As String = ""
        For Each i As KeyValuePair(Of String, String) In Map
            ' Produces items like "QUOTE1.QTNNO AS [EstNum],", so SyncTemp columns take the map
            ' keys as names.
            Fxx &= i.Value & " AS [" & i.Key & "],"
        Next
        TrimEnd(Fxx, ",")
        ' Takes only main quotes (SUBQUOTE=0) with a non-empty number, and only when their stage
        ' is in range or the number already exists in local Jobs. This keeps jobs that have left
        ' the open range still updated.
        Dim SQL As String = "SELECT " & Fxx & " INTO SyncTemp" & _
                " FROM " & FQDB & ".QUOTE1" & _
                " INNER JOIN " & FQDB & ".JOBSTAGE ON QUOTE1.JOB_STAGE=JOBSTAGE.stage" & _
                " INNER JOIN " & FQDB & ".CAR ON QUOTE1.REGO=CAR.REGO" & _
                " LEFT OUTER JOIN " & FQDB & ".MODEL ON CAR.MODEL_ID=MODEL.MODEL_ID" & _
                " LEFT OUTER JOIN " & FQDB & ".UNMODEL ON CAR.MODEL_ID=UNMODEL.MODEL_ID" & _
                " INNER JOIN " & FQDB & ".CUSTOMER ON CAR.CUST_ID=CUSTOMER.CUST_ID" & _
                " LEFT JOIN " & FQDB & ".INSURER ON QUOTE1.INSURER_ID=INSURER.INSURER_ID" & _
                " WHERE " & Map("JobNum") & "<>''" & _
                " AND QUOTE1.SUBQUOTE=0" & _
                " AND ((JOBSTAGE.sortkey>=" & ToInt(StageRange(0)) & " AND JOBSTAGE.sortkey<=" & ToInt(StageRange(1)) & ") OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & "))"
        DBM.Execute(SQL, bHandleError, bHandleError)

        ' Sums in-range subquotes per quote number and adds them onto the main quote's PartsTotal
        ' and JobTotal. For example, a JobTotal of 1000 with subquotes of 200 and 50 becomes 1250.
        ' Rows without in-range subquotes keep their totals.
        SQL = "UPDATE SyncTemp SET PartsTotal=SyncTemp.PartsTotal+SQ.PartsTotal,JobTotal=SyncTemp.JobTotal+SQ.JobTotal
                FROM (
	                SELECT " & Map("EstNum") & " [EstNum],SUM(" & Map("PartsTotal") & ") [PartsTotal],SUM(" & Map("JobTotal") & ") [JobTotal]
	                FROM " & FQDB & ".QUOTE1
                    INNER JOIN " & FQDB & ".JOBSTAGE ON QUOTE1.JOB_STAGE=JOBSTAGE.stage
	                WHERE QUOTE1.SUBQUOTE>0 AND (JOBSTAGE.sortkey>=" & ToInt(StageRange(0)) & " AND JOBSTAGE.sortkey<=" & ToInt(StageRange(1)) & ")
	                GROUP BY " & Map("EstNum") & "
                ) [SQ]
                WHERE SyncTemp.EstNum=SQ.EstNum"
        Call DBM.ExecuteNonQuery(SQL, bHandleError, bHandleError)

        ' The normal path returns ProcessJobs' result here; the label below is reached only on
        ' error and yields -1.
        Return Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)
L0:
        If Err.Number <> 0 Then
            If bHandleError Then Call ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If
    End Function

    ''' <summary>
    ''' Does no syncing: both counters are reset and 0 is returned.
    ''' </summary>
    Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        lUpdated = 0
        lInserted = 0
        Return lInserted + lUpdated
    End Function

    Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo L0
        Map = FiguresMap
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)
        Dim Fxx As String = ""
        For Each i As KeyValuePair(Of String, String) In Map
            Fxx &= i.Value & " AS [" & i.Key & "],"
        Next
        TrimEnd(Fxx, ",")
        ' Groups every QUOTE1 row with a matching stage, subquotes included, by quote number,
        ' limited to numbers already in local Jobs. bOnlyOpenJobs also requires Jobs.Status 'O',
        ' the value the Status expression writes for in-range jobs.
        Dim SQL As String = "SELECT " & JobMap("EstNum") & " [EstNum]," & Fxx & " INTO SyncTemp" & _
                " FROM " & FQDB & ".QUOTE1" & _
                " INNER JOIN " & FQDB & ".JOBSTAGE ON QUOTE1.JOB_STAGE=JOBSTAGE.stage" & _
                " WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND ", "") & " Jobs.EstNum=" & JobMap("EstNum") & ") " & _
                "GROUP BY " & JobMap("EstNum")
        DBM.Execute(SQL, bHandleError, bHandleError)

        ' SyncTemp2 was dropped above so that the name passed here starts free.
        Return Sync.ProcessFigures(Map, "SyncTemp2", lUpdated, lInserted, bHandleError, False)
L0:
        If Err.Number <> 0 Then
            If bHandleError Then Call ShowError(Err, "SyncFigures")
            SyncFigures = -1
        End If
    End Function

End Class
