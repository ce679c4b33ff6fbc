' Builds the settings form's controls in the constructor, holds three colours parsed from HTML
' codes, and on disposal releases designer components before the base form.
Imports XsysConverter

Partial Public Class fSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private LeaveAssignedForeColour As Color = ColorTranslator.FromHtml("#ff3161")
    Private LeaveAssignedBackColour As Color = ColorTranslator.FromHtml("#ffdee6")
    Private LeaveAssignedSelectionColour As Color = ColorTranslator.FromHtml("#ffbaca")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, not during finalisation.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
