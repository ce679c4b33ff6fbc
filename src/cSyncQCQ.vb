' Copies quote data from an Access file in the sync folder into a SQL Server staging table,
' SyncTemp, and hands it to the shared processor in mGlobal.Sync. SetFieldList must run first. It
' fills JobMap, which turns Jobs column names into source expressions, and FiguresMap, which turns
' local task codes into source type abbreviations. SyncJobs and SyncFigures each drop and rebuild
' SyncTemp by reading the file through OPENDATASOURCE with the Jet provider, then pass the map
' they chose to the processor. SyncNotes reads nothing and reports zero.
Imports mXsys = XsysConverter.cConverter

Public Class cSyncQCQ
    ''' <summary>
    ''' Keys become column aliases in SyncTemp, and values are SQL expressions evaluated against
    ''' t_Quote.
    ''' </summary>
    Dim JobMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are local task codes and values are source TypeAbbrName values. Only entries where the
    ''' two differ cause any renaming in SyncFigures.
    ''' </summary>
    Dim FiguresMap As Dictionary(Of String, String)
    Dim NotesMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Set by each sync method to the map it is working with, before any SQL is built from it.
    ''' </summary>
    Dim Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Returns Nothing until SetFieldList has run.
    ''' </summary>
    Public ReadOnly Property GetJobMap() As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    Public Sub SetFieldList()
        '1.0.Job Table
        JobMap = New Dictionary(Of String, String)
        JobMap.Item("EstNum") = "t_Quote.QuoteNo"
        JobMap.Item("JobNum") = "t_Quote.QuoteNo"
        ' Any 'H' in the source status becomes 'N' in the staged row. The WHERE filter in SyncJobs
        ' tests the raw column, not this result.
        JobMap.Item("Status") = "REPLACE(t_Quote.Status,'H','N')"
        JobMap.Item("JobTotal") = "t_Quote.GrandTotalExGST"
        ' A length of 4 or less, which includes empty, counts as no arrival date, so the estimated
        ' start date is used instead. DateOut applies the same rule.
        JobMap.Item("DateIn") = "(CASE WHEN LEN(t_Quote.ArrivalDate)>4 THEN t_Quote.ArrivalDate ELSE t_Quote.EstimatedStartDate END)"
        JobMap.Item("DateOut") = "(CASE WHEN LEN(t_Quote.DepartureDate)>4 THEN t_Quote.DepartureDate ELSE t_Quote.EstimatedEndDate END)"
        JobMap.Item("Customer") = "t_Quote.Name"
        JobMap.Item("Address1") = "t_Quote.Address"
        JobMap.Item("Address2") = "t_Quote.Address1"
        JobMap.Item("City") = "t_Quote.Suburb"
        JobMap.Item("State") = "t_Quote.State"
        JobMap.Item("PostCode") = "t_Quote.PostCode"
        JobMap.Item("PhoneHome") = "t_Quote.HomePhone"
        JobMap.Item("PhoneWork") = "t_Quote.BusinessPhone"
        JobMap.Item("Fax") = "t_Quote.Fax"
        JobMap.Item("Mobile") = "t_Quote.MobilePhone"
        JobMap.Item("Email") = "t_Quote.Email"
        JobMap.Item("Insurer") = "t_Quote.InsurerName"
        JobMap.Item("ClaimNum") = "t_Quote.InsuranceClaimNo"
        JobMap.Item("Vehicle") = "t_Quote.Make"
        JobMap.Item("Model") = "t_Quote.ModelID"
        JobMap.Item("Badge") = "t_Quote.Series"
        JobMap.Item("BuildYear") = "t_Quote.BuildDateYear"
        JobMap.Item("Transmission") = "t_Quote.Transmission"
        JobMap.Item("Rego") = "t_Quote.RegistrationNo"
        JobMap.Item("VIN") = "t_Quote.VIN"
        JobMap.Item("Colour") = "t_Quote.Colour"
        JobMap.Item("EstimatorName") = "t_Quote.QuoterName"
        JobMap.Item("AssessorName") = "t_Quote.AssessorName"
        JobMap.Item("AssessorMobile") = "t_Quote.AssessorMobile"
        JobMap.Item("AssessorPhone") = "t_Quote.AssessorPhone"
        JobMap.Item("AssessorEmail") = "t_Quote.AssessorEmail"
        JobMap.Item("LoanCar") = "t_Quote.LoanCarIndicator"
        ' The flag is derived. An ApprovalDate longer than 4 characters gives '1', and anything
        ' else gives '0'.
        JobMap.Item("IsAuthorized") = "(CASE WHEN LEN(t_Quote.ApprovalDate)>4 THEN '1' ELSE '0' END)"

        '2.0.Figures Table
        FiguresMap = New Dictionary(Of String, String)
        FiguresMap.Item("RR") = "RR"
        FiguresMap.Item("RI") = "RI"
        FiguresMap.Item("REF") = "REF"
        FiguresMap.Item("MEC") = "MEC"
        FiguresMap.Item("MISC") = "MISC"
        FiguresMap.Item("SUBLET") = "SUB"
        FiguresMap.Item("DC") = "DC"
        ' PARTS rows are written straight to Jobs.PartsTotal and then deleted, so the processor
        ' never receives them.
        FiguresMap.Item("TEMP_PARTS") = "PARTS"

        '3.0.Notes Table
        NotesMap = New Dictionary(Of String, String)
    End Sub

    ''' <summary>
    ''' Returns the ProcessJobs result. Returns -1 if the file is missing or any step raises an
    ''' error. Both counts are set by reference.
    ''' </summary>
    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo L0

        Map = JobMap

        Dim sFile As String = mGlobal.SyncPath & "Qcq_Data.mdb"
        If Not mSystem.FileExists(sFile) Then
            mForms.Msg(sFile & vbNewLine & vbNewLine & mTranslate.Translate("The above file cannot be found or is inaccessible") & "!", mTranslate.Translate("Missing File"), MsgIcon.Critical)
            Return -1
        End If

        ' The error flag is off, so a missing SyncTemp on the first run does not stop the sync.
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        Dim sSelect As String = ""
        ' Builds a list such as "t_Quote.QuoteNo AS [EstNum],t_Quote.QuoteNo AS [JobNum],". The
        ' trailing comma is trimmed next.
        For Each item In Map
            sSelect &= item.Value & " AS [" & item.Key & "],"
        Next
        mXsys.TrimEnd(sSelect, ",")

        ' Single quotes in the path are doubled because the path sits inside a SQL literal. Only
        ' quotes with JobNum > 0 are kept, and each must be open ('O') or already present in Jobs.
        ' A closed quote therefore refreshes an existing job but is never staged as a new one.
        Dim sSQL As String = "SELECT " & sSelect & " INTO SyncTemp FROM " & "OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sFile.Replace("'", "''") & "')...t_Quote " & "[t_Quote] WHERE " &
            Map.Item("JobNum") & ">0 AND (t_Quote.Status='O' OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map.Item("EstNum") & "))"
        mGlobal.DBM.Execute(sSQL, bHandleError, bHandleError)

        Return mGlobal.Sync.ProcessJobs(JobMap, lUpdated, lInserted, bHandleError)
        Exit Function
