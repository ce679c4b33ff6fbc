''' <summary>
''' Modal prompt that asks for one line or a few lines of text and reports whether OK, Cancel or
''' Delete ended it. GetInput sets up the box and blocks in ShowDialog. The button handlers record
''' the outcome in ReturnResult and ReturnInput and then close the form, and GetInput hands those
''' values back. The form disposes itself on close, so each instance serves one GetInput call.
''' </summary>
Public Class fInputBox
    ''' <summary>
    ''' No member has the value 0, so a ReturnResult that no button set reads as 0, which is none of
    ''' these.
    ''' </summary>
    Public Enum ReturnResults
        Delete = 1
        Cancel = 2
        OK = 3
    End Enum

    Private DefaultText As String
    Private ReturnInput As String
    Private ReturnResult As ReturnResults

    Public Function GetInput(ByVal sTitle As String, ByVal sDefaultText As String, Optional bMultiline As Boolean = False, Optional ByRef result As ReturnResults = ReturnResults.Cancel, Optional ByRef fParent As Form = Nothing, Optional pPoint As Point = Nothing, Optional bShowDelete As Boolean = False) As String
        Text = sTitle
        DefaultText = sDefaultText
        With txtInput
            .Text = DefaultText
            .Multiline = bMultiline
            If bMultiline Then
                .ScrollBars = ScrollBars.Vertical
                .Height = 60
            Else
                .Height = 15
            End If
            ' The width is kept, and the height fits the text box and bottom panel. A multiline
            ' box adds 60 instead of 15, so the form grows by 45.
            ClientSize = New Size(ClientSize.Width, AbsoluteY(txtInput, False) + .Height + panBot.Height + Padding.Top * 3)
            butDelete.Visible = bShowDelete

            ' Point is a structure, so Nothing here means (0, 0). A requested location of exactly
            ' (0, 0) is therefore treated as no location, and the box centres on its parent.
            If pPoint = Nothing Then
                Me.StartPosition = FormStartPosition.CenterParent
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = pPoint
            End If

            Me.ShowDialog(fParent)
            ' These fields were set by whichever button handler closed the form. Closing the form
            ' any other way leaves ReturnResult at 0 and ReturnInput as Nothing.
            result = ReturnResult
            GetInput = ReturnInput
        End With
    End Function

    Private Sub fInputBox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' After this, ShowDialog cannot be called on the same instance again.
        Me.Dispose()
    End Sub

    Private Sub fInputBox_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Puts the caret after the default text instead of leaving it selected.
        txtInput.SelectionStart = txtInput.Text.Length
    End Sub

    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        ReturnResult = ReturnResults.Delete
        ReturnInput = ""
        Me.Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        ReturnResult = ReturnResults.Cancel
        ' Cancel returns the original default text, so a caller that ignores result still gets the
        ' unchanged value.
        ReturnInput = DefaultText
        Me.Close()
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        ReturnResult = ReturnResults.OK
        ReturnInput = txtInput.Text
        Me.Close()
    End Sub

    Private Sub txtInput_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInput.KeyDown
        ' Enter submits only in single-line mode, and suppressing the key press stops it from
        ' reaching the text box. Ctrl+A matches only when Control is the sole modifier.
        If e.KeyCode = Keys.Return And Not txtInput.Multiline Then
            e.SuppressKeyPress = True
            butOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.A And e.Modifiers = Keys.Control Then
            e.SuppressKeyPress = True
            txtInput.SelectAll()
        End If
    End Sub

End Class
