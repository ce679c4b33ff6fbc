' Declares the controls and private state of a Windows Forms settings dialog as fields of
' fSettings, which inherits Form. The controls include a TabControl and TabPages named for
' details, data and subscription. An office-hours panel pairs one checkbox with a From and a To
' DateTimePicker for each of the seven weekdays, and NumericUpDown spinners hold timing and
' retention values. Every control is declared WithEvents, so any method of the class that names
' one in a Handles clause is bound to that control's events, and assigning a new object to the
' field moves those bindings to it. The fields in the Fields region keep state between event
' handlers for the lifetime of one form instance.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports XsysConverter
Imports Newtonsoft.Json
Imports Gecko

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TabsSetup and the TabPage fields that follow are separate objects, and a page shows inside
    ''' the tab strip only after it has been added to the control's TabPages collection.
    ''' </summary>
    Friend WithEvents TabsSetup As System.Windows.Forms.TabControl
    Friend WithEvents tabDetails As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBN As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDataPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDataPath As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butDataPath As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown's Value is a Decimal held between its Minimum and Maximum, and assigning a
    ''' value outside that range throws ArgumentOutOfRangeException rather than clamping it.
    ''' </summary>
    Friend WithEvents numSynchronise As System.Windows.Forms.NumericUpDown
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents tabSubscription As System.Windows.Forms.TabPage
    Friend WithEvents butValidateSubscription As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtSubscriptionKey As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents butFileOpenFolder As Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each weekday uses one chk...2 checkbox with a dt...From2 and dt...To2 picker, which makes 7
    ''' checkboxes and 14 pickers in all, so adding or renaming a day means changing all three
    ''' fields together.
    ''' </summary>
    Friend WithEvents panOfficeHours As Panel
    Friend WithEvents Label59 As Label
    ''' <summary>
    ''' A DateTimePicker's Value is always a full DateTime even when only a time is shown, so
    ''' comparing a From with a To picker compares the dates too unless only TimeOfDay is used.
    ''' </summary>
    Friend WithEvents dtSatTo2 As DateTimePicker
    Friend WithEvents chkSun2 As CheckBox
    Friend WithEvents dtSatFrom2 As DateTimePicker
    Friend WithEvents dtSunFrom2 As DateTimePicker
    Friend WithEvents chkSat2 As CheckBox
    Friend WithEvents dtSunTo2 As DateTimePicker
    Friend WithEvents dtFriTo2 As DateTimePicker
    Friend WithEvents chkMon2 As CheckBox
    Friend WithEvents dtFriFrom2 As DateTimePicker
    Friend WithEvents dtMonFrom2 As DateTimePicker
    Friend WithEvents chkFri2 As CheckBox
    Friend WithEvents dtMonTo2 As DateTimePicker
    Friend WithEvents dtThuTo2 As DateTimePicker
    Friend WithEvents chkTue2 As CheckBox
    Friend WithEvents dtThuFrom2 As DateTimePicker
    Friend WithEvents dtTueFrom2 As DateTimePicker
    Friend WithEvents chkThu2 As CheckBox
    Friend WithEvents dtTueTo2 As DateTimePicker
    Friend WithEvents dtWedTo2 As DateTimePicker
    Friend WithEvents chkWed2 As CheckBox
    Friend WithEvents dtWedFrom2 As DateTimePicker
    Friend WithEvents Label62 As Label
    ''' <summary>
    ''' Like the other spinners, numKeyToKey yields a Decimal, and converting it with CInt rounds
    ''' halves to even, for example CInt(2.5D) gives 2 and CInt(3.5D) gives 4.
    ''' </summary>
    Friend WithEvents numKeyToKey As NumericUpDown
    Friend WithEvents Label63 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents numCycleTime As NumericUpDown
    Friend WithEvents Label60 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents numMessageRetention As NumericUpDown
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents numInvalidLogHours As NumericUpDown
    Friend WithEvents Label67 As Label
    ''' <summary>
    ''' panSubscriptionDetails groups the read-only style display boxes for the hash, key, features
    ''' and plan, so hiding or showing the panel toggles all of them at once.
    ''' </summary>
    Friend WithEvents panSubscriptionDetails As Panel
    Friend WithEvents txtDisplayClientHash As TextBox
    Friend WithEvents txtDisplaySubscriptionKey As TextBox
    Friend WithEvents txtDisplayFeatures As TextBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked rather than relying on Click alone when its link text is
    ''' activated.
    ''' </summary>
    Friend WithEvents lnkApplyClientCode As LinkLabel
    Friend WithEvents txtSubscriptionPlan As TextBox
    Friend WithEvents Label68 As Label

#Region "Fields"

    ''' <summary>
    ''' Working starts as False for each new form instance.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' LeaveData is Nothing until a DataTable is assigned, so reading its Rows or Columns first
    ''' throws NullReferenceException.
    ''' </summary>
    Private LeaveData As DataTable
    ''' <summary>
    ''' Date is a value type, so CalendarCurrentDate, CalendarFirstDate and CalendarLastDate each
    ''' start at Date.MinValue, the first day of year 1, which compares earlier than any real date.
    ''' </summary>
    Private CalendarCurrentDate As Date
    Private CalendarFirstDate As Date
    Private CalendarLastDate As Date
    ''' <summary>
    ''' SelFileID starts as Nothing, and String.IsNullOrEmpty treats Nothing and a zero-length
    ''' string alike when testing for no selection.
    ''' </summary>
    Private SelFileID As String

#End Region

End Class
