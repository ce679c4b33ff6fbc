' Loads every quote XML file in the sync folder and stages its job, note and item data in a
' scratch table, SyncTemp, before passing it to mGlobal.Sync. SetFieldList must run first to build
' the three field maps. SyncJobs always reloads QuoteList through GetSyncData, while SyncNotes and
' SyncFigures reuse it and load it only when it is Nothing. SyncFigures clears QuoteList at the
' end, so the intended order is jobs, notes, then figures. Each Sync method rebuilds SyncTemp from
' the target table's columns, fills it through an OleDb adapter, and returns the Process result,
' or -1 after an error.
Imports XsysConverter

Public Class cSyncPNP

    ''' <summary>
    ''' Points at whichever map the running Sync method uses, and is passed on to the matching
    ''' Process method.
    ''' </summary>
    Private Map As Dictionary(Of String, String)

    ''' <summary>
    ''' Keys are Jobs column names. A non-empty value would name the quote column to read instead,
    ''' but SetFieldList leaves every value empty, so each column is read under its own name.
    ''' </summary>
    Private JobMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are the task codes kept in TaskValues, and values are the codes as they appear in the
    ''' quote, so "R&amp;R" is staged as "RR".
    ''' </summary>
    Private FiguresMap As Dictionary(Of String, String)

    Private QuoteXMLDocument As Xml.XmlDocument

    ''' <summary>
    ''' Holds one DataSet per XML file, keyed by file path. Nothing means the files are not loaded
    ''' yet, or SyncFigures has already used them.
    ''' </summary>
    Private QuoteList As Collection

    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' With Resume Next, a missing column or a value that cannot become a String leaves oRowValue
    ''' as Nothing, and callers then leave that target column unset. A missing row returns ""
    ''' instead.
    ''' </summary>
    Public Function GetRowValue(ByRef oRow As DataRow, sColName As String)
        On Error Resume Next
        If oRow Is Nothing Then
            Return ""
        End If
        Dim oRowValue As String = oRow(sColName)
        Return oRowValue
    End Function

    ''' <summary>
    ''' Resets all three maps, so it must run before any Sync method reads JobMap, NotesMap or
    ''' FiguresMap.
    ''' </summary>
    Public Sub SetFieldList()

        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        JobMap("EstNum") = ""
        JobMap("JobNum") = ""
        JobMap("JobType") = ""
        JobMap("Status") = ""
        JobMap("PartsTotal") = ""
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
        JobMap("AssessorName") = ""
        JobMap("AssessorMobile") = ""
        JobMap("AssessorPhone") = ""
        JobMap("AssessorEmail") = ""
        JobMap("LoanCar") = ""


        NotesMap("EstNum") = ""
        NotesMap("Created") = ""
        NotesMap("Details") = ""

        FiguresMap("RR") = "R&R"
        FiguresMap("RI") = "R&I"
        FiguresMap("REF") = "REF"
        FiguresMap("MEC") = "MEC"
        FiguresMap("MISC") = "MISC"
        FiguresMap("SUBLET") = "SUBLET"


    End Sub

    Private Sub GetSyncData()

        mGlobal.LastSync = mGlobal.DBM("LastSync")
        mGlobal.SyncParameter1 = mGlobal.DBM("SyncParameter1")

        Dim dtFrom As Date
        Dim iSyncParameter1 As Integer = cConverter.ToInt(mGlobal.SyncParameter1)

        If IsDate(mGlobal.LastSync) Then
            dtFrom = cConverter.ToDate(mGlobal.LastSync, "yyyy-MM-dd")
            If iSyncParameter1 > 0 Then
                dtFrom = dtFrom.AddDays(-1 * iSyncParameter1)
            ElseIf DateDiff(DateInterval.Day, dtFrom, Now) = 0 Then
                'For manual sync, if it is the same day then sync from the previous day.
                dtFrom = dtFrom.AddDays(-1)
            End If
        Else
            dtFrom = Now.AddDays(IIf(iSyncParameter1 > 0, -1 * iSyncParameter1, -30))
        End If

        ' A positive SyncParameter1 is a one-time setting and is cleared in the database once it
        ' has been read.
        If iSyncParameter1 > 0 Then
            mGlobal.DBM("SyncParameter1") = ""
        End If

        QuoteList = New Collection

        ' Every .xml file in SyncPath is loaded, whatever its age.
        Dim sFiles() As String = mSystem.GetFileList(mGlobal.SyncPath, "*.xml", False)
        Dim QuoteDS As DataSet
        Dim QuoteXML As Xml.XmlTextReader

        For i As Integer = 0 To UBound(sFiles)
            QuoteXMLDocument = New Xml.XmlDocument
            QuoteXMLDocument.Load(sFiles(i))
            ' The loaded XML is read again as an element fragment so that ReadXml builds tables
            ' from the elements, such as QuoteDetail, QuoteNotesDetail and QuoteItemsDetail.
            QuoteXML = New Xml.XmlTextReader(QuoteXMLDocument.InnerXml, Xml.XmlNodeType.Element, Nothing)
            QuoteDS = New DataSet
            QuoteDS.ReadXml(QuoteXML)
            QuoteList.Add(QuoteDS, sFiles(i), Nothing, Nothing)
        Next

    End Sub

    ''' <summary>
    ''' Always reloads the quote files. lUpdated and lInserted are passed by reference to
    ''' ProcessJobs, which fills them.
    ''' </summary>
    Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long

        On Error GoTo Err_Handler

        GetSyncData()
        If QuoteList Is Nothing Then
            Return -1
        End If

        Map = JobMap

        Dim dtJobs As DataTable
        Dim sFieldList As String = ""
        Dim oValue As Object
        Dim oRow As DataRow
        Dim sCol As String

        ' Removes any SyncTemp left by an earlier Sync call before the table is built again.
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        For Each sKey As KeyValuePair(Of String, String) In Map
            sFieldList = sFieldList & sKey.Key & ","
        Next
        cConverter.TrimEnd(sFieldList, ",")

        ' WHERE 1=2 copies the Jobs column definitions plus IsIn with no rows, so the column types
        ' and lengths below come from Jobs.
        mGlobal.DBM.ExecuteNonQuery("SELECT " & sFieldList & ",IsIn INTO SyncTemp FROM Jobs WHERE 1=2")

        Dim CADA As New OleDb.OleDbDataAdapter
        Dim SyncTempDS As DataSet = mGlobal.DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", CADA)
        Dim SyncTemp As DataTable = SyncTempDS.Tables("SyncTemp")
        Dim bFirstTime As Boolean = True

        For Each oDS As DataSet In QuoteList
            dtJobs = oDS.Tables("QuoteDetail")
            ' Only a file with exactly one QuoteDetail row adds a job row. Other files are skipped
            ' without notice.
            If dtJobs IsNot Nothing AndAlso dtJobs.Rows.Count = 1 Then
                oRow = SyncTemp.NewRow
                For Each oCol As DataColumn In SyncTemp.Columns
                    sCol = oCol.ColumnName
                    ' Map has no IsIn key, so looking IsIn up would throw. IsIn is read from the
                    ' quote under its own name instead.
                    If sCol <> "IsIn" Then 'Skip IsIn column, If Not default now is set to 1 and will break JP sync
                        If Map(sCol) <> "" Then
                            sCol = Map(sCol)
                        End If
                    End If
                    oValue = GetRowValue(dtJobs.Rows(0), sCol)
                    ' An empty date string is treated as no value, so the column stays null, or
                    ' gets the non-null default below.
                    If (sCol = "DateIn" Or sCol = "DateOut") And cConverter.ToStr(oValue) = "" Then
                        oValue = Nothing
                    End If
                    If oValue IsNot Nothing Then
                        ' Cuts the value to the column width when a width is known. For example,
                        ' with MaxLength 10, a 15-character value keeps its first 10 characters. A
                        ' MaxLength of 0 or less skips this.
                        If oValue.ToString().Length > oCol.MaxLength And oCol.MaxLength > 0 Then
                            oValue = Mid(oValue, 1, oCol.MaxLength)
                        End If
                        oRow(oCol) = oValue
                    ElseIf Not oCol.AllowDBNull Then
                        ' A column that allows no null gets 0 for numeric types and "" for String
                        ' and DateTime.
                        If oCol.DataType.ToString <> "System.String" And oCol.DataType.ToString <> "System.DateTime" Then
                            oValue = 0
                        Else
                            oValue = ""
                        End If
                        oRow(oCol) = oValue
                    End If
                Next
                SyncTemp.Rows.Add(oRow)
            End If
        Next

        ' The command builder supplies the INSERT the adapter needs. It is only built when rows
        ' were added.
        If SyncTempDS.HasChanges Then
            Dim cbSyncTemp As New OleDb.OleDbCommandBuilder(CADA)
            CADA.Update(SyncTemp)
        End If

        bFirstTime = False
        ' Any status other than O or N is set to C before ProcessJobs sees it.
        mGlobal.DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status='C' WHERE Status<>'O' AND Status<>'N'")

        Return mGlobal.Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError)

Err_Handler:

        ' Error 5 while rows are still being filled shows a message naming the quote's EstNum and
        ' resumes at the next statement, so one bad value does not stop the whole file set. After
        ' bFirstTime is cleared, errors take the general path.
        If Err.Number = 5 And bFirstTime Then
            mForms.Msg(Err.Description, mTranslate.Translate("Quote") & " " & oRow("EstNum"), MsgIcon.Exclamation)
            Resume Next
        End If
        ' SyncJobs returns -1 on any error. The message is shown only when bHandleError is set.
        If bHandleError And Err.Number <> 0 Then
            cConverter.ShowError(Err, "SyncJobs")
            SyncJobs = -1
        ElseIf Err.Number <> 0 Then
            SyncJobs = -1
        End If

    End Function

    ''' <summary>
    ''' Reuses the files loaded by SyncJobs when QuoteList is still set.
    ''' </summary>
    Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long

        On Error GoTo Err_Handler

        If QuoteList Is Nothing Then
            GetSyncData()
        End If
        If QuoteList Is Nothing Then
            Return -1
        End If

        Dim sFieldList As String = ""
        Map = NotesMap
        Dim oValue As Object

        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        For Each sKey As KeyValuePair(Of String, String) In Map
            sFieldList = sFieldList & sKey.Key & ","
        Next
        cConverter.TrimEnd(sFieldList, ",")

        ' Copies the Notes column layout, so each SyncTemp column is looked up by the same name in
        ' the quote's note rows.
        mGlobal.DBM.ExecuteNonQuery("SELECT " & sFieldList & " INTO SyncTemp FROM Notes WHERE 1=2")

        Dim CADA As New OleDb.OleDbDataAdapter
        Dim SyncTempDS As DataSet = mGlobal.DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", CADA)
        Dim SyncTemp As DataTable = SyncTempDS.Tables("SyncTemp")

        For Each oDS As DataSet In QuoteList
            ' A quote file without notes has no QuoteNotesDetail table.
            If oDS.Tables("QuoteNotesDetail") Is Nothing Then Continue For
            ' Each note row in a file becomes its own SyncTemp row, so one quote can add several
            ' notes.
            For Each oRow1 As DataRow In oDS.Tables("QuoteNotesDetail").Rows
                Dim oRow As DataRow = SyncTemp.NewRow
                For Each oCol As DataColumn In SyncTemp.Columns
                    oValue = GetRowValue(oRow1, oCol.ColumnName)
                    ' Columns missing from the note row stay null in SyncTemp.
                    If oValue IsNot Nothing Then
                        If oValue.ToString().Length > oCol.MaxLength And oCol.MaxLength > 0 Then
                            oValue = Mid(oValue, 1, oCol.MaxLength)
                        End If
                        oRow(oCol) = oValue
                    End If
                Next
                SyncTemp.Rows.Add(oRow)
            Next
        Next

        If SyncTempDS.HasChanges Then
            Dim cbSyncTemp As New OleDb.OleDbCommandBuilder(CADA)
            CADA.Update(SyncTemp)
        End If

        Return mGlobal.Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError)

