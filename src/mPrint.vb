' Builds report datasets and passes them to a print preview form. Each public Print method fetches
' rows through the shared ReportData object. If the result is empty, or required employee IDs are
' blank, it shows a translated notice and stops. Otherwise it adds a one-row header table from
' MainReportHeaderData and calls OpenReport with a ReportTypes value. OpenReport creates a new
' fPrintPreview and loads the dataset into it. It then shows the form, or, when the shared
' QuickPrint flag is set, closes it right after loading and clears the flag. Runtime errors in the
' Print methods jump to an Err_ label that calls ShowError with a name string.
Imports XsysConverter

Module mPrint

    Public oDtemp As New DataTable
    ''' <summary>
    ''' When True, the next OpenReport call passes the flag to LoadReport and closes the preview
    ''' without showing it. The flag applies to one report only, so callers must set it again before
    ''' each quick print.
    ''' </summary>
    Public QuickPrint As Boolean
    ''' <summary>
    ''' Holds only the most recent preview form, because OpenReport replaces it on every call.
    ''' </summary>
    Private WithEvents FormPreview As fPrintPreview
    ''' <summary>
    ''' The single query object every Print method uses to fetch its report rows.
    ''' </summary>
    Public ReportData As New cReports


    ''' <summary>
    ''' The implicit values 0 to 15 are what OpenReport passes to LoadReport as the report number.
    ''' PrintVehicleInOut also relies on the first two members being 0 and 1, so reordering them
    ''' changes both layouts and titles.
    ''' </summary>
    Enum ReportTypes
        VehicleInOutHours
        VehicleInOutDollars
        JobsByDebtor
        JobStatus
        JobProfits
        PaySlip
        PayPercentage
        ProfitByDebtor
        DailyAttendance
        CostEfficiency
        RecordedEfficiency
        StaffPerformance
        TimeLogAttendance
        TimeLogAttendance_Employee
        TimeLogTasks
        TimeLogTasks_Employee
    End Enum

    ''' <summary>
    ''' Creates a new preview form for every report and loads the dataset, report number, QuickPrint
    ''' flag and grouping column into it.
    ''' </summary>
    Private Sub OpenReport(oDs As DataSet, iReportNo As Integer, Optional sGroupBy As String = "")
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Clearing the variable does not close an earlier preview that was shown; it stays
            ' open as its own window.
            If FormPreview IsNot Nothing Then FormPreview = Nothing
            FormPreview = New fPrintPreview
            FormPreview.StartPosition = FormStartPosition.CenterScreen
            FormPreview.WindowState = FormWindowState.Maximized
            FormPreview.LoadReport(oDs, iReportNo, QuickPrint, sGroupBy)
            If QuickPrint = True Then
                ' The flag is cleared only after a load that did not throw. If LoadReport fails,
                ' control goes to the Catch block and QuickPrint stays True for the next report.
                QuickPrint = False
                FormPreview.Close()
                FormPreview.Dispose()
            Else
                ' The cursor is restored before Show, so the visible preview does not open under
                ' the wait cursor.
                Cursor.Current = Cursors.Default
                FormPreview.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OpenReport", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Restores the cursor for the quick-print and error paths, which never reach the Else
        ' branch.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns a copy of the typed dataset's HeaderData schema with exactly one row: client line,
    ''' date range, heading and two free text fields. If filling the row throws, the table is
    ''' returned without that row.
    ''' </summary>
    Private Function MainReportHeaderData(Optional dtFrom As Date = Nothing, Optional dtTo As Date = Nothing, Optional sHeading As String = "", Optional sData1 As String = "", Optional sData2 As String = "") As DataTable
        Dim oDt As New DataTable
        Try
            Dim oDs As New dsReportData
            oDt = oDs.Tables("HeaderData").Clone()
            Dim oRow As DataRow = oDt.NewRow()
            ' An omitted Date argument is Nothing, which equals Date.MinValue, so it becomes the
            ' current date. For example, PrintJobStatus passes no dates and its header shows today
            ' for both start and end.
            If dtFrom = Nothing Then dtFrom = Now()
            If dtTo = Nothing Then dtTo = Now()
            oRow.Item("ClientName") = Client.Name & "  -  " & Client.Country
            oRow.Item("StartDate") = dtFrom.ToShortDateString
            oRow.Item("EndDate") = dtTo.ToShortDateString
            oRow.Item("ReportHeading") = sHeading
            oRow.Item("Data1") = sData1
            oRow.Item("Data2") = sData2
            oDt.Rows.Add(oRow)
            oDt.AcceptChanges()
            Return oDt
        Catch ex As Exception
            Return oDt
        Finally
            ' The Return value was already taken before Finally runs, so clearing the local does
            ' not affect what the caller receives.
            oDt = Nothing
        End Try
    End Function

#Region "Reports"


    ''' <summary>
    ''' bType selects the data set and title (0, 1 or 2), and bShowLabourHours selects the hours or
    ''' dollars layout. The sWhere filter is passed straight to the query.
    ''' </summary>
    Public Sub PrintVehicleInOut(bType As Byte, dtFrom As DateTime, dtTo As DateTime, bShowLabourHours As Boolean, Optional sWhere As String = "")
        Dim oDs As New DataSet
        Dim oDt As New DataTable("HeaderData")
        Dim oDtvehicleArrival As New DataTable("VehicleArrival")
        On Error GoTo Err_
        oDtvehicleArrival = ReportData.GetVehicleInOut(dtFrom, dtTo, bType, sWhere, False)
        If oDtvehicleArrival.Rows.Count > 0 Then
            Dim oReportTitles As Dictionary(Of String, String) = New Dictionary(Of String, String)
            ' The enum values 0 and 1 are stored as string keys "0" and "1", beside the literal
            ' key 2. A lookup by bType therefore finds "In", "Out" or "Target". Any other bType
            ' throws and jumps to Err_.
            oReportTitles.Add(ReportTypes.VehicleInOutHours, "In")
            oReportTitles.Add(ReportTypes.VehicleInOutDollars, "Out")
            oReportTitles.Add(2, "Target")
            ' Example: bType = 2 gives the heading "Vehicle Departure (Target)" with Data1
            ' "Target". bType = 0 gives "Vehicle Arrival" with "In".
            oDt = MainReportHeaderData(dtFrom, dtTo, IIf(bType = 0, "Vehicle Arrival", "Vehicle Departure") & IIf(bType = 2, " (Target)", ""), oReportTitles(bType))
            oDs.Tables.Add(oDt)
            oDs.Tables.Add(oDtvehicleArrival)
            OpenReport(oDs, IIf(bShowLabourHours = True, ReportTypes.VehicleInOutHours, ReportTypes.VehicleInOutDollars))
        Else
            Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintVehicleInOut")
    End Sub

    Public Sub PrintJobsByDebtor(dtFrom As DateTime, dtTo As DateTime, Optional sWhere As String = "")
        Dim oDs As New DataSet
        Dim oDt As New DataTable("HeaderData")
        ' The table created here is replaced by the one GetJobsByDebtor returns, so its name has
        ' no effect.
        Dim oDtJobs As New DataTable("VehicleArrival")
        On Error GoTo Err_

        oDtJobs = ReportData.GetJobsByDebtor(dtFrom, dtTo, sWhere)

        If oDtJobs.Rows.Count > 0 Then
            oDt = MainReportHeaderData(dtFrom, dtTo)
            oDs.Tables.Add(oDt)
            oDs.Tables.Add(oDtJobs)
            OpenReport(oDs, ReportTypes.JobsByDebtor)
        Else
            Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintJobsByDebtor")
    End Sub

    Public Sub PrintProfitByDebtor(dtFrom As DateTime, dtTo As DateTime, Optional sWhere As String = "")
        Dim oDs As New DataSet
        Dim oDt As New DataTable("HeaderData")
        Dim oDtProfits As New DataTable("ProfitByDebtor")
        On Error GoTo Err_
        oDtProfits = ReportData.GetProfitsByDebtor(dtFrom, dtTo, sWhere)

        If oDtProfits.Rows.Count > 0 Then
            oDt = MainReportHeaderData(dtFrom, dtTo)
            oDs.Tables.Add(oDt)
            oDs.Tables.Add(oDtProfits)
            OpenReport(oDs, ReportTypes.ProfitByDebtor)
        Else
            Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintProfitByDebtor")
    End Sub

    Public Sub PrintJobStatus(lJobID As Long)
        On Error GoTo Err_

        ' A zero or negative ID skips the query and the report completely.
        If lJobID > 0 Then
            Dim oDs As New DataSet

            oDs = ReportData.GetJobStatus(lJobID)

            ' Only the first table of the returned dataset decides whether the report has data.
            ' The header table is added after the fetched tables.
            If oDs.Tables(0).Rows.Count > 0 Then
                Dim oDt As New DataTable
                oDt = MainReportHeaderData()
                oDs.Tables.Add(oDt)
                OpenReport(oDs, ReportTypes.JobStatus)
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        End If

Err_:   ShowError(Err, "PrintJobStatus")
    End Sub

    Public Sub PrintJobProfits(dtFrom As DateTime, dtTo As DateTime)
        Dim oDs As New DataSet
        Dim oDt As New DataTable("HeaderData")
        Dim oDtJobs As New DataTable("JobProfits")
        On Error GoTo Err_
        oDtJobs = ReportData.GetJobProfits(dtFrom, dtTo)

        If oDtJobs.Rows.Count > 0 Then
            oDt = MainReportHeaderData(dtFrom, dtTo)
            oDs.Tables.Add(oDt)
            oDs.Tables.Add(oDtJobs)
            OpenReport(oDs, ReportTypes.JobProfits)
        Else
            Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintVehicleInOut")
    End Sub

    Public Sub PrintEfficiency(dtFrom As DateTime, dtTo As DateTime, sIDs As String, Optional bRecordedEfficiency As Boolean = False)

        If Trim(sIDs) <> "" Then
            Dim oDs As New DataSet
            Dim oDt As New DataTable("HeaderData")
            ' On Error is set inside the If block, so the handler is not active while sIDs is
            ' being checked.
            On Error GoTo Err_

            ' The recorded variant gets a single table and adds it to the empty dataset. The cost
            ' variant replaces oDs with the dataset it returns. In both cases Tables(0) is the
            ' fetched data when the row count is checked.
            If bRecordedEfficiency = True Then
                Dim oDtEff = ReportData.GetRecordedEfficiencyReport(dtFrom, dtTo, sIDs, False)
                oDs.Tables.Add(oDtEff)
            Else
                oDs = ReportData.GetEfficiencyReport(dtFrom, dtTo, sIDs)
            End If

            If oDs.Tables(0).Rows.Count > 0 Then
                oDt = MainReportHeaderData(dtFrom, dtTo)
                oDs.Tables.Add(oDt)
                OpenReport(oDs, IIf(bRecordedEfficiency = True, ReportTypes.RecordedEfficiency, ReportTypes.CostEfficiency))
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        Else
            Msg(Translate("Select one or more employees to generate this report") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintProductivity")
    End Sub
    Public Sub PrintStaffPerformance(dtFrom As DateTime, dtTo As DateTime, sIDs As String)

        If Trim(sIDs) <> "" Then
            Dim oDs As New DataSet
            Dim oDt As New DataTable("HeaderData")
            Dim oDtTemp = New DataTable("StaffPerformance")
            On Error GoTo Err_

            ' The fetched table replaces the one declared above and becomes Tables(0), which is
            ' the table checked for rows.
            oDtTemp = ReportData.GetStaffPerformance(dtFrom, dtTo, sIDs)

            oDs.Tables.Add(oDtTemp)

            If oDs.Tables(0).Rows.Count > 0 Then
                oDt = MainReportHeaderData(dtFrom, dtTo)
                oDs.Tables.Add(oDt)
                OpenReport(oDs, ReportTypes.StaffPerformance)
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        Else
            Msg(Translate("Select one or more employees to generate this report") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintStaffPerformance")
    End Sub


    Public Sub PrintPaySlip(dtFrom As DateTime, dtTo As DateTime, sIDs As String, bShowProductionData As Boolean, bSortByDept As Boolean, bHideRates As Boolean)

        If Trim(sIDs) <> "" Then
            Dim oDs As New DataSet
            On Error GoTo Err_

            oDs = ReportData.GetPayReport(dtFrom, dtTo, sIDs, bShowProductionData, bSortByDept, bHideRates)

            ' Both the first and second tables must have rows. And evaluates both sides, so a
            ' dataset with fewer than two tables raises an error instead of showing the notice.
            If oDs.Tables(0).Rows.Count > 0 And oDs.Tables(1).Rows.Count > 0 Then
                Dim oDt As New DataTable
                oDt = MainReportHeaderData(dtFrom, dtTo)
                oDs.Tables.Add(oDt)
                OpenReport(oDs, ReportTypes.PaySlip)
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        Else
            Msg(Translate("Select one or more employees to generate this report") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If


Err_:   ShowError(Err, "PrintPaySlip")
    End Sub

    Public Sub PrintPayPercentage(dtFrom As DateTime, dtTo As DateTime, sIDs As String, bShowProductionData As Boolean, bSortByDept As Boolean)

        If Trim(sIDs) <> "" Then
            Dim oDs As New DataSet
            On Error GoTo Err_

            ' Only the first returned table is checked here, unlike the pay slip, which also needs
            ' the second.
            oDs = ReportData.GetPayPercentageData(dtFrom, dtTo, sIDs, bShowProductionData, bSortByDept)

            If oDs.Tables(0).Rows.Count > 0 Then
                Dim oDt As New DataTable
                oDt = MainReportHeaderData(dtFrom, dtTo)
                oDs.Tables.Add(oDt)
                OpenReport(oDs, ReportTypes.PayPercentage)
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        Else
            Msg(Translate("Select one or more staff members to generate this report") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

Err_:   ShowError(Err, "PrintPayPercentage")
    End Sub

    Public Sub PrintDailyAttendance(dtFrom As DateTime, dtTo As DateTime, sIDs As String, bShowProductionData As Boolean, bSortByDept As Boolean, bHideRates As Boolean)

        If Trim(sIDs) <> "" Then
            Dim oDs As New DataSet
            On Error GoTo Err_

            ' Uses the same GetPayReport data and the same two-table check as PrintPaySlip. Only
            ' the layout number passed to OpenReport differs.
            oDs = ReportData.GetPayReport(dtFrom, dtTo, sIDs, bShowProductionData, bSortByDept, bHideRates)

            If oDs.Tables(0).Rows.Count > 0 And oDs.Tables(1).Rows.Count > 0 Then
                Dim oDt As New DataTable
                oDt = MainReportHeaderData(dtFrom, dtTo)
                oDs.Tables.Add(oDt)
                OpenReport(oDs, ReportTypes.DailyAttendance)
            Else
                Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        Else
            Msg(Translate("Select one or more employees to generate this report") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

Err_:   ShowError(Err, "PrintPaySlip")
    End Sub

    ''' <summary>
    ''' sGroupBy is passed unchanged through OpenReport to LoadReport and defaults to "DateStart".
    ''' bForTasks selects both the query and the layout.
    ''' </summary>
    Public Sub PrintTimeLog(dtFrom As DateTime, dtTo As DateTime, Optional bForTasks As Boolean = False, Optional sGroupBy As String = "DateStart")

        Dim oDs As New DataSet
        On Error GoTo Err_
        Dim oDtTimeLog = ReportData.GetTimeLogData(dtFrom, dtTo, bForTasks)

        If oDtTimeLog.Rows.Count > 0 Then
            Dim oDt As New DataTable
            oDt = MainReportHeaderData(dtFrom, dtTo)
            oDs.Tables.Add(oDt)
            oDs.Tables.Add(oDtTimeLog)


            ' The same bForTasks flag that chose the query here also chooses between the task
            ' layout and the attendance layout, so the data and the layout always match.
            If bForTasks Then
                OpenReport(oDs, ReportTypes.TimeLogTasks, sGroupBy)
            Else
                OpenReport(oDs, ReportTypes.TimeLogAttendance, sGroupBy)
            End If
        Else
            Msg(Translate("There is no data to display in the report based on the criteria") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If

Err_:   ShowError(Err, "PrintTimeLog")
    End Sub

#End Region

End Module
