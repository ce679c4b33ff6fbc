' Report classes of the program. Each stands in for a Crystal Reports report file (.rpt) compiled
' into a ReportClass: in place of the file's layout it names the file, the report's title, the
' tables of its data set it shows (HeaderData as the heading lines, then the body tables as rows
' and columns), the columns it leaves out and the column it groups on. The data sets come from
' mPrint (through cReports) and reach these reports through fPrintPreview.LoadReport.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' VehicleInOutHours.rpt: the vehicle arrival or departure list with the labour hours of each job (PrintVehicleInOut with labour hours).
''' </summary>
Public Class VehicleInOutHours
    Inherits ReportClass

    Public Sub New()
        MyBase.New("VehicleInOutHours.rpt", "Vehicle In/Out (Hours)", {"HeaderData"}, {"VehicleInOut"}, {"LabourTotal", "PartsTotal", "SubletTotal", "MiscTotal", "JobTotal"})
    End Sub

End Class

''' <summary>
''' VehicleInOutDollars.rpt: the vehicle arrival or departure list with the dollar totals of each job (PrintVehicleInOut without labour hours).
''' </summary>
Public Class VehicleInOutDollars
    Inherits ReportClass

    Public Sub New()
        MyBase.New("VehicleInOutDollars.rpt", "Vehicle In/Out (Dollars)", {"HeaderData"}, {"VehicleInOut"}, {"RR", "RI", "PAINT", "OTHERS", "SUBLET", "MEC", "MISC", "DC"})
    End Sub

End Class

''' <summary>
''' JobsByDebtor.rpt: the jobs of each debtor (PrintJobsByDebtor).
''' </summary>
Public Class JobsByDebtor
    Inherits ReportClass

    Public Sub New()
        MyBase.New("JobsByDebtor.rpt", "Jobs By Debtor", {"HeaderData"}, {"JobsByDebtor"})
    End Sub

End Class

''' <summary>
''' JobStatus.rpt: one job's details, costs, tasks and task time logs (PrintJobStatus).
''' </summary>
Public Class JobStatus
    Inherits ReportClass

    Public Sub New()
        MyBase.New("JobStatus.rpt", "Job Status", {"HeaderData"}, {"JobDetails", "JobCosts", "JobTasks", "TimeLogTasks"})
    End Sub

End Class

''' <summary>
''' JobProfits.rpt: the profit of each job (PrintJobProfits).
''' </summary>
Public Class JobProfits
    Inherits ReportClass

    Public Sub New()
        MyBase.New("JobProfits.rpt", "Job Profits", {"HeaderData"}, {"JobProfits"})
    End Sub

End Class

''' <summary>
''' PaySlipReport.rpt: each employee's pay header, attendance and (optionally) production (PrintPaySlip).
''' </summary>
Public Class PaySlipReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New("PaySlipReport.rpt", "Pay Slips", {"HeaderData"}, {"PayEmpHeaders", "PayslipAttendance", "PayslipProduction"})
    End Sub

    Protected Overrides ReadOnly Property HiddenColumnNames As String()
        Get
            Return PayRateColumns(Data)
        End Get
    End Property

End Class

''' <summary>
''' PayPercentage.rpt: the payroll percentages, with production and data tables when asked for (PrintPayPercentage).
''' </summary>
Public Class PayPercentage
    Inherits ReportClass

    Public Sub New()
        MyBase.New("PayPercentage.rpt", "Pay Percentage", {"HeaderData"}, {"PayrollPercentage", "PayPercentageProduction", "PayPercentageData"})
    End Sub

End Class

''' <summary>
''' ProfitByDebtor.rpt: the profit of each debtor (PrintProfitByDebtor).
''' </summary>
Public Class ProfitByDebtor
    Inherits ReportClass

    Public Sub New()
        MyBase.New("ProfitByDebtor.rpt", "Profit By Debtor", {"HeaderData"}, {"ProfitByDebtor"})
    End Sub

End Class

''' <summary>
''' DailyAttendanceReport.rpt: each employee's pay header, daily attendance and (optionally) production (the pay slip data) (PrintDailyAttendance).
''' </summary>
Public Class DailyAttendanceReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New("DailyAttendanceReport.rpt", "Daily Attendance", {"HeaderData"}, {"PayEmpHeaders", "PayslipAttendance", "PayslipProduction"})
    End Sub

    Protected Overrides ReadOnly Property HiddenColumnNames As String()
        Get
            Return PayRateColumns(Data)
        End Get
    End Property

End Class

''' <summary>
''' CostEfficiency.rpt: the productivity of each employee and its summary (PrintEfficiency).
''' </summary>
Public Class CostEfficiency
    Inherits ReportClass

    Public Sub New()
        MyBase.New("CostEfficiency.rpt", "Cost Efficiency", {"HeaderData"}, {"Productivity", "ProductivitySummary"})
    End Sub

