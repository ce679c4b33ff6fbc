' Adds three settable properties to the board form, each holding a button or task element
' reference.
Partial Public Class fBoard
    Inherits System.Windows.Forms.Form

    Public Property ActiveJobInfoTab As PPControls.MetroButton
    Public Property ActiveUnplannedTaskElement As PPControls.TaskElement
    Public Property ActiveUnplannedRelatedTaskElement As PPControls.TaskElement
End Class
