' Pulls quote records from a remote quote service and stages them in a scratch table, SyncTemp,
' before handing them to Sync.ProcessJobs, ProcessNotes or ProcessFigures for merging. InitClass
' must configure the service client and SetFieldList must fill the column maps before any sync
' runs. SyncJobs always fetches a fresh quote list through GetSyncData, while SyncNotes and
' SyncFigures reuse the list still held in QuoteList and SyncFigures clears it when done. Each
' sync method rebuilds SyncTemp as an empty copy of its target table's columns, fills it by
' reading quote properties through reflection, adjusts codes with SQL, then passes its map on to
' the processing call.
Imports BririFen.VQSAPI
Imports BririFen.VQSAPI.QuoteAPIServiceClient
Imports System.ServiceModel
Imports System.Xml
Imports XsysConverter

Public Class cSyncALLALIO

    ''' <summary>
    ''' Holds whichever of the three maps the running sync method uses; that same map is handed to
    ''' the Sync processing call.
    ''' </summary>
    Private Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are Jobs column names. A non-empty value names the quote property to read instead, and
    ''' an empty value means the property has the same name as the column.
    ''' </summary>
    Private JobMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are local task codes and values are the task codes the service sends; SyncFigures
    ''' rewrites each value to its key.
    ''' </summary>
    Private FiguresMap As Dictionary(Of String, String)
    Private QuoteAPIServiceClient As VQSAPI.QuoteAPIServiceClient
    ''' <summary>
    ''' Shared by all three sync methods; Nothing means the next SyncNotes or SyncFigures call must
    ''' fetch again.
    ''' </summary>
    Private QuoteList As Array

    Public ReadOnly Property GetJobMap() As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Looks up a public property by name and returns Nothing when the object has no such property,
    ''' so callers leave that column unset or fall back to a default.
    ''' </summary>
    Function GetPropertyValue(ByVal obj As Object, ByVal PropName As String) As Object
        Dim PropInfo As Reflection.PropertyInfo = obj.GetType().GetProperty(PropName)
        GetPropertyValue = Nothing
        If PropInfo IsNot Nothing Then
            GetPropertyValue = PropInfo.GetValue(obj, Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing)
        End If
    End Function

    ''' <summary>
    ''' The maps start as Nothing, so this must run before any sync method. The key order sets the
    ''' column order of SyncTemp, because SyncJobs and SyncNotes build their SELECT INTO field list
    ''' by walking these keys.
    ''' </summary>
    Sub SetFieldList()

        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        JobMap("EstNum") = ""
        JobMap("JobNum") = ""
        JobMap("JobType") = ""
        JobMap("Status") = ""
        JobMap("PartsTotal") = "TotalPartsAmt"
        JobMap("JobTotal") = "TotalAmt"
        JobMap("DateIn") = "ActualDateIn"
        JobMap("DateOut") = "ActualDateOut"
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
        JobMap("EstimatorName") = "Estimator"
        JobMap("AssessorName") = ""
        JobMap("AssessorMobile") = ""
        JobMap("AssessorPhone") = ""
        JobMap("AssessorEmail") = ""
        JobMap("PartsOrdered") = ""
        JobMap("PartsReceived") = ""
        JobMap("LoanCar") = ""
        JobMap("IsAuthorized") = ""


        NotesMap("EstNum") = ""
        NotesMap("Created") = ""
        NotesMap("Details") = ""

        FiguresMap("RR") = "R & R"
        FiguresMap("RI") = "Repair"
        FiguresMap("REF") = "Paint"
        FiguresMap("MEC") = "Mech"
        FiguresMap("MISC") = "Misc"
        FiguresMap("SUBLET") = "Sublet"
    End Sub

    ''' <summary>
    ''' Must run before GetSyncData, which calls the client this creates. Any error is reported
    ''' through ShowError, and the client may then be left only partly configured.
    ''' </summary>
    Sub InitClass()
        On Error GoTo ErrorHandler
        QuoteAPIServiceClient = New VQSAPI.QuoteAPIServiceClient
        Dim binding As New BasicHttpBinding
        ' Twenty hours, used for the open, close, send and receive timeouts so that a long quote
        ' download is not cut off.
        Dim maxConnectionTime As New TimeSpan(20, 0, 0)

        binding.OpenTimeout = maxConnectionTime
        binding.CloseTimeout = maxConnectionTime
        binding.ReceiveTimeout = maxConnectionTime
        binding.SendTimeout = maxConnectionTime

        ' Size limits are raised to Int32.MaxValue, together with the reader quotas below, so that
        ' a large quote list can be received in one streamed reply.
        binding.MaxBufferPoolSize = Int32.MaxValue
        binding.MaxBufferSize = Int32.MaxValue
        binding.MaxReceivedMessageSize = Int32.MaxValue
        binding.TransferMode = TransferMode.Streamed
        binding.MessageEncoding = WSMessageEncoding.Text

        binding.BypassProxyOnLocal = False
        binding.UseDefaultWebProxy = True

        Dim myReaderQuotas As New XmlDictionaryReaderQuotas
        myReaderQuotas.MaxArrayLength = Int32.MaxValue
        myReaderQuotas.MaxBytesPerRead = Int32.MaxValue
        myReaderQuotas.MaxDepth = Int32.MaxValue
        myReaderQuotas.MaxNameTableCharCount = Int32.MaxValue
        myReaderQuotas.MaxStringContentLength = Int32.MaxValue
        binding.ReaderQuotas = myReaderQuotas

        QuoteAPIServiceClient.Endpoint.Binding = binding
        QuoteAPIServiceClient.Endpoint.Address = New EndpointAddress(SyncPath)

        Dim operation As System.ServiceModel.Description.OperationDescription
        Dim operationBehavior As System.ServiceModel.Description.DataContractSerializerOperationBehavior
        ' Each contract operation gets a serializer behavior, created if absent, whose
        ' object-graph limit is raised to match the message size limits.
        For Each operation In QuoteAPIServiceClient.Endpoint.Contract.Operations
            operationBehavior = operation.Behaviors.Find(Of System.ServiceModel.Description.DataContractSerializerOperationBehavior)()
            If operationBehavior Is Nothing Then
                operationBehavior = New System.ServiceModel.Description.DataContractSerializerOperationBehavior(operation)
                operation.Behaviors.Add(operationBehavior)
            End If
            operationBehavior.MaxItemsInObjectGraph = Int32.MaxValue
            operationBehavior.IgnoreExtensionDataObject = True
        Next
        Exit Sub

ErrorHandler:
        cConverter.ShowError(Err, "InitClass")
    End Sub

    ''' <summary>
    ''' Works out the start date for the fetch and stores the result in QuoteList. For example,
    ''' SyncParameter1 of 7 starts 7 days before the last sync. A value of 0 with a last sync of
    ''' today starts one day earlier, and with no valid LastSync it starts 30 days before now.
    ''' </summary>
    Private Sub GetSyncData()
        Dim LastSyncDate As Date
        Dim DayDiff As Integer

        LastSync = DBM("LastSync")
        SyncParameter1 = DBM("SyncParameter1")
        DayDiff = cConverter.ToInt(SyncParameter1)

        If IsDate(LastSync) Then
            LastSyncDate = cConverter.ToDate(LastSync, "yyyy-MM-dd")
            If DayDiff > 0 Then
                LastSyncDate = LastSyncDate.AddDays(-1 * DayDiff)
            Else
                ' With no day override, a sync already done today still fetches from the previous
                ' day.
                If DateDiff(DateInterval.Day, LastSyncDate, Now) = 0 Then
                    LastSyncDate = LastSyncDate.AddDays(-1)
                End If
            End If
        Else
            LastSyncDate = Now.AddDays(IIf(DayDiff > 0, (-1 * DayDiff), -30))
        End If
        ' SyncParameter1 is cleared after use, so a day override applies to one run only.
        If DayDiff > 0 Then
            DBM("SyncParameter1") = ""
        End If
        QuoteList = QuoteAPIServiceClient.GetQuoteDetails(cConverter.ToDate(LastSyncDate, "yyyy-MM-dd HH:mm:ss"))
    End Sub

    ''' <summary>
    ''' Returns the result of Sync.ProcessJobs, or -1 when no quote list could be fetched or an
    ''' error is handled. The update and insert counts come back through the ByRef arguments.
    ''' </summary>
    Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional ByVal bHandleError As Boolean = True) As Long
        Dim ds As DataSet
        Dim da As New OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As DataRow
        Dim FieldList As String = ""
        Dim ItemValue As Object
        Dim bFirstRow As Boolean
        Dim sFieldName As String

        On Error GoTo SyncJobsErr
        GetSyncData()
        If QuoteList Is Nothing Then Return (-1)

        Map = JobMap
        ' Removes any SyncTemp left over from an earlier sync method, since each method rebuilds
        ' it with its own columns.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        For Each kvp As KeyValuePair(Of String, String) In Map
            FieldList &= kvp.Key & ","
        Next
        cConverter.TrimEnd(FieldList, ",")
        ' The always-false WHERE copies the column definitions of Jobs, plus IsIn, into an empty
        ' SyncTemp, so the DataTable gets the real types and lengths.
        DBM.ExecuteNonQuery("SELECT " & FieldList & ",IsIn INTO SyncTemp FROM Jobs WHERE 1=2", True, True)
        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        dt = ds.Tables("SyncTemp")
        ' bFirstRow is True only while rows are being built, which limits the error-5 resume in
        ' the handler below to this loop.
        bFirstRow = True
        For Each Quote In QuoteList
            dr = dt.NewRow
            For Each dc As DataColumn In dt.Columns
                sFieldName = dc.ColumnName
                ' IsIn has no JobMap entry, so it is skipped here; looking it up in the map would
                ' raise an error.
                If sFieldName <> "IsIn" Then
                    If Map(sFieldName) <> "" Then
                        sFieldName = Map(sFieldName)
                    End If
                End If
                ItemValue = GetPropertyValue(Quote, sFieldName)

                ' A missing actual date falls back to the expected date. A present actual date-in
                ' sets IsIn to 1 and a present actual date-out sets it to 0, so when both are
                ' present the column handled later wins.
                If sFieldName = "ActualDateIn" Then
                    If ItemValue Is Nothing Or cConverter.ToStr(ItemValue) = "" Then
                        ItemValue = GetPropertyValue(Quote, "ExpectedDateIn")
                    Else
                        dr("IsIn") = 1
                    End If
                ElseIf sFieldName = "ActualDateOut" Then
                    If ItemValue Is Nothing Or cConverter.ToStr(ItemValue) = "" Then
                        ItemValue = GetPropertyValue(Quote, "ExpectedDateOut")
                    Else
                        dr("IsIn") = 0
                    End If
                End If

                If ItemValue IsNot Nothing Then
                    ' Text longer than the column is cut to fit, so a 15-character value in a
                    ' 10-character column keeps its first 10 characters. A MaxLength of 0 or below
                    ' means no known limit, and the value is left whole.
                    If ItemValue.ToString.Length > dc.MaxLength And dc.MaxLength > 0 Then
                        ItemValue = Mid(ItemValue, 1, dc.MaxLength)
                    End If
                    dr(dc) = ItemValue
                Else
                    ' A missing value in a NOT NULL column is filled with 0, or with an empty
                    ' string for text and date columns; nullable columns are left as DBNull.
                    If Not dc.AllowDBNull Then
                        If dc.DataType.ToString() <> "System.String" And dc.DataType.ToString() <> "System.DateTime" Then
                            ItemValue = 0
                        Else
                            ItemValue = ""
                        End If
                        dr(dc) = ItemValue
                    End If
                End If
            Next
            dt.Rows.Add(dr)
        Next
        bFirstRow = False
        If ds.HasChanges Then
            ' The command builder generates the INSERT command from the adapter's SELECT, so
            ' Update writes the new rows into SyncTemp.
            Dim sqlC As New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If
        ' Any code starting with P becomes I, and everything else, including NULL, becomes N.
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET JobType=(CASE WHEN JobType LIKE 'P%' THEN 'I' ELSE 'N' END)", True, True)
        ' Every status other than C or T becomes O, then T becomes C, leaving only O and C (a NULL
        ' status fails both comparisons and stays NULL).
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status='O' WHERE Status<>'C' AND Status<>'T'", True, True)
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status='C' WHERE Status='T'", True, True)
        Return (Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False))
