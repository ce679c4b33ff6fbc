Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows, prints or exports one report of mPrint.ReportTypes. The report class for the number is
''' given the data set and, for the time log reports, the group-by column; the viewer then shows it
''' (its toolbar prints and exports), or with QuickPrint it goes straight to the default printer.
''' </summary>
Public Class fPrintPreview

    Private oReport As ReportDocument

    ''' <summary>
    ''' Errors (an unknown report number, a failed print) go back to the caller, which shows them.
    ''' </summary>
    Public Sub LoadReport(oDs As DataSet, iReportNo As Integer, bQuickPrint As Boolean, Optional sGroupBy As String = "")

        ' The time log reports have a layout grouped by employee; any other column is grouped
        ' through the GroupBy parameter of the plain layout.
        If sGroupBy = "EmployeeName" AndAlso (iReportNo = ReportTypes.TimeLogAttendance Or iReportNo = ReportTypes.TimeLogTasks) Then iReportNo += 1

        Dim oNew As ReportDocument = NewReport(iReportNo)
        oNew.SetDataSource(oDs)
        If sGroupBy <> "" Then oNew.SetParameterValue("GroupBy", sGroupBy)

        If oReport IsNot Nothing Then
            crvViewer.ReportSource = Nothing
            oReport.Dispose()
        End If
        oReport = oNew
        Me.Text = Translate(oReport.ReportTitle)

        If bQuickPrint Then
            ' The form is never shown after a quick print, so the report is let go here.
            Try
                oReport.PrintToPrinter(1, False, 0, 0)
            Finally
                oReport.Dispose()
                oReport = Nothing
            End Try
        Else
            crvViewer.ReportSource = oReport
        End If

    End Sub

    Private Function NewReport(iReportNo As Integer) As ReportDocument
        Select Case iReportNo
            Case ReportTypes.VehicleInOutHours : Return New VehicleInOutHours
            Case ReportTypes.VehicleInOutDollars : Return New VehicleInOutDollars
            Case ReportTypes.JobsByDebtor : Return New JobsByDebtor
            Case ReportTypes.JobStatus : Return New JobStatus
            Case ReportTypes.JobProfits : Return New JobProfits
            Case ReportTypes.PaySlip : Return New PaySlipReport
            Case ReportTypes.PayPercentage : Return New PayPercentage
            Case ReportTypes.ProfitByDebtor : Return New ProfitByDebtor
            Case ReportTypes.DailyAttendance : Return New DailyAttendanceReport
            Case ReportTypes.CostEfficiency : Return New CostEfficiency
            Case ReportTypes.RecordedEfficiency : Return New RecordedEfficiencyReport
            Case ReportTypes.StaffPerformance : Return New StaffPerformance
            Case ReportTypes.TimeLogAttendance : Return New TimeLogAttendance
            Case ReportTypes.TimeLogAttendance_Employee : Return New TimeLogAttendance_Employee
            Case ReportTypes.TimeLogTasks : Return New TimeLogTasks
            Case ReportTypes.TimeLogTasks_Employee : Return New TimeLogTasks_Employee
        End Select
        Throw New ArgumentOutOfRangeException("iReportNo", iReportNo, "Unknown report")
    End Function

    Private Sub fPrintPreview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        crvViewer.ReportSource = Nothing
        If oReport IsNot Nothing Then oReport.Dispose()
        oReport = Nothing
    End Sub

End Class
