' Pulls jobs changed since the last sync from a SOAP web service, stages them in a scratch
' SyncTemp table and hands that table to Sync.ProcessJobs or Sync.ProcessFigures to merge into the
' live data. SetFieldList must run first so JobMap and FiguresMap exist, and InitClass builds the
' service client from the three parts of SyncPath. SyncJobs fills QuoteList through GetSyncData,
' and SyncFigures reuses that list when it is still set, then clears it. Map, CZ and QuoteList are
' shared state across these calls.
Imports XsysConverter.cConverter
Imports BririFen.JALDEVIKAPI

Public Class cSyncCZ

    ''' <summary>
    ''' Points at JobMap or FiguresMap, whichever the running sync uses, and is passed on to Sync so
    ''' it can map SyncTemp columns.
    ''' </summary>
    Private Map As Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are Jobs column names and values are Job property names; a "Prefix.Name" value reads
    ''' Name from the Owner, Vehicle or Insurance sub-object.
    ''' </summary>
    Private JobMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Task code to quote item Section value; SyncFigures reverses it to turn sections back into
    ''' task codes.
    ''' </summary>
    Private FiguresMap As Dictionary(Of String, String)
    ''' <summary>
    ''' Holds CompanyID, UserID and Password split from SyncPath; CompanyID is sent with every web
    ''' call.
    ''' </summary>
    Private CZ As New Dictionary(Of String, String)
    Private WebAPI As JALDEVIKAPI.Service
    ''' <summary>
    ''' Job list from getModifiedJobList, kept between SyncJobs and SyncFigures so the second call
    ''' can skip the web request.
    ''' </summary>
    Private QuoteList As Array

    Public ReadOnly Property GetJobMap() As Dictionary(Of String, String)
        Get
            Return JobMap
        End Get
    End Property

    ''' <summary>
    ''' Looks up a public property by name through reflection; returns Nothing when no such property
    ''' exists, so unmapped names become empty values rather than errors.
    ''' </summary>
    Public Function GetPropertyValue(obj As Object, PropName As String) As Object
        Dim inf = obj.GetType().GetProperty(PropName)
        Dim res As Object = Nothing
        If inf IsNot Nothing Then
            res = inf.GetValue(obj, Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing)
        End If
        Return res
    End Function

    Public Sub SetFieldList()
        QuoteList = Nothing
        'Jobs
        JobMap = New Dictionary(Of String, String)
        FiguresMap = New Dictionary(Of String, String)
        ' EstNum and JobNum both read JobReference, so both columns get the same value.
        JobMap("EstNum") = "JobReference"
        JobMap("JobNum") = "JobReference"
        JobMap("Status") = "JobStatus"
        JobMap("DateIn") = "Vehicle.VDateIn"
        JobMap("DateOut") = "Vehicle.VDateOut"
        JobMap("Customer") = "Owner.OwnerName"
        JobMap("Address1") = "Owner.OwnerAddress"
        JobMap("PhoneHome") = "Owner.OwnerPhone"
        JobMap("Fax") = "Owner.OwnerFax"
        JobMap("Mobile") = "Owner.OwnerMobile"
        JobMap("Email") = "Owner.OwnerEmail"
        JobMap("Insurer") = "Insurance.InsuranceName"
        JobMap("ClaimNum") = "Insurance.InsuranceClaim"
        JobMap("Vehicle") = "Vehicle.Make"
        JobMap("Model") = "Vehicle.Model"
        JobMap("Badge") = "Vehicle.Badge"
        JobMap("BuildYear") = "Vehicle.DOM"
        JobMap("Transmission") = "Vehicle.Transmission"
        JobMap("Rego") = "Vehicle.Rego"
        JobMap("VIN") = "Vehicle.VinNumber"
        JobMap("Colour") = "Vehicle.Colour"
        JobMap("EstimatorName") = "Estimator"
        JobMap("AssessorName") = "Insurance.InsuranceAssessor"

        ' These strings are matched against QuoteItem.Section; "99" is not a section but the key
        ' SyncFigures uses for the quote total.
        FiguresMap("RR") = "30"
        FiguresMap("RI") = "31"
        FiguresMap("REF") = "32"
        FiguresMap("MISC") = "35"
        FiguresMap("SUBLET") = "34"
        FiguresMap("TEMP_PARTS") = "33"
        FiguresMap("TEMP_TOTAL") = "99"

    End Sub

    Public Sub InitClass()
        On Error GoTo Err_

        ' Expects exactly three pipe-separated parts, company, user and password; "A|B|C" gives
        ' three, while any other count shows a message and leaves WebAPI unset.
        Dim apies() As String = Split(SyncPath, "|")

        If apies.Length <> 3 Then
            Msg(Translate("The sync path string is not in a correct format") & "!", , MsgIcon.Exclamation)
            Exit Sub
        End If

        CZ("CompanyID") = apies(0)
        CZ("UserID") = apies(1)
        CZ("Password") = apies(2)

        WebAPI = New JALDEVIKAPI.Service()

        ' The user name and password go in a WS-Security username token with the password in plain
        ' text, and the policy carries it over the transport with an action header.
        Dim token As New Microsoft.Web.Services3.Security.Tokens.UsernameToken( _
        CZ("UserID"),
        CZ("Password"),
        Microsoft.Web.Services3.Security.Tokens.PasswordOption.SendPlainText)
        Dim policy As New Microsoft.Web.Services3.Design.Policy()
        policy.Assertions.Add(New Microsoft.Web.Services3.Design.UsernameOverTransportAssertion())
        policy.Assertions.Add(New Microsoft.Web.Services3.Design.RequireActionHeaderAssertion())
        WebAPI.SetClientCredential(token)
        WebAPI.SetPolicy(policy)

