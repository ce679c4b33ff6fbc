' Windows Forms designer half of a form that holds controls for editing rounding rules, entering
' pay and rate figures, and testing rounding of a chosen time for an employee, along with
' class-level state fields. The constructor builds the controls, and Dispose releases the
' designer's component container before disposing the form itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAttendance
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers elsewhere in the class attach with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents butRoundingRuleCancel As Button
    Friend WithEvents butRoundingRuleSave As Button
    Friend WithEvents butRoundingRuleDelete As Button
    Friend WithEvents butRoundingRuleEdit As Button
    Friend WithEvents butRoundingRuleAdd As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents butCheckAll As Button
    Friend WithEvents butUncheckAll As Button
    Friend WithEvents panRoundingRuleData As Panel
    Friend WithEvents Label35 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label40 As Label
    ''' <summary>
    ''' The In and Out controls are parallel sets, each with its own split bar, buffer and up/down
    ''' labels, so a change to one side usually needs a matching change to the other.
    ''' </summary>
    Friend WithEvents barInRoundSplit As TrackBar
    Friend WithEvents Label39 As Label
    Friend WithEvents numInRoundBuffer As NumericUpDown
    Friend WithEvents Label36 As Label
    Friend WithEvents lblInRoundUp As Label
    Friend WithEvents lblInRoundDown As Label
    Friend WithEvents lblOutRoundUp As Label
    Friend WithEvents lblOutRoundDown As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents barOutRoundSplit As TrackBar
    Friend WithEvents numOutRoundBuffer As NumericUpDown
    Friend WithEvents Label46 As Label
    Friend WithEvents numOutRoundMins As NumericUpDown
    Friend WithEvents txtPaidAmount As TextBox
    Friend WithEvents txtHourlyRate As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSuper As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtBonusRate As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtPaidSuper As TextBox
    Friend WithEvents numDefaultRoundMins As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label16 As Label
    ''' <summary>
    ''' The test panel's day, time, employee and in/out choice feed the single result label.
    ''' </summary>
    Friend WithEvents panTestRounding As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents lblTestResult As Label
    Friend WithEvents rbTestOut As RadioButton
    Friend WithEvents rbTestIn As RadioButton
    Friend WithEvents dtTestTime As DateTimePicker
    Friend WithEvents lstTestEmployee As ComboBox
    Friend WithEvents dtTestDay As DateTimePicker

    ''' <summary>
    ''' Class-level Dim fields are Private and shared by every part of this partial class. They
    ''' start as False, 0 or Nothing until assigned.
    ''' </summary>
    Dim Working As Boolean
    Dim EditMode As Boolean
    Dim UserAccess As String
    Dim SQLSelect As String
    Dim SQLFrom As String
    Dim SQLWhere As String
    Dim SelEmployeeID As Long
    Dim SelAttendanceID As Long
    Dim SelRoundingRuleID As Long
    Dim SelDate As String
    Dim DayKey As String

    ''' <summary>
    ''' InitializeComponent has to run first, because the WithEvents control fields above are only
    ''' Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still disposes even if disposing the components
        ' throws.
        Try
            ' The components container is only disposed on an explicit dispose, never from
            ' finalization, and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
