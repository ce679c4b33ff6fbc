' Designer half of the main window: the constructor builds the controls through
' InitializeComponent, Dispose frees the designer's component container before the base form is
' torn down, and the class declares the controls together with private fields for query text, the
' active tab button, a banner browser form and a selected ID.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control exists before the form is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Components are freed only on an explicit Dispose (disposing True), and the Nothing
            ' check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents butMessenger As PPControls.MetroButton
    Friend WithEvents panInvalid As FlowLayoutPanel
    Friend WithEvents NotificationsMenuItem As ToolStripMenuItem
    Friend WithEvents butTabCancelled As PPControls.MetroButton
    Friend WithEvents FormsManageMenuItem As ToolStripMenuItem
    Friend WithEvents SendSMSMenuSeparator As ToolStripSeparator
    Friend WithEvents SendSMSMenuItem As ToolStripMenuItem
    Friend WithEvents SendTrackMyCarSMSMenuItem As ToolStripMenuItem
    Friend WithEvents JobFilesMenuItem As ToolStripMenuItem
    Friend WithEvents JobFormsMenuItem As ToolStripMenuItem
    Friend WithEvents PushAllDataToCloudMenuItem As ToolStripMenuItem
    Friend WithEvents lnkInvalidTaskLogs As LinkLabel
    Friend WithEvents lnkInvalidAttendanceLogs As LinkLabel
    Friend WithEvents panBanner As Panel
    Friend WithEvents butTrackPlus As PPControls.MetroButton
    Friend WithEvents popMenuPayroll As ContextMenuStrip
    Friend WithEvents AttendanceMenuItem As ToolStripMenuItem
    Friend WithEvents PercentagePayMenuItem As ToolStripMenuItem

    Private Working As Boolean
    Private UserAccess As String
    Private SQLSelect As String
    Private SQLWhere As String
    Private SQLWhereFixed As String
    Private BannerWB As fBrowser
    ''' <summary>
    ''' Holds a reference to a tab button and is Nothing until assigned.
    ''' </summary>
    Private ActiveTab As PPControls.MetroButton
    Private SelJobID As Long

End Class
