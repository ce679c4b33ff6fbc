' Holds the controls and private state of a Windows Forms window for editing one employee entry.
' Besides panels and labels, it has a notes tab, a pay-percentage tab, a spinner for each
' weekday's overtime hours, and employment start and end date pickers, each with a check box
' beside it. Alongside the controls it keeps the ID of the opened entry, totals of working,
' standard and overtime hours, a count of working days, a table of leave data and three calendar
' dates. Being Partial, this declaration merges with the class's other parts into one form type.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fEmployee
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers in this class can attach to its events
    ''' through Handles clauses, and Friend lets other code in the same assembly reach it.
    ''' </summary>
    Friend WithEvents panEmployee As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents butLeaveHelp As System.Windows.Forms.Button
    Friend WithEvents chkEnableBonus As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These seven spinners, one per weekday from Sunday to Saturday, each hold one day's overtime
    ''' hours as a Decimal Value.
    ''' </summary>
    Friend WithEvents numSatOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFriOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numThuOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numWedOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTueOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMonOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSunOTHrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblMaxPercentage As System.Windows.Forms.Label
    Friend WithEvents lblBenefitHourlyRate As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTotalRate As System.Windows.Forms.TextBox
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkEmploymentEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmploymentStart As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents dtEmploymentEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents dtEmploymentStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lnkInsertDateTime As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents panProductiveFigures As System.Windows.Forms.Panel
    Friend WithEvents panOverview As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtDockInitials As System.Windows.Forms.TextBox
    Friend WithEvents rbBreakType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBreakType1 As System.Windows.Forms.RadioButton
    Friend WithEvents tabRatePercentage As TabPage
    Friend WithEvents rbPayPercentage As RadioButton
    Friend WithEvents rbPayHourly As RadioButton
    Friend WithEvents Label32 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents numPercentageSuper As NumericUpDown
    Friend WithEvents numPayPercentage As NumericUpDown
    Friend WithEvents Label34 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txtDeptRate2 As TextBox

    Private UserAccess As String

#Region "INIT Variables"

    'These variables define the current opened entry
    Private ItemID As Long
    Private ReturnID As Long 'If we have to do something once we've returned to the main window
#End Region

    'Related to calculating the rate

    Private TotalWorkingHours As Decimal
    ''' <summary>
    ''' Decimal keeps fractional hour totals such as 7.5 exact, with no binary rounding, and matches
    ''' the Decimal values the overtime spinners hold.
    ''' </summary>
    Private TotalWorkingStdHours As Decimal
    Private TotalWorkingOTHours As Decimal
    ''' <summary>
    ''' A Byte only holds 0 to 255, so a day count above 255 cannot be stored here.
    ''' </summary>
    Private TotalWorkingDays As Byte 'Includes sick, holidays, half-days

    'Related to leave
    Private LeaveData As DataTable

    ''' <summary>
    ''' As form-level fields, these three dates keep their values for as long as the form instance
    ''' lives, rather than being reset on each call.
    ''' </summary>
    Private CalendarCurrentDate As Date
    Private CalendarFirstDate As Date
    Private CalendarLastDate As Date
End Class
