' Keeps a cache of eForms data from the online service and answers form status questions from it.
' UpdateFormsData clears both caches and runs FormsDataRetrievalWorker on a background thread,
' pumping UI messages until the thread ends. The worker fills FormsHeadersData with form headers
' and their assignments, and FormsJobsData with per-job form entries for the jobs in
' PB.BoardTable. UpdateJobFormStatus later patches one job's entry, and the lookup, colour and
' icon helpers read the cache, returning empty results while it is Nothing.
Imports XsysConverter
Imports Newtonsoft.Json.Linq
Imports PPControls

Public Class ceForms
    ''' <summary>
    ''' An array of job objects, each holding a job_id and a forms array whose entries carry
    ''' header_id and status, as read by the lookups below.
    ''' </summary>
    Public Property FormsJobsData As JArray
    Public Property FormsHeadersData As DataTable

    Public FormsDataRetrievalThread As Threading.Thread

    Public Sub New()
        FormsJobsData = New JArray()
    End Sub

    Public Sub UpdateFormsData()
        ' Clearing first makes readers see Nothing, and so return empty results, until the worker
        ' has filled both again.
        FormsHeadersData = Nothing
        FormsJobsData = Nothing

        Dim oThread As New Threading.Thread(AddressOf eForms.FormsDataRetrievalWorker)
        FormsDataRetrievalThread = oThread
        FormsDataRetrievalThread.IsBackground = True
        FormsDataRetrievalThread.Start()

        ' Blocks the caller until the worker ends while still processing window messages, so the
        ' UI keeps repainting; event handlers may run re-entrantly during this loop.
        While oThread.IsAlive
            Application.DoEvents()
        End While
    End Sub

    Public Sub FormsDataRetrievalWorker()
        On Error GoTo Err_

        Dim sJson As String
        Dim oJson As JArray

        sJson = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getFormsData&return=assignment", False, Nothing, Nothing, Nothing)
        oJson = ToJsonArray(sJson)
        If oJson IsNot Nothing Then
            ' Header rows are deserialized straight from the JSON text into a DataTable, so they
            ' can be queried with DataTable.Select filters.
            FormsHeadersData = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DataTable)(sJson)
        Else
            FormsHeadersData = Nothing
        End If
        ' Cleared so the header array cannot be taken as job data when the board has no jobs.
        oJson = Nothing

        ' ToTable with distinct set to True drops repeated JobID values, so jobs 5, 5 and 9 are
        ' sent joined by commas as job_ids 5,9.
        Dim dtJobIDs = PB.BoardTable.DefaultView.ToTable(True, "JobID")
        If dtJobIDs.Rows.Count > 0 Then
            Dim sJobIDs = StringFromColumn(dtJobIDs, "JobID", ",")

            Dim oParams As New Dictionary(Of String, String)
            oParams("job_ids") = sJobIDs
            sJson = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getFormsData&return=jobdata", False, Nothing, oParams, Nothing)
            oJson = ToJsonArray(sJson)
        End If
        ' With no jobs or an unparseable reply, the job data becomes an empty array rather than
        ' Nothing.
        If oJson IsNot Nothing Then
            FormsJobsData = oJson
        Else
            FormsJobsData = New JArray()
        End If

Finish:
        ' Reached only by fall-through; clearing the reference marks retrieval as finished for
        ' anything that checks it.
        FormsDataRetrievalThread = Nothing

        Exit Sub
