' Pulls quotes from a web API as a JSON array, stages them in a SyncTemp table with the same
' columns as selected Jobs columns, and then hands that table to Sync.ProcessJobs. SetFieldList
' must run first. It builds JobMap, whose keys are Jobs column names and whose values are JSON
' property paths, and SyncJobs reads that map. SyncJobs calls GetSyncData, which calls InitClass
' to build the URL and token. GetSyncData then leaves QuoteList as Nothing on failure, or as the
' parsed array items on success. SyncNotes and SyncFigures report zero counts without doing any
' work.
Imports System.Data.OleDb
Imports XsysConverter

Public Class cSyncAL

    ''' <summary>
    ''' Set from JobMap by SyncJobs; it names the staging columns and picks the values out of each
    ''' quote.
    ''' </summary>
    Private Map As Dictionary(Of String, String)
    Private JobMap As Dictionary(Of String, String)
    Private FiguresMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Filled by InitClass from SyncPath and SyncParameter1, and read by GetSyncData for the
    ''' request.
    ''' </summary>
    Private APIInfo As APIInfoStructure

    Private WebAPI As Net.WebRequest
    ''' <summary>
    ''' Nothing means the fetch failed and an empty list means there was nothing to import; SyncJobs
    ''' returns -1 and 0 for these two cases.
    ''' </summary>
    Private QuoteList As List(Of Newtonsoft.Json.Linq.JToken)

    Private Structure APIInfoStructure
        Public CompanyID As String
        Public Token As String
        Public URL As String
    End Structure

    ''' <summary>
    ''' Returns the same dictionary instance that SetFieldList builds. It is Nothing until that has
    ''' run, and any edit a caller makes changes what SyncJobs uses.
    ''' </summary>
    Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Reads a property by name through reflection, returning Nothing when the object's type has no
    ''' property of that name.
    ''' </summary>
    Public Function GetPropertyValue(obj As Object, PropName As String) As Object

        Dim objValue As Object = Nothing
        Dim propInfo As System.Reflection.PropertyInfo = obj.GetType().GetProperty(PropName)

        If propInfo IsNot Nothing Then objValue = propInfo.GetValue(obj, Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing)
        Return objValue

    End Function

    ''' <summary>
    ''' Clearing QuoteList drops any previously fetched quotes. A value without a dot is a top-level
    ''' property of the quote, while a dotted value such as "Customer.Postcode" names a property
    ''' inside the quote's Customer or Vehicle object.
    ''' </summary>
    Public Sub SetFieldList()

        QuoteList = Nothing

        JobMap = New Dictionary(Of String, String)
        JobMap("EstNum") = "EstimateNo"
        JobMap("JobNum") = "JobNo"
        JobMap("Status") = "WIPStatus"
        JobMap("PartsTotal") = "WIPParts"
        JobMap("JobTotal") = "JobTotal"
        JobMap("DateIn") = "DateTimeDueIn"
        JobMap("DateOut") = "DateTimeDueOut"

        JobMap("Customer") = "CustomerName"
        JobMap("Address1") = "CustomerAddress001"
        JobMap("Address2") = "CustomerAddress002"
        JobMap("City") = "CustomerAddress004"
        JobMap("State") = "CustomerAddress005"
        JobMap("PostCode") = "Customer.Postcode"
        JobMap("PhoneHome") = "Customer.HomePhoneNo"
        JobMap("PhoneWork") = "Customer.WorkPhoneNo"
        JobMap("Fax") = "Customer.FaxNo"
        JobMap("Mobile") = "Customer.MobileNo"
        JobMap("Email") = "Customer.Email"

        JobMap("Vehicle") = "Vehicle.Description"
        JobMap("Model") = "Vehicle.ModelCode"
        JobMap("Badge") = "Vehicle.ModelVariant"
        JobMap("BuildYear") = "Vehicle.ModelYear"
        JobMap("Transmission") = "Vehicle.Transmission"
        JobMap("Rego") = "Vehicle.RegNo"
        JobMap("VIN") = "Vehicle.ChassisNumber"
        JobMap("Colour") = "Vehicle.ColourWheelbase"

    End Sub

    Public Function InitClass() As Boolean

        On Error GoTo Label005

        SyncParameter1 = DBM("SyncParameter1", Nothing, Nothing)

        ' SyncPath must hold exactly two parts: "ABC|xyz" gives CompanyID "ABC" and Token "xyz",
        ' while "ABC" or "A|B|C" shows the message and returns False. The URL is SyncParameter1
        ' with each "{CompanyID}" placeholder replaced.
        Dim arSyncPath() As String = Split(SyncPath, "|")
        If arSyncPath.Length = 2 Then
            APIInfo.CompanyID = arSyncPath(0)
            APIInfo.Token = arSyncPath(1)
            APIInfo.URL = SyncParameter1.Replace("{CompanyID}", APIInfo.CompanyID)
        Else
            Msg(Translate("The sync parameters must be in 2 parts (CompanyID|Token)"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Return False
        End If

        Return True

' Any runtime error during setup is shown and reported as False, so callers treat it the same as
' bad parameters.
Label005:
        Call cConverter.ShowError(Err, "InitClass")
        Return False

    End Function

    Private Sub GetSyncData()

        Dim sResponse As String = ""
        Dim protocol As Net.SecurityProtocolType = Net.ServicePointManager.SecurityProtocol

        On Error GoTo Label005

        ' Reset first so that any exit before parsing leaves Nothing, which SyncJobs reports as
        ' -1.
        QuoteList = Nothing
        If InitClass() Then

            LastSync = CType(DBM("LastSync", Nothing, Nothing), String)
            ' A stored date is moved back twelve hours, so the requested window overlaps the
            ' previous run; for example, 14:00 becomes 02:00 on the same day.
            If IsDate(LastSync) Then
                LastSync = cConverter.ToDate(LastSync, "").AddHours(-12)
            End If

            ' The text is formatted as "yyyy-MM-dd HH:mm:ss" for the fromDateTime query parameter.
            ' A time one day before now is passed to ToDateStr as its last argument together with
            ' LastSync.
            Dim sDateFrom As String = cConverter.ToDateStr(LastSync, "yyyy-MM-dd HH:mm:ss", "", Now.AddDays(-1))
            Dim dictUrlParameters As Dictionary(Of String, String) = New Dictionary(Of String, String)
            dictUrlParameters("fromDateTime") = sDateFrom

            Dim dictHttpHeaders As Dictionary(Of String, String) = New Dictionary(Of String, String)
            ' The token is sent as an HTTP header named token, not in the query string.
            dictHttpHeaders("token") = APIInfo.Token

            ' The process-wide protocol setting is saved, switched to the system default for this
            ' request only, and restored right after. The handler restores it again because an
            ' error in the request jumps straight there.
            protocol = Net.ServicePointManager.SecurityProtocol
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.SystemDefault
            sResponse = NetFunctions.GetResponseFromURL(APIInfo.URL, True, dictUrlParameters, Nothing, dictHttpHeaders)
            Net.ServicePointManager.SecurityProtocol = protocol

            ' Only a top-level JSON array is accepted, and each child token becomes one quote.
            Dim JsonObj As Newtonsoft.Json.Linq.JArray = Newtonsoft.Json.Linq.JArray.Parse(sResponse)
            QuoteList = JsonObj.Children.ToList

        End If

' Also reached on success with no error set, in which case only the protocol restore takes effect.
Label005:
        Net.ServicePointManager.SecurityProtocol = protocol
        ' A .NET exception with no specific mapping, such as a parse failure, surfaces as error 5.
        ' If the response contains a brace, it is taken as JSON that is not an array and yields an
        ' empty list, so SyncJobs returns 0 instead of -1.
        If Err.Number = 5 Then
            If sResponse.Contains("{") Then
                QuoteList = New List(Of Newtonsoft.Json.Linq.JToken)
            Else
                Call Msg(Translate("Failed to retrieve data"), Translate("Sync Error"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            End If
        ElseIf Err.Number <> 0 Then
            Call cConverter.ShowError(Err, "GetSyncData")
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when the fetch failed or an error occurs, 0 when there were no quotes, and
    ''' otherwise whatever Sync.ProcessJobs returns; lUpdated and lInserted are passed through to
    ''' it. SetFieldList must have run first, since the map is taken from JobMap.
    ''' </summary>
    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long

        On Error GoTo Label005
        Call GetSyncData()
        If QuoteList Is Nothing Then Return -1
        If QuoteList.Count = 0 Then Return 0

        Map = JobMap
        ' The staging table is rebuilt on every run, so its columns always follow the current map.
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)

        Dim aData As New OleDbDataAdapter
        Dim sSelectFields As String = ""

        For Each entry As KeyValuePair(Of String, String) In Map
            sSelectFields = sSelectFields & entry.Key & ","
        Next
        ' With the current map this yields "EstNum,JobNum,...,Colour" once the trailing comma is
        ' trimmed.
        cConverter.TrimEnd(sSelectFields, ",")

        ' WHERE 1=2 matches no row, so SELECT INTO creates an empty SyncTemp with the same column
        ' types and sizes as those Jobs columns.
        DBM.ExecuteNonQuery("SELECT " & sSelectFields & " INTO SyncTemp FROM Jobs WHERE 1=2", True, True)
        ' The adapter is kept so that its SELECT can later drive the generated INSERT commands.
        Dim dsData As DataSet = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", aData)

        Dim dtSync As DataTable = dsData.Tables("SyncTemp")
        Dim drNew As DataRow
        Dim dcColumn As DataColumn
        Dim sData As String
        Dim bTrap As Boolean = True
        Dim sValueList() As String
        Dim joImport As Newtonsoft.Json.Linq.JObject

        For Each joQuote As Newtonsoft.Json.Linq.JObject In QuoteList

            ' Only quotes with a positive numeric estimate number and a status other than "M" are
            ' staged; both conditions are evaluated for every quote.
            If cConverter.ToLng(joQuote(Map("EstNum"))) > 0 And CType(joQuote(Map("Status")), String) <> "M" Then

                drNew = dtSync.NewRow

                For Each entry As KeyValuePair(Of String, String) In Map

                    ' An empty JSON path falls back to the column name itself.
                    Dim sField As String = IIf(entry.Value <> "", entry.Value, entry.Key)
                    dcColumn = dtSync.Columns(entry.Key)
                    joImport = Nothing

                    ' The prefix before the dot chooses the nested object. A prefix other than
                    ' Customer or Vehicle, or a missing or empty object, leaves joImport as
                    ' Nothing and the value empty.
                    If sField.Contains(".") Then
                        sValueList = sField.Split("."c)
                        sField = sValueList(1)
                        Select Case sValueList(0)
                            Case "Customer"
                                If joQuote("Customer") IsNot Nothing AndAlso joQuote("Customer").HasValues Then
                                    joImport = CType(joQuote("Customer"), Newtonsoft.Json.Linq.JObject)
                                End If
                            Case "Vehicle"
                                If joQuote("Vehicle") IsNot Nothing AndAlso joQuote("Vehicle").HasValues Then
                                    joImport = CType(joQuote("Vehicle"), Newtonsoft.Json.Linq.JObject)
                                End If
                        End Select

                    Else
                        joImport = joQuote
                    End If

                    If joImport IsNot Nothing Then
                        sData = If(joImport(sField) IsNot Nothing, joImport(sField).ToString, "")
                        ' A literal null, in any letter case, is treated as no value.
                        If sData.ToLower = "null" Then
                            sData = ""
                        End If
                        If entry.Key = "DateIn" Or entry.Key = "DateOut" Then
                            If sData <> "" Then
                                ' Only the date part is kept for the two due-date columns.
                                sData = cConverter.ToDateStr(sData, "yyyy-MM-dd", "", "NULL")
                            End If
                        End If
                    Else
                        sData = ""
                    End If

                    If sData <> "" Then
                        ' MaxLength is positive only for length-limited columns, so other types
                        ' skip the cut. A 14-character value for a 10-character column keeps its
                        ' first 10 characters.
                        If sData.Length > dcColumn.MaxLength And dcColumn.MaxLength > 0 Then
                            sData = Mid(sData, 1, dcColumn.MaxLength)
                        End If
                        drNew(dcColumn) = sData
                    Else
                        ' Missing values leave nullable columns as DBNull. Required columns get
                        ' "0" for types other than text and dates, and an empty string for text
                        ' and dates.
                        If dcColumn.AllowDBNull = False Then
                            If dcColumn.DataType.ToString <> "System.String" And dcColumn.DataType.ToString <> "System.DateTime" Then
                                sData = CStr(0)
                            Else
                                sData = ""
                            End If
                            drNew(dcColumn) = sData
                        End If

                    End If

                Next

                dtSync.Rows.Add(drNew)

            End If
        Next

        If dsData.HasChanges Then
            ' The command builder attaches itself to the adapter and generates, from the adapter's
            ' SELECT, the INSERT that Update uses.
            Dim cbData As New OleDbCommandBuilder(aData)
            aData.Update(dtSync)
        End If
        ' From here on an error no longer resumes, because the rows have already been written.
        bTrap = False

        'Fix cancelled/workshop
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status=(CASE WHEN Status IN ('C','X') THEN 'C' ELSE 'O' END)", True, True)

        ' Map is passed so that ProcessJobs sees the same column set that was staged, and its
        ' result becomes the result of SyncJobs.
        Return Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)

' An error 5 while staging is reported and resumes at the statement after the one that failed,
' leaving that column unset. Other errors are shown and return -1.
Label005:
        If Err.Number = 5 And bTrap = True Then
            Msg(Err.Description, Translate("Quote") & " " & drNew("EstNum"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Resume Next
        End If

        ' With bHandleError False the error is not shown, but the result is still -1.
        If Err.Number <> 0 Then
            If bHandleError Then Call cConverter.ShowError(Err, "SyncJobs")
            SyncJobs = -1
        End If

    End Function

    ''' <summary>
    ''' Does no work: both counts are zeroed and 0 is returned, whatever options are passed.
    ''' </summary>
    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long

        lInserted = 0
        lUpdated = 0
        Return lInserted + lUpdated

    End Function

    ''' <summary>
    ''' Like SyncNotes, this zeroes both counts and returns 0 regardless of the options.
    ''' </summary>
    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long

        lInserted = 0
        lUpdated = 0
        Return lInserted + lUpdated

    End Function

End Class
