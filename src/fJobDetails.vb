' Declares the job-details window as a partial Windows Forms class: the control fields for its
' tabbed layout, the private state the form keeps for one job, a constructor and a disposal
' override. The constructor runs InitializeComponent first, so every control field is Nothing
' until construction finishes. Of the private collections, only DateValues is created with the
' instance, so other members must assign the rest before reading them. Disposal releases the
' designer's component container and then passes control to the base form.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fJobDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods in this class attach to these controls through Handles
    ''' clauses, and Friend exposes them to other code in the same assembly. Assigning a new control
    ''' to one of these fields detaches the handlers from the old control and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents tabsMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lstInsurer As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkLoanCar As System.Windows.Forms.CheckBox
    Friend WithEvents lstColour As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lstVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtRego As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents numPartsReceived As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents numPartsOrdered As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpDateOut As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDateIn As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lstJobType As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLabourTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtJobTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtMiscTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtDaysToComplete As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtTargetHoursTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtJobNum As System.Windows.Forms.TextBox
    Friend WithEvents txtEstNum As System.Windows.Forms.TextBox
    Friend WithEvents chkSup9 As System.Windows.Forms.CheckBox
    Friend WithEvents grpTotals As System.Windows.Forms.GroupBox
    Friend WithEvents lstBadge As System.Windows.Forms.ComboBox
    Friend WithEvents lstModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkReadyForPickup As System.Windows.Forms.CheckBox
    Friend WithEvents Label50 As Label
    Friend WithEvents lblPayrollAdjusted As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents lblPayrollClaimed As Label
    Friend WithEvents Label45 As Label

    ''' <summary>
    ''' Starts at zero until it is assigned.
    ''' </summary>
    Private _JobID As Long
    Private _ParentJobForm As fJob
    ''' <summary>
    ''' ItemData, TaskAmounts, DeptLabourRate, DeptMaterialRate and TaskTable start as Nothing, so
    ''' any lookup, Add or row access before assignment throws a NullReferenceException.
    ''' </summary>
    Private ItemData As Dictionary(Of String, String)
    Private TaskAmounts As Dictionary(Of String, Double)
    ''' <summary>
    ''' Rates are keyed by a Long department identifier and stored as Decimal values, so arithmetic
    ''' on them avoids binary floating-point rounding. TaskAmounts, by contrast, holds Double
    ''' values.
    ''' </summary>
    Private DeptLabourRate As Dictionary(Of Long, Decimal)
    Private DeptMaterialRate As Dictionary(Of Long, Decimal)
    ''' <summary>
    ''' Created together with the instance, so it can be read or filled at any point in the form's
    ''' life.
    ''' </summary>
    Private DateValues As New Dictionary(Of String, String)
    Private TaskTable As DataTable
    Private ImportedJob As Boolean
    Private RealTimeRealMoney As Boolean
    Private OriginEMS As String
    ''' <summary>
    ''' Typed as Object so it can hold whichever sender was stored, alongside the string field name
    ''' below. It must be cast before any control members are used.
    ''' </summary>
    Private CalendarPickerSender As Object
    Private CalendarPickerField As String
    Private UserAccess As String
    ''' <summary>
    ''' These Boolean flags are False when the form is constructed.
    ''' </summary>
    Private Working As Boolean
    Private LoanCarBoardID As Long

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, because that call is where
    ''' those fields receive their instances.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even if disposing the container throws, so the
        ' form's own window resources are still released.
        Try
            ' Managed components are disposed only when disposing is True, meaning an explicit
            ' Dispose call rather than finalization. The components field is Nothing if no
            ' container-owned components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