End Class

''' <summary>
''' RecordedEfficiencyReport.rpt: the recorded efficiency figures (PrintEfficiency with recorded efficiency).
''' </summary>
Public Class RecordedEfficiencyReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New("RecordedEfficiencyReport.rpt", "Recorded Efficiency", {"HeaderData"}, {"RecordedEfficiency"})
    End Sub

End Class

''' <summary>
''' StaffPerformance.rpt: the performance of each employee (PrintStaffPerformance).
''' </summary>
Public Class StaffPerformance
    Inherits ReportClass

    Public Sub New()
        MyBase.New("StaffPerformance.rpt", "Staff Performance", {"HeaderData"}, {"StaffPerformance"})
    End Sub

End Class

''' <summary>
''' TimeLogAttendance.rpt: the attendance time log, grouped on the column chosen in the report generator (PrintTimeLog).
''' </summary>
Public Class TimeLogAttendance
    Inherits ReportClass

    Public Sub New()
        MyBase.New("TimeLogAttendance.rpt", "Time Log - Attendance", {"HeaderData"}, {"TimeLogAttendance"})
    End Sub

    ''' <summary>The column named by the GroupBy parameter (fPrintPreview sets it from the report generator's choice).</summary>
    Protected Overrides ReadOnly Property GroupFieldName As String
        Get
            Return CStr(ParameterValue("GroupBy"))
        End Get
    End Property

End Class

''' <summary>
''' TimeLogAttendance_Employee.rpt: the attendance time log, grouped by employee (PrintTimeLog grouped by EmployeeName).
''' </summary>
Public Class TimeLogAttendance_Employee
    Inherits ReportClass

    Public Sub New()
        MyBase.New("TimeLogAttendance_Employee.rpt", "Time Log - Attendance by Employee", {"HeaderData"}, {"TimeLogAttendance"})
    End Sub

    Protected Overrides ReadOnly Property GroupFieldName As String
        Get
            Return "EmployeeName"
        End Get
    End Property

End Class

''' <summary>
''' TimeLogTasks.rpt: the task time log, grouped on the column chosen in the report generator (PrintTimeLog for tasks).
''' </summary>
Public Class TimeLogTasks
    Inherits ReportClass

    Public Sub New()
        MyBase.New("TimeLogTasks.rpt", "Time Log - Tasks", {"HeaderData"}, {"TimeLogTasks"})
    End Sub

    ''' <summary>The column named by the GroupBy parameter (fPrintPreview sets it from the report generator's choice).</summary>
    Protected Overrides ReadOnly Property GroupFieldName As String
        Get
            Return CStr(ParameterValue("GroupBy"))
        End Get
    End Property

End Class

''' <summary>
''' TimeLogTasks_Employee.rpt: the task time log, grouped by employee (PrintTimeLog for tasks grouped by EmployeeName).
''' </summary>
Public Class TimeLogTasks_Employee
    Inherits ReportClass

    Public Sub New()
        MyBase.New("TimeLogTasks_Employee.rpt", "Time Log - Tasks by Employee", {"HeaderData"}, {"TimeLogTasks"})
    End Sub

    Protected Overrides ReadOnly Property GroupFieldName As String
        Get
            Return "EmployeeName"
        End Get
    End Property

End Class

''' <summary>
''' "Hide pay rates" of the pay slip and daily attendance: cReports.GetPayReport sets HideRates=1 on
''' the PayEmpHeaders rows when it is ticked, and the layouts then leave out the rate and pay columns.
''' </summary>
Friend Module PayReportLayout

    Public Function PayRateColumns(oData As DataSet) As String()
        If oData Is Nothing OrElse Not oData.Tables.Contains("PayEmpHeaders") OrElse Not oData.Tables("PayEmpHeaders").Columns.Contains("HideRates") Then Return Nothing
        If oData.Tables("PayEmpHeaders").Select("HideRates=1").Length = 0 Then Return Nothing
        Return {"HourlyRate", "BonusHourlyRate", "PaidAmount", "PaidSuper", "LabourWage", "Labour Cost"}
    End Function

End Module