SyncJobsErr:
        If Err.Number = 5 And bFirstRow Then ' for some error types we want to continue the sync
            Msg(Err.Description, Translate("Quote") & " " & dr("EstNum"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Resume Next
        End If
        ' An error returns -1. It is only shown when bHandleError is True.
        If Err.Number Then
            If bHandleError Then cConverter.ShowError(Err, "SyncJobs")
            Return (-1)
        End If
    End Function

    ''' <summary>
    ''' Builds one SyncTemp row per note of every quote, reusing a QuoteList already fetched by
    ''' SyncJobs. Returns the result of Sync.ProcessNotes, or -1.
    ''' </summary>
    Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional ByVal bHandleError As Boolean = True, Optional ByVal bOnlyOpenJobs As Boolean = True) As Long
        Dim ds As DataSet
        Dim da As New OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As DataRow
        Dim FieldList As String = ""
        Dim ItemValue As Object

        On Error GoTo SyncNotesErr
        If QuoteList Is Nothing Then
            GetSyncData()
        End If
        If QuoteList Is Nothing Then Return (-1)

        Map = NotesMap
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        For Each kvp As KeyValuePair(Of String, String) In Map
            FieldList &= kvp.Key & ","
        Next
        cConverter.TrimEnd(FieldList, ",")
        ' Creates SyncTemp with the Notes columns only; unlike Jobs, no extra column is added.
        DBM.ExecuteNonQuery("SELECT " & FieldList & " INTO SyncTemp FROM Notes WHERE 1=2", True, True)
        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        dt = ds.Tables("SyncTemp")

        For Each Quote In QuoteList
            For Each Note In Quote.QuoteNotesDetails
                dr = dt.NewRow
                For Each dc As DataColumn In dt.Columns
                    ItemValue = GetPropertyValue(Note, dc.ColumnName)
                    If ItemValue IsNot Nothing Then
                        If ItemValue.ToString.Length > dc.MaxLength And dc.MaxLength > 0 Then
                            ItemValue = Mid(ItemValue, 1, dc.MaxLength)
                        End If
                        dr(dc) = ItemValue
                    End If
                Next
                ' Overwrites whatever the property copy put in Details with the note's Details
                ' entries joined by ". ".
                dr("Details") = cConverter.ToStr(Join(Note.Details, ". "))
                ' Notes whose Created value is not a date, or whose year is 2000 or earlier, are
                ' dropped before the row is added.
                If Not IsDate(Note.Created) Then Continue For
                If cConverter.ToDate(Note.Created, "").Year > 2000 Then
                    dt.Rows.Add(dr)
                End If
            Next
        Next
        If ds.HasChanges Then
            Dim sqlC As New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If
        Return (Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError, False))
