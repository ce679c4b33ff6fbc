' Syncs estimates, notes and totals from a remote database through a SQL Server linked server
' named quotimation, staging each set in SyncTemp before mGlobal.Sync processes it. InitClass
' splits SyncPath into seven connection parts and can register the linked server. SetFieldList
' must run before any sync so that the maps exist. Each sync method points the shared Map at its
' own map, rebuilds SyncTemp with a SELECT INTO that uses the map keys as aliases, and returns the
' processor's result, or -1 on error.
Imports mXsys = XsysConverter.cConverter

Public Class cSyncQM
    Dim JobMap As Dictionary(Of String, String)
    Dim NotesMap As Dictionary(Of String, String)
    Dim FiguresMap As Dictionary(Of String, String)
    Dim Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Holds the driver, provider, server, port, database, user and password parsed from SyncPath.
    ''' AddLinkedQMServer reads them.
    ''' </summary>
    Dim QM As New Dictionary(Of String, String)
    ''' <summary>
    ''' With an empty catalog and schema, QMDB &amp; ".pp_estimate" becomes
    ''' "quotimation...pp_estimate", a four-part linked-server name.
    ''' </summary>
    Dim QMDB As String

    Public ReadOnly Property GetJobMap() As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    Public Sub InitClass(Optional bAddLinkedServer As Boolean = False)
        On Error GoTo L0
        'SyncPath=driver|provider|server|port|database|uid|pwd
        Dim s() As String = Split(mGlobal.SyncPath, "|")
        ' Any count other than seven parts shows a message and leaves QM and QMDB unset.
        If s.Length <> 7 Then mForms.Msg(mTranslate.Translate("The sync path string is not in a correct format") & "!", "", MsgIcon.Exclamation) : Exit Sub
        QM("Driver") = s(0)
        QM("Provider") = s(1)
        QM("Server") = s(2)
        QM("Port") = s(3)
        QM("Database") = s(4)
        QM("Uid") = s(5)
        QM("Pwd") = s(6)

        QMDB = "quotimation.."
        If bAddLinkedServer Then AddLinkedQMServer()

' This label is reached after an error and also on normal completion, by falling through.
L0:        mXsys.ShowError(Err, "InitDBConnection")
    End Sub

    Public Sub AddLinkedQMServer()
        On Error GoTo L0
        ' When DBM is not connected, nothing is registered.
        If mGlobal.DBM.ConnectedOk Then
            ' Every part has its single quotes doubled because it is embedded in a SQL literal.
            ' The parts are joined into a Driver=...;Server=...;Port=... provider string. This
            ' call does not surface its own errors.
            mGlobal.DBM.ExecuteNonQuery("EXEC sp_addlinkedserver @server='quotimation',@srvproduct='',@provider='" & QM("Provider").Replace("'", "''") & "',@provstr='Driver=" & QM("Driver").Replace("'", "''") & ";Server=" & QM("Server").Replace("'", "''") & ";Port=" & QM("Port").Replace("'", "''") & ";Database=" & QM("Database").Replace("'", "''") & ";Uid=" & QM("Uid").Replace("'", "''") & ";Pwd=" & QM("Pwd").Replace("'", "''") & "'", False, False)
            ' With 'false' and a null local login, all local logins are mapped to the remote Uid
            ' and Pwd.
            mGlobal.DBM.ExecuteNonQuery("EXEC sp_addlinkedsrvlogin 'quotimation','false',null,'" & QM("Uid").Replace("'", "''") & "','" & QM("Pwd").Replace("'", "''") & "'", True, True)
            mForms.Msg("", mTranslate.Translate("Successfully Added Linked Server") & " 'quotimation'", MsgIcon.Information)
        End If
