' Fetches quotes from the PanelQuote web API as a JSON array, stages them in a scratch SyncTemp
' table and hands each batch to the shared Sync engine. SetFieldList must run first. SyncJobs then
' calls GetSyncData, which fills QuoteList. SyncNotes, SyncFigures and SyncImages reuse that list
' and return -1 if it is Nothing, so they depend on SyncJobs having run. Each staging method drops
' SyncTemp, recreates it empty with columns copied from a real table, adds one row per JSON item
' and saves through a command builder. SyncImages downloads missing photos and clears QuoteList,
' which ends the round.
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports XsysConverter.cConverter

Public Class cSyncPQ
    ''' <summary>
    ''' Set to JobMap by SyncJobs and read from there for the rest of that method.
    ''' </summary>
    Private Map As Dictionary(Of String, String)
    Private JobMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    Private FiguresMap As Dictionary(Of String, String)

    ''' <summary>
    ''' Filled by InitClass from SyncPath and SyncParameter1.
    ''' </summary>
    Private APIInfo As APIInfoStructure
    ''' <summary>
    ''' Quotes from the last fetch; Nothing until GetSyncData succeeds, and Nothing again once
    ''' SyncImages finishes.
    ''' </summary>
    Private QuoteList As List(Of JToken)

    Private Structure APIInfoStructure
        Public RepairerID As String
        Public Key As String
        Public URL As String
    End Structure

    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Each key is a column name; a non-empty value names the JSON property to read in place of the
    ''' key.
    ''' </summary>
    Public Sub SetFieldList()
        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        JobMap("EstNum") = ""
        ' JobNum is filled from the quote's EstNum property, so a quote with EstNum 5120 gives
        ' both EstNum=5120 and JobNum=5120.
        JobMap("JobNum") = "EstNum"
        JobMap("Status") = ""
        JobMap("PartsTotal") = ""
        JobMap("JobTotal") = ""
        JobMap("DateIn") = ""
        JobMap("DateOut") = ""
        JobMap("Customer") = ""
        JobMap("Address1") = ""
        JobMap("Address2") = ""
        JobMap("City") = ""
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
        JobMap("Rego") = ""
        JobMap("VIN") = ""
        JobMap("EstimatorName") = ""
        JobMap("AssessorName") = ""
        JobMap("AssessorPhone") = ""
        JobMap("AssessorEmail") = ""
        JobMap("LoanCar") = ""
        JobMap("SUP9") = ""
        JobMap("ImageOrder") = ""

        NotesMap("EstNum") = ""
        NotesMap("Created") = ""
        NotesMap("Details") = ""
        NotesMap("Category") = ""
        NotesMap("SyncID") = ""

        FiguresMap("RR") = ""
        FiguresMap("RI") = ""
        FiguresMap("REF") = ""
        FiguresMap("MEC") = ""
        FiguresMap("MISC") = ""
        FiguresMap("SUBLET") = ""
        FiguresMap("DC") = ""
    End Sub

    ''' <summary>
    ''' Requires SyncPath in the form RepairerID|Key. "R7|abc" splits into two parts and succeeds.
    ''' An empty value gives one part and "R7|abc|x" gives three; either shows a message and returns
    ''' False. An error shows the error and falls through to the default False.
    ''' </summary>
    Public Function InitClass() As Boolean
        On Error GoTo ErrorHandler

        SyncParameter1 = DBM("SyncParameter1", Nothing, Nothing) 'Needs to be read every time because it was being intermittently reset to ""
        Dim parts As String() = Split(SyncPath, "|")
        If parts.Length = 2 Then
            APIInfo.RepairerID = parts(0)
            APIInfo.Key = parts(1)
            APIInfo.URL = SyncParameter1
        Else
            Msg(Translate("The PanelQuote sync parameters must be in 2 parts (RepairerID|Key)"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Return False
        End If
        Return True

ErrorHandler:
        ShowError(Err, "InitClass")
    End Function

    Private Sub GetSyncData()
        On Error GoTo ErrorHandler

        Dim RawJSON As String = ""
        ' Cleared first so that a failed init, fetch or parse leaves QuoteList as Nothing, which
        ' every Sync method checks.
        QuoteList = Nothing
        If InitClass() Then
            LastSync = DBM("LastSync", Nothing, Nothing)
            ' Sent as the datetime filter; ToDateStr is given one day before now as its fallback
            ' argument.
            Dim dtmDateTime As String = ToDateStr(LastSync, "yyyy-MM-dd HH:mm:ss", "", DateAdd(DateInterval.Day, -1, Now))
            Dim args As New Dictionary(Of String, String)
            args("repairerID") = APIInfo.RepairerID
            args("key") = APIInfo.Key
            args("datetime") = dtmDateTime

            RawJSON = NetFunctions.GetResponseFromURL(APIInfo.URL, True, args, Nothing, Nothing)
            ' The response must be a JSON array; each child becomes one quote object.
            Dim jsonArray As JArray = JArray.Parse(RawJSON)
            QuoteList = jsonArray.Children.ToList
        End If

        Exit Sub
ErrorHandler:
        ' For error 5 the raw response is shown in place of the generic error, so whatever the
        ' server sent back is visible.
        If Err.Number = 5 Then
            Msg(RawJSON, Translate("Sync Error"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        Else
            ShowError(Err, "GetSyncData")
        End If
    End Sub

    Public Function SyncJobs(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True) As Long
        On Error GoTo ErrorHandler

        ' This is the only place the quotes are fetched; the later Sync methods work on this same
        ' list.
        GetSyncData()
        If QuoteList Is Nothing Then Return -1

        Map = JobMap

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim sql As String = ""
        ' Builds the column list from the map keys, e.g. "EstNum,JobNum,Status,…,", before the
        ' trailing comma is trimmed.
        For Each kvp In Map
            sql &= kvp.Key & ","
        Next
        TrimEnd(sql, ",")
        ' WHERE 1=2 matches no rows, so SyncTemp is created empty with the column types of Jobs.
        DBM.ExecuteNonQuery("SELECT " & sql & " INTO SyncTemp FROM Jobs WHERE 1=2", True, True)

        Dim adapter As New OleDbDataAdapter
        Dim ds As DataSet = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", adapter)
        Dim oTable As DataTable = ds.Tables("SyncTemp")
        Dim oRow As DataRow
        Dim oColumn As DataColumn

        ' Stays True while rows are filled and saved, so error 5 there reports the quote and
        ' resumes. Once the flag is cleared, errors from ProcessJobs take the normal path.
        Dim bFillStops = True
        For Each quote As JObject In QuoteList
            oRow = oTable.NewRow
            Dim val As Object
            For Each kvp In Map
                Dim sFieldName As String = IIf(kvp.Value <> "", kvp.Value, kvp.Key) 'value = field in JSON; key = field in PQ
                oColumn = oTable.Columns(kvp.Key)
                val = quote(sFieldName)
                ' A property missing from the quote gives Nothing, which lands in the Else branch.
                If ToStr(val) <> "" And Not val = Nothing Then
                    ' The cut applies only when MaxLength is above 0; with a MaxLength of 10,
                    ' "ABCDEFGHIJKL" becomes "ABCDEFGHIJ".
                    If val.ToString.Length > oColumn.MaxLength And oColumn.MaxLength > 0 Then
                        val = Mid(val, 1, oColumn.MaxLength)
                    End If
                    oRow(oColumn) = val
                Else
                    ' Empty values stay null where the column allows it. Otherwise columns that
                    ' are neither text nor date get 0, and the rest get an empty string.
                    If Not oColumn.AllowDBNull Then
                        If oColumn.DataType.ToString <> "System.String" And oColumn.DataType.ToString <> "System.DateTime" Then
                            val = 0
                        Else
                            val = ""
                        End If
                        oRow(oColumn) = val
                    End If
                End If
            Next

            'Save the image order in the new standard way.
            Dim sImageOrder As String = quote("ImageOrder")
            ' Each comma-separated entry passes through GetFileNameOnly and is rejoined. The
            ' result replaces the raw value the field loop copied into ImageOrder.
            Dim images As String() = Split(sImageOrder, ",")
            Dim sNewImageOrder As String = ""
            For i As Integer = 0 To UBound(images)
                Dim sImage As String = images(i)
                sNewImageOrder &= GetFileNameOnly(sImage) & ","
            Next
            TrimEnd(sNewImageOrder, ",")
            oRow("ImageOrder") = sNewImageOrder
            oTable.Rows.Add(oRow)
        Next

        'Update the table
        If ds.HasChanges() Then
            ' The builder derives INSERT commands from the adapter's SELECT on SyncTemp; every row
            ' here is new, so Update only inserts.
            Dim oCB As OleDbCommandBuilder = New OleDbCommandBuilder(adapter)
            adapter.Update(oTable)
        End If

        bFillStops = False

        Return Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)

ErrorHandler:
        If Err.Number = 5 And bFillStops Then
            Msg(Err.Description, Translate("Quote") & " " & oRow("EstNum"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Resume Next 'This will only catch fields that don't allow nulls
        End If
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If
    End Function

    Public Function SyncNotes(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo ErrorHandler

        ' Relies on the quotes fetched by SyncJobs and makes no request of its own.
        If QuoteList Is Nothing Then Return -1
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim sql As String = ""
        For Each kvp In NotesMap
            sql &= kvp.Key & ","
        Next
        TrimEnd(sql, ",")
        DBM.ExecuteNonQuery("SELECT " & sql & " INTO SyncTemp FROM Notes WHERE 1=2", True, True)

        Dim adapter As New OleDbDataAdapter
        Dim ds As DataSet = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", adapter)
        Dim oTable As DataTable = ds.Tables("SyncTemp")
        Dim oRow As DataRow

        Dim sEstNum As String
        For Each quote As JObject In QuoteList
            ' Each note's EstNum column is taken from its parent quote, not from the note.
            sEstNum = quote("EstNum")
            'Notes
            For Each note As JObject In quote("Notes").Children.ToList
                oRow = oTable.NewRow
                Dim val As Object

                For Each kvp In NotesMap
                    Dim sFieldName As String = IIf(kvp.Value <> "", kvp.Value, kvp.Key)
                    If sFieldName = "EstNum" Then
                        val = sEstNum
                    Else
                        val = note(sFieldName)
                    End If
                    ' SyncID values above 10000000000 have that base removed: 10000000042 becomes
                    ' 42, while 42 stays 42.
                    If sFieldName = "SyncID" Then
                        If ToLng(val) > 10000000000 Then
                            val -= 10000000000 'Subtract the base that has been added
                        End If
                    End If
                    ' The column is addressed by sFieldName, which equals the key as long as every
                    ' NotesMap value is empty.
                    oRow(sFieldName) = val
                Next

                oTable.Rows.Add(oRow)
            Next
        Next

        'Update the table
        If ds.HasChanges() Then
            Dim oCB As OleDbCommandBuilder = New OleDbCommandBuilder(adapter)
            adapter.Update(oTable)
        End If

        Return Sync.ProcessNotes(NotesMap, lUpdated, lInserted, bHandleError, False)

ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncNotes")
            SyncNotes = -1
        End If
    End Function

    Public Function SyncFigures(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo ErrorHandler

        If QuoteList Is Nothing Then Return -1

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)

        Dim adapter As New OleDbDataAdapter
        ' Creates an empty SyncTemp holding EstNum (typed like JobID), JobID, TaskID, TaskCode and
        ' Amount; only EstNum, TaskCode and Amount are filled below.
        DBM.ExecuteNonQuery("SELECT JobID [EstNum],JobID,TaskID,TaskCode,Amount INTO SyncTemp FROM TaskValues WHERE 1=2", True, True)
        Dim ds As DataSet = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", adapter)
        Dim oTable As DataTable = ds.Tables("SyncTemp")
        Dim oRow As DataRow

        Dim sEstNum As String
        For Each quote As JObject In QuoteList
            sEstNum = quote("EstNum")
            'Get the figures
            For Each Task As JObject In quote("Tasks").Children.ToList
                ' A task is staged only if its Amount converts to more than 0 (an unconvertible
                ' Amount becomes -1) and its TaskCode is a FiguresMap key. REF with 120.5 is kept;
                ' REF with 0 or XYZ with 50 is skipped.
                If ToDbl(Task("Amount"), -1) > 0 And FiguresMap.ContainsKey(Task("TaskCode")) Then
                    oRow = oTable.NewRow
                    oRow("EstNum") = sEstNum
                    oRow("TaskCode") = Task("TaskCode")
                    oRow("Amount") = ToDbl(Task("Amount"), -1)
                    oTable.Rows.Add(oRow)
                End If
            Next
        Next

        'Update the table
        If ds.HasChanges() Then
            Dim oCB As OleDbCommandBuilder = New OleDbCommandBuilder(adapter)
            adapter.Update(oTable)
        End If

        ' The staged SyncTemp is named as the figures source table.
        Return Sync.ProcessFigures(FiguresMap, "SyncTemp", lUpdated, lInserted, bHandleError, False)

ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then ShowError(Err, "SyncFigures")
            SyncFigures = -1
        End If
    End Function

    Public Function SyncImages(Optional ByRef lUpdated As Long = Nothing, Optional ByRef lInserted As Long = Nothing, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo ErrorHandler

        ' Returning here leaves QuoteList in place; only the later exits clear it.
        If Not FolderExists(SyncImagePath) Then
            Msg(Translate("The sync image path has not been set") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Return -1
        End If

        If QuoteList Is Nothing Then Return -1

        Dim sEstNum As String
        Dim sCarFolder As String
        Dim sImageFileName As String
        Dim sImagePath As String

        For Each quote As JObject In QuoteList
            ' Quotes with an empty ImageOrder are skipped; the others get a folder under
            ' SyncImagePath named after their EstNum.
            If quote("ImageOrder").ToString <> "" Then
                Dim images As String() = Split(quote("ImageOrder"), ",")
                sEstNum = quote("EstNum").ToString
                sCarFolder = GetAbsolutePath(SyncImagePath) & sEstNum & "\"
                ' An EstNum such as "..\x" would resolve outside the image folder, so that quote
                ' is skipped entirely.
                If Not IsInsideFolder(GetAbsolutePath(SyncImagePath), sCarFolder) Then Continue For
                'Create the car image folder if it doesn't exist
                If Not FolderExists(sCarFolder) Then
                    MkDir(sCarFolder)
                End If
                For i As Integer = 0 To UBound(images)
                    Dim sImage As String = images(i)
                    If sImage <> "" Then
                        sImageFileName = GetFileNameOnly(sImage)
                        sImagePath = sCarFolder & sImageFileName
                        ' The same check is applied per image; a failing entry skips only that
                        ' image.
                        If Not IsInsideFolder(sCarFolder, sImagePath) Then Continue For
                        ' Existing files are never fetched again. lInserted counts only successful
                        ' downloads, added onto the value the caller passed in.
                        If Not FileExists(sImagePath) Then
                            If NetFunctions.DownloadImage(sImage, sImagePath, True) Then
                                lInserted += 1
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' Clearing the list ends the round, so a later call starts again from SyncJobs. lUpdated
        ' is not changed here, so the result is the caller's lUpdated plus lInserted.
        QuoteList = Nothing
        Return lUpdated + lInserted

ErrorHandler:
        If Err.Number <> 0 Then
            If bHandleError Then
                ShowError(Err, "SyncImages")
                ' sImagePath holds the last image path assigned before the error.
                If sImagePath <> "" Then Msg(sImagePath, "", MsgIcon.None, "Ok", 0, True, Nothing, Nothing)
            End If
            QuoteList = Nothing
            SyncImages = -1
        End If
    End Function

    ''' <summary>
    ''' Tests whether sPath resolves inside sBase once both are made absolute; an empty base means
    ''' the current directory.
    ''' </summary>
    Private Function IsInsideFolder(sBase As String, sPath As String) As Boolean
        If sBase = "" Then sBase = "."
        Dim sFullBase As String = IO.Path.GetFullPath(sBase)
        ' The trailing separator keeps a sibling folder with the same prefix from matching: base
        ' C:\img must not accept C:\img2\a.jpg.
        If Not sFullBase.EndsWith(IO.Path.DirectorySeparatorChar) Then sFullBase &= IO.Path.DirectorySeparatorChar
        ' A case-insensitive prefix test on the resolved path: C:\img\..\other\a.jpg resolves to
        ' C:\other\a.jpg and fails.
        Return IO.Path.GetFullPath(sPath).StartsWith(sFullBase, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