SyncNotesErr:
        If Err.Number Then
            If bHandleError Then cConverter.ShowError(Err, "SyncNotes")
            Return (-1)
        End If
    End Function

    ''' <summary>
    ''' Builds one SyncTemp row per item line of every quote, keeps only the mapped task codes, and
    ''' returns Sync.ProcessFigures with SyncTemp as the source table, or -1.
    ''' </summary>
    Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional ByVal bHandleError As Boolean = True, Optional ByVal bOnlyOpenJobs As Boolean = True) As Long
        Dim da As New OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim ItemValue As Object
        Dim CaseList As String
        Dim InList As String

        On Error GoTo SyncDetailsErr
        If QuoteList Is Nothing Then
            GetSyncData()
        End If
        If QuoteList Is Nothing Then Return (-1)

        Map = FiguresMap
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
        ' SyncTemp2 is dropped too, although this method never creates it.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)
        ' JobID is renamed EstNum in SyncTemp so that rows can be keyed by the quote's EstNum,
        ' which is set below.
        DBM.ExecuteNonQuery("SELECT JobID [EstNum],TaskCode,Amount INTO SyncTemp FROM TaskValues WHERE 1=2", True, True)
        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        dt = ds.Tables("SyncTemp")
        For Each Quote In QuoteList
            For Each Note In Quote.QuoteItemDetails
                dr = dt.NewRow
                For Each dc As DataColumn In dt.Columns
                    ItemValue = GetPropertyValue(Note, dc.ColumnName)
                    If ItemValue IsNot Nothing Then
                        If ItemValue.ToString.Length > dc.MaxLength And dc.MaxLength > 0 Then
                            ItemValue = Mid(ItemValue, 1, dc.MaxLength)
                        End If
                        dr(dc) = ItemValue
                    End If
                Next
                ' The item objects supply TaskCode and Amount; the estimate number always comes
                ' from the parent quote.
                dr("EstNum") = Quote.EstNum
                dt.Rows.Add(dr)
            Next
        Next
        If ds.HasChanges Then
            Dim sqlC As New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If

        CaseList = ""
        InList = ""
        ' Every FiguresMap pair differs, so each adds a WHEN clause. For example, TaskCode 'Paint'
        ' becomes 'REF', and InList ends as 'RR','RI','REF','MEC','MISC','SUBLET'.
        For Each kvp As KeyValuePair(Of String, String) In Map
            If kvp.Value <> kvp.Key Then
                CaseList &= "WHEN TaskCode='" & kvp.Value & "' THEN '" & kvp.Key & "' "
                InList &= "'" & kvp.Key & "',"
            End If
        Next
        cConverter.TrimEnd(InList, ",")
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET TaskCode=(CASE " & CaseList & " ELSE TaskCode END)", True, True)
        ' Lines whose task code did not map onto one of the local codes are discarded.
        DBM.ExecuteNonQuery("DELETE FROM SyncTemp WHERE NOT TaskCode IN (" & InList & ")", True, True)
        ' Adds JobID and TaskID columns, both defaulting to 0, to the staged rows before they go
        ' to ProcessFigures.
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [JobID] int NOT NULL DEFAULT(0)", True, True)
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [TaskID] int NOT NULL DEFAULT(0)", True, True)
        ' Clears the shared list so that the next SyncNotes or SyncFigures call fetches fresh
        ' data.
        QuoteList = Nothing

        Return (Sync.ProcessFigures(Map, "SyncTemp", lUpdated, lInserted, bHandleError, False))

SyncDetailsErr:
        If Err.Number Then
            If bHandleError Then cConverter.ShowError(Err, "SyncFigures")
            Return (-1)
        End If
    End Function

End Class