' Error 5 is not shown. Err is cleared so that no error state reaches the caller.
L0:        If Err.Number <> 5 Then mXsys.ShowError(Err, "AddLinkedQMServer")
        Err.Clear()
    End Sub

    Public Sub SetFieldList()
        '1.0.Jobs Table
        JobMap = New Dictionary(Of String, String)
        JobMap.Item("EstNum") = "pp_estimate.est_number"
        JobMap.Item("JobNum") = "pp_estimate.job_number"
        ' Only the first status character is kept, so the filter in SyncJobs can compare it with
        ' 'O'.
        JobMap.Item("Status") = "SUBSTRING(pp_estimate.status, 1, 1)"
        JobMap.Item("DateIn") = "pp_estimate.date_in"
        JobMap.Item("DateOut") = "pp_estimate.date_out"
        JobMap.Item("Customer") = "pp_estimate.cust_name"
        JobMap.Item("Address1") = "pp_estimate.cust_addr_1"
        JobMap.Item("Address2") = "pp_estimate.cust_addr_2"
        JobMap.Item("City") = "pp_estimate.cust_city"
        ' Unqualified columns such as cust_state and series resolve against pp_estimate, the only
        ' table in that query.
        JobMap.Item("State") = "cust_state"
        JobMap.Item("PostCode") = "cust_postcode"
        JobMap.Item("PhoneHome") = "pp_estimate.cust_ph_home"
        JobMap.Item("PhoneWork") = "pp_estimate.cust_ph_work"
        JobMap.Item("Fax") = "pp_estimate.cust_fax"
        JobMap.Item("Mobile") = "pp_estimate.cust_mob"
        JobMap.Item("Email") = "pp_estimate.cust_email"
        JobMap.Item("Insurer") = "pp_estimate.insurer_name"
        JobMap.Item("ClaimNum") = "pp_estimate.claim_num"
        JobMap.Item("Vehicle") = "pp_estimate.make"
        JobMap.Item("Model") = "pp_estimate.model"
        JobMap.Item("Badge") = "series"
        JobMap.Item("BuildYear") = "pp_estimate.build_year"
        JobMap.Item("Transmission") = "pp_estimate.trans"
        JobMap.Item("Rego") = "pp_estimate.rego"
        JobMap.Item("VIN") = "pp_estimate.vin"
        JobMap.Item("Colour") = "pp_estimate.colour"
        JobMap.Item("EstimatorName") = "pp_estimate.estimator_name"
        JobMap.Item("AssessorName") = "pp_estimate.assessor_name"
        JobMap.Item("AssessorMobile") = "pp_estimate.assessor_mobile"
        JobMap.Item("AssessorPhone") = "pp_estimate.assessor_phone"
        JobMap.Item("AssessorEmail") = "pp_estimate.assessor_email"
        JobMap.Item("PartsOrdered") = "pp_estimate.parts_ordered"
        JobMap.Item("PartsReceived") = "pp_estimate.parts_received"
        JobMap.Item("LoanCar") = "pp_estimate.has_loan_car"
        JobMap.Item("SUP9") = "pp_estimate.concurrent_est"
        JobMap.Item("IsAuthorized") = "pp_estimate.is_authorized"
        JobMap.Item("DateAuthorized") = "pp_estimate.date_auth"

        '3.0.Note Table
        NotesMap = New Dictionary(Of String, String)
        NotesMap.Item("EstNum") = "pp_note.est_number"
        NotesMap.Item("Created") = "pp_note.note_ts"
        NotesMap.Item("Details") = "pp_note.note_str"
        ' The source note id is stored as SyncID so that each note can be matched again on later
        ' runs.
        NotesMap.Item("SyncID") = "pp_note.note_id"

        '2.0.Figures Table
        FiguresMap = New Dictionary(Of String, String)
        ' Cents are summed across the estimate's pp_total rows and divided by 100.0 for decimal
        ' dollars. Example: 12345 and 655 give 130.00.
        FiguresMap.Item("RR") = "SUM(pp_total.rr_cents)/100.0"
        FiguresMap.Item("RI") = "SUM(pp_total.repair_cents)/100.0"
        FiguresMap.Item("REF") = "SUM(pp_total.refinish_cents)/100.0"
        FiguresMap.Item("MEC") = "SUM(pp_total.mech_cents)/100.0"
        FiguresMap.Item("MISC") = "SUM(pp_total.misc_cents)/100.0"
        FiguresMap.Item("SUBLET") = "SUM(pp_total.sublet_cents)/100.0"
        FiguresMap.Item("DC") = "SUM(pp_total.dc_cents)/100.0"
        FiguresMap.Item("TEMP_PARTS") = "SUM(pp_total.parts_cents)/100.0"
        ' TEMP_PARTS and TEMP_TOTAL feed the direct Jobs update in SyncFigures.
        FiguresMap.Item("TEMP_TOTAL") = "SUM(pp_total.job_cents)/100.0"
    End Sub

    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo L0
        Map = JobMap
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        Dim sSelect As String = ""
        For Each item In Map
            sSelect &= item.Value & " AS [" & item.Key & "],"
        Next
        mXsys.TrimEnd(sSelect, ",")
        ' This uses the same rule as the access-file sync: an estimate number above 0, with status
        ' 'O' or a matching Jobs row.
        Dim sSQL As String = "SELECT " & sSelect & " INTO SyncTemp FROM " & QMDB & ".pp_estimate WHERE " & Map.Item("EstNum") & ">0 AND (" & Map.Item("Status") & "='O' OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map.Item("EstNum") & "))"
        mGlobal.DBM.Execute(sSQL, bHandleError, bHandleError)

        'job_num is sometimes blank in QM, so update with est_number to take advantage of the script
        mGlobal.DBM.ExecuteNonQuery("UPDATE SyncTemp SET JobNum=EstNum WHERE (JobNum=0 OR JobNum IS NULL)", True)

        Return mGlobal.Sync.ProcessJobs(JobMap, lUpdated, lInserted, bHandleError)
        Exit Function
