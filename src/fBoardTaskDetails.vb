''' <summary>
''' Edits one Board task row in a modal dialog. Edit loads the row and its job, subtask, department
''' and imported notes into the controls, shows the form, and returns the saved ID and field values
''' once the form closes. RefreshInfo works out claimed, remaining and entitled hours and the
''' percentage boxes from the charged, expected, claimable and completed hours, and it runs again
''' whenever the completed hours text changes. The Working flag is raised while code sets controls,
''' so the completion and expected-hours handlers ignore those changes. The access level from
''' UA.Planning decides which fields Load makes editable and which checks butOk_Click applies before
''' it writes FormData back to Board.
''' </summary>
Public Class fBoardTaskDetails

    ''' <summary>
    ''' The Board row as loaded, kept so that butOk_Click can compare the original values with the
    ''' edited ones.
    ''' </summary>
    Private ItemData As New Dictionary(Of String, String)
    ''' <summary>
    ''' Field values gathered from the controls when OK is pressed; Edit hands this to the caller
    ''' once the dialog closes.
    ''' </summary>
    Private FormData As New Dictionary(Of String, String)
    ''' <summary>
    ''' While True, the completion and expected-hours handlers return at once, so values that code
    ''' sets are not treated as user edits.
    ''' </summary>
    Private Working As Boolean
    Private UserAccess As String
    Private ItemID As Long
    Private ReturnID As Long
    Private JobID As Long
    Private IsAdministrative As Boolean
    ''' <summary>
    ''' Completed hours saved when the completion box is checked, so that unchecking it can restore
    ''' them.
    ''' </summary>
    Private OldCompletedHours As Decimal
    Private LibraryPlaceholder As String = Translate("Quickly add notes from here")
    Private SQLSelect As String
    Private SQLFrom As String

    Private Sub fBoardTaskDetails_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Function Edit(ByVal lItemID As Long, Optional ByRef fOwner As Form = Nothing, Optional ByRef dReturnData As Dictionary(Of String, String) = Nothing) As Long

        On Error Resume Next

        ItemID = lItemID

        Working = True

        SetAutoCompleteField(txtBoardNotes, "Notes", "Board", "", "", AutoCompleteMode.SuggestAppend)

        If ItemID > 0 Then

            ' Controls are filled from the stored row only for an existing item; for an ID of zero
            ' or less the form opens with nothing loaded.
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Board", "ID=" & ItemID, ""), 0, Nothing)
            LoadFormData(Me, ItemData, "Board")

            JobID = cConverter.ToLng(ItemData("JobID"))

            Dim sJobNum As String = DBM.GetFieldValue("JobNum", "Jobs", "ID=" & JobID, "")
            lblJobNum.Text = Translate("Job") & " " & sJobNum

            Dim dtsubtask As DataRow = DBM.SelectFirstRow(DBM.OpenTable("T.Label [Task], ST.Label [SubTask], D.Label [Department], D.IsAdministrative [AdminTask]", _
                    "SubTasks [ST] INNER JOIN Tasks [T] ON ST.TaskID=T.ID LEFT JOIN Departments [D] ON T.DeptID=D.ID", _
                    "ST.ID=" & cConverter.ToLng(ItemData("SubTaskID")), ""), "", "")

            ' If the subtask join finds no row, the title, task labels, colour and admin flag keep
            ' their defaults.
            If Not dtsubtask Is Nothing Then

                Me.Text = sJobNum & " - " & cConverter.ToStr(dtsubtask("SubTask"))
                lblTaskName.Text = cConverter.ToStr(dtsubtask("Task")) & "  >  " & cConverter.ToStr(dtsubtask("SubTask"))
                lblTaskDepartment.Text = Translate("Department") & ":  " & cConverter.ToStr(dtsubtask("Department"))

                TaskBlock.BaseColor = PBFunc.GetTaskColor("", cConverter.ToLng(ItemData("SubTaskID")), "")

                IsAdministrative = cConverter.ToBool(dtsubtask("AdminTask"))

            End If

            ' Only job notes whose Details begin with two dots are imported; they are joined with
            ' a blank line between them, and every two-dot sequence is then stripped, not only the
            ' prefix.
            Dim dtNotes As DataTable = DBM.OpenTable("Details", "Notes", "JobID=" & JobID & " AND Details LIKE '..%'", "")
            txtImportedNotes.Text = StringFromColumn(dtNotes, "Details", vbCrLf & vbCrLf).Replace("..", "")
            dtNotes = Nothing

            panTimeLog.Visible = TimeLogEnabled
            If TimeLogEnabled Then UpdateTimeLogTasksGrid(0)

            lblEdit.Text = Translate("Database ID:") & " " & ItemID

        End If

        Working = False

        ' Runs once after loading so the derived boxes match the stored hours before the dialog
        ' appears.
        RefreshInfo()

        ' Blocks until the form closes; ReturnID is still zero unless butOk_Click saved the row.
        Me.ShowDialog(fOwner)

        Edit = ReturnID
        ' The caller's dictionary is replaced only when the caller passed one in.
        If Not dReturnData Is Nothing Then dReturnData = FormData

    End Function

    Private Sub fBoardTask_Load(sender As Object, e As EventArgs) Handles Me.Load

        Loading = True
        DoTranslation(Me)
        Loading = False

        Me.Icon = My.Resources.ppicon

        UserAccess = UA.Planning

        ' Task figures are shown only for access level "F", and only "F" may type in the board
        ' notes.
        panTaskFigures.Visible = UserAccess = "F"
        panTimeLog.Dock = DockStyle.Fill
        grdTLTasks.Dock = DockStyle.Fill

        txtQuickText.Text = LibraryPlaceholder

        'make note readonly if user is not full access

        txtBoardNotes.ReadOnly = (UserAccess <> "F")
        txtBoardNotes.BackColor = If(UserAccess = "F", Color.White, Color.WhiteSmoke)

        ' Levels "F" and "L" may edit the expected and claimable hours and the adjusted flag; all
        ' other levels get read-only grey boxes.
        If UserAccess = "F" Or UserAccess = "L" Then

            txtExpectedHours.ReadOnly = False
            txtClaimableHours.ReadOnly = False
            chkIsAdjusted.Enabled = True

        Else

            txtExpectedHours.ReadOnly = True
            txtExpectedHours.BackColor = Color.WhiteSmoke

            txtClaimableHours.ReadOnly = True
            txtClaimableHours.BackColor = Color.WhiteSmoke

            chkIsAdjusted.Enabled = False

        End If

        UpdateAutoComplete()

    End Sub

    Private Sub UpdateAutoComplete()
        SetAutoCompleteField(txtQuickText, "ShortText", "Library", "[Type]=" & LIBRARY_TaskNote,
                         "ShortText", AutoCompleteMode.SuggestAppend)
    End Sub

    ''' <summary>
    ''' Ratios use charged hours for the expected and claimable percentages and expected hours for
    ''' the completed and remaining ones. Example: expected 10, completed 4, charged 8, claimable 6
    ''' gives remaining 6, claimed 0.4×8=3.2, entitled 6×0.4=2.4, and percentages of 125, 40, 75 and
    ''' 60.
    ''' </summary>
    Private Sub RefreshInfo()

        ' Decimal division by zero raises an error; Resume Next skips that assignment, so the
        ' ratio stays 0.
        On Error Resume Next

        Working = True

        Dim dCharged As Decimal = cConverter.ToDec(txtChargedHours.Text, -1)
        Dim dExpected As Decimal = cConverter.ToDec(txtExpectedHours.Text, -1)
        Dim dClaimable As Decimal = cConverter.ToDec(txtClaimableHours.Text, -1)
        Dim dCompleted As Decimal = cConverter.ToDec(txtCompletedHours.Text, -1)

        ' An expected value that is not positive is reset to the stored ExpectedHours before
        ' anything is derived from it.
        If dExpected <= 0 Then txtExpectedHours.Text = ItemData("ExpectedHours") : dExpected = cConverter.ToDec(txtExpectedHours.Text, -1)

        Dim dRemaining As Decimal = dExpected - dCompleted
        Dim dExpectedRatio As Decimal = cConverter.ToDec(dExpected / dCharged, -1)
        Dim dCompletedRatio As Decimal = cConverter.ToDec(dCompleted / dExpected, -1)
        Dim dClaimableRatio As Decimal = cConverter.ToDec(dClaimable / dCharged, -1)
        Dim dRemainingRatio As Decimal = cConverter.ToDec(dRemaining / dExpected, -1)

        Dim dClaimed As Decimal = dCompletedRatio * dCharged

        ' Claimed hours are capped at the charged hours when completed exceeds expected.
        If dClaimed > dCharged Then dClaimed = dCharged

        txtClaimedHours.Text = cConverter.ToDec(dClaimed, 2)
        txtRemainingHours.Text = dRemaining
        txtEntitledHours.Text = cConverter.ToDec(dClaimable * dCompletedRatio, 2)

        txtExpectedPercentage.Text = cConverter.ToDbl(dExpectedRatio * 100, 1)
        txtCompletedPercentage.Text = cConverter.ToDbl(dCompletedRatio * 100, 1)
        txtClaimablePercentage.Text = cConverter.ToDbl(dClaimableRatio * 100, 1)
        txtRemainingPercentage.Text = cConverter.ToDbl(dRemainingRatio * 100, 1)

        If chkIsCompleted.Checked = False Then
            ' The box is set while Working is True, so chkIsCompleted_CheckedChanged does not swap
            ' in the expected hours.
            If dRemaining <= 0 Then chkIsCompleted.Checked = True
        End If

        Working = False

    End Sub

    Private Sub UpdateTimeLogTasksGrid(Optional ByVal lSelID As Long = 0)

        lblRecordedHours.Text = Translate("Recorded") & "  " & cConverter.ToDbl(DBM.GetFieldValue("SUM(Hours)", "TimeLogTasks", "BoardID=" & ItemID, ""), 2) & " " & Translate("hrs")

        SQLSelect = "TLT.ID,E.Label [Employee],DateStart,DateTimeStart,DateTimeEnd,Hours,Minutes"
        SQLFrom = "TimeLogTasks [TLT] LEFT JOIN Employees [E] ON TLT.EmployeeID=E.ID"

        LoadDataGrid(grdTLTasks, DBM.OpenTable(SQLSelect, SQLFrom, "BoardID=" & ItemID, "DateTimeStart"), True, -1, SortOrder.Ascending, "ID", lSelID, True, False)

        With grdTLTasks.Columns
            ' Formatting is skipped when the query gave the grid no columns.
            If .Count > 0 Then
                FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                FormatColumn(.Item("DateStart"), 70, DTMedium, DataGridViewContentAlignment.NotSet, -1, Translate("Date"))
                FormatColumn(.Item("DateTimeStart"), 60, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("Start"))
                FormatColumn(.Item("DateTimeEnd"), 60, "h:mm tt", DataGridViewContentAlignment.NotSet, -1, Translate("End"))
                FormatColumn(.Item("Hours"), 50, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Hrs"))
                FormatColumn(.Item("Minutes"), 50, "NONE", DataGridViewContentAlignment.MiddleRight, -1, Translate("Mins"))
            End If
        End With

    End Sub

    Private Sub grdTLTasks_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTLTasks.CellDoubleClick

        ' Ignores header clicks, which have negative indices, and clicks made while no row is
        ' selected.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Or grdTLTasks.SelectedRows.Count < 1 Then Exit Sub

        Dim lID As Long = cConverter.ToLng(grdTLTasks.SelectedRows.Item(0).Cells("ID").Value)

        lID = fTimeLogEdit.Edit(TimeLogTypes.Tasks, lID, Me)

        ' The grid is reloaded only when the editor returns a positive ID, and that ID is passed
        ' along for reselection.
        If lID > 0 Then UpdateTimeLogTasksGrid(lID)

    End Sub

    Private Sub txtTaskNoteAutocomplete_GotFocus(sender As Object, e As EventArgs) Handles txtQuickText.GotFocus
        ' The grey placeholder doubles as a hint, so it is cleared on focus and put back on
        ' leaving when the box is empty.
        If txtQuickText.Text = LibraryPlaceholder Then
            txtQuickText.Text = ""
            txtQuickText.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtTaskNoteAutocomplete_LostFocus(sender As Object, e As EventArgs) Handles txtQuickText.LostFocus
        If txtQuickText.Text = "" Then
            txtQuickText.Text = LibraryPlaceholder
            txtQuickText.ForeColor = Color.DarkGray
        End If
    End Sub

    Private Sub txtTaskNoteAutocomplete_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuickText.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter adds the typed text as a note.
            butAddTaskNote_Click(sender, Nothing)
            Exit Sub

        ElseIf e.KeyCode = Keys.Delete And txtQuickText.Text <> "" Then
            ' Delete removes the typed text from the quick-text library, but only for levels "L"
            ' and "F", only if a matching entry exists, and only after the user confirms.
            If UA.Planning = "L" Or UA.Planning = "F" Then

                ' Single quotes are doubled so the text can sit inside the SQL string literal.
                Dim sText As String = txtQuickText.Text.Replace("'", "''")
                Dim lCheck As Long = cConverter.ToLng(DBM.GetFieldValue("ID", "Library", "[Type]=" & LIBRARY_TaskNote & " AND ShortText LIKE '" & sText & "'", ""))

                If lCheck > 0 Then
                    If Msg(Translate("Delete this entry from the Quick Text Library?") &
                          vbCrLf & vbCrLf &
                          """" & txtQuickText.Text & """", "",
                        MsgIcon.Exclamation, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
                        DBM.DeleteRSRow("Library", "ID=" & lCheck, False, False)
                        txtQuickText.Text = ""
                        UpdateAutoComplete()
                    End If
                End If

            End If
        End If

    End Sub

    Private Sub butAddTaskNote_Click(sender As Object, e As EventArgs) Handles butAddTaskNote.Click

        ' The note is stamped with the current day, date and time before the typed text.
        Dim sNote As String = cConverter.ToDateStr(Now, "ddd " & DTShort2 & " h:mm tt", "", Nothing) & ":  " & txtQuickText.Text

        With txtBoardNotes
            ' Newest notes go on top; existing text follows after a "---" line, and the caret is
            ' left at the end of the new note.
            .Text = sNote &
                    IIf(.Text <> "", vbCrLf & "---" & vbCrLf & .Text, "")
            .SelectionStart = Len(sNote)
            .SelectionLength = 0
        End With

        ' The library is updated only when the box is ticked and there is text; the tick is
        ' cleared afterwards so later notes are not saved too.
        If chkSaveToLibrary.Checked And txtQuickText.Text <> "" Then
            SaveToLibrary(LIBRARY_TaskNote, txtQuickText.Text, "")
            chkSaveToLibrary.Checked = False
            UpdateAutoComplete()
        End If

        txtQuickText.Text = ""
        txtQuickText.Focus()

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click

        FormData = New Dictionary(Of String, String)

        DictionaryFromControls(Me, FormData, "Board", True, True)

        ' Users below "F" and "L" must pass the PIN check for the task's employee before anything
        ' is saved.
        If Not (UserAccess = "F" Or UserAccess = "L") Then
            If Not fBoardPin.PinAccepted(cConverter.ToLng(ItemData("EmployeeID")), fBoard) Then
                Exit Sub
            End If
        End If

        'if hours completed are greater than hours expected, raise an error

        If UserAccess = "F" Then

            If Not ValidEntry(txtExpectedHours, Translate("Expected Hours"), True, True, 0.1D, -1D, True) Then Exit Sub


            If cConverter.ToDbl(FormData("CompletedHours"), -1) > cConverter.ToDbl(FormData("ExpectedHours"), -1) Then
                Msg(Translate("The Completed Hours cannot be greater than the Expected Hours"), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If

            'ask for confirmation if the claimable hours were changed

            If ItemData("ClaimableHours") <> FormData("ClaimableHours") Then

                If Msg(Translate("Changing the Claimable Hours affects the employee's entitled hours for this task") & "!" & vbNewLine & vbNewLine & Translate("Are you sure you want to save changes") & "?", Translate("Claimable Hours Changed"), MsgIcon.Question, Translate("Yes|No"), 0, True, Nothing, Nothing) <> Translate("Yes") Then
                    Exit Sub
                End If

            End If

            ' Only a change from not completed to completed stamps today's date and applies the
            ' hide setting: "All" hides every task, "Admin" hides administrative ones and
            ' "Productive" hides the rest.
            If cConverter.ToBool(ItemData("IsCompleted")) = False And chkIsCompleted.Checked = True Then

                FormData("DateCompleted") = cConverter.ToDateStr(Now, "yyyy-MM-dd", "", Nothing)

                If PB.Settings.HideTasksOnComplete = "All" Then
                    FormData("IsHidden") = 1
                ElseIf PB.Settings.HideTasksOnComplete = "Admin" And IsAdministrative Then
                    FormData("IsHidden") = 1
                ElseIf PB.Settings.HideTasksOnComplete = "Productive" And Not IsAdministrative Then
                    FormData("IsHidden") = 1
                End If


            ElseIf chkIsCompleted.Checked = False Then
                ' Unchecking clears the completion date; a task that was already completed and
                ' stays checked keeps its date as the controls hold it.
                FormData("DateCompleted") = "NULL"
            End If

            ' Any change to expected hours resets IsShrunk to 0.
            If cConverter.ToDbl(ItemData("ExpectedHours"), -1) <> cConverter.ToDbl(FormData("ExpectedHours"), -1) Then FormData("IsShrunk") = 0

        End If

        Dim lSavedID As Long = DBM.UpdateRSRow("ID=" & ItemID, "Board", FormData, False, True)

        ' If the update gives no positive ID, the dialog stays open and ReturnID stays unchanged.
        If lSavedID > 0 Then

            ItemID = lSavedID
            ReturnID = ItemID

            FormData("ID") = ReturnID

            ' These columns are copied from the loaded row so that the caller's returned data
            ' still carries them.
            FormData("DateEntry") = ItemData("DateEntry")
            FormData("EmployeeID") = ItemData("EmployeeID")
            FormData("Pos") = ItemData("Pos")

            Me.Close()

        End If

    End Sub

    Private Sub chkIsCompleted_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsCompleted.CheckedChanged

        If Working Then Exit Sub

        ' Checking copies expected hours into completed and keeps the old value; unchecking puts
        ' it back. Example: expected 10, completed 4; checking shows 10, and unchecking shows 4
        ' again.
        If chkIsCompleted.Checked Then
            OldCompletedHours = cConverter.ToDec(txtCompletedHours.Text, -1)
            txtCompletedHours.Text = cConverter.ToDec(txtExpectedHours.Text, -1)
        Else
            txtCompletedHours.Text = OldCompletedHours
        End If

        RefreshInfo()

    End Sub

    Private Sub txtExpectedHours_TextChanged(sender As Object, e As EventArgs) Handles txtExpectedHours.TextChanged
        If Working Then Exit Sub

        ' Any user edit of expected hours marks the task as adjusted.
        chkIsAdjusted.Checked = True

        ' Completed hours follow expected hours while the task is marked completed; that text
        ' change also runs RefreshInfo.
        If chkIsCompleted.Checked Then txtCompletedHours.Text = txtExpectedHours.Text

    End Sub

    Private Sub txtCompletedHours_TextChanged(sender As Object, e As EventArgs) Handles txtCompletedHours.TextChanged
        ' Unlike the other handlers, this one has no Working check, so RefreshInfo runs even when
        ' code sets the completed hours.
        RefreshInfo()
    End Sub
End Class
