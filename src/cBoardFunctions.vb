' Builds the planning board's display objects (task elements, and job, tracker, overview and dock
' rows) from the Board table and the Jobs, Flags and job-attribute data joined to it. It also
' writes board changes back: adding, splitting, shifting, stacking and deleting tasks, setting
' flags, and clocking attendance and tasks on and off. GetBoardData supplies the joined rows that
' CreateTaskElement reads. AddTaskToBoard hands back a dictionary with the ID, DateEntry,
' EmployeeID, Pos and ExpectedHours keys that ShiftTasksForward and StackTasks read to move
' neighbouring tasks. A task's place in a day is its Pos, a fraction of that weekday's working
' hours, which GetEndOfTask, GetTimeFromPos and the shifting code convert to and from hours. The
' task clock methods finish by recalculating the IsRecording and IsRecorded board columns through
' UpdateTaskElementStatus.
Imports PPControls
Imports XsysConverter

''' <summary>
''' The class keeps no fields of its own. All state lives in the database, in the objects passed in,
''' and in shared settings such as PB.Settings and PB.SelectedTaskElement, so the members depend on
''' those rather than on any call order.
''' </summary>
Public Class cBoardFunctions

    ''' <summary>
    ''' Returns board rows with their job details, the first matching job attribute and both flags'
    ''' labels and colours. sWhere and sOrderBy use the B, J, F1, F2 and JA aliases. sAddToSelect is
    ''' placed in front of B.* in the select list, so any columns it adds need their own trailing
    ''' comma.
    ''' </summary>
    Public Function GetBoardData(ByVal sWhere As String, Optional ByVal sOrderBy As String = "", Optional ByVal sAddToSelect As String = "") As DataTable
        ' The LEFT JOINs keep board rows whose job or flags are missing, leaving those columns
        ' null. The OUTER APPLY with TOP 1 adds at most one attribute per row, so several
        ' attributes on the same task never duplicate a board row. The F1Label, F1Color, F2Label
        ' and F2Color aliases are the names CreateTaskElement's flag loop builds from "F" & T.
        Return DBM.OpenTable(sAddToSelect & " B.*, 
                                J.JobNum, J.Vehicle, J.Model, J.Rego, J.Customer, J.IsFastTrack, J.IsLocked, 
                                JA.Attribute, F1.Label [F1Label], F1.Color [F1Color], F2.Label [F2Label], F2.Color [F2Color]",
                                "Board [B] 
                                LEFT JOIN Jobs [J] ON B.JobID=J.ID 
                                LEFT JOIN Flags [F1] ON B.Flag1ID=F1.ID 
                                LEFT JOIN Flags [F2] ON B.Flag2ID=F2.ID 
                                OUTER APPLY(SELECT TOP 1 * FROM JobAttributes WHERE [Value]=B.TaskID And JobID=B.JobID) [JA]",
                                sWhere, sOrderBy)

    End Function

    ''' <summary>
    ''' Builds one board task element for a Board ID. When rDataRow is Nothing, the row is fetched
    ''' through GetBoardData and handed back to the caller through the ByRef argument. A passed row
    ''' must carry GetBoardData's columns, because JobNum, Vehicle, Attribute and the flag aliases
    ''' are read from it. If no row is found, an empty element with default properties is returned.
    ''' </summary>
    Public Function CreateTaskElement(ByVal lBoardID As Long, Optional ByRef rDataRow As DataRow = Nothing, Optional ByVal sText1 As String = "", Optional ByVal sText2 As String = "") As TaskElement

        On Error GoTo ErrorHandler

        Dim oTaskElement As New TaskElement
        Dim lSubTaskID As Long
        Dim cBaseColor As Color

        If rDataRow Is Nothing Then
            ' With a filter on B.ID only, at most one board row matches, so taking the first row
            ' is enough.
            rDataRow = DBM.SelectFirstRow(GetBoardData("B.ID=" & lBoardID))
        End If

        If rDataRow Is Nothing = False Then

            lSubTaskID = cConverter.ToLng(rDataRow("SubTaskID"))
            ' The base colour comes from the subtask's Color, looked up by SubTaskID because no
            ' name or colour string is passed. GetTaskColor falls back to Silver.
            cBaseColor = GetTaskColor("", lSubTaskID)

            With oTaskElement

                ' AutoRefresh is set to 0 before any property is assigned and to -1 only after the
                ' last one, so the whole assignment is bracketed between those two settings.
                .AutoRefresh = 0
                .ID = lBoardID
                .JobID = cConverter.ToLng(rDataRow("JobID"))
                .ParentTaskID = cConverter.ToLng(rDataRow("TaskID"))
                .TaskID = lSubTaskID
                ' DateEntry, the hour columns and Pos are assigned straight from the row without
                ' conversion, so a null in any of them raises an error and sends control to
                ' ErrorHandler.
                .DayDate = rDataRow("DateEntry")
                .ActualHours = rDataRow("ChargedHours")
                .Hours = rDataRow("ExpectedHours")
                .ClaimableHours = rDataRow("ClaimableHours")
                .Notes = cConverter.ToStr(rDataRow("Notes"))
                .CompletedHours = rDataRow("CompletedHours")
                .EntitledHours = rDataRow("EntitledHours")
                .ExpectedHours = rDataRow("ExpectedHours")
                .Pos = rDataRow("Pos")
                .Completed = cConverter.ToBool(rDataRow("IsCompleted"))
                .FixedHours = cConverter.ToBool(rDataRow("IsAdjusted"))
                .HideNotesIndicator = PB.Settings.HideNotesIndicator
                .TimeRecording = cConverter.ToBool(rDataRow("IsRecording"))
                .TimeRecorded = cConverter.ToBool(rDataRow("IsRecorded"))
                ' An explicit sText1 overrides the job number as the first text line.
                .Text1 = IIf(sText1 <> "", sText1, cConverter.ToStr(rDataRow("JobNum")))

                If sText2 <> "" Then
                    .Text2 = sText2
                Else
                    ' The TaskLine2 setting chooses the second text line from the joined job
                    ' columns. For example, "RegoModel" gives the rego and the model joined by " -
                    ' ". Any setting value not listed here leaves Text2 unset.
                    Select Case PB.Settings.TaskLine2
                        Case "Make"
                            .Text2 = cConverter.ToStr(rDataRow("Vehicle"))
                        Case "Model"
                            .Text2 = cConverter.ToStr(rDataRow("Model"))
                        Case "Rego"
                            .Text2 = cConverter.ToStr(rDataRow("Rego"))
                        Case "RegoMake"
                            .Text2 = cConverter.ToStr(rDataRow("Rego")) & " - " & cConverter.ToStr(rDataRow("Vehicle"))
                        Case "RegoModel"
                            .Text2 = cConverter.ToStr(rDataRow("Rego")) & " - " & cConverter.ToStr(rDataRow("Model"))
                        Case "Customer"
                            .Text2 = cConverter.ToStr(rDataRow("Customer"))
                    End Select
                End If

                .FastTrack = cConverter.ToBool(rDataRow("IsFastTrack"))
                ' A task is shown reversed only when the job's attribute whose Value equals this
                ' row's TaskID is exactly "REVERSE_TASK".
                .IsReversed = cConverter.ToStr(rDataRow("Attribute")) = "REVERSE_TASK"
                .IsSyncJob = cConverter.ToBool(rDataRow("IsLocked"))
                .IsShrunk = cConverter.ToBool(rDataRow("IsShrunk"))

                ' T runs over flag slots 1 and 2, which match the Flag1/Flag2 and F1/F2 column
                ' names.
                For T As Byte = 1 To 2

                    ' A non-empty label shows that the LEFT JOIN found the flag. A Flag ID that
                    ' matches no Flags row therefore leaves the slot unset.
                    If cConverter.ToStr(rDataRow("F" & T & "Label")) <> "" Then
                        .FlagID(T) = cConverter.ToLng(rDataRow("Flag" & T & "ID"))
                        .FlagColor(T) = GetFlagColour(cConverter.ToStr(rDataRow("F" & T & "Color")))
                        .FlagText(T) = cConverter.ToStr(rDataRow("F" & T & "Label"))
                        .FlagDateTime(T) = cConverter.ToDate(rDataRow("Flag" & T & "DateTime"), "")
                    End If

                Next

                .BaseColor = cBaseColor
                .AutoRefresh = -1

            End With

        End If

        Return oTaskElement

ErrorHandler:
        cConverter.ShowError(Err, "CreateTaskElement")

    End Function

    ''' <summary>
    ''' Builds a task element from values supplied by the caller, with no database read. Unlike
    ''' CreateTaskElement, it sets IsAdministrative and leaves dates, flags, notes and recording
    ''' state at their defaults.
    ''' </summary>
    Public Function CreateTaskElementManually(ByVal lID As Long, ByVal lTaskID As Long, ByVal lSubTaskID As Long, ByVal lJobID As Long, ByVal dActualHours As Decimal, ByVal dExpectedHours As Decimal, ByVal dHoursCompleted As Decimal, ByVal bFixedHours As Boolean, ByVal sText1 As String, ByVal sText2 As String, ByVal cColor As Color, ByVal bIsAdmin As Boolean) As TaskElement

        Dim oTaskElement As New TaskElement

        With oTaskElement

            .AutoRefresh = 0
            .ID = lID
            .ParentTaskID = lTaskID 'taskID (parent) NOT subTaskID
            .TaskID = lSubTaskID 'subTaskID NOT taskID (parent)
            .JobID = lJobID

            .ActualHours = dActualHours
            .Hours = dExpectedHours
            .CompletedHours = dHoursCompleted
            .FixedHours = bFixedHours
            .IsAdministrative = bIsAdmin
            .Text1 = sText1
            .Text2 = sText2
            .BaseColor = cColor
            .AutoRefresh = -1

        End With

        Return oTaskElement

    End Function

    ''' <summary>
    ''' Creates a board row header. Both column colours start transparent.
    ''' </summary>
    Public Function CreateRow(ByVal sText As String, ByVal lID As Long, ByVal dWeighting As Decimal) As Row

        Dim oRow As New Row

        oRow.ID = lID
        oRow.TitleText = sText
        ' A weighting of zero or below is stored as 1. AddTaskToBoard also treats weightings this
        ' way when it divides hours by them.
        oRow.Weighting = IIf(dWeighting <= 0, 1, dWeighting)
        oRow.ColumnColor1 = Color.Transparent
        oRow.ColumnColor2 = Color.Transparent

        Return oRow

    End Function

    ''' <summary>
    ''' Builds a job information row from a board row that carries EmployeeInitials, DateEntry, Pos
    ''' and, when bShowFullTaskName is set, Task. With no row, only the colours and background
    ''' images are set and no titles are added.
    ''' </summary>
    Public Function CreateJobInfoRow(Optional ByRef rDataRow As DataRow = Nothing, Optional ByVal bShowFullTaskName As Boolean = False) As JobRow

        Dim sDateEntry As String = ""
        Dim oJobInfoRow As New JobRow

        If rDataRow Is Nothing = False Then
            ' This gives two lines: the entry date, and the clock time the task starts. For
            ' example, Pos 0.5 on a day that starts at 08:00 with 8 working hours gives 12:00
            ' through GetTimeFromPos.
            sDateEntry = cConverter.ToDateStr(rDataRow("DateEntry"), DTShortNoYear) & vbCrLf & cConverter.ToDateStr(GetTimeFromPos(rDataRow("DateEntry"), cConverter.ToDec(rDataRow("Pos"))), "HH:mm")
        End If

        With oJobInfoRow

            .BackColor = .BackColor
            .BackgroundImage = Nothing
            .HoverForeColor = COLOR_GREEN
            .TaskPanel.BackgroundImage = Nothing

            If rDataRow Is Nothing = False Then

                .TaskPanel.DayDate = rDataRow("DateEntry")

                ' An empty 10-wide title is added first, so the titles that follow start after it.
                .AddTitle("status", "", 10, Nothing)

                With .AddTitle("EmployeeInitials", cConverter.ToStr(rDataRow("EmployeeInitials")), 30, Nothing)
                    .Font = New Font(.Font.Name, 10)
                End With

                With .AddTitle("DateEntry", sDateEntry, 45, Nothing)
                    .Font = New Font(.Font.Name, 8)
                End With

                ' The subtask name column is added only on request, so rows without it are
                ' narrower.
                If bShowFullTaskName Then
                    With .AddTitle("SubTaskName", cConverter.ToStr(rDataRow("Task")), 80, Nothing)
                        .Font = New Font(.Font.Name, 8)
                    End With
                End If

            End If


        End With

        Return oJobInfoRow

    End Function

    ''' <summary>
    ''' Builds a job list row with a fixed order and width of titles. The Status title is then
    ''' filled by UpdateJobRowStatus.
    ''' </summary>
    Public Function CreateJobRow(ByVal lID As Long, ByVal sJobNum As String, ByVal sDateIn As String, ByVal sIsIn As String, ByVal sDateOut As String, ByVal sCustomer As String, ByVal sVehicle As String, ByVal sColour As String, ByVal sRego As String, ByVal bLoanCar As Boolean, ByVal bFastTrack As Boolean, ByVal sEstimator As String) As JobRow

        Dim oJobRow As New JobRow

        ' Resume Next lets one failing AddTitle or cursor assignment skip that step, and the row
        ' is still returned.
        On Error Resume Next

        With oJobRow

            .ID = lID

            ' AddTitle returns the label it creates, so the hand cursor is set inline on the
            ' columns the user can click.
            .AddTitle("JobNum", sJobNum, 60, Nothing).Cursor = Cursors.Hand
            .AddTitle("DateIn", sDateIn, 65, Nothing).Cursor = Cursors.Hand
            .AddTitle("IsIn", sIsIn, 30, Nothing)
            .AddTitle("DateOut", sDateOut, 65, Nothing).Cursor = Cursors.Hand
            .AddTitle("Customer", sCustomer, 150, Nothing)
            .AddTitle("Vehicle", sVehicle, 150, Nothing)
            .AddTitle("Colour", sColour, 75, Nothing)
            .AddTitle("Rego", sRego, 55, Nothing)
            .AddTitle("LoanCar", IIf(bLoanCar, "Y", ""), 30, Nothing)
            .AddTitle("EstimatorName", sEstimator, 75, Nothing)
            .AddTitle("Status", "", 30, Nothing)
            .AddTitle("FT", IIf(bFastTrack, "Y", ""), 30, Nothing)

            ' The Overview column shows the browse image instead of text.
            .AddTitle("Overview", "", 30, My.Resources.browse).Cursor = Cursors.Hand

            ' The date-out string is converted to a Date, so the status check compares against
            ' this value before falling back to the Jobs table.
            UpdateJobRowStatus(oJobRow, cConverter.ToDate(sDateOut))

        End With

        Return oJobRow

    End Function

    ''' <summary>
    ''' Builds a tracker row: job details followed by the Start, Repair, Refinish and Pickup stages,
    ''' each with SMS and email columns. They are created empty and filled elsewhere.
    ''' </summary>
    Public Function CreateTrackerRow(ByVal lID As Long, ByVal sJobNum As String, ByVal sDateIn As String, ByVal bIsIn As Boolean, ByVal sDateOut As String, ByVal sVehicle As String, ByVal sColour As String, ByVal sRego As String, ByVal bLoanCar As Boolean) As JobRow

        Dim oJobRow As New JobRow

        On Error Resume Next

        With oJobRow

            .ID = lID

            .AddTitle("JobNum", sJobNum, 60, Nothing)
            .AddTitle("DateIn", sDateIn, 75, Nothing)
            .AddTitle("IsIn", IIf(bIsIn, "IN", ""), 30, Nothing)
            .AddTitle("DateOut", sDateOut, 75, Nothing)
            .AddTitle("Vehicle", sVehicle, 210, Nothing)
            .AddTitle("Colour", sColour, 75, Nothing)
            .AddTitle("Rego", sRego, 55, Nothing)
            .AddTitle("LoanCar", IIf(bLoanCar, "Y", ""), 30, Nothing)
            .AddTitle("Status", "", 30, Nothing)
            .AddTitle("Overview", "", 80, My.Resources.browse).Cursor = Cursors.Hand
            .AddTitle("TrackMyCarSMS", "", 80, Nothing)
            .AddTitle("Start", "", 30, Nothing)
            .AddTitle("StartSentSMS", "", 30, Nothing)
            .AddTitle("StartSentEmail", "", 50, Nothing)
            .AddTitle("Repair", "", 30, Nothing)
            .AddTitle("RepairSentSMS", "", 30, Nothing)
            .AddTitle("RepairSentEmail", "", 50, Nothing)
            .AddTitle("Refinish", "", 30, Nothing)
            .AddTitle("RefinishSentSMS", "", 30, Nothing)
            .AddTitle("RefinishSentEmail", "", 50, Nothing)
            .AddTitle("Pickup", "", 30, Nothing)
            .AddTitle("PickupSentSMS", "", 30, Nothing)
            .AddTitle("PickupSentEmail", "", 50, Nothing)

            ' Cursors for the clickable columns are set through Title lookups by name after all
            ' the titles exist.
            .Title("DateIn").Cursor = Cursors.Hand
            .Title("DateOut").Cursor = Cursors.Hand
            .Title("TrackMyCarSMS").Cursor = Cursors.Hand
            .Title("StartSentSMS").Cursor = Cursors.Hand
            .Title("StartSentEmail").Cursor = Cursors.Hand
            .Title("RepairSentSMS").Cursor = Cursors.Hand
            .Title("RepairSentEmail").Cursor = Cursors.Hand
            .Title("RefinishSentSMS").Cursor = Cursors.Hand
            .Title("RefinishSentEmail").Cursor = Cursors.Hand
            .Title("PickupSentSMS").Cursor = Cursors.Hand
            .Title("PickupSentEmail").Cursor = Cursors.Hand

            ' Adds the warning image and tooltip on the Status column when GetJobStatusIssues
            ' finds problems for this job.
            UpdateJobRowStatus(oJobRow, cConverter.ToDate(sDateOut))

        End With

        Return oJobRow

    End Function

    ''' <summary>
    ''' Builds one line of a job's task overview. The Recording column shows the record image only
    ''' while the task is being timed.
    ''' </summary>
    Public Function CreateJobOverviewRow(ByVal lID As Long, ByVal sTask As String, ByVal sDateEntry As String, ByVal sJobDateOut As String, ByVal sTime As String, ByVal sDepartment As String, ByVal sEmployee As String, ByVal bRecording As Boolean, ByVal sNotes As String) As JobRow

        Dim oJobOverviewRow As New JobRow
        Dim oLabel As Label

        With oJobOverviewRow

            .ID = lID

            .AddTitle("DateEntry", sDateEntry, 155, Nothing).Cursor = Cursors.Hand
            .AddTitle("Time", sTime, 65, Nothing)
            ' The Status label is kept so that the date check below can set its image and tooltip.
            oLabel = .AddTitle("Status", "", 30, Nothing)
            .AddTitle("Task", sTask, 120, Nothing)
            .AddTitle("Department", sDepartment, 120, Nothing)
            .AddTitle("Employee", sEmployee, 150, Nothing)
            .AddTitle("Recording", "", 30, IIf(bRecording = True, My.Resources.record, Nothing))
            .AddTitle("Notes", sNotes, 120, Nothing)

            ' The check runs only when both dates are given, and both are parsed as yyyy-MM-dd. An
            ' entry on the date out itself passes. For example, an entry of 2024-03-05 against a
            ' date out of 2024-03-04 gets the warning.
            If sJobDateOut <> "" And sDateEntry <> "" Then
                If cConverter.ToDate(sDateEntry, "yyyy-MM-dd") <= cConverter.ToDate(sJobDateOut, "yyyy-MM-dd") Then
                    .ToolTip(oLabel) = ""
                    oLabel.Image = Nothing
                Else
                    .ToolTip(oLabel) = Translate("Task planned on date after date out")
                    oLabel.Image = My.Resources.warning
                End If
            End If

        End With

        Return oJobOverviewRow

    End Function

    ''' <summary>
    ''' Builds a minimal two-column row with only a title and a vehicle, in the same JobNum and
    ''' Vehicle title slots as the tracker row.
    ''' </summary>
    Public Function CreateDockRow(ByVal lID As Long, ByVal sTitle As String, ByVal sVehicle As String) As JobRow

        Dim oDockRow As New JobRow

        With oDockRow

            .ID = lID

            .AddTitle("JobNum", sTitle, 60, Nothing)
            .AddTitle("Vehicle", sVehicle, 210, Nothing)

        End With

        Return oDockRow

    End Function

    ''' <summary>
    ''' Resolves a task colour from the first given argument: an explicit colour string, then a
    ''' subtask label, then a subtask ID. The result is Silver when nothing is given, when nothing
    ''' is found, or when the stored value is "Nothing" or "Transparent".
    ''' </summary>
    Public Function GetTaskColor(Optional ByVal sTaskName As String = "", Optional ByVal lSubTaskID As Long = 0, Optional ByVal sTaskColour As String = "") As Color

        ' Resume Next means an unparsable colour string makes FromHtml fail without assigning, so
        ' cColor stays Silver. A failed lookup leaves sTmp empty.
        On Error Resume Next

        Dim sTmp As String = ""
        Dim cColor As Color = Color.Silver

        If sTaskColour <> "" Then

            sTmp = sTaskColour

        ElseIf sTaskName <> "" Then

            ' Single quotes in the label are doubled, so a name containing an apostrophe stays
            ' inside the SQL string literal.
            sTmp = DBM.GetFieldValue("Color", "SubTasks", "Label='" & sTaskName.Replace("'", "''") & "'")

        ElseIf lSubTaskID > 0 Then

            sTmp = DBM.GetFieldValue("Color", "SubTasks", "ID=" & lSubTaskID)

        End If

        ' FromHtml accepts both hex strings and known colour names, so a stored value such as
        ' "Red" also works.
        If sTmp <> "" And sTmp <> "Nothing" And sTmp <> "Transparent" Then
            cColor = ColorTranslator.FromHtml(sTmp)
        End If

        Return cColor

    End Function

    Public Function GetFlagColour(ByVal sColor As String) As Color
        ' An unreadable stored colour leaves the flag white, as in Manage Flags.
        Try
            Return ColorTranslator.FromHtml(sColor)
        Catch ex As Exception
            Return Color.White
        End Try
    End Function

    ''' <summary>
    ''' Reports whether the board task's parent task belongs to an administrative department,
    ''' following Board to Tasks to Departments.
    ''' </summary>
    Public Function IsAdminTask(ByVal lBoardID As Long) As Boolean

        ' If the lookup returns something that cannot convert to Boolean, such as an empty value
        ' from a missing join, Resume Next leaves the result False.
        On Error Resume Next

        Dim bReturn As Boolean = DBM.GetFieldValue("D.IsAdministrative", "Board [B] LEFT JOIN Tasks [T] ON T.ID=B.TaskID LEFT JOIN Departments [D] ON D.ID=T.DeptID", "B.ID=" & lBoardID)

        Return bReturn

    End Function

    ''' <summary>
    ''' Maps a job status, given either as its full name or as its one-letter code, to a display
    ''' colour.
    ''' </summary>
    Public Function GetJobStatusColour(status As String) As Color
        Select Case status
            Case "Open", "O"
                Return Color.FromArgb(0, 180, 20)
            Case "On Hold", "N"
                Return Color.DarkOrange
            Case "Completed", "C"
                Return Color.Black
            Case "Cancelled", "X"
                Return Color.DarkGray
            ' Unknown statuses share Cancelled's dark grey.
            Case Else
                Return Color.DarkGray
        End Select
    End Function

    ''' <summary>
    ''' Collects a job's scheduling problems into one message, one line per problem, and returns an
    ''' empty string when there are none. A dDateOut of Nothing makes the function read the date out
    ''' from the Jobs table. The two ByRef counters are neither set nor read here.
    ''' </summary>
    Public Function GetJobStatusIssues(ByVal lJobID As Long, ByVal dDateOut As Date, Optional ByRef iTasksPastDateOut As Integer = 0, Optional ByRef dSurpassedPlannedHours As Decimal = 0) As String

        Dim sReturn As String = ""

        ' Nothing is the zero Date, so a caller that has no date out gets the stored one. If the
        ' job has none either, the date checks below are skipped.
        If dDateOut = Nothing Then dDateOut = cConverter.ToDate(DBM.GetFieldValue("DateOut", "Jobs", "ID=" & lJobID))

        Dim dblExpectedHours As Double
        Dim rDataRow As DataRow
        Dim iTasksAfterDateOut As Integer

        If dDateOut <> Nothing Then

            iTasksAfterDateOut = 0

            ' This counts board entries dated strictly after the date out, so a task planned on
            ' the date out itself is not counted.
            iTasksAfterDateOut = DBM.RecordCount("Board", "JobID=" & lJobID & " AND DateEntry>'" & cConverter.ToDateStr(dDateOut, "yyyy-MM-dd") & "'", True)

            If iTasksAfterDateOut > 0 Then
                sReturn = iTasksAfterDateOut & " " & Translate("task/s planned after date out") & "!" & vbCrLf
            End If

        End If

        ' The job's allowed hours are the sum of its TaskValues hours.
        dblExpectedHours = cConverter.ToDbl(DBM.GetFieldValue("SUM(Hours)", "TaskValues", "JobID=" & lJobID), 2)

        ' A margin of 0.02 hours absorbs rounding. For example, with 10 allowed hours, 10.02
        ' planned passes and 10.03 is reported.
        If cConverter.ToDbl(DBM.GetFieldValue("SUM(ChargedHours)", "Board", "JobID=" & lJobID), 2) > dblExpectedHours + 0.02 Then
            sReturn &= Translate("Planned hours exceeds job hours") & "!" & vbCrLf
        End If

        ' Only the first loan car entry for the job is checked.
        rDataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "LoanCarsBoard", "JobID=" & lJobID))

        If rDataRow Is Nothing = False Then
            If dDateOut = Nothing Then
                sReturn &= Translate("Loan car has been assigned but job has no date out") & "!" & vbCrLf
            Else
                ' A loan car due back before the job's date out is flagged. A return on or after
                ' the date out passes.
                If rDataRow("DateReturn") < dDateOut Then
                    sReturn &= Translate("Loan car return date is before job date out") & "!" & vbCrLf
                End If
            End If

        End If

        ' The trailing line break is removed, so the tooltip does not end with an empty line.
        cConverter.TrimEnd(sReturn, vbCrLf)

        Return sReturn

    End Function

    ''' <summary>
    ''' Refreshes a job row's Status warning and its IsFastTrack text from the database. Each part
    ''' is skipped when the row has no title of that name.
    ''' </summary>
    Public Sub UpdateJobRowStatus(ByRef oJobRow As JobRow, Optional ByVal dDateOut As Date = Nothing)

        With oJobRow

            Dim oLabel As Label = .Title("Status")

            If oLabel Is Nothing = False Then

                Dim sToolTip As String
                Dim iTasksPastDateOut As Integer = 0
                Dim dSurpassedPlannedHours As Decimal = 0.0

                ' A dDateOut of Nothing lets GetJobStatusIssues read the job's stored date out.
                sToolTip = GetJobStatusIssues(.ID, dDateOut, iTasksPastDateOut, dSurpassedPlannedHours)

                .ToolTip(oLabel) = sToolTip
                ' An empty issue string clears the image, so a row whose problems have been fixed
                ' loses its warning on the next refresh.
                oLabel.Image = IIf(sToolTip <> "", My.Resources.warning, Nothing)

            End If

            ' The fast-track flag is read fresh from Jobs rather than from the row's own text.
            oLabel = .Title("IsFastTrack")

            If oLabel Is Nothing = False Then
                Dim bIsFastTrack As Boolean = cConverter.ToBool(DBM.GetFieldValue("IsFastTrack", "Jobs", "ID=" & .ID))
                oLabel.Text = IIf(bIsFastTrack, "Y", "")
            End If

        End With
    End Sub

    ''' <summary>
    ''' Recalculates a board entry's recording flags from its time logs and, when an element is
    ''' passed, copies the stored completion and recording state onto it. The element's own ID is
    ''' used for the reread, not lID.
    ''' </summary>
    Public Sub UpdateTaskElementStatus(lID As Long, Optional ByRef oTaskElement As TaskElement = Nothing)

        ' IsRecording is 1 while any time log for this board row has no end time, meaning a clock
        ' is still running.
        DBM.ExecuteNonQuery("UPDATE Board SET IsRecording=(CASE WHEN (SELECT COUNT(*) From TimeLogTasks WHERE BoardID=Board.ID AND DateTimeEnd IS NULL)>0 THEN '1' ELSE '0' END) WHERE ID=" & lID)
        ' IsRecorded is 1 once any time log exists for this board row, open or closed.
        DBM.ExecuteNonQuery("UPDATE Board SET IsRecorded=(CASE WHEN (SELECT COUNT(*) FROM TimeLogTasks WHERE BoardID=Board.ID)>0 THEN '1' ELSE '0' END) WHERE ID=" & lID)

        If oTaskElement Is Nothing = False Then

            With oTaskElement

                ' The row is reread after both updates so that the element receives the values
                ' just written.
                Dim rDataTable As DataTable = DBM.OpenTable("*", "Board", "ID=" & .ID)
                Dim rDataRow As DataRow

                If rDataTable.Rows.Count = 1 Then

                    rDataRow = rDataTable.Rows(0)

                    Dim dblCompletedHours As Double = cConverter.ToDbl(rDataRow("CompletedHours"), -1)
                    Dim bCompleted As Boolean = cConverter.ToBool(rDataRow("IsCompleted"))
                    Dim bTimeRecording As Boolean = cConverter.ToBool(rDataRow("IsRecording"))
                    Dim bTimeRecorded As Boolean = cConverter.ToBool(rDataRow("IsRecorded"))

                    .CompletedHours = dblCompletedHours
                    .Completed = bCompleted
                    .TimeRecording = bTimeRecording
                    .TimeRecorded = bTimeRecorded

                    ' When the element overhangs or overruns, other elements on the board share
                    ' the same board ID, and they receive the same state so that every piece shows
                    ' alike.
                    If .Overhang = True Or .Overrun = True Then


                        Dim oTasksToUpdate As Collection = fBoard.Board.GetTasksByID(.ID, -1, -1, -1)

                        For Each oSplitElement As TaskElement In oTasksToUpdate

                            ' The element already updated above is skipped by reference.
                            If oSplitElement Is oTaskElement = False Then

                                oSplitElement.CompletedHours = dblCompletedHours
                                oSplitElement.Completed = bCompleted
                                oSplitElement.TimeRecording = bTimeRecording
                                oSplitElement.TimeRecorded = bTimeRecorded

                            End If

                        Next

                    End If

                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' Saves a task element as a Board row and returns its ID, or 0 after showing an error. lEditID
    ''' 0 marks a new row, which also gets TaskDeptID, a ClaimableHours equal to the charged hours,
    ''' and zeroed completed, claimed and entitled hours. Other values edit that row. A non-Nothing
    ''' dReturnData receives the saved values plus ID, ready for ShiftTasksForward or StackTasks.
    ''' </summary>
    Public Function AddTaskToBoard(ByVal lEditID As Long, ByRef oTaskElement As TaskElement, Optional ByVal dPos As Decimal = Nothing, Optional ByRef dReturnData As Dictionary(Of String, String) = Nothing) As Long

        Dim lID As Long

        On Error GoTo ErrorHandler

        Dim dtDateEntry As Date
        Dim lJobID As Long
        Dim lTaskID As Long
        Dim lSubTaskID As Long
        Dim lEmployeeID As Long
        Dim lDeptID As Long
        Dim dHours As Decimal
        Dim dExpectedHours As Decimal
        Dim dCompletedHours As Decimal

        Dim rDataTable As DataTable
        Dim dDeptRate As Decimal
        Dim dWeighting As Decimal

        Dim dReturnData1 As Dictionary(Of String, String)

        With oTaskElement

            dtDateEntry = .DayDate

            ' ParentID is the employee, both for the Employees lookup and for the row's
            ' EmployeeID.
            lEmployeeID = .ParentID
            lJobID = .JobID
            lTaskID = .ParentTaskID
            lSubTaskID = .TaskID

            dHours = .ActualHours
            dCompletedHours = .CompletedHours

            rDataTable = DBM.OpenTable("*", "Employees", "ID=" & lEmployeeID)

            ' Nothing is saved unless exactly one employee matches. lID then stays 0 and the error
            ' message below is shown.
            If rDataTable.Rows.Count = 1 Then

                dReturnData1 = New Dictionary(Of String, String)

                lDeptID = cConverter.ToLng(rDataTable.Rows(0).Item("DeptID"))
                dDeptRate = cConverter.ToDec(DBM.GetFieldValue("LabourRate", "Departments", "ID=" & lDeptID))

                ' Fixed-hour tasks keep their planned hours whatever is charged.
                If .FixedHours = True Then

                    dExpectedHours = .Hours

                Else
                    ' With auto sizing, planned hours are the charged hours divided by the
                    ' employee's weighting, and completed hours keep the element's percentage. For
                    ' example, 6 charged hours at weighting 1.5 give 4 expected hours, and 50%
                    ' complete gives 2.
                    If PB.Settings.AutoSizeTask = True Then

                        dWeighting = cConverter.ToDec(rDataTable.Rows(0).Item("Weighting"))
                        If dWeighting <= 0 Then dWeighting = 1
                        dExpectedHours = cConverter.ToDec(dHours / dWeighting, 2)
                        dCompletedHours = cConverter.ToDec(cConverter.ToDec(.PercentageCompleted / 100) * dExpectedHours, 2)

                    Else

                        dExpectedHours = dHours

                    End If
                End If

                dReturnData1("JobID") = lJobID
                dReturnData1("TaskID") = lTaskID
                dReturnData1("SubTaskID") = lSubTaskID
                dReturnData1("EmployeeID") = lEmployeeID
                dReturnData1("DeptID") = lDeptID

                ' Only a new row records the task's own department in TaskDeptID. Edits leave the
                ' stored value as it was.
                If lEditID = 0.0 Then
                    dReturnData1("TaskDeptID") = cConverter.ToLng(DBM.GetFieldValue("DeptID", "Tasks", "ID=" & lTaskID))
                End If

                dReturnData1("DateEntry") = Format(dtDateEntry, "yyyy-MM-dd")
                ' dPos defaults to Nothing, which for a Decimal is 0, the start of the day.
                dReturnData1("Pos") = dPos
                dReturnData1("ChargedHours") = dHours
                dReturnData1("ExpectedHours") = dExpectedHours
                dReturnData1("CompletedHours") = dCompletedHours

                If lEditID = 0.0 Then
                    dReturnData1("ClaimableHours") = dHours
                    ' This overrides the CompletedHours set above, so a new row always starts with
                    ' nothing completed.
                    dReturnData1("CompletedHours") = 0
                    dReturnData1("ClaimedHours") = 0
                    dReturnData1("EntitledHours") = 0
                End If

                dReturnData1("DeptRate") = dDeptRate
                dReturnData1("IsHidden") = 0
                ' The row is matched by ID=lEditID, so 0 matches no existing row.
                lID = DBM.UpdateRSRow("ID=" & lEditID, "Board", dReturnData1, False, True)
                dReturnData1("ID") = lID
                ' The caller must pass a dictionary to get data back. It is replaced by this one,
                ' not filled.
                If dReturnData Is Nothing = False Then dReturnData = dReturnData1

            End If

        End With

        If lID = 0 Then
            Msg(Translate("There was a problem adding a task to the board") & "!", Translate("Error Adding Task"), MsgIcon.Critical)
        End If

        Return lID

ErrorHandler:
        cConverter.ShowError(Err, "AddTaskToBoard")

    End Function

    ''' <summary>
    ''' Pushes the employee's later tasks forward so they start after the moved task described by
    ''' dFromTask, spilling over into following days when a day fills up. Rows are changed in a
    ''' DataSet and written back together. It returns the number of days from the start date to the
    ''' last day touched, counting both ends, or 0 when nothing moved or there was nothing to move.
    ''' </summary>
    Public Function ShiftTasksForward(ByVal dFromTask As Dictionary(Of String, String)) As Integer

        If dFromTask Is Nothing Then Return 0
        If dFromTask.Count = 0 Then Return 0

        Dim lBoardID As Long = cConverter.ToLng(dFromTask("ID"))
        Dim dStartDate As Date = cConverter.ToDate(dFromTask("DateEntry"), "yyyy-MM-dd")
        Dim dCurrentDate As Date = dStartDate
        Dim lEmployeeID As Long = cConverter.ToLng(dFromTask("EmployeeID"))
        Dim dPos As Decimal = cConverter.ToDec(dFromTask("Pos"))
        Dim dExpectedHours As Decimal = cConverter.ToDec(dFromTask("ExpectedHours"))

        ' The weekday name is formatted with en-AU so that Client.WorkHours receives the same day
        ' key whatever the machine's culture.
        Dim sDay As String = cConverter.ToDateStr(dCurrentDate, "ddd", "en-AU")
        Dim dHoursWorking As Decimal = Client.WorkHours(sDay)
        Dim dHoursAtPos As Decimal = cConverter.ToSgl(dPos * dHoursWorking, 3)
        ' dVacantHour is the hour of the day at which the moved task ends. For example, Pos 0.25
        ' on an 8-hour day with 4 expected hours gives 2 + 4 = 6.
        Dim dVacantHour As Decimal = cConverter.ToSgl(dHoursAtPos + dExpectedHours, 3)

        Dim da As New OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Dim sStartDate As String = Format(dCurrentDate, "yyyy-MM-dd")

        ' Lowering Pos by 0.01 also picks up tasks that start a hair before the moved one.
        dPos -= 0.01

        ' The candidates are this employee's visible tasks, other than the moved one, that start
        ' on the same day at or after its Pos, or on any later day. They are ordered by date and
        ' Pos so they are pushed in sequence.
        Dim sWhere As String = "EmployeeID=" & lEmployeeID &
                               " AND NOT ID=" & lBoardID &
                               " AND IsHidden=0" &
                               " AND ((DateEntry='" & sStartDate & "' AND Pos>=" & dPos & ") OR DateEntry>'" & sStartDate & "')"

        ' Passing da lets the adapter that filled the set be reused for the Update at the end.
        ds = DBM.OpenDataSet("SELECT * FROM Board WHERE " & sWhere & " ORDER BY DateEntry,Pos", "Board", da)

        If ds.Tables.Count = 0 Then Return 0

        dt = ds.Tables(0)

        If dt.Rows.Count = 0 Then Return 0

        Dim dHoursLeft As Decimal
        Dim dTmpVacantHour As Decimal

        ' dHoursLeft is the running hour at which the last placed task ends, counted on
        ' dExtendedDate's day.
        dHoursLeft = dVacantHour

        'Get the latest date (end) of all overlapping tasks with the one being moved
        Dim dExtendedDate As Date = dCurrentDate
        Dim bSkipFirstDay As Boolean = False
        Dim bSetNewHours As Boolean = False

        For Each dr In dt.Rows

            dCurrentDate = dr.Item("DateEntry")

            dPos = cConverter.ToSgl(dr.Item("Pos"), 3)
            dExpectedHours = cConverter.ToSgl(dr.Item("ExpectedHours"), -1)

            ' This branch handles a running end that reaches the end of the day, within 0.01
            ' hours.
            If dHoursLeft >= dHoursWorking - 0.01 Then

                ' dTmpVacantHour is how far the running end passes the end of the day.
                dTmpVacantHour = cConverter.ToSgl(dHoursLeft - dHoursWorking, 2)

                'Skip to date that overlaps task
                If dTmpVacantHour > 0.01 Then
                    ' Each following day's working hours are subtracted until the overflow is used
                    ' up, so dExtendedDate becomes the day on which it ends. A day that returns
                    ' zero working hours leaves the remainder unchanged and is passed over.
                    Do While dTmpVacantHour > 0
                        dExtendedDate = dExtendedDate.AddDays(1)
                        dTmpVacantHour -= GetWorkingHours(dExtendedDate, Nothing, False, False)
                    Loop
                Else
                    ' An end that falls exactly on the end of the day moves the next start to the
                    ' following work date, at hour 0.
                    GetWorkDates(dExtendedDate, 1, 1, Nothing, dExtendedDate, Nothing, False)
                    dHoursLeft = 0
                    dTmpVacantHour = 0
                End If

                sDay = cConverter.ToDateStr(dExtendedDate, "ddd", "en-AU")
                dHoursWorking = Client.WorkHours(sDay)

                ' The negative remainder plus that day's hours gives the end hour on the new day.
                ' For example, an overflow of 1 hour into an 8-hour day leaves -7, and -7 + 8 = 1.
                If dTmpVacantHour <> 0 Then

                    'Work the leftover hours into the new start date
                    dHoursLeft = dTmpVacantHour + dHoursWorking

                Else

                    dHoursLeft = 0

                End If

                ' A task dated before the day where the overflow ends is moved to that day and
                ' starts at the overflow hour. With the example above, it moves to Pos 1/8 =
                ' 0.125, and its end becomes the new running end.
                If dExtendedDate > dCurrentDate Then

                    'Do not allow the task to be moved off the current start date
                    dPos = cConverter.ToSgl(dHoursLeft / dHoursWorking, 3)
                    dHoursAtPos = cConverter.ToSgl(dPos * dHoursWorking, 3)
                    dHoursLeft = cConverter.ToSgl(dHoursAtPos + dExpectedHours, 3)

                    dr.Item("DateEntry") = Format(dExtendedDate, "yyyy-MM-dd")
                    dr.Item("Pos") = dPos

                    bSetNewHours = True

                    GoTo NextItem

                ElseIf dExtendedDate < dCurrentDate Then

                    ' A task dated after the overflow day has a free gap before it, so nothing
                    ' further needs to move.
                    Exit For

                Else

                    GoTo NextItem

                End If

            Else

                ' When the running end is still within the day, a task on an earlier date than
                ' dExtendedDate is moved to that date. bSkipFirstDay then forces it to start after
                ' the running end.
                If dCurrentDate < dExtendedDate Then

                    dCurrentDate = dExtendedDate
                    dr.Item("DateEntry") = Format(dExtendedDate, "yyyy-MM-dd")
                    bSkipFirstDay = True

                ElseIf dExtendedDate < dCurrentDate Then

                    ' A later-dated task leaves a gap, so shifting stops.
                    Exit For

                End If

            End If

NextItem:

            ' Tasks already placed by the overflow branch skip this step.
            If bSetNewHours = False Then

                sDay = cConverter.ToDateStr(dCurrentDate, "ddd", "en-AU")
                dHoursWorking = Client.WorkHours(sDay)

                If bSkipFirstDay = False Then

                    dHoursAtPos = cConverter.ToSgl(dPos * dHoursWorking, 3)
                    dVacantHour = dHoursAtPos + dExpectedHours

                Else

                    ' -1 makes any running end count as overlapping, so a task just moved onto
                    ' this date is always repositioned.
                    dHoursAtPos = -1
                    dVacantHour = -1

                End If

                ' A task that starts before the running end overlaps and is moved to start at the
                ' running end. For example, with a running end at hour 6 on an 8-hour day, a task
                ' at hour 4 moves to Pos 0.75 and the new running end becomes 6 plus its hours.
                If dHoursLeft > dHoursAtPos Then

                    dPos = cConverter.ToSgl(dHoursLeft / dHoursWorking, 3)
                    dHoursAtPos = dHoursLeft
                    dHoursLeft = dHoursAtPos + dExpectedHours
                    dExtendedDate = dCurrentDate

                    dr.Item("Pos") = dPos

                ElseIf dHoursLeft < dHoursAtPos Then

                    Exit For

                End If

            End If

            bSetNewHours = False
            bSkipFirstDay = False

        Next

        ' Only modified rows make HasChanges true, so an untouched set writes nothing and returns
        ' 0.
        If ds.HasChanges Then

            ' The command builder attaches to the adapter and supplies the update commands that
            ' da.Update needs. It must exist before the Update call.
            Dim cb As New OleDb.OleDbCommandBuilder(da)

            da.Update(dt)

            ' For example, changes reaching one day past the start date return 2.
            Return DateDiff(DateInterval.Day, dStartDate, dExtendedDate) + 1

        Else

            Return 0

        End If

    End Function

    ''' <summary>
    ''' Repacks the employee's other tasks on the moved task's day so they sit edge to edge against
    ''' it. By default the tasks after it are packed to its right. With bStackToLeft, the tasks
    ''' before it are packed backwards from its start. It returns 1 when any row changed and 0
    ''' otherwise.
    ''' </summary>
    Public Function StackTasks(ByVal dFromTask As Dictionary(Of String, String), Optional bStackToLeft As Boolean = False) As Integer

        If dFromTask Is Nothing Then Return 0
        If dFromTask.Count = 0 Then Return 0

        Dim lBoardID As Long = cConverter.ToLng(dFromTask("ID"))
        Dim dStartDate As Date = cConverter.ToDate(dFromTask("DateEntry"), "yyyy-MM-dd")
        Dim lEmployeeID As Long = cConverter.ToLng(dFromTask("EmployeeID"))
        Dim dPos As Decimal = cConverter.ToDec(dFromTask("Pos"))
        Dim dExpectedHours As Decimal = cConverter.ToDec(dFromTask("ExpectedHours"))

        Dim sStartDateName As String = cConverter.ToDateStr(dStartDate, "ddd", "en-AU")
        Dim dHoursWorking As Decimal = Client.WorkHours(sStartDateName)
        Dim dHoursAtPos As Decimal = cConverter.ToSgl(dPos * dHoursWorking, 3)
        Dim da As New OleDb.OleDbDataAdapter
        Dim sStartDate As String = Format(dStartDate, "yyyy-MM-dd")

        ' The 0.01 tolerance includes tasks that start at almost the same Pos.
        dPos -= 0.01

        Dim sWhere As String = "EmployeeID=" & lEmployeeID &
                               " AND NOT ID=" & lBoardID &
                               " AND IsHidden=0" &
                               " AND DateEntry='" & sStartDate & "' AND " & IIf(bStackToLeft, "Pos<=", "Pos>=") & dPos

        ' Left stacking walks the tasks from nearest to farthest by sorting Pos in descending
        ' order, so each one ends where the previous one started.
        Dim ds As DataSet = DBM.OpenDataSet("SELECT * FROM Board WHERE " & sWhere & " ORDER BY DateEntry," & IIf(bStackToLeft, "Pos DESC", "Pos ASC"), "Board", da)

        If ds.Tables.Count = 0 Then Return 0

        Dim dt As DataTable = ds.Tables(0)

        If dt.Rows.Count = 0 Then Return 0

        ' The packing starts from the moved task's start hour when going left and from its end
        ' hour when going right.
        Dim dCurrentHours As Decimal = dHoursAtPos
        Dim dPreviousHours As Decimal = dHoursAtPos + dExpectedHours

        For Each dr As DataRow In dt.Rows

            dPos = cConverter.ToSgl(dr.Item("Pos"), 3)
            dExpectedHours = cConverter.ToSgl(dr.Item("ExpectedHours"), -1)

            If bStackToLeft Then

                ' For example, with the moved task at hour 4 of an 8-hour day, a 1.5-hour task to
                ' its left starts at hour 2.5, which is Pos 2.5/8.
                dCurrentHours -= dExpectedHours
                dPos = cConverter.ToSgl(dCurrentHours / dHoursWorking, 3)

                dr.Item("Pos") = dPos

            Else

                ' For example, with the moved task from hour 4 to hour 6 of an 8-hour day, the
                ' next task starts at Pos 0.75, and the running end moves on by its hours.
                dPos = cConverter.ToSgl(dPreviousHours / dHoursWorking, 3)
                dPreviousHours += dExpectedHours
                dr.Item("Pos") = dPos

            End If

        Next

        If ds.HasChanges Then

            ' The command builder gives the adapter the commands that da.Update needs to write the
            ' changed Pos values.
            Dim cb As New OleDb.OleDbCommandBuilder(da)

            da.Update(dt)

            Return 1

        Else

            Return 0

        End If

    End Function

    ''' <summary>
    ''' Removes a task's board row, after a confirmation that names the subtask and its hours when
    ''' bShowConfirm is set, and then updates the job's event status. It returns False only when the
    ''' user declines.
    ''' </summary>
    Public Function DeleteTaskFromBoard(ByRef oTaskElement As TaskElement, Optional ByVal bShowConfirm As Boolean = True) As Boolean

        Dim sBoardID As String = oTaskElement.ID
        Dim sReturn As String = ""

        If bShowConfirm = True Then
            sReturn = Msg(Translate("Remove task") & " '" & DBM.GetFieldValue("Label", "SubTasks", "ID=" & oTaskElement.TaskID) & "' " & Translate("with") & " " & oTaskElement.Hours & " " & Translate("hours") & "?", Translate("Remove Task"), MsgIcon.Exclamation, Translate("Yes|No"))
        End If

        ' Without a confirmation, sReturn stays empty and the bShowConfirm test alone lets the
        ' delete go ahead.
        If sReturn = Translate("Yes") Or bShowConfirm = False Then

            If DBM.DeleteRSRow("Board", "ID=" & sBoardID, bShowConfirm) Then

                ' Time logs for the task are offered for deletion only in the confirmed path. A
                ' silent delete leaves them in place.
                If bShowConfirm = True Then DeleteTaskTimeLogs(sBoardID)
                UpdateJobEventStatus(oTaskElement.JobID, True, False)

            Else

                Msg(Translate("An error occurred while trying to delete the task") & "!", Translate("Delete Task Error"), MsgIcon.Critical)

            End If

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Deletes time logs for one board ID or a comma-separated list of IDs, which is placed
    ''' directly inside IN(...). It asks first unless bShowConfirm is False, and does nothing when
    ''' no logs exist.
    ''' </summary>
    Public Sub DeleteTaskTimeLogs(ByVal sBoardIDs As String, Optional ByVal bShowConfirm As Boolean = True)

        If DBM.RecordCount("TimeLogTasks", "BoardID IN(" & sBoardIDs & ")", True) > 0 Then
            If Not bShowConfirm OrElse Msg(Translate("Do you want to delete the associated Time Log entries as well") & "?", Translate("Delete Time Logs"), MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes") Then
                DBM.DeleteRSRow("TimeLogTasks", "BoardID IN(" & sBoardIDs & ")")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works out where a task of dHours hours ends when it starts at dPos on dStartingDate. The
    ''' ending date, the Pos on that date and the ending hour are returned through the ByRef
    ''' arguments.
    ''' </summary>
    Public Sub GetEndOfTask(ByVal dStartingDate As Date, ByVal dPos As Decimal, ByVal dHours As Decimal, ByRef dtEndingDate As Date, ByRef dEndingPos As Decimal, Optional ByRef dEndingHour As Decimal = Nothing)

        Dim sDay As String = cConverter.ToDateStr(dStartingDate, "ddd", "en-AU")
        Dim dHoursWorking As Decimal = Client.WorkHours(sDay)

        dtEndingDate = dStartingDate

        ' This converts Pos to an hour of the day. For example, 0.5 on an 8-hour day is hour 4.
        Dim dHoursAtPos As Decimal = cConverter.ToDec(dPos * dHoursWorking, 3)

        dEndingHour = dHoursAtPos + dHours
        dEndingPos = cConverter.ToDec(dEndingHour / dHoursWorking, 3)

        ' dHoursFromNextDay is the part of the task that runs past the end of its start day. For
        ' example, a 6-hour task from hour 4 on an 8-hour day leaves 2 hours.
        Dim dHoursFromNextDay As Decimal = cConverter.ToDec(dEndingHour - dHoursWorking, 3)

        If dHoursFromNextDay > 0 Then

            ' Each following day's working hours are subtracted until the overflow is used up.
            ' With 8-hour days, 2 hours become -6 after one day, which ends the loop.
            Do While dHoursFromNextDay > 0
                dtEndingDate = dtEndingDate.AddDays(1)
                dHoursFromNextDay -= GetWorkingHours(dtEndingDate, Nothing, True, False)
            Loop

            sDay = cConverter.ToDateStr(dtEndingDate, "ddd", "en-AU")
            dHoursWorking = Client.WorkHours(sDay)
            ' The negative remainder plus that day's hours is the ending hour. From -6 on an
            ' 8-hour day this is 2, which is Pos 0.25.
            dEndingHour = dHoursFromNextDay + dHoursWorking

            dEndingPos = cConverter.ToDec(dEndingHour / dHoursWorking, 3)

        Else

            ' A task that ends within 0.01 of the end of its day ends at the start of the next
            ' work date, so the ending hour and Pos are reset to 0.
            If dEndingPos + 0.01 > 1 Then

                GetWorkDates(dStartingDate, 1, 1, Nothing, dtEndingDate, Nothing, False)

                sDay = cConverter.ToDateStr(dtEndingDate, "ddd", "en-AU")
                dHoursWorking = Client.WorkHours(sDay)
                dEndingHour = Nothing
                dEndingPos = Nothing

            End If

        End If

    End Sub

    ''' <summary>
    ''' Splits a board row in two. The existing row keeps dPart1Hours of planned hours and a
    ''' matching share of charged and claimable hours, and a new row receives the rest. The new row
    ''' goes where the first part ends, or, with bAutoSplit, at the start of the selected element's
    ''' day. It returns the new row's ID, or 0 when nothing was split.
    ''' </summary>
    Public Function SplitTask(ByVal lID As Long, ByVal dPart1Hours As Decimal, Optional bAutoSplit As Boolean = False) As Long

        ' A first part of zero hours or less would leave nothing on the original row, so no split
        ' is made.
        If dPart1Hours <= 0 Then Return 0

        Dim dReturnData1 As New Dictionary(Of String, String)
        Dim lReturnID As Long = 0

        Dim dChargedHours As Decimal 'ActualHours
        Dim dExpectedHours As Decimal
        Dim dClaimableHours As Decimal
        Dim dCompletedHours As Decimal
        Dim dClaimedHours As Decimal
        Dim dEntitledHours As Decimal

        Dim rDataTable As DataTable
        Dim dReturnData2 As Dictionary(Of String, String)
        Dim dChargeRatio, dChargedHours1, dExpectedHours1, dClaimableHours1 As Decimal

        rDataTable = DBM.OpenTable("*", "Board", "ID=" & lID)
        dReturnData1 = DictionaryFromRSRow(rDataTable, 0, Nothing)

        dChargedHours = cConverter.ToDec(dReturnData1("ChargedHours"))
        dExpectedHours = cConverter.ToDec(dReturnData1("ExpectedHours"))
        dClaimableHours = cConverter.ToDec(dReturnData1("ClaimableHours"))
        dCompletedHours = cConverter.ToDec(dReturnData1("CompletedHours"))
        dClaimedHours = cConverter.ToDec(dReturnData1("ClaimedHours"))
        dEntitledHours = cConverter.ToDec(dReturnData1("EntitledHours"))

        ' Charged, expected and claimable hours all shrink by the same ratio. For example, 4 hours
        ' out of 10 expected gives 0.4, so 10 charged becomes 4 and 8 claimable becomes 3.2.
        dChargeRatio = cConverter.ToDec(dPart1Hours / dExpectedHours)

        dReturnData2 = New Dictionary(Of String, String)
        dChargedHours1 = cConverter.ToDec(dChargedHours * dChargeRatio, 2)
        dExpectedHours1 = cConverter.ToDec(dExpectedHours * dChargeRatio, 2)
        dClaimableHours1 = cConverter.ToDec(dClaimableHours * dChargeRatio, 2)

        ' When the first part takes all the expected hours, nothing is left for a second row, and
        ' the function returns 0 without writing.
        If dExpectedHours = dExpectedHours1 Then Exit Function

        Dim dCompletedHours2 As Decimal
        Dim dClaimedHours2 As Decimal
        Dim dEntitledHours2 As Decimal

        ' Completed hours above the first part's expected hours are capped at that amount, and
        ' claimed and entitled hours are capped at its charged and claimable shares. For example,
        ' 6 completed on a 4-hour first part leaves 4 there and carries 2 to the new row.
        If dCompletedHours > dExpectedHours1 Then
            dCompletedHours2 = dExpectedHours1
            dClaimedHours2 = cConverter.ToDec(Math.Min(dClaimedHours, dChargedHours1), 2)
            dEntitledHours2 = cConverter.ToDec(Math.Min(dEntitledHours, dClaimableHours1), 2)
        Else
            dCompletedHours2 = cConverter.ToDec(dCompletedHours, 2)
            dClaimedHours2 = cConverter.ToDec(dClaimedHours, 2)
            dEntitledHours2 = cConverter.ToDec(dEntitledHours, 2)
        End If

        dReturnData2("ChargedHours") = dChargedHours1
        dReturnData2("ExpectedHours") = dExpectedHours1
        dReturnData2("ClaimableHours") = dClaimableHours1
        dReturnData2("CompletedHours") = dCompletedHours2
        dReturnData2("ClaimedHours") = dClaimedHours2
        dReturnData2("EntitledHours") = dEntitledHours2
        ' The first part is written before the new row is built. A failed update returns 0 and no
        ' second row is created.
        lReturnID = DBM.UpdateRSRow("ID=" & lID, "Board", dReturnData2, False, True)
        If lReturnID > 0 Then

            Dim dReturnData3 As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Dim dtDateEntry As Date = cConverter.ToDate(dReturnData1("DateEntry"), "yyyy-MM-dd")
            Dim dtNewDate As Date
            Dim dNewPos As Decimal

            ' An automatic split places the remainder at Pos 0 of the selected element's day,
            ' instead of immediately after the first part.
            If bAutoSplit = True Then
                dtNewDate = PB.SelectedTaskElement.DayDate
                dNewPos = 0
            Else
                GetEndOfTask(dtDateEntry, cConverter.ToDbl(dReturnData1("Pos"), -1), dExpectedHours1, dtNewDate, dNewPos)
            End If

            ' dReturnData3 refers to the same dictionary as dReturnData1. The original row's
            ' columns, minus ID, become the template for the new row.
            dReturnData3 = dReturnData1
            dReturnData3.Remove("ID")

            ' When flags are kept, their date-times are reformatted from the raw row into a stored
            ' form. Otherwise the new row is created without flags.
            If PB.Settings.RetainFlagsOnSplitTasks Then
                dReturnData3("Flag1DateTime") = cConverter.ToDateStr(rDataTable.Rows(0).Item("Flag1DateTime"), "yyyy-MM-dd HH:mm:ss")
                dReturnData3("Flag2DateTime") = cConverter.ToDateStr(rDataTable.Rows(0).Item("Flag2DateTime"), "yyyy-MM-dd HH:mm:ss")
            Else
                dReturnData3.Remove("Flag1ID")
                dReturnData3.Remove("Flag1DateTime")
                dReturnData3.Remove("Flag2ID")
                dReturnData3.Remove("Flag2DateTime")
            End If

            dReturnData3("DateEntry") = Format(dtNewDate, "yyyy-MM-dd")
            dReturnData3("Pos") = dNewPos
            ' The new piece starts with no recording state. Its time logs remain tied to the
            ' original board ID.
            dReturnData3("IsRecording") = 0
            dReturnData3("IsRecorded") = 0

            'FROM dReturnData1
            dReturnData3("ChargedHours") = cConverter.ToDec(dChargedHours - dChargedHours1, 2)
            ' Each of these columns takes the original value minus what the first part kept, so
            ' the two rows together still hold the original totals.
            dReturnData3("ExpectedHours") = cConverter.ToDec(dExpectedHours - dExpectedHours1, 2)
            dReturnData3("ClaimableHours") = cConverter.ToDec(dClaimableHours - dClaimableHours1, 2)
            dReturnData3("CompletedHours") = cConverter.ToDec(dCompletedHours - dCompletedHours2, 2)
            dReturnData3("ClaimedHours") = cConverter.ToDec(dClaimedHours - dClaimedHours2, 2)
            dReturnData3("EntitledHours") = cConverter.ToDec(dEntitledHours - dEntitledHours2, 2)

            ' An empty completion date is stored as NULL.
            dReturnData3("DateCompleted") = cConverter.ToDateStr(dReturnData3("DateCompleted"), "yyyy-MM-dd", "", "NULL")

            lReturnID = 0

            ' An ID of 0 matches no existing row, as in the other new-row writes in this class.
            lReturnID = DBM.UpdateRSRow("ID=0", "Board", dReturnData3, False, True)

        End If

        Return lReturnID

    End Function

    ''' <summary>
    ''' Clocks an employee's attendance on or off. It opens a TimeLogAttendance record when none is
    ''' open and closes the open one otherwise, updating the row's bold title to match. It returns
    ''' the record's ID, or 0 when nothing was written.
    ''' </summary>
    Public Function TimeLogAttendance(ByVal lEmployeeID As Long, Optional ByRef oRow As Row = Nothing, Optional ByVal sAction As String = "START") As Long

        If lEmployeeID <= 0 Then
            Msg(Translate("No employee ID was given to start/stop attendance recording") & "!", Translate("Time Log Error"), MsgIcon.Critical)
            Return 0
        End If

        ' Open records are the ones without an end time. When several exist, Rows(0) is the one
        ' that gets closed.
        Dim rDataTable As DataTable = DBM.OpenTable("*", "TimeLogAttendance", "EmployeeID=" & lEmployeeID & " AND DateTimeEnd IS NULL")
        Dim sReturn As String = Translate("Yes")

        ' The current time is reduced to minute precision before it is stored and used in the
        ' duration calculations.
        Dim dtDateNow As Date = cConverter.ToDate(Now(), "yyyy-MM-dd HH:mm")
        Dim dDataReturn As New Dictionary(Of String, String)
        Dim lReturnID As Long = 0

        ' STOP with no open record only reports an error. Any other action clocks on.
        If rDataTable.Rows.Count < 1 Then
            If sAction = "STOP" Then
                Msg(Translate("Could not find the time log starting record") & "!", Translate("Time Log Error"), MsgIcon.Critical)
                If oRow Is Nothing = False Then oRow.TitleBold = False
            Else
                dDataReturn("EmployeeID") = lEmployeeID
                dDataReturn("DateStart") = cConverter.ToDateStr(dtDateNow, "yyyy-MM-dd")
                dDataReturn("DateTimeStart") = cConverter.ToDateStr(dtDateNow, "yyyy-MM-dd HH:mm:ss")
                ' The rounded start is stored next to the actual start, and the rounded hours at
                ' clock-off are measured from it.
                dDataReturn("RoundedDateTimeStart") = cConverter.ToDateStr(RoundAttendance(lEmployeeID, dtDateNow, ClockDirection.ClockIn, 0), "yyyy-MM-dd HH:mm:ss")
                lReturnID = DBM.UpdateRSRow("ID=0", "TimeLogAttendance", dDataReturn, False, True)
                If lReturnID > 0 Then
                    My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                    If oRow Is Nothing = False Then oRow.TitleBold = True
                Else
                    Msg(Translate("A problem occurred while trying to clock-on the attendance") & "!", Translate("Clock-On Error"), MsgIcon.Critical)
                End If
            End If
        Else

            Dim dtDateTimeStart As Date = cConverter.ToDate(rDataTable.Rows(0).Item("DateTimeStart"))
            Dim dtRoundedDateTimeStart As Date = cConverter.ToDate(rDataTable.Rows(0).Item("RoundedDateTimeStart"))
            Dim lID As Long = cConverter.ToLng(rDataTable.Rows(0).Item("ID"))

            Dim ts As TimeSpan
            Dim dHours As Decimal
            Dim dMinutes As Decimal
            Dim dSeconds As Decimal

            ' With several open records, no prompt is shown and the first one is closed straight
            ' away.
            If rDataTable.Rows.Count > 1 Then

                Msg(Translate("Multiple starting records were returned for this attendance! The oldest attendance record will be clocked-off."), Translate("Multiple Records Found"), MsgIcon.Exclamation)

            Else
                ' START on an employee who is already clocked on offers to clock off instead. "No"
                ' leaves the record open and returns 0.
                If sAction = "START" Then
                    sReturn = Msg(Translate("This employee is already clocked-on! Would you like to clock-off") & "?",, MsgIcon.Question, Translate("Yes|No"))
                Else
                    ' Attendance cannot be stopped while any task clock is running for the
                    ' employee. The function exits and returns 0.
                    If DBM.RecordCount("TimeLogTasks", "EmployeeID=" & lEmployeeID & " AND DateTimeEnd IS NULL", True) > 0 Then
                        Msg(Translate("A task is clocked-on! Clock-off the task and try again."),, MsgIcon.Exclamation)
                        Exit Function
                    End If
                End If
            End If

            ts = dtDateNow - dtDateTimeStart
            dHours = cConverter.ToDec(ts.TotalHours, 2)
            dMinutes = cConverter.ToDec(ts.TotalMinutes, 1)
            dSeconds = cConverter.ToDec(ts.TotalSeconds, 0)

            If sReturn = Translate("Yes") Then
                ' A record shorter than TimeLogMinTime seconds is deleted instead of closed, and
                ' its ID is still returned.
                If dSeconds < TimeLogMinTime Then
                    DBM.ExecuteNonQuery("DELETE FROM TimeLogAttendance WHERE ID=" & lID)
                    lReturnID = lID
                    Msg(Translate("You clocked-off within") & " " & TimeLogMinTime & " " & Translate("seconds from clocking-on so the time log entry was deleted") & "!" & vbCrLf & vbCrLf & Translate("You can change this setting in the Planning Board Settings dialog"), Translate("Time Log Auto Deletion"), MsgIcon.Exclamation)
                    If oRow Is Nothing = False Then oRow.TitleBold = False
                Else

                    Dim dtRoundedDateTimeEnd As Date = RoundAttendance(lEmployeeID, dtDateNow, ClockDirection.ClockOut, 0)
                    Dim tsRound As TimeSpan = dtRoundedDateTimeEnd - dtRoundedDateTimeStart
                    ' When rounding puts the end before the rounded start, the rounded duration is
                    ' stored as zero instead of a negative value.
                    If tsRound.Ticks < 0 Then tsRound = TimeSpan.FromTicks(0)

                    dDataReturn("DateEnd") = cConverter.ToDateStr(dtDateNow, "yyyy-MM-dd")
                    dDataReturn("DateTimeEnd") = cConverter.ToDateStr(dtDateNow, "yyyy-MM-dd HH:mm:ss")
                    dDataReturn("Hours") = dHours
                    dDataReturn("Minutes") = dMinutes
                    dDataReturn("RoundedDateTimeEnd") = cConverter.ToDateStr(dtRoundedDateTimeEnd, "yyyy-MM-dd HH:mm:ss")
                    dDataReturn("RoundedHours") = cConverter.ToDec(tsRound.TotalHours, 2)
                    dDataReturn("RoundedMinutes") = cConverter.ToDec(tsRound.TotalMinutes, 2)
                    lReturnID = DBM.UpdateRSRow("ID=" & lID, "TimeLogAttendance", dDataReturn, False, True)
                    If lReturnID > 0 Then
                        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                        If oRow Is Nothing = False Then oRow.TitleBold = False
                    Else
                        Msg(Translate("A problem occurred while trying to update the time log ID") & " " & lID, Translate("Clock-Off Error"), MsgIcon.Critical)
                    End If
                End If
            End If

        End If

        Return lReturnID

    End Function

    ''' <summary>
    ''' Starts or stops the time clock on a board task. Starting adds an open TimeLogTasks record
    ''' after the checks for attendance, a running non-chargeable clock and a running chargeable
    ''' clock. Stopping closes the open record or deletes it if it is too short. In every case the
    ''' selected element's recording flags are refreshed at the end.
    ''' </summary>
    Public Function TimeLogTask(ByRef oTaskElement As TaskElement, ByVal sAction As String) As Long

        Dim rDataTable As DataTable
        Dim dDataReturn As New Dictionary(Of String, String)
        Dim sReturn As String = Translate("Yes")
        Dim lReturnID As Long = Nothing

        With oTaskElement

            ' The open records are sorted by ID, so Rows(0) is the lowest ID among them.
            rDataTable = DBM.OpenTable("*", "TimeLogTasks", "BoardID=" & .ID & " AND DateTimeEnd IS NULL", "ID")

            If rDataTable.Rows.Count < 1 Then
                If sAction = "STOP" Then
                    Msg(Translate("This task has already been clocked off!"),, MsgIcon.Information)
                Else

                    ' When the setting requires attendance, employees whose IsDock flag is set are
                    ' exempt. Everyone else needs an open attendance record before a task clock
                    ' can start.
                    If PB.Settings.AttendanceRequiredToRecord Then
                        If cConverter.ToBool(DBM.GetFieldValue("IsDock", "Employees", "ID=" & .ParentID)) = False Then
                            If DBM.OpenTable("ID", "TimeLogAttendance", "EmployeeID=" & .ParentID & " AND DateTimeEnd IS NULL").Rows.Count < 1 Then
                                Msg(Translate("You must first clock-on your attendance") & "!",, MsgIcon.Exclamation)
                                ' Refusals jump past the job event update but still refresh the
                                ' task status.
                                GoTo UpdateTaskStatus
                            End If
                        End If
                    End If

                    'Can only clock on if the employee is currently not recording a non-chargeable task
                    If DBM.RecordCount("TimeLogTasks", "EmployeeID=" & .ParentID & " AND DateTimeEnd IS NULL AND BoardID IS NULL", True) > 0 Then
                        Msg(Translate("A non-chargeable task is currently clocked-on") & "!" & vbCrLf & Translate("Please clock-off this task and try again."), Translate("Already Clocked-On"), MsgIcon.Exclamation)
                        GoTo UpdateTaskStatus
                    End If

                    'Can only clock on if the employee is currently not recording a task
                    If DBM.RecordCount("TimeLogTasks", "EmployeeID=" & .ParentID & " AND DateTimeEnd IS NULL AND BoardID>0 AND BoardID<>" & .ID, True) > 0 Then
                        sReturn = Msg(Translate("A chargeable task is currently clocked-on") & "!" & vbCrLf & Translate("Are you sure you want to clock-on this task as well?"), Translate("Already Clocked-On"), MsgIcon.Exclamation, Translate("Yes|No"))
                        If sReturn = Translate("No") Then
                            GoTo UpdateTaskStatus
                        End If
                    End If

                    Dim dtDateNow As Date = Now()

                    dDataReturn("JobID") = .JobID
                    dDataReturn("EmployeeID") = .ParentID
                    dDataReturn("BoardID") = .ID
                    ' The parent TaskID is looked up from the subtask, because the element carries
                    ' only the subtask ID.
                    dDataReturn("TaskID") = DBM.GetFieldValue("TaskID", "SubTasks", "ID=" & .TaskID)
                    dDataReturn("SubTaskID") = .TaskID
                    dDataReturn("DateStart") = Format(dtDateNow, "yyyy-MM-dd")
                    dDataReturn("DateTimeStart") = Format(dtDateNow, "yyyy-MM-dd HH:mm:ss")
                    dDataReturn("Description") = "Job " & DBM.GetFieldValue("JobNum", "Jobs", "ID=" & .JobID)
                    lReturnID = DBM.UpdateRSRow("ID=0", "TimeLogTasks", dDataReturn, False, True)
                    If lReturnID > 0 Then
                        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                    Else
                        Msg(Translate("A problem occurred while trying to clock-on the task") & "!", Translate("Clock-On Error"), MsgIcon.Critical)
                    End If
                End If
            Else

                ' The duration runs from the stored start to now, and its seconds decide whether
                ' the record is closed or deleted.
                Dim dtDateTimeStart As Date = rDataTable.Rows(0).Item("DateTimeStart")
                Dim dtDateTimeEnd As Date = Now()
                Dim ts As TimeSpan = dtDateTimeEnd - dtDateTimeStart
                Dim dHours As Decimal = cConverter.ToDec(ts.TotalHours, 2)
                Dim dMinutes As Decimal = cConverter.ToDec(ts.TotalMinutes, 1)
                Dim dSeconds As Decimal = cConverter.ToDec(ts.TotalSeconds, 0)
                Dim lID As Long = rDataTable.Rows(0).Item("ID")

                If rDataTable.Rows.Count > 1 Then

                    Msg(Translate("Multiple starting records were returned for this task! The oldest record will be clocked-off."), Translate("Multiple Records Found"), MsgIcon.Exclamation)

                Else
                    If sAction = "START" Then
                        sReturn = Msg(Translate("This task was already clocked-on!"),, MsgIcon.Information)
                    End If
                End If

                If sReturn = Translate("Yes") Then
                    ' A clock stopped within TimeLogMinTime seconds is deleted, so quick on/off
                    ' clicks leave no log.
                    If dSeconds < TimeLogMinTime Then
                        DBM.ExecuteNonQuery("DELETE FROM TimeLogTasks WHERE ID=" & lID)
                        lReturnID = lID
                        Msg(Translate("You clocked-off within") & " " & TimeLogMinTime & " " & Translate("seconds from clocking-on so the time log entry was deleted") & "!" & vbCrLf & vbCrLf & Translate("You can change this setting in the Planning Board Settings dialog"), Translate("Time Log Auto Deletion"), MsgIcon.Exclamation)
                    Else
                        dDataReturn("DateEnd") = Format(dtDateTimeEnd, "yyyy-MM-dd")
                        dDataReturn("DateTimeEnd") = Format(dtDateTimeEnd, "yyyy-MM-dd HH:mm:ss")
                        dDataReturn("Hours") = dHours
                        dDataReturn("Minutes") = dMinutes
                        lReturnID = DBM.UpdateRSRow("ID=" & lID, "TimeLogTasks", dDataReturn, False, True)
                        If lReturnID > 0 Then
                            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                        Else
                            Msg(Translate("A problem occurred while trying to update the time log ID") & " " & lID, Translate("Clock-Off Error"), MsgIcon.Critical)
                        End If
                    End If
                End If

            End If

            ' The job event status is updated for the job of the selected element,
            ' PB.SelectedTaskElement.
            UpdateJobEventStatus(PB.SelectedTaskElement.JobID, True, False)

        End With

' Also reached through GoTo from the refusals above. It recalculates IsRecording and IsRecorded
' for the selected element.
UpdateTaskStatus:
        UpdateTaskElementStatus(PB.SelectedTaskElement.ID, PB.SelectedTaskElement)

        Return lReturnID

    End Function

    ''' <summary>
    ''' Starts or stops an employee's non-chargeable task clock, a TimeLogTasks record with a null
    ''' BoardID. The same employee may not have any other clock running when a new one starts. It
    ''' returns the record's ID, or 0 when nothing was written.
    ''' </summary>
    Public Function TimeLogNCTask(ByVal lEmployeeID As Long, ByVal lTaskID As Long, Optional ByVal sAction As String = "START") As Long

        If lEmployeeID <= 0 Then
            Msg(Translate("No employee ID was given to start/stop task recording") & "!", Translate("Time Log Error"), MsgIcon.Critical)
            Return 0
        End If

        ' Only open records without a board are considered, so chargeable clocks are neither
        ' stopped nor counted here.
        Dim rDataTable As DataTable = DBM.OpenTable("*", "TimeLogTasks", "EmployeeID=" & lEmployeeID & " AND DateTimeEnd IS NULL AND BoardID IS NULL", "ID")
        Dim dDataReturn As New Dictionary(Of String, String)
        Dim lReturnID As Long = 0
        Dim sReturn As String = Translate("Yes")

        If rDataTable.Rows.Count < 1 Then
            If sAction = "STOP" Then
                Msg(Translate("Could not find the time log starting record") & "!", Translate("Time Log Error"), MsgIcon.Critical)
            Else
                'Can only clock on if the employee is currently not recording a task
                If DBM.RecordCount("TimeLogTasks", "EmployeeID=" & lEmployeeID & " AND DateTimeEnd IS NULL AND BoardID>0", True) > 0 Then
                    Msg(Translate("A chargeable task is currently clocked-on") & "!" & vbCrLf & Translate("Please clock-off this task and try again."), Translate("Already Clocked-On"), MsgIcon.Exclamation)
                    Exit Function
                End If

                'Can only clock on if the employee is currently not recording a non-chargeable task
                If DBM.RecordCount("TimeLogTasks", "EmployeeID=" & lEmployeeID & " AND DateTimeEnd IS NULL AND BoardID IS NULL", True) > 0 Then
                    Msg(Translate("Another non-chargeable task is currently clocked-on") & "!" & vbCrLf & Translate("Please clock-off this task and try again."), Translate("Already Clocked-On"), MsgIcon.Exclamation)
                    Exit Function
                End If

                ' sReturn is still the translated "Yes" set above, so this block always runs when
                ' it is reached.
                If sReturn = Translate("Yes") Then

                    dDataReturn("EmployeeID") = lEmployeeID
                    dDataReturn("TaskID") = lTaskID
                    ' The string "NULL" is passed for the columns a non-chargeable log leaves
                    ' empty, as SetFlagTask does when it clears a flag.
                    dDataReturn("SubTaskID") = "NULL"
                    dDataReturn("JobID") = "NULL"
                    dDataReturn("BoardID") = "NULL"
                    dDataReturn("DateStart") = Format(Now(), "yyyy-MM-dd")
                    dDataReturn("DateTimeStart") = Format(Now(), "yyyy-MM-dd HH:mm:ss")

                    lReturnID = DBM.UpdateRSRow("ID=0", "TimeLogTasks", dDataReturn, False, True)
                    If lReturnID > 0 Then
                        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                    Else
                        Msg(Translate("A problem occurred while trying to clock-on the task") & "!", Translate("Clock-On Error"), MsgIcon.Critical)
                    End If
                End If
            End If
        Else

            Dim dtDateTimeStart As Date = rDataTable.Rows(0).Item("DateTimeStart")
            Dim dtDateTimeEnd As Date = Now()
            Dim ts As TimeSpan = dtDateTimeEnd - dtDateTimeStart
            Dim dHours As Decimal = cConverter.ToDec(ts.TotalHours, 2)
            Dim dMinutes As Decimal = cConverter.ToDec(ts.TotalMinutes, 1)
            Dim dSeconds As Decimal = cConverter.ToDec(ts.TotalSeconds, 0)
            Dim lID As Long = rDataTable.Rows(0).Item("ID")

            If rDataTable.Rows.Count > 1 Then

                Msg(Translate("Multiple starting records were returned for this task! The oldest record will be clocked-off."), Translate("Multiple Records Found"), MsgIcon.Exclamation)

            Else
                If sAction = "START" Then
                    ' START while a non-chargeable clock is running offers to stop it. "No" leaves
                    ' it running and returns 0.
                    sReturn = Msg(Translate("A task is already clocked-on! Would you like to clock-off this task?"),, MsgIcon.Question, Translate("Yes|No"))
                End If
            End If

            If sReturn = Translate("Yes") Then
                ' Logs shorter than TimeLogMinTime seconds are deleted instead of closed.
                If dSeconds < TimeLogMinTime Then
                    DBM.ExecuteNonQuery("DELETE FROM TimeLogTasks WHERE ID=" & lID)
                    lReturnID = lID
                    Msg(Translate("You clocked-off within") & " " & TimeLogMinTime & " " & Translate("seconds from clocking-on so the time log entry was deleted") & "!" & vbCrLf & vbCrLf & Translate("You can change this setting in the Planning Board Settings dialog"), Translate("Time Log Auto Deletion"), MsgIcon.Exclamation)
                Else
                    dDataReturn("DateEnd") = Format(dtDateTimeEnd, "yyyy-MM-dd")
                    dDataReturn("DateTimeEnd") = Format(dtDateTimeEnd, "yyyy-MM-dd HH:mm:ss")
                    dDataReturn("Hours") = dHours
                    dDataReturn("Minutes") = dMinutes
                    lReturnID = DBM.UpdateRSRow("ID=" & lID, "TimeLogTasks", dDataReturn, False, True)
                    If lReturnID > 0 Then
                        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                    Else
                        Msg(Translate("A problem occurred while trying to update the time log ID") & " " & lID, Translate("Clock-Off Error"), MsgIcon.Critical)
                    End If
                End If
            End If

        End If

        Return lReturnID

    End Function

    ''' <summary>
    ''' Sets or clears the flag in slot bPosition (1 or 2) on a row of sTable, stamping the time
    ''' when a flag is set. sTable lets other tables with the same Flag columns use this method. It
    ''' returns the updated ID and shows an error when nothing was written.
    ''' </summary>
    Public Function SetFlagTask(ByVal lBoardID As Long, ByVal lFlagID As Long, ByVal bPosition As Byte, Optional ByVal sTable As String = "Board") As Long

        Dim dReturnData As New Dictionary(Of String, String)
        Dim lReturnID As Long

        ' With no row ID, nothing is written, lReturnID stays 0 and the error message is shown.
        If lBoardID > 0 Then
            ' A flag ID of zero or below clears both the slot's ID and its date-time.
            If lFlagID > 0 Then
                dReturnData("Flag" & bPosition & "ID") = lFlagID
                dReturnData("Flag" & bPosition & "DateTime") = Format(Now(), "yyyy-MM-dd HH:mm:ss")
            Else
                dReturnData("Flag" & bPosition & "ID") = "NULL"
                dReturnData("Flag" & bPosition & "DateTime") = "NULL"
            End If

            lReturnID = DBM.UpdateRSRow("ID=" & lBoardID, sTable, dReturnData, False, True)

        End If

        If lReturnID > 0 Then
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        Else
            Msg(Translate("A problem occurred while trying to flag the task") & "!", Translate("Flag Error"), MsgIcon.Critical)
        End If

        Return lReturnID

    End Function

    ''' <summary>
    ''' Turns a board Pos into a clock time by adding Pos times the day's working hours to that
    ''' weekday's start time. For example, a start of 08:00 with 8 hours at Pos 0.5 gives 12:00.
    ''' Only the time part of the result is meaningful.
    ''' </summary>
    Public Function GetTimeFromPos(ByVal dtDateEntry As Date, ByVal dPos As Decimal) As Date

        ' Resume Next means a failed step leaves its value at the default. If WorkFrom cannot be
        ' parsed, for example, the hours are added to the zero Date.
        On Error Resume Next

        Dim dHours As Double = GetWorkingHours(dtDateEntry, Nothing, True, False)
        Dim sDay As String = cConverter.ToDateStr(dtDateEntry, "ddd", "en-AU")
        Dim dHoursAtPos As Decimal = cConverter.ToDec(dHours * dPos, 2)
        ' The weekday start is read as a bare HH:mm string.
        Dim dDate As Date = cConverter.ToDate(Client.WorkFrom(sDay), "HH:mm")

        dDate = dDate.AddHours(dHoursAtPos)

        Return dDate

    End Function

End Class