L0:        If bHandleError And Err.Number <> 0 Then mXsys.ShowError(Err, "SyncJobs")
        Return -1
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the ProcessNotes result, or -1 on error.
    ''' </summary>
    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo L0
        Map = NotesMap
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        Dim sSelect As String = ""
        For Each item In Map
            sSelect &= item.Value & " AS [" & item.Key & "],"
        Next
        mXsys.TrimEnd(sSelect, ",")
        ' Notes are joined to their estimate and kept only for estimates already in Jobs. When
        ' bOnlyOpenJobs is True, the job must also have Status 'O'.
        Dim sSQL As String = "SELECT " & sSelect & " INTO SyncTemp FROM " & QMDB & ".pp_note INNER JOIN " &
                             QMDB & ".pp_estimate ON pp_note.est_number=" &
                             "pp_estimate.est_number WHERE " & Map.Item("EstNum") & ">0 " &
                             "AND EXISTS (SELECT EstNum FROM Jobs WHERE Jobs.EstNum=" & Map.Item("EstNum") &
                             IIf(bOnlyOpenJobs, " AND Jobs.Status='O'", "") & ")"
        mGlobal.DBM.Execute(sSQL, bHandleError, bHandleError)
        Return mGlobal.Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError)
        Exit Function
L0:        If bHandleError And Err.Number <> 0 Then mXsys.ShowError(Err, "SyncNotes")
        Return -1
        Exit Function
    End Function


    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo L0
        Map = FiguresMap
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        ' SyncTemp2 is cleared here, and its name is the table passed to ProcessFigures at the
        ' end.
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False)
        Dim sSelect As String = ""
        For Each item In Map
            sSelect &= item.Value & " AS [" & item.Key & "],"
        Next
        mXsys.TrimEnd(sSelect, ",")

        ' Groups by estimate so that each job gets one row of summed totals. Variation rows count
        ' only when is_authorised is 1.
        Dim sSql As String = "SELECT pp_total.est_number [EstNum]," & sSelect & " INTO SyncTemp FROM " & QMDB & ".pp_total " &
             "WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND ", "") &
                " Jobs.EstNum=pp_total.est_number) " &
             "AND (pp_total.variation=0 OR pp_total.is_authorised=1) " &
             "GROUP BY pp_total.est_number"
        mGlobal.DBM.Execute(sSql, bHandleError, bHandleError)

        ' Only locked jobs whose parts or job total differ are updated. Errors from this statement
        ' are always shown.
        mGlobal.DBM.UpdateQuery("Jobs", "PartsTotal=SyncTemp.TEMP_PARTS,JobTotal=SyncTemp.TEMP_TOTAL FROM SyncTemp",
                                    "(Jobs.PartsTotal<>SyncTemp.TEMP_PARTS OR Jobs.JobTotal<>SyncTemp.TEMP_TOTAL) AND " &
                                    "Jobs.EstNum=SyncTemp.EstNum AND " &
                                    "Jobs.IsLocked=1", True, bHandleError)

        ' The table passed here is SyncTemp2, not the SyncTemp built above.
        Return mGlobal.Sync.ProcessFigures(Map, "SyncTemp2", lUpdated, lInserted, bHandleError)
        Exit Function
L0:        If bHandleError And Err.Number <> 0 Then mXsys.ShowError(Err, "SyncFigures")
        Return -1
        Exit Function
    End Function

End Class
