' Declares the controls and private state of a Windows Forms dialog: task buttons, a flags tab
' with a grid, colour picker and up/down ordering buttons, and a grouped-task panel with
' percentage and labour values. The constructor builds the controls through InitializeComponent,
' and Dispose releases the designer's component container before the base form cleans up. The
' DataTable and selection-ID fields are state that every member of the class can share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fManageTasks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses; each field
    ''' stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents butNCTaskSave As System.Windows.Forms.Button
    Friend WithEvents butNCTaskDelete As System.Windows.Forms.Button
    Friend WithEvents butNCTaskEdit As System.Windows.Forms.Button
    Friend WithEvents butNCTaskAdd As System.Windows.Forms.Button
    Friend WithEvents tabFlags As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents picFlagColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFlagLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents grdFlags As System.Windows.Forms.DataGridView
    Friend WithEvents butFlagCancel As System.Windows.Forms.Button
    Friend WithEvents butFlagSave As System.Windows.Forms.Button
    Friend WithEvents butFlagDelete As System.Windows.Forms.Button
    Friend WithEvents butFlagEdit As System.Windows.Forms.Button
    Friend WithEvents butFlagAdd As System.Windows.Forms.Button
    Friend WithEvents butFlagDown As System.Windows.Forms.Button
    Friend WithEvents butFlagUp As System.Windows.Forms.Button
    Friend WithEvents rbFlagSubTask As System.Windows.Forms.RadioButton
    Friend WithEvents lstFlagTasks As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rbFlagTask As System.Windows.Forms.RadioButton
    Friend WithEvents rbFlagAllTasks As System.Windows.Forms.RadioButton
    Friend WithEvents txtTaskDefaultValue As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkHidden As System.Windows.Forms.CheckBox
    Friend WithEvents lstFlagTopBottom As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The grouped-task controls, including its own Save and Delete buttons, are declared after
    ''' this panel.
    ''' </summary>
    Friend WithEvents panGroupTask As System.Windows.Forms.Panel
    Friend WithEvents picGroupTaskColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numGroupTaskPercentage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGroupedTaskName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkGroupTask As System.Windows.Forms.CheckBox
    Friend WithEvents numGroupLabourValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents butGroupTaskDelete As Button
    Friend WithEvents butGroupTaskSave As Button

    Private Working As Boolean
    Private UserAccess As String
    Private SQLSelect As String
    ''' <summary>
    ''' These tables start as Nothing because no initializer or constructor line here assigns them.
    ''' </summary>
    Private TasksTable As DataTable
    Private OrderTable As DataTable
    Private FlagsTable As DataTable
    ''' <summary>
    ''' Selection IDs are Long and, having no initializer, start at 0 until code in the class sets
    ''' them.
    ''' </summary>
    Private SelTaskID As Long
    Private SelTask2ID As Long
    Private SelSubTaskID As Long
    Private SelGroupSubTaskID As Long
    Private SelOrderID As Long
    Private SelNCTaskID As Long
    Private SelFlagID As Long

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, or those references are
    ''' still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the component container
        ' throws.
        Try
            ' The components container is disposed only on an explicit Dispose call and only if it
            ' was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
