' Declares part of a Windows Forms form class: controls from PPControls and the standard library
' held as WithEvents fields, plus private fields for working state and a fixed SQL filter.
' WithEvents lets any method of the class attach to these controls' events with a Handles clause.
' The DesignerGenerated attribute marks the class as Windows Forms designer code.
Imports PPControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents View3WMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ViewShrinkToFitMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents butClosePanel As PPControls.MetroButton
    Friend WithEvents lblInfoInsurer As Label
    Friend WithEvents butCalendarDropdown As PPControls.MetroButton
    Friend WithEvents calPicker As PPControls.Calendar
    Friend WithEvents MenuUnplannedTask As ContextMenuStrip
    Friend WithEvents SplitUnplannedTaskMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents DeleteUnplannedTaskMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteUnplannedAdminTasksMenuItem As ToolStripMenuItem
    Friend WithEvents lstSearchField As ComboBox
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tblStats As TableLayoutPanel
    Friend WithEvents lblStatsCompleted As Label
    Friend WithEvents lblStatsPlanned As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lblStatsTarget As Label
    Friend WithEvents lblStatsDeptName As Label
    Friend WithEvents lblStatsDate As Label
    Friend WithEvents tmrRefreshDailyStats As Timer
    Friend WithEvents panJobInfoTabs As Panel
    Friend WithEvents butTabJobInfoTasks As PPControls.MetroButton
    Friend WithEvents lblTabJobInfoDivider As Label
    Friend WithEvents butTabJobInfoForms As PPControls.MetroButton
    Friend WithEvents SendTrackMyCarMenuItem As ToolStripMenuItem
    Friend WithEvents lstJobStatus As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents panFindContains As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents txtFind As TextBox
    Friend WithEvents eFormsMenuItem As ToolStripMenuItem
    Friend WithEvents panTaskInfoForms As FlowLayoutPanel
    Friend WithEvents panPlannerTopTabs As FlowLayoutPanel
    Friend WithEvents butTabForms As PPControls.MetroButton
    Friend WithEvents lblJobInfoStatus As Label
    Friend WithEvents JobFormsMenuItem As ToolStripMenuItem
    Friend WithEvents ReverseUnplannedTaskMenuItem As ToolStripMenuItem
    Friend WithEvents GroupSubTasksMenuItem As ToolStripMenuItem
    Friend WithEvents UngroupSubTasksMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Public, like FO below, so code outside the class can read or replace this reference, unlike
    ''' the Dim fields that follow.
    ''' </summary>
    Public JobInfoWB As fBrowser
    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so they are reachable only inside this
    ''' class. Boolean fields start False and String fields start Nothing until assigned.
    ''' </summary>
    Dim Working As Boolean
    Dim UserAccess As String
    Public FO As FormOptions
    Dim HoveredTaskElement As TaskElement
    ''' <summary>
    ''' A Visual Basic Collection, so its indexes start at 1, not 0.
    ''' </summary>
    Dim NCTaskSubMenuItems As Collection
    Dim G As Graphics
    Dim FlagsTable As DataTable
    ''' <summary>
    ''' Parenthesised so it can be joined to other conditions with AND without changing precedence,
    ''' e.g. "Dept=3 AND (Status='O' OR Status='')". Rows whose Status is NULL match neither
    ''' comparison and are excluded.
    ''' </summary>
    Const SQLWhereFixed As String = "(Status='O' OR Status='')"
End Class