Err_Handler:

        If Err.Number <> 0 Then
            If bHandleError Then cConverter.ShowError(Err, "SyncNotes")
            SyncNotes = -1
        End If

    End Function

    Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long

        On Error GoTo Err_Handler

        If QuoteList Is Nothing Then
            GetSyncData()
        End If
        If QuoteList Is Nothing Then
            Return -1
        End If

        Dim sEstNum As String

        Map = FiguresMap

        Dim oValue As Object
        Dim sCaseData As String
        Dim sTaskCodes As String

        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        mGlobal.DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False)

        'Populate main table with data
        Dim CADA As New OleDb.OleDbDataAdapter

        ' JobID is renamed to EstNum so the quote number can be staged before it is matched to a
        ' job.
        Dim SQL As String = "SELECT JobID [EstNum],TaskCode,Amount INTO SyncTemp FROM TaskValues WHERE 1=2"
        mGlobal.DBM.ExecuteNonQuery(SQL)

        Dim SyncTempDS As DataSet = mGlobal.DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", CADA)
        Dim SyncTemp As DataTable = SyncTempDS.Tables("SyncTemp")

        For Each oDS As DataSet In QuoteList
            ' Unlike SyncJobs, there is no row-count check here. A file without a QuoteDetail row
            ' ends in the error handler. A quote file without item lines has no QuoteItemsDetail
            ' table.
            If oDS.Tables("QuoteItemsDetail") Is Nothing Then Continue For
            If oDS.Tables("QuoteDetail") Is Nothing Then Continue For
            Dim oRow1 As DataRow = oDS.Tables("QuoteDetail").Rows(0)
            sEstNum = GetRowValue(oRow1, "EstNum")
            For Each oRow As DataRow In oDS.Tables("QuoteItemsDetail").Rows
                Dim oRow2 As DataRow = SyncTemp.NewRow
                ' Every item row is tagged with its quote's EstNum. If the item row has its own
                ' EstNum column, the loop below overwrites this value.
                oRow2("EstNum") = sEstNum
                For Each oCol As DataColumn In SyncTemp.Columns
                    oValue = GetRowValue(oRow, oCol.ColumnName)
                    If oValue IsNot Nothing Then
                        If oValue.ToString().Length > oCol.MaxLength And oCol.MaxLength > 0 Then
                            oValue = Mid(oValue, 1, oCol.MaxLength)
                        End If
                        oRow2(oCol) = oValue
                    End If
                Next
                SyncTemp.Rows.Add(oRow2)
            Next
        Next

        'Update main table if anything changed
        If SyncTempDS.HasChanges Then
            Dim cbSyncTemp As New OleDb.OleDbCommandBuilder(CADA)
            CADA.Update(SyncTemp)
        End If

        'Need to lookup the TaskCodes and replace with the 1 time version if there is more than 1 code per old tax category!!

        sCaseData = ""
        sTaskCodes = ""
        ' Builds the CASE clauses and the allowed-code list from FiguresMap. RR gives WHEN
        ' TaskCode='R&R' THEN 'RR', while REF maps to itself and adds no clause. The list ends as
        ' 'RR','RI','REF','MEC','MISC','SUBLET'.
        For Each oItem As KeyValuePair(Of String, String) In Map
            If oItem.Value <> oItem.Key Then
                sCaseData = sCaseData & "WHEN TaskCode='" & oItem.Value & "' THEN '" & oItem.Key & "' "
            End If
            sTaskCodes = sTaskCodes & "'" & oItem.Key & "',"
        Next
        cConverter.TrimEnd(sTaskCodes, ",")

        mGlobal.DBM.ExecuteNonQuery("UPDATE SyncTemp SET TaskCode=(CASE " & sCaseData & " ELSE TaskCode END)")
        ' Items whose code, after renaming, is not a FiguresMap key are dropped.
        mGlobal.DBM.ExecuteNonQuery("DELETE FROM SyncTemp WHERE NOT TaskCode IN (" & sTaskCodes & ")")

        ' The SELECT INTO renamed JobID, so JobID and TaskID are added here as integer columns
        ' that start at 0.
        mGlobal.DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [JobID] int NOT NULL DEFAULT(0)")
        mGlobal.DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [TaskID] int NOT NULL DEFAULT(0)")

        ' Clearing QuoteList makes the next SyncNotes or SyncFigures call reload the files.
        QuoteList = Nothing

        Return mGlobal.Sync.ProcessFigures(Map, "SyncTemp", lUpdated, lInserted, bHandleError)

Err_Handler:

        If Err.Number <> 0 Then
            ' The EstNum of the last quote reached is added to the error message when known.
            ' QuoteList is cleared on error as well.
            If bHandleError Then cConverter.ShowError(Err, IIf(sEstNum <> "", "EstNum:" & sEstNum & " ", "") & "SyncFigures")
            QuoteList = Nothing
            SyncFigures = -1
        End If

    End Function


End Class