Err_:
        ShowError(, "InitClass")
    End Sub

    Private Sub GetSyncData()
        Dim sDate As Date

        'Retrieve the last sync date
        LastSync = DBM.Field("LastSync")
        ' A same-day last sync is moved back one day, so a sync run later on the day it last ran
        ' still asks for the whole previous day.
        If IsDate(LastSync) Then
            sDate = ToDate(LastSync, "yyyy-MM-dd")

            'If the days are the same go back one day
            If DateDiff(DateInterval.Day, sDate, Now) = 0 Then
                sDate = sDate.AddDays(-1)
            End If

        Else
            ' With no valid LastSync, everything modified in the past month is requested.
            sDate = Now.AddMonths(-1) 'Get everything from now-1month
        End If

        ' The start is midnight of the chosen day in dd/MM/yyyy form, so the whole start day is
        ' included.
        Dim StartDate As String = ToDateStr(sDate, "dd/MM/yyyy") & " 00:00:00"
        Dim EndDate As String = "" 'Now to the very end

        QuoteList = WebAPI.getModifiedJobList(CZ("CompanyID"), StartDate, EndDate)

    End Sub

    Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
        On Error GoTo Err_

        GetSyncData()

        If QuoteList Is Nothing Then
            Return -1
        End If

        Map = JobMap

        'Drop the table if it already exists
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)

        Dim qSql As String = ""
        ' SyncTemp gets exactly the JobMap keys as columns, which is why Map(DC.ColumnName) below
        ' always finds an entry.
        For Each it In Map
            qSql &= it.Key & ","
        Next
        TrimEnd(qSql, ",")

        'Create the table
        DBM.ExecuteNonQuery("SELECT " & qSql & " INTO SyncTemp FROM Jobs WHERE 1=2", True)

        'Open the recordset
        Dim DS As DataSet, oda As New OleDb.OleDbDataAdapter()
        ' SyncTemp was made from Jobs with WHERE 1=2, which copies the column types but no rows,
        ' so DT starts empty.
        DS = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", oda)
        Dim DT = DS.Tables("SyncTemp")

        Dim dRow As DataRow
        Dim v As Object

        ' Flags the row-building phase so the error handler knows dRow holds the job being read.
        Dim bInTrans As Boolean
        bInTrans = True
        For Each ob As Job In QuoteList
            If ToStr(ob.JobStatus).ToUpper() = "QUOTE" Then Continue For

            dRow = DT.NewRow()

            For Each DC As DataColumn In DT.Columns
                Dim ms As String = Map(DC.ColumnName)
                Dim src As Object = ob
                ' "Owner.OwnerName" gives src = ob.OOwner and ms = "OwnerName"; an unknown prefix
                ' leaves src as the job itself.
                If ms.Contains(".") Then
                    Dim arr = ms.Split(New Char() {"."c})
                    ms = arr(1)
                    Select Case arr(0)
                        Case "Insurance"
                            src = ob.OInsurance
                        Case "Owner"
                            src = ob.OOwner
                        Case "Vehicle"
                            src = ob.OVehicle
                    End Select
                End If
                v = GetPropertyValue(src, ms)
                ' Vehicle dates are parsed as en-US text and rewritten as yyyy-MM-dd.
                If ms = "VDateIn" Or ms = "VDateOut" Then
                    If v <> "" Then
                        Dim dt1 As Date = Date.Parse(v, New System.Globalization.CultureInfo("en-US"))
                        v = ToDateStr(dt1, "yyyy-MM-dd", "", "")
                    End If
                End If
                If ToStr(v) <> "" Then
                    'Truncate the string if larger than the column width
                    If v.ToString.Length > DC.MaxLength And DC.MaxLength > 0 Then
                        v = Mid(v, 1, DC.MaxLength)
                    End If
                    dRow.Item(DC) = v
                Else
                    ' Empty values stay DBNull in nullable columns; non-nullable ones get 0, or ""
                    ' for string and date columns.
                    If DC.AllowDBNull = False Then
                        If DC.DataType.ToString <> "System.String" And DC.DataType.ToString <> "System.DateTime" Then
                            v = 0
                        Else
                            v = ""
                        End If
                        dRow.Item(DC) = v
                    End If
                End If
            Next

            DT.Rows.Add(dRow)

        Next

        If DS.HasChanges Then
            ' The command builder supplies the INSERT the adapter needs for the rows added above.
            Dim cb As New OleDb.OleDbCommandBuilder(oda)
            oda.Update(DT)
        End If

        bInTrans = False

        ' Order matters: Status 'J' becomes 'O' first, then every other non-'O' row becomes 'C';
        ' reversed, the 'J' rows would also become 'C'.
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status='O' WHERE Status='J'", True)
        DBM.ExecuteNonQuery("UPDATE SyncTemp SET Status='C' WHERE Status<>'O'", True)

        'Map sync table to live table and import
        Return Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError, False)