Err_:
        ' After an error the job data is an empty array, never Nothing. The thread's own Abort at
        ' Finish lands here too: that keeps the job data fetched.
        If Not TypeOf Err.GetException() Is Threading.ThreadAbortException Then FormsJobsData = New JArray()
        If Err.Number Then ShowError(Err, "")
        FormsDataRetrievalThread = Nothing
    End Sub

    Public Sub UpdateJobFormStatus(lJobID As Long)
        ' Skipped while FormsJobsData is Nothing, as during a refresh, when the worker will
        ' replace the whole array anyway.
        If lJobID <= 0 OrElse FormsJobsData Is Nothing Then Exit Sub

        Dim sJson As String
        Dim oJson As JObject

        sJson = NetFunctions.GetResponseFromURL(My.Settings.OnlineServiceURL & "?request=getFormsData&return=jobdata&job_id=" & lJobID, False, Nothing, Nothing, Nothing)
        oJson = ToJson(sJson)
        If oJson IsNot Nothing Then
            ' The JSONPath filter compares job_id with a quoted string, such as job_id=='42'. An
            ' existing entry has only its forms replaced, and otherwise the reply is appended as a
            ' new entry.
            Dim oFormsJobData As JObject = FormsJobsData.SelectToken("$.[?(@.job_id=='" & lJobID & "')]")
            If oFormsJobData IsNot Nothing Then
                oFormsJobData("forms") = oJson("forms")
            Else
                FormsJobsData.Add(oJson)
            End If
        End If
    End Sub

    Public Function GetJobFormsData(ByRef oTask As TaskElement) As Dictionary(Of Integer, Object)
        Dim oTaskFormsDict As New Dictionary(Of Integer, Object)
        If mGlobal.eForms.FormsHeadersData Is Nothing OrElse mGlobal.eForms.FormsHeadersData.Rows.Count = 0 Then Return oTaskFormsDict

        Try
            ' Department assignments are matched against the parent task's department, which is
            ' read from the Tasks table.
            Dim lDeptID As Long = ToLng(DBM.GetFieldValue("DeptID", "Tasks", "ID=" & oTask.ParentTaskID, ""))

            ' A header applies if it is assigned to any task, to this department, to the parent
            ' task, or to this subtask.
            Dim sFilter As String = "assignment='any' OR "
            sFilter &= "(assignment='department' AND assignment_value='" & lDeptID & "') OR "
            sFilter &= "(assignment='task' AND assignment_value='" & oTask.ParentTaskID & "') Or "
            sFilter &= "(assignment='subtask' AND assignment_value='" & oTask.TaskID & "')"

            Dim drFilteredHeaders() = mGlobal.eForms.FormsHeadersData.Select(sFilter)
            If drFilteredHeaders.Length > 0 Then
                For Each drFormHeader In drFilteredHeaders
                    Dim iHeaderID As Integer

                    Dim oFormInfo As New eFormInfo

                    iHeaderID = ToInt(drFormHeader("id"))
                    oFormInfo.Name = ToStr(drFormHeader("name"))
                    oFormInfo.Status = ""

                    ' Status stays empty and JsonData stays unset when the job, or this header
                    ' within it, has no entry in the job data.
                    Dim oFormsJobData As JObject = If(FormsJobsData Is Nothing, Nothing, FormsJobsData.SelectToken("$.[?(@.job_id=='" & oTask.JobID & "')]"))
                    If oFormsJobData IsNot Nothing Then
                        Dim oFormJobHeader As JObject = oFormsJobData("forms").SelectToken("$.[?(@.header_id=='" & iHeaderID & "')]")
                        If oFormJobHeader IsNot Nothing Then
                            oFormInfo.Status = ToStr(oFormJobHeader("status"))
                            oFormInfo.JsonData = oFormJobHeader
                        End If
                    End If

                    ' Keyed by header id, so a later row with the same id overwrites an earlier
                    ' one.
                    oTaskFormsDict(iHeaderID) = oFormInfo
                Next
            End If
        Catch ex As Exception
            ' On failure, the headers collected so far are still returned.
            ShowException(ex, "")
        End Try

        Return oTaskFormsDict
    End Function

    Public Function GetFormStatus(lJobID As Long, iHeaderID As Integer) As String
        If FormsJobsData Is Nothing Then Return ""

        Dim sStatus As String = ""
        Dim oFormsJobData As JObject = FormsJobsData.SelectToken("$.[?(@.job_id=='" & lJobID & "')]")
        If oFormsJobData IsNot Nothing Then
            Dim oFormJobHeader As JObject = oFormsJobData("forms").SelectToken("$.[?(@.header_id=='" & iHeaderID & "')]")
            If oFormJobHeader IsNot Nothing Then
                sStatus = ToStr(oFormJobHeader("status"))
            End If
        End If

        Return sStatus
    End Function

    Public Function GetFormStatusColor(status As String) As Color
        Dim cColor As Color

        ' A maps to blue, C maps to green, and any other value, including an empty one, maps to
        ' gray.
        Select Case status
            Case "A"
                cColor = COLOR_FORMS_BLUE
            Case "C"
                cColor = COLOR_FORMS_GREEN
            Case Else
                cColor = COLOR_FORMS_GRAY
        End Select

        Return cColor
    End Function

    Public Function GetFormStatusIcon(status As String) As Image
        ' Draws a 16 by 16 square in the status colour with the tick resource over it; the caller
        ' owns the returned bitmap.
        Dim oImg As New Bitmap(16, 16)

        Dim g As Graphics = Graphics.FromImage(oImg)
        g.Clear(GetFormStatusColor(status))
        g.DrawImage(My.Resources.tick, 0, 0)
        g.Dispose()

        Return oImg
    End Function
End Class
