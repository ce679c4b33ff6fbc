Imports XsysConverter

Public Class cSyncPPG
    ' this syncs the data from PPG to the PP database (data pull based approach).
    ' this syncrhonizes the data from PPG to BririFen. This is a general purpose
    ' this is for Point to Point
    ' utility that will pull PPG data into PPlans and update all relevant fields for PP

    Dim JobMap As Dictionary(Of String, String)
    Dim FiguresMap As Dictionary(Of String, String), NotesMap As Dictionary(Of String, String), Map As Dictionary(Of String, String)

    ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    Sub SetFieldList()
        ' set job fields to process.
        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        JobMap("EstNum") = "QuoteHeader.QuoteNo"
        ' Status J becomes O and F becomes C. Any other status gives NULL.
        JobMap("JobNum") = "QuoteHeader.QuoteNo" : JobMap("Status") = "(CASE WHEN QuoteHeader.Status='J' THEN 'O' WHEN QuoteHeader.Status='F' THEN 'C' END)"
        JobMap("DateIn") = "QuoteHeader.DateInShop" : JobMap("DateOut") = "QuoteHeader.DateDue"
        JobMap("Customer") = "QuoteHeader.CustName" : JobMap("Address1") = "Address.AddrLine1" : JobMap("Address2") = "Address.AddrLine2" : JobMap("City") = "Address.Suburb" : JobMap("State") = "Address.State"
        JobMap("PostCode") = "Address.PostCode" : JobMap("PhoneHome") = "Address.PhoneNo1" : JobMap("PhoneWork") = "Address.PhoneNo2" : JobMap("Fax") = "Address.FaxNo"
        JobMap("Mobile") = "Address.MobPhoneNo" : JobMap("Email") = "Address.Email" : JobMap("Insurer") = "QuoteHeader.InsCoCode"
        JobMap("ClaimNum") = "QuoteHeader.ClaimNo" : JobMap("Vehicle") = "QuoteHeader.VehMake" : JobMap("Model") = "QuoteHeader.VehModel"
        JobMap("Badge") = "QuoteHeader.VehModel" : JobMap("BuildYear") = "QuoteHeader.VehYear" : JobMap("Transmission") = "QuoteHeader.VehTransmission"
        JobMap("Rego") = "QuoteHeader.Rego" : JobMap("VIN") = "QuoteHeader.ChassisNo" : JobMap("Colour") = "QuoteHeader.VehColour"
        JobMap("EstimatorName") = "COALESCE(Employees.Name, QuoteHeader.QuotedByCode)" : JobMap("AssessorName") = "Assessors.Name"
        JobMap("AssessorMobile") = "Assessors.Phone" : JobMap("AssessorEmail") = "Assessors.Email"
        JobMap("IsAuthorized") = "(CASE WHEN NOT QuoteHeader.DateAuthorised IS NULL THEN '1' ELSE '0' END)"

        NotesMap("EstNum") = "QuoteNo" : NotesMap("Created") = "NoteDate" : NotesMap("Details") = "Note"
        FiguresMap("RR") = "RR"
        FiguresMap("RI") = "RP" ' RP is Replace for insurance purposes. RP has the value of SR plus any additional costs of Replacement.
        FiguresMap("REF") = "PT" ' Piecework Labour for PP.
        FiguresMap("MEC") = "ME" ' Mechanical for PP is equivalent to Straight Repair in PPG.
        FiguresMap("MISC") = "MS"
        FiguresMap("SUBLET") = "SB" ' Sublet.
        FiguresMap("DC") = "DC"
        FiguresMap("TEMP_PARTS") = "PA" ' This is used here just because we have an issue with mapping the PartsTotal.
        FiguresMap("TEMP_TOTAL") = "TOTAL" ' This is used here just because we have an issue with mapping the JobTotal.

    End Sub

    Function SyncJobs(Optional ByRef lUpdated& = 0, Optional ByRef lInserted& = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo L0
        Dim sSQL As String
        Dim sPath As String 'final path +Filename
        Dim sSource As String
        ' Map is the JobMap that SetFieldList builds, so SetFieldList must run first. The same Map
        ' is passed to Sync.ProcessJobs.
        Map = JobMap
        ' set database path from global
        sPath = SyncPath & "EQ.mdb"
        If Not FileExists(sPath) Then
            Msg(sPath & vbNewLine & vbNewLine & Translate("The above file cannot be found or is inaccessible") & "!", Translate("Missing File"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            Return -1
        End If
        ' Single quotes are doubled because the path is placed inside a T-SQL string literal in
        ' OPENDATASOURCE.
        sSource = sPath.Replace("'", "''")
        ' ok, lets do the sync.
        ' step 1: sync the database.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim sFrom As String
        ' need to also map the column names
        sFrom = ""
        For Each m As KeyValuePair(Of String, String) In Map
            ' Each key becomes a SyncTemp column name and each value is the Access expression that
            ' fills it.
            sFrom &= m.Value & " AS [" & m.Key & "],"
        Next
        cConverter.TrimEnd(sFrom, ",")
        ' this query does not exclude temp tables or temp titled entries. we do not care. just need to be careful on source.
        sSQL = "SELECT " & sFrom & " INTO SyncTemp" & _
            " FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...QuoteHeader [QuoteHeader]" & _
            " OUTER APPLY (SELECT TOP 1 * FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...Address [Address] WHERE Address.QuoteNo=QuoteHeader.QuoteNo AND Address.AddrType LIKE 'QUOTE') [Address]" & _
            " OUTER APPLY (SELECT TOP 1 * FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...Assessors [Assessors] WHERE Assessors.AssessorCode=QuoteHeader.AssessorCode) [Assessors]" & _
            " OUTER APPLY (SELECT TOP 1 * FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...Employees [Employees] WHERE Employees.EmployeeCode=QuoteHeader.QuotedByCode) [Employees]" & _
            " WHERE (" & Map("JobNum") & ">0 AND QuoteHeader.Status='J') OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & ")"
        DBM.Execute(sSQL, bHandleError, bHandleError)
        ' table has been created
        ' now push this to the actual client's jobs. This process is used for SA, and we need to confer it to point to point.
        If Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False) > 0 Then
            ' get EQLC.
            sPath = SyncPath & "EqLoanCars.mdb"
            ' A missing loan car file only shows a warning. The job counts are still returned.
            If Not FileExists(sPath) Then
                Msg(sPath & vbNewLine & vbNewLine & Translate("The above file cannot be found or is inaccessible") & "!", Translate("Missing File"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            Else
                sSource = sPath.Replace("'", "''")
                ' This sets LoanCar on every row of Jobs: 1 where the estimate is in ListOfCars, 0
                ' otherwise.
                sSQL = "UPDATE Jobs" & _
                            " SET LoanCar=(CASE WHEN LOC.QuoteNo=Jobs.EstNum THEN '1' ELSE '0' END)" & _
                            " FROM Jobs" & _
                            " LEFT JOIN OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...ListOfCars [LOC] ON Jobs.EstNum=LOC.QuoteNo"
                DBM.Execute(sSQL, True, True)
            End If
            ' our sync was successful
            SyncJobs = lUpdated + lInserted
        Else
            ' unknown error. do nothing.
            Return -1
        End If

        Exit Function
L0:
        ' An error returns -1. It is only shown when bHandleError is True.
        If bHandleError And Err.Number <> 0 Then Call ShowError(Err, "SyncJobs")
        Return -1
    End Function

    Function SyncNotes(Optional ByRef lUpdated& = 0, Optional ByRef lInserted& = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo L0

        ' get sync source, jst notes, convert to pp table format and join with jobs.. ok, fine.
        Dim sPath As String, sSQL As String
        Dim sSource As String
        Map = NotesMap
        sPath = SyncPath & "EQ.mdb"
        If Not FileExists(sPath) Then
            Msg(sPath & vbNewLine & vbNewLine & Translate("The above file cannot be found or is inaccessible") & "!", Translate("Missing File"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
            Return -1
        End If
        sSource = sPath.Replace("'", "''")

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        ' map fields.
        Dim sFrom As String
        ' need to also map the column names
        sFrom = ""
        For Each m As KeyValuePair(Of String, String) In Map
            sFrom &= m.Value & " AS [" & m.Key & "],"
        Next
        cConverter.TrimEnd(sFrom, ",")
        sSQL = "SELECT " & sFrom & " INTO SyncTemp" & _
            " FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...Notes [Notes]" & _
            " WHERE " & Map("EstNum") & ">0 AND EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & IIf(bOnlyOpenJobs, " AND Jobs.Status='O'", "") & ")"
        DBM.Execute(sSQL, bHandleError, bHandleError)
        ' now push this to the actual client's jobs. This process is used for SA, and we need to confer it to point to point.
        Return Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError, False)
L0:
        If bHandleError And Err.Number <> 0 Then Call ShowError(Err, "SyncNotes")
        Return -1
    End Function

    Function SyncFigures(Optional ByRef lUpdated& = 0, Optional ByRef lInserted& = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        ' New function to sync figures. Basically, a funnel for a query that will generate all relevant figures
        ' Since various figures from various sources, this will also be called from the itemized report sync process.
        On Error GoTo L0
        Dim sPath As String, sSQL As String
        Dim sTemp As String
        Dim sSource As String
        Map = FiguresMap
        sPath = SyncPath & "EQ.mdb"
        If Not FileExists(sPath) Then
            Msg(sPath & vbNewLine & vbNewLine & Translate("The above file cannot be found or is inaccessible") & "!", Translate("Missing File"), MsgIcon.None, "Ok", 0, True, Nothing, Nothing)
            Return -1
        End If
        sSource = sPath.Replace("'", "''")

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        Dim sTaskCodes As String = ""

        ' disassemble map and prepare to add each task code.
        For Each o As KeyValuePair(Of String, String) In Map
            ' The IN list uses the Access item types (the map values), quoted. For example
            ' 'RR','RP','PT',...
            sTaskCodes &= "'" & o.Value & "',"
        Next
        cConverter.TrimEnd(sTaskCodes, ",")

        ' Lines are summed per quote and item type. For example, sublet lines of 100 and 50 give
        ' one SB row of 150.
        sSQL = "SELECT QuoteNo [EstNum],ItemType [TaskCode],SUM(QuotedValue) [Amount]" & _
            " INTO SyncTemp" & _
            " FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sSource & "')...QuoteSummary [QuoteSummary]" & _
            " WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND", "") & " Jobs.EstNum=QuoteSummary.QuoteNo) AND QuoteSummary.ItemType IN (" & sTaskCodes & ") " & _
            "GROUP BY QuoteNo,ItemType ORDER BY QuoteNo DESC"

        DBM.Execute(sSQL, bHandleError, bHandleError)
        'now, insert the figures.
        If DBM.RecordCount("SyncTemp", "", False) <= 0 Then Return -1
        ' push the grand totals and the parts total as those are locked.
        DBM.UpdateQuery("Jobs", "JobTotal=SyncTemp.Amount FROM SyncTemp", "Jobs.JobTotal<>SyncTemp.Amount AND Jobs.EstNum=SyncTemp.EstNum AND Jobs.IsLocked=1 AND SyncTemp.TaskCode='TOTAL'", True, bHandleError)
        DBM.UpdateQuery("Jobs", "PartsTotal=SyncTemp.Amount FROM SyncTemp", "Jobs.PartsTotal<>SyncTemp.Amount AND Jobs.EstNum=SyncTemp.EstNum AND Jobs.IsLocked=1 AND SyncTemp.TaskCode='PA'", True, bHandleError)
        ' These rows are removed so ProcessFigures never sees them as tasks.
        sSQL = "DELETE FROM SyncTemp WHERE SyncTemp.TaskCode='TOTAL' OR SyncTemp.TaskCode='PA'"
        DBM.ExecuteNonQuery(sSQL, bHandleError, bHandleError)
        ' SELECT INTO sizes TaskCode from the Access column. Widening it lets the renamed codes of
        ' up to 10 characters fit.
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ALTER COLUMN TaskCode nvarchar(10)", bHandleError, bHandleError)
        ' also create the jobid here rather than at SyncFigures itself.

        sTemp = ""
        For Each o As KeyValuePair(Of String, String) In Map
            ' this is the reverse of what we would normally do. We are bringing in PPG and "jigging it" to be PP right away.
            ' Thus, key is PP value is PPG.
            If o.Value <> o.Key Then sTemp &= "WHEN TaskCode='" & o.Value & "' THEN '" & o.Key & "' "
        Next
        ' CASE needs at least one WHEN. That holds as long as some map value differs from its key.
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET TaskCode=(CASE " & sTemp & " ELSE TaskCode END)", True, True)
        ' can't put this into the original query as a subquery would mean we'd have to get the Jobs.JobID several times for the one query.
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [JobID] int NOT NULL DEFAULT(0)", True, True)
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [TaskID] int NOT NULL DEFAULT(0)", True, True)
        ' now push this to the actual client's jobs. This process is used for SA, and we need to confer it to point to point.
        Return Sync.ProcessFigures(Map, "SyncTemp", lUpdated, lInserted, bHandleError, False)
L0:
        If bHandleError And Err.Number <> 0 Then Call ShowError(Err, "SyncFigures")
        Return -1
    End Function
End Class