Err_:
        ' Error 5 while building a row shows the quote number, and Resume Next carries on at the
        ' next statement, so only that one value is lost; other errors return -1.
        If Err.Number = 5 And bInTrans = True Then
            Msg(Err.Description, Translate("Quote") & " " & dRow("EstNum"), MsgIcon.Exclamation)
            Resume Next
        End If
        If Err.Number <> 0 Then
            If bHandleError = True Then ShowError(, "SyncJobs")
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Zeroes both counters and returns 0 without touching the database.
    ''' </summary>
    Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        lInserted = 0
        lUpdated = 0
        Return lInserted + lUpdated
    End Function

    Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
        On Error GoTo Err_

        ' Reuses the list left by SyncJobs, so running SyncJobs first saves a second web request.
        If QuoteList Is Nothing Then
            GetSyncData()
        End If
        If QuoteList Is Nothing Then Return -1

        Map = FiguresMap

        'Drop the table if it already exists
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False)
        DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False)

        'Create the table
        DBM.ExecuteNonQuery("SELECT JobID [EstNum],TaskCode,Amount INTO SyncTemp FROM TaskValues WHERE 1=2", True)

        'Open the recordset
        Dim DS As DataSet, oda As New OleDb.OleDbDataAdapter()
        ' This SyncTemp holds EstNum, TaskCode and Amount only, one row per job and task code.
        DS = DBM.OpenDataSet("SELECT * FROM SyncTemp", "SyncTemp", oda)
        Dim DT = DS.Tables("SyncTemp")

        Dim dRow As DataRow
        Dim q As Array
        Dim q1 As QuoteItem

        Dim dict As New Dictionary(Of String, Double)
        Dim dictMap As New Dictionary(Of String, String)

        ' Reversed so a section finds its task code, for example "30" gives "RR".
        For Each ms As KeyValuePair(Of String, String) In Map
            dictMap(ms.Value) = ms.Key
        Next
        dictMap("99") = "TEMP_TOTAL"

        For Each ob As Job In QuoteList
            If ToStr(ob.JobStatus).ToUpper = "QUOTE" Then Continue For

            ' Each quote of the job is fetched; quotes that come back empty or belong to another
            ' job are skipped.
            q = WebAPI.getQuoteList(CZ("CompanyID"), ob.JobReference)
            For i = 0 To UBound(q, 1)
                Dim q0 As Quote = WebAPI.getQuote(CZ("CompanyID"), ob.JobReference, q(i))
                If q0 Is Nothing Then Continue For
                If q0.JobReference <> ob.JobReference Then Continue For

                ' Cleared per quote, so the rows written below hold the sums of the last quote
                ' that passed the checks.
                dict.Clear()
                dict("99") = q0.QuoteTotal

                For Each q1 In q0.ListQuoteItems
                    If q1 Is Nothing Then Continue For
                    If Not dict.ContainsKey(q1.Section) Then
                        dict(q1.Section) = 0
                    End If
                    ' A quantity of 0 counts the rate once: quantity 3 at rate 20 adds 60,
                    ' quantity 0 at rate 20 adds 20.
                    If q1.Quantity = 0 Then
                        dict(q1.Section) += q1.Rate
                    Else
                        dict(q1.Section) += (q1.Quantity * q1.Rate)
                    End If

                Next

            Next

            For Each v In dict
                ' Sections with no task code in dictMap produce no row.
                If dictMap.ContainsKey(v.Key) Then
                    dRow = DT.NewRow()
                    dRow("EstNum") = ob.JobReference
                    dRow("TaskCode") = dictMap(v.Key)
                    dRow("Amount") = v.Value
                    DT.Rows.Add(dRow)
                End If
            Next

        Next

        If DS.HasChanges Then
            Dim cb As New OleDb.OleDbCommandBuilder(oda)
            oda.Update(DT)
        End If

        'See if any lines were indeed inserted
        If DBM.RecordCount("SyncTemp") <= 0 Then
            ' Nothing staged means nothing to merge, so -1 is returned before Jobs is touched.
            Return -1
        End If

        'If the record exist, update it, but only if a temp figure is available coz we don't want to overwrite
        'existing figures with nothing! Temp figures are generated during the sync and will be replaced should they be inserted (think of it
        'as an IIF function followed by an UPDATE on empty corresponding jobs value)
        DBM.UpdateQuery("Jobs", "JobTotal=SyncTemp.Amount FROM SyncTemp", "Jobs.JobTotal<>SyncTemp.Amount AND Jobs.EstNum=SyncTemp.EstNum AND Jobs.IsLocked=1 AND SyncTemp.TaskCode='TEMP_TOTAL'", True, bHandleError)
        ' JobTotal and PartsTotal are overwritten from TEMP_TOTAL and TEMP_PARTS only on locked
        ' jobs whose stored value differs.
        DBM.UpdateQuery("Jobs", "PartsTotal=SyncTemp.Amount FROM SyncTemp", "Jobs.PartsTotal<>SyncTemp.Amount AND Jobs.EstNum=SyncTemp.EstNum AND Jobs.IsLocked=1 AND SyncTemp.TaskCode='TEMP_PARTS'", True, bHandleError)

        ' The TEMP rows have been applied and are removed so ProcessFigures sees only regular task
        ' codes.
        DBM.ExecuteNonQuery("DELETE FROM SyncTemp WHERE SyncTemp.TaskCode IN ('TEMP_TOTAL','TEMP_PARTS')", bHandleError, bHandleError)
        ' JobID and TaskID are added as zero-default integer columns before the table is passed to
        ' ProcessFigures.
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [JobID] int NOT NULL DEFAULT(0)", True, True)
        DBM.ExecuteNonQuery("ALTER TABLE SyncTemp ADD [TaskID] int NOT NULL DEFAULT(0)", True, True)

        ' Cleared so the next sync asks the service again instead of reusing this list.
        QuoteList = Nothing
        Return Sync.ProcessFigures(Map, "SyncTemp", lUpdated, lInserted, bHandleError, False)

Err_:
        If Err.Number <> 0 Then
            If bHandleError = True Then ShowError(, "SyncFigures")
            ' Also cleared on failure, so a later SyncFigures does not reuse a list from the
            ' failed run.
            QuoteList = Nothing
            Return -1
        End If
    End Function

End Class
