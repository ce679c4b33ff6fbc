' Routes job, note, figure and image synchronisation to a per-quoting-system handler object chosen
' from the global QuotingSoftware value, and holds the shared SQL routines that merge a staging
' table into the Jobs, Notes and TaskValues tables. Initialise must run first: it creates the
' handler, runs its InitClass where needed, then its SetFieldList, and the Sync* and map members
' then forward to that handler. ProcessJobs, ProcessNotes and ProcessFigures each run an UPDATE
' for matched rows that changed and then an INSERT for unmatched rows, returning updated plus
' inserted, or -1 on an empty source or error. Jobs and notes are stamped with SyncDateTimeNow,
' and later statements find this run's jobs by equality on that stamp, so it must stay fixed for
' the whole run. GetJobImages works out each system's image folder layout and returns either file
' paths or loaded bitmaps.
Imports System.IO
Imports XsysConverter.cConverter

Public Class cSync

    ''' <summary>
    ''' Declared As Object, so every member called on it is bound at run time and must exist on
    ''' whichever handler Initialise created.
    ''' </summary>
    Private SyncClass As Object
    ''' <summary>
    ''' Database-qualified prefix; ProcessJobs and ProcessNotes read EMSDB.Jobs and EMSDB.Notes
    ''' instead of SyncTemp when bIsEMS is set.
    ''' </summary>
    Public Const EMSDB As String = "pp2_ems.dbo"

    ''' <summary>
    ''' Written as "yyyy-MM-dd HH:mm:ss" into Created and Modified, then matched with "=" by later
    ''' queries, so it must hold the identical string from the first write to the last lookup.
    ''' </summary>
    Public Property SyncDateTimeNow As String
    ''' <summary>
    ''' Forwarded to the handler's note, figure and image syncs and to DeductMaterialFromAmounts.
    ''' </summary>
    Public Property SyncOpenJobsOnly As Boolean

    ''' <summary>
    ''' bNewlySet reaches only the handlers whose InitClass takes an argument; the rest ignore it.
    ''' </summary>
    Public Sub Initialise(Optional bNewlySet As Boolean = False)

        ' Clearing first means that when no Case matches, SyncClass ends as Nothing instead of
        ' keeping the previous system's handler, and SetFieldList below is skipped.
        If SyncClass IsNot Nothing Then SyncClass = Nothing

        Select Case QuotingSoftware
            ' "Audatex, CCC, Mitchell" is one string literal containing commas, not three Case
            ' values; QuotingSoftware must equal that whole text, as IsBigThree and IsEMSCompliant
            ' also assume.
            Case "Audatex, CCC, Mitchell", "iBodyshop"
                SyncClass = New cSyncEMS
            Case "Autoline"
                SyncClass = New cSyncAL
                ' InitClass always runs before SetFieldList, which is called after the Select for
                ' every handler.
                SyncClass.InitClass
            Case "AutoQuote"
                SyncClass = New cSyncAQ
            Case "CarQuote"
                SyncClass = New cSyncCQ
                SyncClass.InitClass(bNewlySet)
            Case "JaldeVik"
                SyncClass = New cSyncCZ
                SyncClass.InitClass
            Case "FlexiQuote"
                SyncClass = New cSyncFQ
                SyncClass.InitClass(bNewlySet)
            Case "PanelNPaint"
                SyncClass = New cSyncPNP
            Case "PPG"
                SyncClass = New cSyncPPG
            Case "PanelQuote"
                SyncClass = New cSyncPQ
                SyncClass.InitClass
            Case "QCQ"
                SyncClass = New cSyncQCQ
            Case "QuotePlus"
                SyncClass = New cSyncQP
                SyncClass.InitClass(bNewlySet)
            Case "Quotimation"
                SyncClass = New cSyncQM
                SyncClass.InitClass(bNewlySet)
            Case "UNIQ"
                SyncClass = New cSyncUNQ
                SyncClass.InitClass
            Case "ALLALIO"
                SyncClass = New cSyncALLALIO
                SyncClass.InitClass
        End Select

        If SyncClass IsNot Nothing Then
            SyncClass.SetFieldList
        End If

    End Sub

    ''' <summary>
    ''' Looks up the short origin code for the current quoting system; an unmapped system yields "",
    ''' which then becomes the quoted literal '' wherever it is spliced into SQL.
    ''' </summary>
    Public ReadOnly Property OriginEMS() As String
        Get
            If QSCodesDictionary.ContainsKey(QuotingSoftware) Then
                Return QSCodesDictionary(QuotingSoftware)
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Forwarded to the handler, so it needs Initialise to have created one.
    ''' </summary>
    Public ReadOnly Property GetJobMap() As Dictionary(Of String, String)
        Get
            Return SyncClass.GetJobMap
        End Get
    End Property

    Public ReadOnly Property GetNotesMap() As Dictionary(Of String, String)
        Get
            Return SyncClass.GetNotesMap
        End Get
    End Property

    Public Function IsBigThree() As Boolean
        Return QuotingSoftware = "Audatex, CCC, Mitchell"
    End Function

    ''' <summary>
    ''' Unlike IsBigThree, this also accepts "FoxQuote", which has no Case in Initialise.
    ''' </summary>
    Public Function IsEMSCompliant() As Boolean
        Return QuotingSoftware = "Audatex, CCC, Mitchell" Or
            QuotingSoftware = "iBodyshop" Or
            QuotingSoftware = "FoxQuote"
    End Function

    ''' <summary>
    ''' With a code, only the fixed origin codes count, whatever the current system:
    ''' UsingInternalImages("CCC") is True even under another QuotingSoftware. Without one, it uses
    ''' the current system or an image path set to "Internal".
    ''' </summary>
    Public Function UsingInternalImages(Optional sQSCode As String = "") As Boolean
        If sQSCode <> "" Then
            Return sQSCode = "ADX" Or
                   sQSCode = "CCC" Or
                   sQSCode = "MIT" Or
                   sQSCode = "AL" Or
                   sQSCode = "CZ"
        Else
            Return IsBigThree() Or
                   QuotingSoftware = "Autoline" Or
                   QuotingSoftware = "JaldeVik" Or
                   (SyncImagePath = "Internal")
        End If
    End Function

    ''' <summary>
    ''' Counters are zeroed before forwarding so the caller sees only this run's counts; On Error
    ''' Resume Next keeps an error in the handler call from propagating to the caller.
    ''' </summary>
    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error Resume Next
        lUpdated = 0
        lInserted = 0
        ' Set only when empty, so a later SyncNotes in the same run reuses the same stamp;
        ' SyncFigures and SyncImages never set it.
        If SyncDateTimeNow = "" Then
            SyncDateTimeNow = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        End If
        Return SyncClass.SyncJobs(lUpdated, lInserted, bHandleError)
    End Function

    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        lUpdated = 0
        lInserted = 0
        If SyncDateTimeNow = "" Then
            SyncDateTimeNow = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        End If
        Return SyncClass.SyncNotes(lUpdated, lInserted, bHandleError, SyncOpenJobsOnly)
    End Function

    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        lUpdated = 0
        lInserted = 0
        Return SyncClass.SyncFigures(lUpdated, lInserted, bHandleError, SyncOpenJobsOnly)
    End Function

    Public Function SyncImages(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        lUpdated = 0
        lInserted = 0
        Return SyncClass.SyncImages(lUpdated, lInserted, bHandleError, SyncOpenJobsOnly)
    End Function

    ''' <summary>
    ''' Disabling then re-enabling the timer restarts its countdown from a full interval; with no
    ''' interval configured the timer is left alone.
    ''' </summary>
    Public Sub ResetAutoSync()

        If SyncInterval > 0 Then
            fMain.tmrSync.Enabled = False
            fMain.tmrSync.Enabled = True
        End If

    End Sub

#Region "Individual Table Syncs"

    ''' <summary>
    ''' dMap keys are column names present in both Jobs and the source table; only the keys are used
    ''' here. Returns updated plus inserted, or -1 when the source is empty or a statement fails.
    ''' </summary>
    Public Function ProcessJobs(ByRef dMap As Dictionary(Of String, String), Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bIsEMS As Boolean = False) As Long

        On Error GoTo ErrorHandler

        ' EMS sources are read from the EMS database and supply OriginEMS per row; other sources
        ' use SyncTemp and the configured origin code as a quoted constant.
        Dim sMainTable As String = IIf(bIsEMS, EMSDB & ".Jobs", "SyncTemp")
        Dim sOriginEMS As String = IIf(bIsEMS, "SyncTbl.OriginEMS", "'" & OriginEMS & "'")
        Dim sSQL As String
        Dim sFields As String = ""
        Dim sConditions As String = ""

        ' Check the Sync Table exists
        If dbm.RecordCount(sMainTable, "", False) <= 0 Then
            ' An empty source returns -1 like a missing one, and SyncTemp is then not dropped.
            Return -1
        End If

        sSQL = "Jobs.IsLocked=1,"

        ' OriginEMS is added here only when the map lacks it, so the SET list never names the
        ' column twice, which SQL Server rejects.
        If Not dMap.ContainsKey("OriginEMS") Then
            sSQL &= "Jobs.OriginEMS=" & sOriginEMS & ","
        End If

        ' Builds three lists in step. Keys EstNum and Owner give
        ' "Jobs.EstNum=SyncTbl.EstNum,Jobs.Owner=SyncTbl.Owner,", field list "EstNum,Owner," and
        ' terms such as "ISNULL(Jobs.Owner,'')<>ISNULL(SyncTbl.Owner,'') OR ", where ISNULL makes
        ' NULL and '' compare equal.
        For Each mp As KeyValuePair(Of String, String) In dMap
            sSQL &= "Jobs." & mp.Key & "=SyncTbl." & mp.Key & ","
            sFields &= mp.Key & ","
            ' NOT LIKE instead of <> means the staged ImageOrder is read as a LIKE pattern.
            If mp.Key = "ImageOrder" Then
                sConditions &= "ISNULL(Jobs." & mp.Key & ",'') NOT LIKE ISNULL(SyncTbl." & mp.Key & ",'') OR "
            Else
                sConditions &= "ISNULL(Jobs." & mp.Key & ",'')<>ISNULL(SyncTbl." & mp.Key & ",'') OR "
            End If
        Next

        ' Each loop left a trailing separator, which must go before the lists are spliced into
        ' SQL.
        TrimEnd(sSQL, ",")
        TrimEnd(sFields, ",")
        TrimEnd(sConditions, " OR ")

        ' With no conditions, every matched job is updated on each run, so Modified is restamped
        ' and every matched job counts as updated and is queued for upload.
        If QuotingSoftware = "QuotePlus" Then
            sConditions = ""
        End If

        ' A job is matched by EstNum, lock flag and origin; only changed rows get Modified set to
        ' this run's stamp, which the event refresh and queue steps below rely on.
        sSQL = "UPDATE Jobs SET Modified='" & SyncDateTimeNow & "'," & sSQL &
               " FROM " & sMainTable & " [SyncTbl]" &
               " WHERE Jobs.EstNum=SyncTbl.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS=" & sOriginEMS &
                IIf(sConditions <> "", " AND (" & sConditions & ")", "")

        ' Zeroed before the call so a failure that jumps to ErrorHandler leaves 0 rather than a
        ' stale count.
        lUpdated = 0
        lUpdated = dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)

        ' Three INSERT forms: the three-name system inserts every unmatched row and forces Status
        ' 'O'; the other two insert only staged rows with Status 'O'. The first two write no
        ' OriginEMS column of their own, so inserted rows get an origin only if it is among the
        ' mapped fields.
        If Sync.IsBigThree Then
            sSQL = "INSERT INTO Jobs (" & sFields & ",Created,IsLocked,IsJustImported,Status)" &
               " SELECT " & sFields & ",'" & SyncDateTimeNow & "',1,1,'O'" &
               " FROM " & sMainTable & " [SyncTbl]" &
               " WHERE NOT EXISTS (SELECT ID FROM Jobs WHERE Jobs.EstNum=SyncTbl.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS=" & sOriginEMS & ")"
        ElseIf bIsEMS Then
            ' EMS-Compliant
            sSQL = "INSERT INTO Jobs (" & sFields & ",Created,IsLocked,IsJustImported)" &
               " SELECT " & sFields & ",'" & SyncDateTimeNow & "',1,1" &
               " FROM " & sMainTable & " [SyncTbl]" &
               " WHERE SyncTbl.Status='O' AND NOT EXISTS (SELECT ID FROM Jobs WHERE Jobs.EstNum=SyncTbl.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS=" & sOriginEMS & ")"
        Else
            ' The non-EMS form appends the configured origin code, so new jobs always match the
            ' origin test used by later syncs.
            sSQL = "INSERT INTO Jobs (" & sFields & ",Created,IsLocked,IsJustImported,OriginEMS)" &
               " SELECT " & sFields & ",'" & SyncDateTimeNow & "',1,1," & sOriginEMS &
               " FROM " & sMainTable & " [SyncTbl]" &
               " WHERE SyncTbl.Status='O' AND NOT EXISTS (SELECT ID FROM Jobs WHERE Jobs.EstNum=SyncTbl.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS=" & sOriginEMS & ")"
        End If

        lInserted = 0
        lInserted = dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)

        ' 28704: Must refresh Events with current status
        ' Get newly imported jobs
        Dim rowJobs As DataRow
        ' Rows touched in this run are found by equality on SyncDateTimeNow, for both Created and
        ' Modified, and each gets UpdateJobEventStatus with its own row passed along.
        For Each rowJobs In dbm.OpenTable("*", "Jobs", "Created='" & SyncDateTimeNow & "' OR Modified='" & SyncDateTimeNow & "'", "").Rows
            UpdateJobEventStatus(rowJobs("ID"), False, False, rowJobs)
        Next

        ' Insert into CloudQueue
        sSQL = "INSERT INTO CloudQueue (Created,TableName,RowID,Action)
                SELECT GETDATE() [Created],'Jobs' [TableName],ID [RowID],(CASE WHEN J.Created='" & SyncDateTimeNow & "' THEN 'INS' ELSE 'UPD' END) [Action]
                FROM Jobs [J] WHERE (J.Created='" & SyncDateTimeNow & "' OR J.Modified='" & SyncDateTimeNow & "') AND J.DateUploaded IS NULL"
        ' The queue action is INS for jobs created in this run and UPD otherwise; jobs whose
        ' DateUploaded is still NULL are skipped.
        dbm.ExecuteNonQuery(sSQL, True, True)

        ' The EMS source is kept and gets local job IDs written back, while the non-EMS SyncTemp
        ' is dropped, so each staged batch is processed once.
        If bIsEMS Then
            dbm.ExecuteNonQuery("UPDATE " & sMainTable & " SET JobID=J.ID FROM Jobs [J] WHERE Jobs.EstNum=J.EstNum AND Jobs.OriginEMS=J.OriginEMS", True, True)
        Else
            dbm.ExecuteNonQuery("DROP TABLE " & sMainTable, False, True)
        End If

        ' Exits before the ErrorHandler label below.
        Return (lUpdated + lInserted)

ErrorHandler:
        ' The error path returns -1 after reporting; lUpdated and lInserted keep whatever was
        ' assigned before the failure.
        ProcessJobs = -1
        ShowError(Err, "ProcessJobs")

    End Function

    ''' <summary>
    ''' Same update-then-insert pattern as ProcessJobs, but how notes are matched depends on the
    ''' source and on whether a SyncID column is mapped.
    ''' </summary>
    Public Function ProcessNotes(ByRef dMap As Dictionary(Of String, String), Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bIsEMS As Boolean = False) As Long

        On Error GoTo ErrorHandler

        Dim sMainTable As String = IIf(bIsEMS, EMSDB & ".Notes", "SyncTemp")
        Dim sFields As String = ""
        Dim sConditions As String
        Dim sConditions2 As String = ""
        Dim sSQL As String
        Dim sTemp As String

        ' Check the Sync Table exists
        If dbm.RecordCount(sMainTable, "", False) <= 0 Then
            Return -1
        End If

        ' EMS notes are matched by JobID, so they are linked to local locked jobs by EstNum and
        ' origin before any comparison.
        If bIsEMS Then
            ' QP/AQ supply the IDs of the jobs associated with the Notes
            dbm.ExecuteNonQuery("UPDATE " & sMainTable & " SET JobID=Jobs.ID FROM Jobs WHERE " & sMainTable & ".EstNum=Jobs.EstNum AND Jobs.IsLocked=1 AND " & sMainTable & ".OriginEMS=Jobs.OriginEMS", True, True)
        End If

        ' New notes or modifications to existing notes?
        If bIsEMS Then
            ' EMS and plain sources match on Created, so a note whose Created changes counts as a
            ' new note and is inserted. With SyncID, a changed Created is an update instead.
            ' Details is cast to nvarchar(max) because text and ntext columns can't be compared
            ' with <>.
            sConditions = "SyncTbl.JobID=Jobs.ID AND Jobs.IsLocked=1 AND SyncTbl.JobID=Notes.JobID AND SyncTbl.Created=Notes.Created"
            sConditions2 = "AND (CAST(Notes.Details AS nvarchar(max))<>CAST(SyncTbl.Details AS nvarchar(max)))"
        Else
            If dMap.ContainsKey("SyncID") Then
                ' Indicates that we have a unique Notes ID
                sConditions = "Notes.EstNum=SyncTbl.EstNum AND Notes.IsLocked=1 AND Notes.OriginEMS='" & OriginEMS & "' AND Notes.SyncID=SyncTbl.SyncID"
                sConditions2 = "AND (Notes.Created<>SyncTbl.Created OR CAST(Notes.Details AS nvarchar(max))<>CAST(SyncTbl.Details AS nvarchar(max)))"
            Else
                sConditions = "Notes.EstNum=SyncTbl.EstNum AND Notes.IsLocked=1 AND Notes.OriginEMS='" & OriginEMS & "' AND Notes.Created=SyncTbl.Created"
                sConditions2 = "AND (CAST(Notes.Details AS nvarchar(max))<>CAST(SyncTbl.Details AS nvarchar(max)))"
            End If
        End If

        ' Unlike ProcessJobs, OriginEMS is always set to the configured code, even for EMS
        ' sources. The field list carries the SyncTbl. prefix because it is reused as the SELECT
        ' list of the INSERT.
        sSQL = "Notes.IsLocked=1,Notes.OriginEMS='" & OriginEMS & "',"
        For Each mp As KeyValuePair(Of String, String) In dMap
            sSQL &= "Notes." & mp.Key & "=SyncTbl." & mp.Key & ","
            sFields &= "SyncTbl." & mp.Key & ","
        Next

        TrimEnd(sSQL, ",")
        TrimEnd(sConditions2, " OR ")
        TrimEnd(sFields, ",")

        ' For EMS, Jobs is joined by comma so the JobID and lock tests in the conditions can refer
        ' to it.
        sTemp = "UPDATE Notes SET Modified='" & SyncDateTimeNow & "'," & sSQL & "
                FROM " & sMainTable & " [SyncTbl]" & IIf(bIsEMS, ",Jobs", "") & "
                WHERE " & sConditions & " " & sConditions2

        lUpdated = 0
        lUpdated = dbm.ExecuteNonQuery(sTemp, bHandleError, bHandleError)

        If bIsEMS Then
            ' A note is inserted when no local note matches. For non-EMS sources the update's own
            ' match condition is reused inside NOT EXISTS, so "new" means exactly "not matched
            ' above", and its locked parent job of this origin must exist.
            sConditions = "SyncTbl.JobID=Jobs.ID AND Jobs.IsLocked=1 AND 
                      NOT EXISTS (SELECT Notes.JobID FROM Notes WHERE Notes.JobID=SyncTbl.JobID AND Notes.Created=SyncTbl.Created) AND EXISTS (SELECT ID FROM Jobs WHERE Jobs.ID=SyncTbl.JobID)"
        Else
            sConditions = "NOT EXISTS (SELECT Notes.EstNum FROM Notes WHERE " & sConditions & ")
                      AND EXISTS (SELECT ID FROM Jobs WHERE Jobs.EstNum=SyncTbl.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS='" & OriginEMS & "')"
        End If

        ' Created comes from the source via the field list; Modified, origin and lock are set
        ' here.
        sTemp = "INSERT INTO Notes (" & sFields & ",Modified,OriginEMS,IsLocked) SELECT " & sFields & ",'" & SyncDateTimeNow & "','" & OriginEMS & "',1
                FROM " & sMainTable & " [SyncTbl]" & IIf(bIsEMS, ",Jobs", "") & "
                WHERE " & sConditions

        lInserted = 0
        lInserted = dbm.ExecuteNonQuery(sTemp, bHandleError, bHandleError)

        ' Non-EMS notes get their JobID only after insertion, by EstNum and origin; notes with
        ' EstNum not above 0 are skipped.
        If Not bIsEMS Then
            dbm.ExecuteNonQuery("UPDATE Notes SET Notes.JobID=Jobs.ID FROM Jobs WHERE Notes.EstNum=Jobs.EstNum AND Notes.EstNum>0 AND Notes.IsLocked=1 AND Notes.OriginEMS=Jobs.OriginEMS", bHandleError, bHandleError)
        End If

        ' Insert into CloudQueue
        dbm.ExecuteNonQuery("INSERT INTO CloudQueue (Created,TableName,RowID,Action) SELECT GETDATE() [Created],'Notes' [TableName],ID [RowID],'INS' [Action] FROM Notes WHERE JobID IN (SELECT J.ID FROM Jobs [J] WHERE J.Created='" & SyncDateTimeNow & "')", True, True)

        ' Only notes of jobs created in this run were queued above. SyncTemp is then dropped, as
        ' in ProcessJobs.
        If Not bIsEMS Then
            dbm.ExecuteNonQuery("DROP TABLE " & sMainTable, False, True)
        End If

        Return (lUpdated + lInserted)

ErrorHandler:
        ProcessNotes = -1
        ShowError(Err, "ProcessNotes")

    End Function

    ''' <summary>
    ''' With the default SyncTemp, each source row already has TaskCode and Amount. With
    ''' "SyncTemp2", SyncTemp is a wide table with one column per task code, which is pivoted into
    ''' SyncTemp2 first. Returns updated plus inserted, or -1.
    ''' </summary>
    Public Function ProcessFigures(ByRef dMap As Dictionary(Of String, String), Optional ByVal sSourceSyncTable As String = "SyncTemp", Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bIsEMS As Boolean = False) As Long

        On Error GoTo ErrorHandler

        ' An empty name falls back to SyncTemp, as if it were omitted.
        If sSourceSyncTable = "" Then sSourceSyncTable = "SyncTemp"

        ' Holds the OriginEMS SQL expression, not a table: a column reference for EMS sources, the
        ' quoted configured code otherwise.
        Dim sMainTable As String = IIf(bIsEMS, "SyncTbl.OriginEMS", "'" & OriginEMS & "'")
        Dim sConditions As String
        Dim sSQL As String
        Dim sTemp As String = ""

        ' Check the Sync Table exists
        If dbm.RecordCount(IIf(sSourceSyncTable = "SyncTemp2", "SyncTemp", sSourceSyncTable), "", False) <= 0 Then
            ' For the pivot path the row check is made on SyncTemp, since SyncTemp2 is built from
            ' it below.
            Return -1
        End If

        If sSourceSyncTable = "SyncTemp2" Then

            ' We have a multi-field sync table so prepare SyncTemp2
            sSQL = "CREATE TABLE SyncTemp2 (EstNum nvarchar(25),JobID int,TaskID int,TaskCode varchar(25),Amount float)"
            ' The JobID and TaskID indexes support the joins that follow against Jobs and
            ' TaskValues.
            dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)
            dbm.ExecuteNonQuery("CREATE INDEX JobID ON SyncTemp2 (JobID)", bHandleError, bHandleError)
            dbm.ExecuteNonQuery("CREATE INDEX TaskID ON SyncTemp2 (TaskID)", bHandleError, bHandleError)

            Dim lTaskID As Long

            ' Map keys with no matching Tasks.Code give ID 0 and are skipped. Each other key adds
            ' one row per EstNum with that column summed and rounded to 2 places: rows of 10.25
            ' and 5.5 for one EstNum give one Amount of 15.75.
            For Each mp As KeyValuePair(Of String, String) In dMap
                ' Get the Task ID of the current field
                lTaskID = ToLng(dbm.GetFieldValue("ID", "Tasks", "Code='" & mp.Key & "'", ""))
                If lTaskID > 0 Then
                    sSQL = "INSERT INTO SyncTemp2 (EstNum,TaskID,TaskCode,Amount) SELECT " & "SyncTemp.EstNum,'" & lTaskID & "','" & mp.Key & "',ROUND(SUM(SyncTemp." & mp.Key & "),2) FROM SyncTemp GROUP BY SyncTemp.EstNum"
                    dbm.ExecuteNonQuery(sSQL, True, True)
                End If
            Next

            ' JobID is filled afterwards; pivot rows without a matching locked job of this origin
            ' keep a NULL JobID.
            sSQL = "UPDATE SyncTemp2 SET SyncTemp2.JobID=Jobs.ID FROM Jobs
                    WHERE SyncTemp2.EstNum=Jobs.EstNum AND Jobs.IsLocked=1 AND Jobs.OriginEMS='" & OriginEMS & "'"
            dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)

        Else
            ' TaskID becomes 0 for unknown task codes. Because the WHERE tests Jobs columns, rows
            ' without a matching locked job of this origin are not updated here.
            sSQL = "UPDATE " & sSourceSyncTable & " SET JobID=Jobs.ID,TaskID=ISNULL(Tasks.ID,0)
                    FROM " & sSourceSyncTable & " [SyncTbl]
                    LEFT JOIN Jobs ON SyncTbl.EstNum=Jobs.EstNum
                    LEFT JOIN Tasks ON SyncTbl.TaskCode=Tasks.Code
                    WHERE Jobs.IsLocked = 1 And Jobs.OriginEMS=" & sMainTable

            dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)
        End If

        ' New figures or modifications to existing figures?
        If bIsEMS Then
            ' A figure is updated when its code or synced amount differs; ISNULL lets a NULL
            ' SyncAmount count as a change. The update also overwrites Amount with the synced
            ' value.
            sConditions = "TaskValues.JobID=Jobs.ID AND Jobs.IsLocked=1 AND ISNULL(SyncTbl.TaskID,0)>0 AND TaskValues.JobID=SyncTbl.JobID AND TaskValues.TaskID=SyncTbl.TaskID"
            sTemp = "TaskValues.TaskCode<>SyncTbl.TaskCode OR ISNULL(TaskValues.SyncAmount,0)<>SyncTbl.Amount"
        Else
            sConditions = "SyncTbl.JobID>0 AND SyncTbl.TaskID>0 AND TaskValues.JobID=SyncTbl.JobID AND TaskValues.TaskID=SyncTbl.TaskID"
            sTemp = "TaskValues.TaskCode<>SyncTbl.TaskCode OR ISNULL(TaskValues.SyncAmount,0)<>SyncTbl.Amount"
        End If

        sSQL = "UPDATE TaskValues SET
                TaskValues.JobID=SyncTbl.JobID,
                TaskValues.TaskID=SyncTbl.TaskID,
                TaskValues.TaskCode=SyncTbl.TaskCode,
                TaskValues.SyncAmount=SyncTbl.Amount,
                TaskValues.Amount = SyncTbl.Amount,
                TaskValues.IsJustUpdated=1,
                TaskValues.OriginEMS = " & sMainTable & "
                FROM " & sSourceSyncTable & " [SyncTbl]" & IIf(bIsEMS, ",Jobs", "") & "
                WHERE " & sConditions & " AND (" & sTemp & ")"

        lUpdated = 0
        lUpdated = dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)

        ' Delete zero figures
        Dim lRecsDeleted As Integer = dbm.ExecuteNonQuery("DELETE FROM TaskValues WHERE Not Amount>0", bHandleError, bHandleError)
        ' Deleted rows are taken off the update count: 5 updated with 2 of them set to 0 leaves 3.
        ' The DELETE covers the whole table, and rows with a NULL Amount stay because NOT (NULL>0)
        ' is unknown.
        lUpdated -= lRecsDeleted

        ' Ensure lUpdated does not go below zero
        If lUpdated < 0 Then lUpdated = 0

        ' Only positive amounts for a JobID and TaskID pair not yet present are inserted, which
        ' matches the zero-amount delete above.
        If bIsEMS Then
            sConditions = "SyncTbl.JobID=Jobs.ID And Jobs.IsLocked=1 AND
                      ISNULL(SyncTbl.TaskID, 0)>0 And SyncTbl.Amount>0 And Not EXISTS (SELECT TaskValues.JobID,TaskValues.TaskID FROM TaskValues WHERE TaskValues.JobID=SyncTbl.JobID And TaskValues.TaskID=SyncTbl.TaskID)"
        Else
            sConditions = "SyncTbl.JobID>0 And SyncTbl.TaskID>0 And SyncTbl.Amount>0 And Not EXISTS (SELECT TaskValues.JobID,TaskValues.TaskID FROM TaskValues WHERE TaskValues.JobID=SyncTbl.JobID And TaskValues.TaskID=SyncTbl.TaskID)"
        End If

        sSQL = "INSERT INTO TaskValues (JobID,TaskID,TaskCode,SyncAmount,Amount,IsJustUpdated,OriginEMS)
                SELECT SyncTbl.JobID,SyncTbl.TaskID,SyncTbl.TaskCode,SyncTbl.Amount [SyncAmount],SyncTbl.Amount,1," & sMainTable & "
                FROM " & sSourceSyncTable & " [SyncTbl]" & IIf(bIsEMS, ",Jobs", "") & "
                WHERE " & sConditions

        ' The duplicate removal that follows keeps one row per JobID and TaskID; its ORDER BY
        ' repeats the partition columns, so which row is kept is not fixed.
        lInserted = 0
        lInserted = dbm.ExecuteNonQuery(sSQL, bHandleError, bHandleError)

        ' Finally remove any duplicate figures
        dbm.ExecuteNonQuery("WITH x AS (
                             SELECT row_number() OVER(PARTITION BY JobID,TaskID ORDER BY JobID,TaskID) AS [rownum] FROM TaskValues
                            ) DELETE x WHERE [rownum] > 1", True, True)

        ' Deduct material costs from deduction tasks, if applicable.
        DeductMaterialFromAmounts(SyncOpenJobsOnly)

        ' Update TaskValuesData table
        UpdateTaskValuesData()

        ' SyncTemp2 is dropped even on the single-table path, where it was never created here.
        If Not bIsEMS Then
            dbm.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
            dbm.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)
        End If

        ' Exits before the ErrorHandler label.
        Return (lUpdated + lInserted)

