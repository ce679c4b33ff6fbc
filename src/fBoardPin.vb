' A PIN-entry dialog that either checks a known employee's PIN or finds an employee from a typed
' PIN. PinAccepted loads the employee's stored PIN and returns True without showing the dialog
' when the employee is flagged IsDock or has no PIN. Otherwise it shows the dialog modally and
' returns whatever butAccept_Click stored in ReturnAccepted. On-screen digit buttons and keyboard
' digits both feed ButtonPress. A failed accept puts the box into an error state, which the next
' digit or backspace clears.
Imports XsysConverter
Public Class fBoardPin
    'Loaded
    'txtPin selected and text hidden
    'Set txt by typing or clearing
    'check in employees table for employeeid and pin

    Private EmployeeID As Long
    Private EmployeePin As String
    Private ErrorState As Boolean
    ''' <summary>
    ''' Declared without a type, so it can hold True after a stored PIN matches, or the found
    ''' employee's ID in lookup mode; an Escape close leaves it unset.
    ''' </summary>
    Private ReturnAccepted

    Private Sub fBoardPin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub fBoardPin_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub fBoardPin_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
        ' Runs after translation, so captions are tested in their final form; only buttons
        ' captioned with a number or "." are wired to ButtonDigit_Click.
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is Button AndAlso (IsNumeric(ctrl.Text) Or ctrl.Text = ".") Then
                AddHandler ctrl.Click, AddressOf ButtonDigit_Click
            End If
        Next
    End Sub

    Private Sub fBoardPin_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        txtPin.Focus()
    End Sub

    Public Function PinAccepted(lEmployeeID As Long, ByRef fOwner As Form)
        'Get and store actual pin
        Dim drEmployee As DataRow = DBM.SelectFirstRow(DBM.OpenTable("ID,PinCode,IsDock", "Employees", "ID=" & lEmployeeID, ""), "", "")
        If drEmployee IsNot Nothing Then
            EmployeeID = cConverter.ToLng(drEmployee("ID"))
            EmployeePin = drEmployee("PinCode")
            If cConverter.ToBool(drEmployee("IsDock")) Or EmployeePin = "" Then
                Return True
            End If
        End If
        ShowDialog(fOwner)
        Return ReturnAccepted
    End Function

    Private Sub ButtonDigit_Click(sender As Object, e As EventArgs)
        ButtonPress(sender.Text)
        txtPin.Focus()
        txtPin.SelectionStart = txtPin.Text.Length
    End Sub

    Private Sub txtPin_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPin.KeyDown
        ' Every key is blocked by default, so digits reach the box only through ButtonPress;
        ' backspace passes through only outside the error state.
        e.SuppressKeyPress = True
        Select Case e.KeyCode
            Case Keys.Enter
                butAccept_Click(Nothing, Nothing)
            Case Keys.D0 To Keys.D9
                ButtonPress(Chr(e.KeyCode))
            Case Keys.NumPad0 To Keys.NumPad9
                ' NumPad key codes sit 48 above the digit characters, e.g. NumPad5 (101) minus 48
                ' gives 53, the character "5".
                ButtonPress(Chr(e.KeyCode - 48))
            Case Keys.Back
                If ErrorState Then
                    txtPin.Text = ""
                Else
                    e.SuppressKeyPress = False
                End If
        End Select
    End Sub

    Private Sub ButtonPress(sCharValue As String)
        ' The first input after a failed accept wipes the error message and restores masking
        ' before appending.
        If ErrorState Then
            ErrorState = False
            txtPin.Text = ""
            txtPin.PasswordChar = "*"
            txtPin.ForeColor = Color.DodgerBlue
        End If
        txtPin.Text &= sCharValue
    End Sub

    Private Sub butClear_Click(sender As Object, e As EventArgs) Handles butClear.Click
        txtPin.Text = ""
        txtPin.PasswordChar = "*"
        txtPin.ForeColor = Color.DodgerBlue
        txtPin.Focus()
    End Sub

    Private Sub butAccept_Click(sender As Object, e As EventArgs) Handles butAccept.Click
        'Get Specific PIN needed for either return employeeID of correct PIN or boolean
        If EmployeePin <> "" Then
            If txtPin.Text = EmployeePin Then
                ReturnAccepted = True
                Close()
                Exit Sub
            End If
        Else
            ' Quotes are doubled to keep the typed text inside the SQL string literal.
            Dim lEmployeeID As Long = cConverter.ToLng(DBM.GetFieldValue("ID", "Employees", "PinCode='" & txtPin.Text.Replace("'", "''") & "' AND IsActive=1 AND IsDeleted=0", ""))
            If lEmployeeID > 0 AndAlso txtPin.Text <> "" Then
                ReturnAccepted = lEmployeeID
                Close()
                Exit Sub
            End If
        End If
        ' Reached on any mismatch: shows the translated "error" unmasked in LightCoral.
        ErrorState = True
        txtPin.ForeColor = Color.LightCoral
        txtPin.Text = Translate("error")
        txtPin.PasswordChar = ""
        txtPin.Focus()
    End Sub

End Class
