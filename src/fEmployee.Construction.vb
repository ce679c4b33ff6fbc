' Holds the employee form's shared state (a string dictionary, a flag starting True, three
' leave-assigned colours), builds the form via the designer initializer, and disposes its
' components.
Partial Public Class fEmployee
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private ItemData As New Dictionary(Of String, String)
    Private Working As Boolean = True
    ''' <summary>
    ''' Parsed from hex strings once per instance, before the constructor body runs.
    ''' </summary>
    Private LeaveAssignedForeColour As Color = ColorTranslator.FromHtml("#ff3161")
    Private LeaveAssignedBackColour As Color = ColorTranslator.FromHtml("#ffdee6")
    Private LeaveAssignedSelectionColour As Color = ColorTranslator.FromHtml("#ffbaca")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