ErrorHandler:
        ProcessFigures = -1
        ShowError(Err, "ProcessFigures")

    End Function

#End Region

    ''' <summary>
    ''' bMaxImages of 0 means no limit; as a Byte it can't exceed 255. An empty collection is
    ''' returned when nothing is found, and errors are reported and execution resumes at the next
    ''' statement.
    ''' </summary>
    Public Function GetJobImages(sOriginEMS As String, sEstNum As String, sJobNum As String, lJobID As Long, Optional bMaxImages As Byte = 0, Optional bReturnPathsOnly As Boolean = False) As Collection

        On Error GoTo ErrorHandler

        Dim sSourceFolder As String
        Dim col As New Collection
        Dim bmp As Image
        ' Starts as an empty array so the Length check below is safe to make when no folder was
        ' found.
        Dim sImages(-1) As String

        ' Jobs with no origin code, or whose origin uses internal images, read ImagePath &
        ' JobNum-JobID; job number A12 with ID 57 gives ImagePath & "A12-57".
        If sOriginEMS = "" Or UsingInternalImages(sOriginEMS) Then

            ' Path would be like ImagePath\JobNum-JobID
            sSourceFolder = ImagePath & sJobNum & "-" & lJobID
            If FolderExists(sSourceFolder) Then
                sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
            End If

        Else

            Select Case QuotingSoftware
                Case "AutoQuote"
                    ' Images will be copied to a Dictionary Key when LoadJob is fired in cSyncAQ
                    ' This is because they are copied to an empty folder then deleted after use
                    If FolderExists(SyncImagePath) Then
                        sImages = Directory.GetFiles(SyncImagePath, sEstNum & ".I*")
                    End If
                Case "CarQuote"
                    ' Get from database
                    Dim dt As DataTable = dbm.OpenTable("ImageOLE", SyncClass.DBName & ".tblImages", "JobID=" & ToLng(sEstNum), "")
                    ' Bitmaps are loaded here straight from the database blobs. col is then
                    ' non-empty, so the path and bitmap step below is skipped and bReturnPathsOnly
                    ' has no effect for this system.
                    For Each row As DataRow In dt.Rows
                        Dim imageStream As New IO.MemoryStream(DirectCast(row(0), Byte()))
                        bmp = Image.FromStream(imageStream)
                        col.Add(bmp)
                        If bMaxImages > 0 Then
                            If col.Count >= bMaxImages Then Exit For
                        End If
                    Next
                Case "FlexiQuote"
                    If FolderExists(SyncImagePath) Then
                        sImages = Directory.GetFiles(SyncImagePath, sEstNum & "_*.jpg")
                    End If
                Case "iBodyshop"
                    ' Images are stored in a subfolder named after the Estimate Number
                    'Path would be like C:\Audatex\EXTDAT\Estimate Number\....jpg
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & sEstNum
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                    End If
                Case "PanelNPaint"
                    ' Get folder based on Estimate Number
                    Dim dblTemp As Double = ToDec(sEstNum, -1) / 500
                    ' Folders hold blocks of 500: EstNum 1234 gives 2.468, floored to 2, then
                    ' 1000. A non-numeric EstNum becomes -1, which gives -500.
                    Dim lEstNumDiv As Integer = Math.Floor(dblTemp) * 500
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & lEstNumDiv
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, sEstNum & "_*.jpg")
                    End If

                Case "PPG"
                    ' Images are in the same folder (SyncImportFolder) as the .ot3 file
                    If FolderExists(SyncImagePath) Then
                        sImages = Directory.GetFiles(SyncImagePath, sEstNum & "_*.jpg")
                    End If
                Case "PanelQuote"
                    ' Not sure if images are sent at this version but you get the idea
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & sEstNum
                    If FolderExists(sSourceFolder) Then
                        ' ImageOrder is a comma list. UBound above 0 means two or more names; an
                        ' empty or single-name list splits to one element and falls back to every
                        ' jpg in the folder.
                        Dim sTemp As String = ToStr(dbm.GetFieldValue("ImageOrder", "Jobs", "EstNum=" & ToLng(sEstNum) & " AND OriginEMS='PQ'", ""))
                        sImages = sTemp.Split(","c)
                        If UBound(sImages) > 0 Then
                            ' Image paths listed so set to full path
                            sImages = ListedImagePaths(sSourceFolder, sImages, "")
                        Else
                            sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                        End If
                    End If
                Case "QCQ"
                    'Path would be like MITCHELLISYS\Samples\Windows\Databases\QCQ\Images\1$11554\...jpg
                    ' Get folder based on Estimate Number
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & sEstNum
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                    End If

                Case "QuotePlus"
                    Dim lFolder As Integer
                    Dim lMod As Integer
                    Dim sFolder As String
                    ' Thousands folder: "12345" gives "12" & "000" = 12000, so lMod is 12001 and
                    ' the folder is "012001-013000\012345". Since + binds tighter than &, lFolder
                    ' + 1000 is added before concatenation. Seven digits such as "1234567" give
                    ' "1234001-1235000", with no padding.
                    If Len(sEstNum) > 3 Then
                        lFolder = ToInt(Mid(sEstNum, 1, Len(sEstNum) - 3) & New String("0", Len(sEstNum) - (Len(sEstNum) - 3)))
                    Else
                        ' No thousands
                        lFolder = ToInt(sEstNum)
                    End If
                    If lFolder < 1000 Then
                        sFolder = "000000-001000"
                    Else
                        If Len(sEstNum) > 6 Then
                            ' Must be of 7 digits so NO leading zero
                            lMod = lFolder + 1
                            sFolder = lMod & "-" & lFolder + 1000
                        Else
                            ' Will be of 5 or 6 digits so need a leading zero
                            lMod = lFolder + 1
                            sFolder = New String("0", 6 - Len(lMod.ToString)) & lMod & "-" & New String("0", 6 - Len(CStr(lFolder + 1000))) & lFolder + 1000
                        End If
                    End If
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & sFolder & "\" & sEstNum.PadLeft(6, "0")
                    If FolderExists(sSourceFolder) Then
                        ' Listed QP names get ".jpg" appended by ListedImagePaths, whereas the PQ
                        ' list is used without an extension.
                        Dim sTemp As String = ToStr(dbm.GetFieldValue("ImageOrder", "Jobs", "EstNum=" & ToLng(sEstNum) & " AND OriginEMS='QP'", ""))
                        sImages = sTemp.Split(","c)
                        If UBound(sImages) > 0 Then
                            ' Image paths listed so set to full path
                            sImages = ListedImagePaths(sSourceFolder, sImages, ".jpg")
                        Else
                            sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                        End If
                    End If

                Case "Quotimation"
                    'Path would be like NZ\Photos\35k\e35572\...jpg
                    Dim lEstNumDiv As Integer = ToInt(sEstNum)
                    ' Integer thousands prefix: 35572 / 1000 floors to 35, giving "35k\e35572".
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & Math.Floor(lEstNumDiv / 1000) & "k\e" & sEstNum
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                    End If
                Case "UNIQ"
                    sSourceFolder = GetAbsolutePath(SyncImagePath) & sEstNum
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                    End If
                Case "ALLALIO"
                    ' Estimate Number is padded to 7 digits with leading zeros
                    If sEstNum.Length < 7 Then
                        ' "4521" becomes "0004521". This path uses SyncImagePath directly, without
                        ' GetAbsolutePath.
                        sEstNum = Mid("0000000", 1, 7 - sEstNum.Length) & sEstNum
                    End If
                    sSourceFolder = SyncImagePath & sEstNum & "\Quote\Images"
                    If FolderExists(sSourceFolder) Then
                        sImages = Directory.GetFiles(sSourceFolder, "*.jpg")
                    End If
            End Select

        End If

        ' Runs only when the CarQuote branch added nothing, turning the collected file list into
        ' paths or bitmaps.
        If col.Count = 0 Then
            If sImages.Length > 0 Then
                If bReturnPathsOnly Then
                    ' Paths
                    For i = 0 To UBound(sImages)
                        col.Add(sImages(i))
                    Next i
                Else
                    ' Bitmaps
                    For i = 0 To UBound(sImages)
                        ' For some reason Vision uploads images of 1kb which will cause an Invalid Parameter error and crash
                        Dim fs As New FileStream(sImages(i), FileMode.Open, FileAccess.Read)
                        ' Image.FromStream needs its stream open for the image's lifetime, so each
                        ' image is copied into a new Bitmap, letting the file be closed; Tag keeps
                        ' the source path.
                        If fs.Length > 1024 Then
                            bmp = Nothing
                            Dim img As Image = Nothing
                            img = Image.FromStream(fs)
                            If img IsNot Nothing Then
                                bmp = New Bitmap(img)
                                img.Dispose()
                            End If
                            If bmp IsNot Nothing Then
                                bmp.Tag = sImages(i)
                                col.Add(bmp)
                            End If
                        End If
                        fs.Close()
                        fs.Dispose()
                        ' Only images actually added count toward the limit; skipped small files
                        ' don't.
                        If bMaxImages > 0 Then
                            If col.Count >= bMaxImages Then Exit For
                        End If
                    Next i
                End If
            End If
        End If

        Return col

ErrorHandler:
        ShowError(Err, "GetJobImages")
        ' Resume Next continues after the failing statement, so one bad file is reported and the
        ' loop goes on.
        Resume Next

    End Function

    ''' <summary>
    ''' Joins each trimmed name and extension onto the folder and keeps only those whose full path
    ''' stays inside the folder; names with ".." segments or rooted paths are dropped, and a name
    ''' that can't be resolved is skipped. An unresolvable folder yields an empty array.
    ''' </summary>
    Private Function ListedImagePaths(sFolder As String, sNames() As String, sExtension As String) As String()
        Dim lst As New List(Of String)
        Dim sBase As String
        Try
            sBase = Path.GetFullPath(sFolder).TrimEnd("\"c) & "\"
        Catch
            Return lst.ToArray()
        End Try
        For Each sName As String In sNames
            Dim sFull As String = sFolder & "\" & Trim(sName) & sExtension
            Try
                If Path.GetFullPath(sFull).StartsWith(sBase, StringComparison.OrdinalIgnoreCase) Then
                    lst.Add(sFull)
                End If
            Catch
            End Try
        Next
        Return lst.ToArray()
    End Function

    ''' <summary>
    ''' An empty argument means "use the global setting", so "" itself can't be tested.
    ''' Pipe-separated settings are checked by segment count only: "a|b|c" splits into 3 parts;
    ''' systems not listed need only a non-empty path.
    ''' </summary>
    Public Function DataPathValid(Optional sQuotingSoftware As String = "", Optional sDataPath As String = "") As Boolean

        If sQuotingSoftware = "" Then sQuotingSoftware = QuotingSoftware
        If sDataPath = "" Then sDataPath = SyncPath

        If sQuotingSoftware = "AutoQuote" Or sQuotingSoftware = "PPG" Then
            Return FolderExists(sDataPath)
        ElseIf sQuotingSoftware = "JaldeVik" Then
            ' Pipe-separated settings: JaldeVik and UNIQ need 3 segments, e.g. "a|b|c".
            Return Split(sDataPath, "|").Length = 3
        ElseIf sQuotingSoftware = "UNIQ" Then
            Return Split(sDataPath, "|").Length = 3
        ElseIf sQuotingSoftware = "CarQuote" Or sQuotingSoftware = "FlexiQuote" Then
            Return Split(sDataPath, "|").Length = 7
        ElseIf sQuotingSoftware = "Quotimation" Then
            Return Split(sDataPath, "|").Length = 7
        Else
            Return sDataPath <> ""
        End If

    End Function

    ''' <summary>
    ''' CarQuote always passes because its images are read from the database rather than a folder,
    ''' matching GetJobImages.
    ''' </summary>
    Public Function ImagePathValid(Optional sQuotingSoftware As String = "", Optional sImagePath As String = "") As Boolean

        If sQuotingSoftware = "" Then sQuotingSoftware = QuotingSoftware
        If sImagePath = "" Then sImagePath = SyncImagePath

        If sQuotingSoftware = "CarQuote" Then
            Return True
        Else
            Return FolderExists(sImagePath)
        End If

    End Function

End Class
