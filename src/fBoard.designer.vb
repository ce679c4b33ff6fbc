Partial Class fBoard
    Inherits System.Windows.Forms.Form

    Friend WithEvents panTop As Panel
    Friend WithEvents Header As PPControls.Header
    Friend WithEvents Legend As PPControls.Legend
    Friend WithEvents Board As PPControls.Board
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents panPanel As System.Windows.Forms.Panel
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents TaskContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskMenuDividerPush As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panView As System.Windows.Forms.Panel
    Friend WithEvents panDateNav As System.Windows.Forms.Panel
    Friend WithEvents TaskMenuDividerSplit As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MergeSelectedTasksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockTaskMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideTaskMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EmployeeStatsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockAttendanceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhotosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents butReset As System.Windows.Forms.Button
    Friend WithEvents lstFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butFind As System.Windows.Forms.Button
    Friend WithEvents MarkAsCompletedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PushAllTasksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PushForwardFromStartOfDayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PushForwardFromThisTaskMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StackTasksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskMenuDividerRemove As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents tmrResetInfo As System.Windows.Forms.Timer
    Friend WithEvents EmployeeMenuSeperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panPhotos As System.Windows.Forms.Panel
    Friend WithEvents picVehicle2 As System.Windows.Forms.PictureBox
    Friend WithEvents picVehicle1 As System.Windows.Forms.PictureBox
    Friend WithEvents MoreMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FilterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
