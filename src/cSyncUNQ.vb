' Fetches quotes changed since the last sync from a web service through the FQAPI client and
' imports them as jobs, printed notes, task figures and photo files. SetFieldList builds the
' column maps, and SyncJobs must run first: it configures the client through InitClass and
' GetSyncData and fills QuoteList. SyncNotes, SyncFigures and SyncImages reuse that list and
' return -1 while it is Nothing. SyncImages clears it at the end. Each table sync rebuilds an
' empty SyncTemp table copied from a real table's columns, fills it through an OleDb adapter and
' hands it to the matching Sync.Process routine.
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Xml
Imports XsysConverter

''' <summary>
''' One instance holds the maps, the configured service client and the fetched quote list across the
''' sync calls, so all calls should go to the same object.
''' </summary>
Public Class cSyncUNQ
    ' Get FlexiQuote data
    ' Notes - only printed notes are passed by FQ API

#Region "API info storage"
    ''' <summary>
    ''' Filled by InitClass. The two stage values bound the inclusive stage range that marks a job
    ''' open and decides which sub-quotes are totalled.
    ''' </summary>
    Private Structure APIInfoStructure
        Public Username As String
        Public Password As String
        Public URL As String
        Public JobOpenFromStage As Integer
        Public JobOpenToStage As Integer
    End Structure

    ''' <summary>
    ''' Set to JobMap by SyncJobs. Keys are local column names, and a value names the quote property
    ''' to read, as "Part.Property" when it sits on a nested object. An empty value means the
    ''' column's own name is used.
    ''' </summary>
    Private Map As Dictionary(Of String, String)
    Private JobMap As Dictionary(Of String, String)
    Private NotesMap As Dictionary(Of String, String)
    Private FiguresMap As Dictionary(Of String, String)

    Private APIInfo As APIInfoStructure
    Private QuoteAPIServiceClient As FQAPI.BririFenServiceClient
#End Region
    ''' <summary>
    ''' Quotes returned by GetQuotes, shared by every sync method; Nothing means no successful fetch
    ''' is pending.
    ''' </summary>
    Private QuoteList As Array

    ''' <summary>
    ''' Exposes the map built by SetFieldList; it is Nothing until that method has run.
    ''' </summary>
    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Reads a public property by name through reflection and returns Nothing when obj's type has
    ''' no such property, so misspelled map entries give empty values rather than errors.
    ''' </summary>
    Public Function GetPropertyValue(obj As Object, PropName As String)
        Dim t As System.Reflection.PropertyInfo = obj.GetType.GetProperty(PropName)

        Dim ReturnValue As Object = Nothing

        If Not t Is Nothing Then
            ReturnValue = t.GetValue(obj, Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing)
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Must be called before SyncJobs, which copies JobMap into Map and would fail on a Nothing
    ''' map. Each call replaces all three maps.
    ''' </summary>
    Public Sub SetFieldList()

        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        NotesMap = New Dictionary(Of String, String)

        ' EstNum and JobNum both take the quote's QuoteNoRef. Status, PartsTotal and JobTotal are
        ' overwritten later from the sub-quote totals.
        JobMap("EstNum") = "QuoteNoRef"
        JobMap("JobNum") = "QuoteNoRef"
        JobMap("Status") = ""
        JobMap("PartsTotal") = ""
        JobMap("JobTotal") = ""
        JobMap("DateIn") = ""
        JobMap("DateOut") = ""
        ' "Customer.FirstName" is handled specially in SyncJobs: first and last name are joined
        ' into one value.
        JobMap("Customer") = "Customer.FirstName"
        JobMap("Address1") = "Address.Address1"
        JobMap("Address2") = "Address.Address2"
        JobMap("City") = "Address.Suburb"
        JobMap("State") = "Address.State"
        JobMap("PostCode") = "Address.PostCode"
        JobMap("PhoneHome") = "Customer.PhoneHome"
        JobMap("PhoneWork") = "Customer.PhoneWork"
        JobMap("Fax") = "Customer.Fax"
        JobMap("Mobile") = "Customer.Mobile"
        JobMap("Email") = "Customer.Email"
        JobMap("Insurer") = "Insurer.InsurerName"
        JobMap("ClaimNum") = "ClaimNo"
        JobMap("Vehicle") = "Vehicle.Make"
        JobMap("Model") = "Vehicle.Model"
        JobMap("Badge") = "Vehicle.Series"
        JobMap("BuildYear") = "Vehicle.BuildYear"
        JobMap("Transmission") = "Vehicle.Transmission"
        JobMap("Rego") = "Vehicle.Rego"
        JobMap("VIN") = "Vehicle.VIN"
        JobMap("Colour") = "Vehicle.Colour"
        JobMap("EstimatorName") = "EstimatorName"
        JobMap("AssessorName") = "Insurer.AssessorName"
        JobMap("AssessorMobile") = "Insurer.AssessorMobile"
        JobMap("AssessorPhone") = "Insurer.AssessorPhone"
        JobMap("AssessorEmail") = "Insurer.AssessorEmail"
        JobMap("IsAuthorized") = ""

        ' Only the keys matter here: they name the Notes columns copied into SyncTemp. SyncNotes
        ' fills the rows by hand.
        NotesMap("EstNum") = ""
        NotesMap("Created") = ""
        NotesMap("Details") = ""
        NotesMap("Category") = ""

        ' Figures
        FiguresMap("RR") = "RemoveReplaceTotal"
        ' A "+" separated value is summed. For example, RI adds RepairTotal, RemoveWeldAlignTotal,
        ' FibreglassTotal and CrushTotal of each counted sub-quote.
        FiguresMap("RI") = "RepairTotal+RemoveWeldAlignTotal+FibreglassTotal+CrushTotal"
        FiguresMap("REF") = "PaintTotal"
        FiguresMap("MEC") = "MechanicalTotal"
        FiguresMap("MISC") = "MiscTotal"
        FiguresMap("SUBLET") = "SubletTotal"
        FiguresMap("DC") = "CleanAndDetailTotal"

    End Sub

    ''' <summary>
    ''' Parses the connection settings and rebuilds the service client with a code-built binding. It
    ''' returns False, after a message or error display, when the settings are malformed or setup
    ''' throws.
    ''' </summary>
    Public Function InitClass() As Boolean
        On Error GoTo Err_

        ' The split must give exactly three parts, so "a|b|c" is accepted while a value containing
        ' an extra "|" is rejected.
        Dim sParts() As String = Split(SyncPath, "|")

        ' FlexiQuote requires 3 values (Username|Password|URL)
        If sParts.Length = 3 Then
            APIInfo.Username = sParts(0)
            APIInfo.Password = sParts(1)
            APIInfo.URL = sParts(2)
        Else
            Msg(Translate("The FlexiQuote service URL must be in 3 parts (Username|Password|URL)"), "", MsgIcon.Exclamation)
            Return False
        End If

        ' Two parts such as "40|90" set the stage range; any other shape keeps the default range
        ' of 50 to 80.
        sParts = Split(SyncParameter1, "|")

        If sParts.Length = 2 Then
            APIInfo.JobOpenFromStage = cConverter.ToInt(sParts(0))
            APIInfo.JobOpenToStage = cConverter.ToInt(sParts(1))
        Else
            APIInfo.JobOpenFromStage = 50
            APIInfo.JobOpenToStage = 80
        End If

        ' The client is created from the named configuration endpoint, but its binding and address
        ' are then replaced below, so the configured binding settings do not apply.
        QuoteAPIServiceClient = New FQAPI.BririFenServiceClient("BririFenServiceWS")
        Dim quoteAPIServiceClientBind = New WSHttpBinding()
        ' 20 hours, applied to every open, close, send and receive timeout.
        Dim timeout = New TimeSpan(20, 0, 0)

        ' InStr returns the match position, so any URL containing "https" anywhere gets transport
        ' security and all others use plain HTTP.
        If InStr(APIInfo.URL, "https") Then
            quoteAPIServiceClientBind.Security.Mode = SecurityMode.Transport
        Else
            quoteAPIServiceClientBind.Security.Mode = SecurityMode.None
        End If

        quoteAPIServiceClientBind.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
        quoteAPIServiceClientBind.OpenTimeout = timeout
        quoteAPIServiceClientBind.CloseTimeout = timeout
        quoteAPIServiceClientBind.ReceiveTimeout = timeout
        quoteAPIServiceClientBind.SendTimeout = timeout
        ' Integer.MaxValue, together with the reader quotas below, lets very large quote lists and
        ' image payloads be received without quota faults.
        quoteAPIServiceClientBind.MaxBufferPoolSize = 2147483647
        quoteAPIServiceClientBind.MaxReceivedMessageSize = 2147483647
        quoteAPIServiceClientBind.MessageEncoding = WSMessageEncoding.Text
        quoteAPIServiceClientBind.BypassProxyOnLocal = False
        quoteAPIServiceClientBind.UseDefaultWebProxy = True

        Dim quotas = New XmlDictionaryReaderQuotas()
        quotas.MaxArrayLength = Integer.MaxValue
        quotas.MaxBytesPerRead = Integer.MaxValue
        quotas.MaxDepth = Integer.MaxValue
        quotas.MaxNameTableCharCount = Integer.MaxValue
        quotas.MaxStringContentLength = Integer.MaxValue

        quoteAPIServiceClientBind.ReaderQuotas = quotas

        QuoteAPIServiceClient.Endpoint.Binding = quoteAPIServiceClientBind
        QuoteAPIServiceClient.Endpoint.Address = New EndpointAddress(APIInfo.URL)

        Dim enumerator = QuoteAPIServiceClient.Endpoint.Contract.Operations.GetEnumerator()

        While enumerator.MoveNext()

            Dim current = enumerator.Current
            ' A data contract serializer, where an operation has one, gets an uncapped object graph,
            ' so large quote lists deserialize; unknown members are dropped. None is added: this
            ' contract's operations use the XmlSerializer, and an added one would read answers as empty.
            Dim serializerBehavior As DataContractSerializerOperationBehavior = current.Behaviors.Find(Of DataContractSerializerOperationBehavior)()

            If serializerBehavior IsNot Nothing Then
                serializerBehavior.MaxItemsInObjectGraph = Integer.MaxValue
                serializerBehavior.IgnoreExtensionDataObject = True
            End If

        End While

        ' The enumerator is disposed only on the normal path; an error jumps straight to Err_.
        If enumerator IsNot Nothing Then
            enumerator.Dispose()
        End If

        Return True

' Reached by On Error GoTo for any failure above; the error is displayed and the caller sees
' False.
Err_:
        cConverter.ShowError(Err, "InitClass")

        Return False
    End Function

#Region "Get sync data"
    ''' <summary>
    ''' Called only from SyncJobs. It leaves QuoteList as Nothing when init fails or any step
    ''' throws, which the later sync methods test.
    ''' </summary>
    Private Sub GetSyncData()
        Dim d As Date = Nothing
        Dim sSince As String
        Dim nDays As Integer

        On Error GoTo Err_

        ' Cleared first so a stale list from an earlier run is never reused after a failure.
        QuoteList = Nothing

        If InitClass() Then

            LastSync = DBM("LastSync")
            SyncParameter1 = DBM("SyncParameter1")
            ' SyncParameter1 is reloaded here as a day count, so "7" gives 7. A non-numeric value
            ' such as a stage range is expected to give zero or less, which means no day override.
            nDays = cConverter.ToInt(SyncParameter1)

            ' With a valid last sync and nDays = 7, the fetch starts 7 days before that sync.
            ' Without a valid date, it starts 7 days, or 30 when nDays is not positive, before
            ' now.
            If IsDate(LastSync) Then
                d = cConverter.ToDate(LastSync, "yyyy-MM-dd")
                If nDays > 0 Then
                    ' If a number of days is specified, always move back the specified number of days
                    d = d.AddDays(1 * nDays * -1)
                ElseIf DateDiff(DateInterval.Day, d, Now) = 0 Then
                    ' If today, move back a day (as "today" is measured in CDT not local time)
                    d = d.AddDays(-1)
                End If
            Else
                ' If last sync date is not set - sync 30 days
                d = Now.AddDays(IIf(nDays > 0, -1 * nDays, -30))
            End If

            ' A positive day count is a one-off: it is blanked in storage so the next sync goes
            ' back to the normal window.
            If nDays > 0 Then
                DBM("SyncParameter1") = ""
            End If

            ' Produces the service's timestamp shape "yyyy-MM-ddTHH:mm:ss" by swapping the
            ' date/time space for "T".
            sSince = cConverter.ToDateStr(d, "yyyy-MM-dd HH:mm:ss").Replace(" ", "T")

            QuoteList = QuoteAPIServiceClient.GetQuotes(APIInfo.Username, APIInfo.Password, sSince)
        End If

Exit_:
        Exit Sub

Err_:
        cConverter.ShowError(Err, "GetSyncData")
    End Sub
#End Region

#Region "Sync jobs"
    ''' <summary>
    ''' Fetches the quotes, stages one row per quote in SyncTemp and returns Sync.ProcessJobs'
    ''' result. It returns -1 when nothing was fetched or an error occurs.
    ''' </summary>
    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        Dim dt As DataTable
        Dim dr As DataRow
        Dim sField As String = ""
        Dim sValue As Object
        Dim bOpenJob As Boolean
        Dim dPartsTotal As Decimal
        Dim dTotal As Decimal
        Dim sVals() As String
        Dim v As Object

        ' Set a table to load from if we need to create new jobs
        ' 1. Get the headers (by column name) from the Jobs table

        On Error GoTo Err_
        GetSyncData()

        ' GetSyncData reports its own errors, so a failed fetch only returns -1 here.
        If QuoteList Is Nothing Then Return -1

        Map = JobMap

        ' Create new jobs if we dont have the EstNum to run the job import later
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        ' To use dataset to import we need to have a table available to load the data from API data into
        Dim ds As DataSet
        Dim da As New OleDb.OleDbDataAdapter

        ' Builds a column list such as "EstNum,JobNum,Status,..." from the map keys in insertion
        ' order, trimming the final comma.
        For Each s As KeyValuePair(Of String, String) In Map
            sField &= s.Key & ","
        Next
        cConverter.TrimEnd(sField, ",")

        ' Create a table to load the data into
        DBM.ExecuteNonQuery("SELECT " & sField & ",IsIn INTO SyncTemp FROM Jobs WHERE 1=2")

        ' Get a dataset to use to add data from the API to 
        ' Note if we use dataadapter.insertcommand it auto deals with the task code related update = no need to handle that bit
        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        ' SyncTemp is dropped first so the SELECT ... INTO can recreate it. WHERE 1=2 copies only
        ' the Jobs column types, not the rows.
        dt = ds.Tables("SyncTemp")

        Dim bHasChanges As Boolean


        ' Set before the import so that an error numbered 5 during row building is reported for
        ' that quote and the loop resumes.
        bHasChanges = True

        ' Now enumerate the jobs from the API and import each into the job table
        For Each quote As FQAPI.Quote In QuoteList
            dr = dt.NewRow

            For Each c As DataColumn In dt.Columns
                sField = c.ColumnName
                ' IsIn has no map entry, so it is looked up on the quote by its own name; indexing
                ' Map with it would throw.
                If sField <> "IsIn" Then
                    If Map(sField) <> "" Then
                        sField = Map(sField)
                    End If
                End If

                ' Properties default to the quote itself. For "Address.Suburb", the prefix
                ' switches v to quote.Customer.Address and the property read becomes Suburb. An
                ' unknown prefix keeps the quote.
                v = quote
                If sField.Contains(".") Then
                    sVals = sField.Split(".")
                    sField = sVals(1)
                    Select Case sVals(0)
                        Case "Customer"
                            v = quote.Customer
                        Case "Address"
                            v = quote.Customer.Address
                        Case "Insurer"
                            v = quote.Insurer
                        Case "Vehicle"
                            v = quote.Vehicle
                    End Select
                End If

                ' A missing nested object, such as a quote without Insurer, gives an empty value
                ' instead of a reflection call on Nothing.
                If v Is Nothing Then
                    sValue = ""
                ElseIf sField = "FirstName" Then
                    sValue = Trim(GetPropertyValue(v, "FirstName") & " " & GetPropertyValue(v, "LastName"))
                Else
                    sValue = GetPropertyValue(v, sField)
                End If

                ' And here does not short-circuit, so both tests always run. Empty and Nothing
                ' values fall through to the default handling below.
                If cConverter.ToStr(sValue) <> "" And Not sValue = Nothing Then
                    ' MaxLength is -1 when the column has no limit, hence the > 0 test. A
                    ' 15-character value in a 10-character column keeps its first 10 characters.
                    If sValue.ToString.Length > c.MaxLength And c.MaxLength > 0 Then
                        sValue = Mid(sValue, 1, c.MaxLength)
                    End If
                    dr(c) = sValue
                Else
                    ' If null is not allowed = force it to a zero string
                    If Not c.AllowDBNull Then
                        ' Non-nullable numeric columns get 0, while text and date columns get an
                        ' empty string. Nullable columns are left DBNull.
                        If c.DataType.ToString <> "System.String" And c.DataType.ToString <> "System.DateTime" Then
                            sValue = 0
                        Else
                            sValue = ""
                        End If
                        dr(c) = sValue
                    End If
                End If
            Next

            ' The open flag and totals are reset for each quote because they are declared once
            ' outside the loop.
            bOpenJob = False
            dPartsTotal = 0
            dTotal = 0

            For Each sq As FQAPI.SubQuote In quote.SubQuotes
                ' Any sub-quote inside the stage range opens the job. With the default 50 to 80,
                ' an unauthorised sub-quote 1 at stage 60 opens it but adds nothing to the totals,
                ' and a sub-quote at stage 90 does neither.
                If sq.Stage >= APIInfo.JobOpenFromStage And sq.Stage <= APIInfo.JobOpenToStage Then bOpenJob = True
                ' If it is not authorised don't count it
                If (sq.SubQuoteNo = 0 Or sq.IsAuthorised = True) And (sq.Stage >= APIInfo.JobOpenFromStage And sq.Stage <= APIInfo.JobOpenToStage) Then
                    dPartsTotal += sq.PartsTotal
                    dTotal += sq.QuoteTotal
                End If
            Next

            dr("Status") = IIf(bOpenJob, "O", "C")
            dr("PartsTotal") = dPartsTotal
            dr("JobTotal") = dTotal

            dt.Rows.Add(dr)

        Next

        ' Creating the command builder attaches it to the adapter, which then generates the INSERT
        ' used by Update even though the variable itself is never read.
        If ds.HasChanges Then
            Dim comand As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If

        bHasChanges = False

        ' The staged rows only reach the real tables through this call, using Map to match
        ' columns.
        SyncJobs = Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)

Exit_:
        Exit Function

Err_:
        ' You will get an error if the duplicated entry is in the sync table
        If Err.Number = 5 And bHasChanges Then
            ' dr is the row being built when the error was raised.
            Msg(Err.Description, Translate("Quote") & " " & dr("EstNum"), MsgIcon.Exclamation)
            Resume Next
        End If

        If Err.Number <> 0 Then
            If bHandleError Then cConverter.ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If
    End Function
#End Region

#Region "Sync notes"

    ''' <summary>
    ''' Turns each quote's printed remarks into SyncTemp rows shaped like Notes and returns
    ''' Sync.ProcessNotes' result, or -1.
    ''' </summary>
    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        Dim dt As DataTable
        Dim dr As DataRow
        Dim sField As String = ""

        On Error GoTo Err_

        ' Depends on a QuoteList left by a successful SyncJobs earlier on this instance.
        If QuoteList Is Nothing Then Return -1

        ' To use dataset to import we need to have a table available to load the data from API data into
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        Dim ds As DataSet
        Dim da As New OleDb.OleDbDataAdapter

        For Each s As KeyValuePair(Of String, String) In NotesMap
            sField &= s.Key & ","
        Next
        cConverter.TrimEnd(sField, ",")

        DBM.ExecuteNonQuery("SELECT " & sField & " INTO SyncTemp FROM Notes WHERE 1=2")

        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        dt = ds.Tables("SyncTemp")

        For Each quote As FQAPI.Quote In QuoteList
            For Each sq As FQAPI.SubQuote In quote.SubQuotes
                For Each r As FQAPI.Remark In sq.Remarks
                    ' The midnight literal is the empty date value, so remarks with no
                    ' modification date are skipped.
                    If r.ModifiedDate <> #12:00:00 AM# Then
                        If r.Type = "PrintedRemark" Then
                            dr = dt.NewRow
                            dr("EstNum") = quote.QuoteNoRef
                            dr("Created") = cConverter.ToDateStr(r.ModifiedDate, "yyyy-MM-dd HH:mm:ss")
                            dr("Details") = r.Value
                            ' The first character of the type, which is always "P" here because
                            ' only "PrintedRemark" rows reach this point.
                            dr("Category") = Mid(r.Type, 1, 1)
                            dt.Rows.Add(dr)
                        End If
                    End If
                Next
            Next
        Next

        If ds.HasChanges Then
            Dim comand As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If

        SyncNotes = Sync.ProcessNotes(NotesMap, lUpdated, lInserted, bHandleError, False)

Exit_:
        Exit Function

Err_:
        If Err.Number <> 0 Then
            If bHandleError Then cConverter.ShowError(Err, "SyncNotes")
            SyncNotes = -1
        End If
    End Function

#End Region

#Region "Sync figures"

    ''' <summary>
    ''' Sums the figure codes per quote over counted sub-quotes and stages one SyncTemp row per
    ''' positive code for Sync.ProcessFigures.
    ''' </summary>
    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True,
        Optional bOnlyOpenJobs As Boolean = True) As Long

        ' Reused for every quote, so it is reset to zero per code at the start of each quote.
        Dim dCodeValueTotal As Dictionary(Of String, Decimal) = New Dictionary(Of String, Decimal)
        Dim v As Object
        Dim dt As DataTable
        Dim dr As DataRow
        Dim sFields() As String

        On Error GoTo Err_

        If QuoteList Is Nothing Then Return -1

        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False)

        Dim ds As DataSet
        Dim da As New OleDb.OleDbDataAdapter

        ' Create a temporary table to insert the figures into
        DBM.ExecuteNonQuery("SELECT JobID [EstNum],JobID,TaskID,TaskCode,Amount INTO SyncTemp FROM TaskValues WHERE 1=2")

        ' SyncTemp copies the TaskValues columns, with an extra EstNum column taking JobID's type,
        ' to hold the quote reference.
        ds = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", da)
        dt = ds.Tables("SyncTemp")

        For Each quote As FQAPI.Quote In QuoteList

            ' Reset the totals for each code
            For Each kvp As KeyValuePair(Of String, String) In FiguresMap
                dCodeValueTotal(kvp.Key) = 0
            Next

            ' Total the figures
            For Each sq As FQAPI.SubQuote In quote.SubQuotes

                ' If it is not authorised don't count it
                If (sq.SubQuoteNo = 0 Or sq.IsAuthorised = True) And (sq.Stage >= APIInfo.JobOpenFromStage And sq.Stage <= APIInfo.JobOpenToStage) Then
                    ' The same authorisation and stage test as the job totals, so the figures and
                    ' JobTotal come from the same sub-quotes.
                    For Each kvp As KeyValuePair(Of String, String) In FiguresMap
                        ' For example, one counted sub-quote with RepairTotal 100 and CrushTotal
                        ' 50 gives RI = 150. A property name that is not found adds whatever
                        ' cConverter.ToDec makes of Nothing.
                        sFields = kvp.Value.Split("+")
                        For I As Integer = 0 To UBound(sFields)
                            v = GetPropertyValue(sq, sFields(I))
                            dCodeValueTotal(kvp.Key) += cConverter.ToDec(v)
                        Next
                    Next

                End If

            Next

            ' One row a code for the quote, once its sub-quotes are totalled.
            For Each d As KeyValuePair(Of String, Decimal) In dCodeValueTotal
                ' Zero or negative totals create no row, so a quote with no counted sub-quotes
                ' stages nothing.
                If d.Value > 0 Then
                    dr = dt.NewRow()
                    dr("EstNum") = quote.QuoteNoRef
                    dr("TaskCode") = d.Key
                    dr("Amount") = d.Value
                    dt.Rows.Add(dr)
                End If
            Next

        Next

        If ds.HasChanges Then
            Dim command As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
            da.Update(dt)
        End If

        SyncFigures = Sync.ProcessFigures(FiguresMap, "SyncTemp", lUpdated, lInserted, bHandleError, False)

Exit_:
        Exit Function

Err_:
        If Err.Number <> 0 Then
            If bHandleError Then cConverter.ShowError(Err, "SyncFigures")
            SyncFigures = -1
        End If
    End Function
#End Region

#Region "Sync images"
    ''' <summary>
    ''' Downloads each sub-quote image not already on disk into a per-quote folder and returns the
    ''' number of files written, plus the lUpdated value passed in.
    ''' </summary>
    Public Function SyncImages(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0,
        Optional bHandleError As Boolean = True,
        Optional bOnlyOpenJobs As Boolean = True) As Long
        Dim sPath As String
        Dim sFile As String = ""

        ' Get a list of photos (for authorised subquotes) that have not been downloaded before
        ' Because we are processing the photos later we need to worry about rows from other photo sources

        On Error GoTo Err_

        ' Checked before QuoteList, so a missing folder returns -1 and leaves the list for a later
        ' call.
        If Not FolderExists(SyncImagePath) Then
            Msg(Translate("The sync image path has not been set") & "!", "", MsgIcon.Exclamation)
            Return -1
        End If

        If QuoteList Is Nothing Then Return -1

        ' Import image from API  

        For Each quote As FQAPI.Quote In QuoteList
            For Each sq As FQAPI.SubQuote In quote.SubQuotes

                If sq.ImageIds.Length > 0 Then
                    ' Each quote gets its own folder named after QuoteNoRef, ending with a
                    ' separator.
                    sPath = IO.Path.Combine(SyncImagePath, quote.QuoteNoRef) & IO.Path.DirectorySeparatorChar
                    ' A reference that would resolve outside the image folder, for example one
                    ' containing "..", is skipped without creating anything.
                    If Not IsPathInsideFolder(SyncImagePath, sPath) Then Continue For
                    If Not FolderExists(sPath) Then
                        MkDir(sPath)
                    End If

                    For Each im As FQAPI.ImageId In sq.ImageIds
                        ' Each image is stored as its ID plus ".jpg", and existing files are not
                        ' fetched again, so a rerun only downloads new images.
                        sFile = IO.Path.Combine(sPath, im.Value & ".jpg")
                        If Not IsPathInsideFolder(sPath, sFile) Then Continue For
                        If Not FileExists(sFile) Then
                            Dim apiImage As FQAPI.Image = Nothing
                            apiImage = QuoteAPIServiceClient.GetImage(APIInfo.Username, APIInfo.Password, im.Value)

                            If Not apiImage Is Nothing Then
                                ' Convert the bytes into an image and save it to the file system
                                Dim newImage As Drawing.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(apiImage.ImageData))
                                ' The bytes are decoded and re-encoded as JPEG whatever format
                                ' they arrived in.
                                newImage.Save(sFile, Drawing.Imaging.ImageFormat.Jpeg)

                                ' Now make sure the image exists otherwise it blows if the directory is not there
                                If FileExists(sFile) Then lInserted += 1

                            End If
                        End If
                    Next
                End If
            Next
        Next

        ' Ends the batch: the next SyncNotes, SyncFigures or SyncImages call returns -1 until
        ' SyncJobs fetches again.
        QuoteList = Nothing

        SyncImages = lUpdated + lInserted

Exit_:
        Exit Function

Err_:
        If Err.Number <> 0 Then
            If bHandleError Then
                cConverter.ShowError(Err, "SyncImages")
                If sFile <> "" Then Msg(sFile)
            End If
            ' The list is also cleared on failure, so a partial image run is not resumed from the
            ' same list.
            QuoteList = Nothing
            SyncImages = -1
        End If
    End Function

    ''' <summary>
    ''' Returns True only when sPath resolves inside sBase after both are made absolute. Any
    ''' exception from path resolution counts as outside.
    ''' </summary>
    Private Function IsPathInsideFolder(sBase As String, sPath As String) As Boolean
        Try
            ' Exactly one trailing separator is appended, so base "C:\img" matches "C:\img\a.jpg"
            ' but not "C:\img2\a.jpg".
            Dim sFullBase As String = IO.Path.GetFullPath(sBase).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Dim sFullPath As String = IO.Path.GetFullPath(sPath)
            ' The comparison ignores case, which matches how Windows paths compare.
            Return sFullPath.StartsWith(sFullBase, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function


#End Region

End Class