' An error returns -1. It is only shown when bHandleError is True.
L0:        If bHandleError And Err.Number <> 0 Then mXsys.ShowError(Err, "SyncJobs")
        Return -1
    End Function

    ''' <summary>
    ''' Clears both counts and returns 0 without reading any data.
    ''' </summary>
    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        lUpdated = 0
        lInserted = 0
        Return lInserted + lUpdated
    End Function


    ''' <summary>
    ''' Returns -1 if the file is missing, if the aggregate produced no rows, or on error. Otherwise
    ''' returns the ProcessFigures result.
    ''' </summary>
    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo L0

        Map = FiguresMap

        Dim sFile As String = mGlobal.SyncPath & "Qcq_Data.mdb"
        If Not mSystem.FileExists(sFile) Then
            mForms.Msg(sFile & vbNewLine & vbNewLine & mTranslate.Translate("The above file cannot be found or is inaccessible") & "!", mTranslate.Translate("Missing File"), MsgIcon.None)
            Return -1
        End If
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        Dim sSelect As String = ""
        For Each item In Map
            sSelect &= "'" & item.Value & "',"
        Next
        mXsys.TrimEnd(sSelect, ",")


        ' Sums item values per quote and type abbreviation, skipping blank abbreviations. Only
        ' quotes that match a Jobs row are kept, and only open jobs when bOnlyOpenJobs is set.
        ' Example: PARTS items of 100, 50 and 25 on quote 42 become one row (42, 'PARTS', 175).
        Dim sSQL As String = "SELECT QuoteID [EstNum],TypeAbbrName [TaskCode],SUM(QuoteItemValue) [Amount] " &
                    "INTO SyncTemp " &
                    "FROM OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sFile.Replace("'", "''") & "')...t_QuoteItemsTypes [t_QuoteItemsTypes] " &
                    "INNER JOIN  OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=" & sFile.Replace("'", "''") & "')...t_QuoteItems [t_QuoteItems] ON t_QuoteItems.RepairType=t_QuoteItemsTypes.TypeID " &
                    "WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND", "") & " Jobs.EstNum=t_QuoteItems.QuoteID) " &
                    "AND t_QuoteItemsTypes.TypeAbbrName<>'' " &
                    "GROUP BY QuoteID,TypeAbbrName " &
                    "ORDER BY QuoteID DESC"

        mGlobal.DBM.Execute(sSQL, bHandleError, bHandleError)

        ' An empty staging table stops the run before any Jobs row is changed.
        If mGlobal.DBM.RecordCount("SyncTemp") <= 0 Then Return -1

        'Figures Ok To Update
        mGlobal.DBM.UpdateQuery("Jobs", "PartsTotal=SyncTemp.Amount FROM SyncTemp",
                                            "Jobs.PartsTotal<>SyncTemp.Amount AND " &
                                            "Jobs.EstNum=SyncTemp.EstNum AND " &
                                            "Jobs.IsLocked=1 AND " &
                                            "SyncTemp.TaskCode='PARTS'",
                                            bHandleError, bHandleError)


        'delete parts from synctemp
        mGlobal.DBM.ExecuteNonQuery("DELETE FROM SyncTemp WHERE SyncTemp.TaskCode='PARTS'", bHandleError, bHandleError)

        ' Widens TaskCode so that renamed codes such as SUBLET fit, whatever width SELECT INTO
        ' gave the column.
        mGlobal.DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ALTER COLUMN TaskCode nvarchar(10)", bHandleError, bHandleError)

        'now we need to map the synctemp table
        sSelect = ""
        For Each Item In Map
            ' Only SUBLET/SUB and TEMP_PARTS/PARTS differ, which yields "WHEN TaskCode='SUB' THEN
            ' 'SUBLET' WHEN TaskCode='PARTS' THEN 'TEMP_PARTS' ". The PARTS rows are already gone.
            If Item.Value <> Item.Key Then sSelect &= "WHEN TaskCode='" & Item.Value & "' THEN '" & Item.Key & "' "
        Next

        ' The ELSE branch keeps codes that match their key, such as RR, unchanged.
        mGlobal.DBM.ExecuteNonQuery("UPDATE SyncTemp SET TaskCode=(CASE " & sSelect & " ELSE TaskCode END)", True)

        'sync script uses taskid, so just add empty columns to get around this
        mGlobal.DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [JobID] int NOT NULL DEFAULT(0)", True)
        ' NOT NULL DEFAULT(0) fills every staged row with 0 in both added columns.
        mGlobal.DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [TaskID] int NOT NULL DEFAULT(0)", True)

        ' The staging table name is passed explicitly along with the figures map.
        Return mGlobal.Sync.ProcessFigures(Map, "SyncTemp", lUpdated, lInserted, bHandleError)
        Exit Function

L0:        If bHandleError And Err.Number <> 0 Then mXsys.ShowError(Err, "SyncFigures")
        Return -1
    End Function
End Class
