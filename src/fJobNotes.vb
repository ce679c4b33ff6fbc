' Shows and edits three per-job lists in one form: free-text job notes, the notes on the job's
' planning board entries, and the job's communication log. LoadForm stores the parent job form and
' job ID, then RefreshView reloads all three grids. Each list follows the same cycle: UpdateXGrid
' loads rows, SetXState switches between browse and edit mode, UpdateXSelection copies the
' selected row into the edit panel, and one button pair switches its role between Edit/Delete and
' Save/Cancel by its Tag. The Loading and Working flags mute selection handlers while grids are
' rebuilt, and saves mark the parent job form as edited.
Imports PPControls
Imports XsysConverter
Public Class fJobNotes

    ''' <summary>
    ''' Row key used in every query on this form; the grids only load once LoadForm sets it above
    ''' zero.
    ''' </summary>
    Public Property JobID As Long
    Public Property ParentJobForm As fJob
    ''' <summary>
    ''' True while grid columns are being formatted so that SelectionChanged handlers return early
    ''' instead of reading half-configured rows.
    ''' </summary>
    Private Working As Boolean
    Private UserAccess As String
    ''' <summary>
    ''' Full Notes row read when a note enters edit mode; the save step later reads its ForCustomer
    ''' value to decide whether to notify the customer.
    ''' </summary>
    Private ItemData As Dictionary(Of String, String)
    Private SQLSelect As String
    ''' <summary>
    ''' ID of the selected note, or 0 when nothing is selected or a new note is being added.
    ''' </summary>
    Private SelNoteID As Long
    Private SelTaskID As Long
    Private SelCommID As Long

    ''' <summary>
    ''' Wires the form to its parent and job, and returns True only when the job ID is positive.
    ''' </summary>
    Public Function LoadForm(ByRef fParent As fJob, lJobID As Long) As Boolean
        ParentJobForm = fParent
        JobID = lJobID
        ' Both statements belong to the single-line If, so a job ID of 0 or less skips the refresh
        ' and the function ends with the default False.
        If JobID > 0 Then RefreshView() : Return True
    End Function

    '//============================================================================================
    '// SET UP FORM
    '//============================================================================================
    Private Sub fJobNotes_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Raising the shared Loading flag during translation keeps selection handlers from firing
        ' while control text changes.
        Loading = True
        DoTranslation(Me)
        Loading = False
        LoadFormSplitterPos(Me)
        Me.Icon = My.Resources.ppicon

        '// Set Access
        UserAccess = UA.Jobs
        ' Button visibility is set from the user's access codes here, and SetXState re-applies the
        ' same rules each time a list leaves edit mode.
        butNoteAdd.Visible = (UserAccess = "F") Or (UserAccess = "L")
        butNoteEditSave.Visible = (UserType = "O")
        butNoteDeleteCancel.Visible = (UserType = "O")
        chkCustomerVisibleNote.Visible = (UA.SMS <> "N")
        butTaskEditSave.Visible = (UA.Planning = "F")
        butTaskDeleteCancel.Visible = (UA.Planning = "F")
        butCommSMS.Visible = (UA.SMS = "F")
        butCommAdd.Visible = (UserAccess = "F")
        butCommEditSave.Visible = (UserType = "O")
        butCommDeleteCancel.Visible = (UserType = "O")

        '// Hide Note Panel based on UserAccess of Jobs
        splitTop.Panel1Collapsed = (UserAccess = "N")
        ' The notes side and the lower panel are collapsed together when the jobs access code is
        ' "N".
        splitMain.Panel2Collapsed = (UserAccess = "N")

        '// Fill Edit Panels
        panJobNotes.Dock = DockStyle.Fill
        ' The three edit panels fill their containers but stay hidden until SetXState turns on
        ' edit mode.
        panTaskNotes.Dock = DockStyle.Fill
        panJobComms.Dock = DockStyle.Fill

        '// Make the headers slightly smaller
        grdTaskNotes.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
        grdJobNotes.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
        grdJobComms.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
    End Sub

    Private Sub fJobNotes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Splitter positions are saved on closing so LoadFormSplitterPos can restore them the next
        ' time the form opens.
        SaveFormSplitterPos(Me)
    End Sub
    Private Sub fNotes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself once closed, so the instance can't be shown again.
        Dispose()
    End Sub

    '//============================================================================================
    '// REFRESH
    '//============================================================================================
    Public Sub RefreshView()
        ' Reloads notes, tasks and comms in that order, each resetting its own selection and edit
        ' mode.
        UpdateNotesGrid()
        UpdateTaskGrid()
        UpdateCommsGrid()
    End Sub

    '//============================================================================================
    '// SPLITTER
    '//============================================================================================
    Private Sub splitMain_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitMain.SplitterMoved
        ' Both splitters are checked with the same fraction bounds, 0.3 and 0.7.
        ValidateSplitterMove(splitMain, e, 0.3, 0.7)
    End Sub
    Private Sub splitTop_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitTop.SplitterMoved
        ValidateSplitterMove(splitTop, e, 0.3, 0.7)
    End Sub

    '//============================================================================================
    '// JOB NOTES
    '//============================================================================================
    Private Sub UpdateNotesGrid(Optional lSelID As Long = 0)
        ' The IsLocked column is shown under the alias Sync, and the selection and delete logic
        ' read it by that name.
        SQLSelect = "ID, Created, Details, ForCustomer, IsLocked As [Sync]"

        ' Notes for this job are sorted by Created; lSelID goes with the ID column name so the row
        ' just saved can be reselected after the reload.
        LoadDataGrid(grdJobNotes, DBM.OpenTable(SQLSelect, "Notes", "JobID=" & JobID, "Created"), True, 1, , "ID", lSelID)

        Working = True

        '// Configure Columns
        If grdJobNotes.Columns.Count > 0 Then
            With grdJobNotes.Columns
                FormatColumn(.Item("Created"), 140, DTShort & " h:mm tt", , , Translate("Created"))
                FormatColumn(.Item("Details"), , , , , Translate("Details"))
                FormatColumn(.Item("ForCustomer"), 40, , , , Translate("For Cust"))
                FormatColumn(.Item("Sync"), 40, , , , Translate("Sync"))

                '// Pack Down
                .Item("Details").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End With
        End If

        Working = False

        ' The grid always returns to browse mode after a reload, and the selection is copied into
        ' the panel once Working is cleared.
        SetNotesState(False)
        UpdateNotesSelection()
    End Sub

    ''' <summary>
    ''' Switches the note buttons between Save/Cancel and Edit/Delete; the click handlers choose
    ''' their action from the Tag string written here.
    ''' </summary>
    Private Sub SetNotesState(bEditMode As Boolean)

        ' The grid is disabled while editing so the selection, and therefore SelNoteID, can't
        ' change under an open edit.
        grdJobNotes.Enabled = Not bEditMode

        If bEditMode Then
            '// SHOW SAVE / CANCEL BUTTONS
            butNoteEditSave.Icon = My.Resources.save2
            butNoteEditSave.Tag = "SAVE"
            butNoteEditSave.Enabled = True
            butNoteEditSave.Visible = True
            butNoteDeleteCancel.Icon = My.Resources.cancel2
            butNoteDeleteCancel.Tag = "CANCEL"
            butNoteDeleteCancel.Enabled = True
            butNoteDeleteCancel.Visible = True
        Else
            '// SHOW EDIT / DELETE BUTTONS
            butNoteEditSave.Icon = My.Resources.edit2
            butNoteEditSave.Tag = "EDIT"
            ' Edit needs exactly one selected row, while Delete only needs one or more;
            ' UpdateNotesSelection then narrows both to a single row.
            butNoteEditSave.Enabled = grdJobNotes.SelectedRows.Count = 1
            butNoteEditSave.Visible = (UserType = "O")
            butNoteDeleteCancel.Icon = My.Resources.delete2
            butNoteDeleteCancel.Tag = "DELETE"
            butNoteDeleteCancel.Enabled = grdJobNotes.SelectedRows.Count > 0
            butNoteDeleteCancel.Visible = (UserType = "O")
        End If

        '// ADD BUTTON
        butNoteAdd.Enabled = Not bEditMode
        panJobNotes.Visible = bEditMode
    End Sub


    ''' <summary>
    ''' Copies the single selected note into the edit controls and sets SelNoteID, or clears the
    ''' controls when zero or several rows are selected.
    ''' </summary>
    Private Sub UpdateNotesSelection()

        On Error Resume Next
        ' Errors are ignored from here on, so a missing cell or bad value leaves the controls
        ' partly filled instead of raising an error.
        If Loading Or Working Then Exit Sub
        SelNoteID = 0
        Dim bValid = grdJobNotes.SelectedRows.Count = 1

        '// BUTTONS
        butNoteEditSave.Enabled = bValid
        butNoteDeleteCancel.Enabled = bValid

        '// DATA
        txtJobNote.Text = ""
        lstNoteDateTime.Value = Now()
        If Not bValid Then Exit Sub
        With grdJobNotes.SelectedRows(0)
            '// DELETE ONLY ENABLED IF NOT LOCKED
            butNoteDeleteCancel.Enabled = Not cConverter.ToBool(.Cells("Sync").Value)
            SelNoteID = .Cells("ID").Value
            lstNoteDateTime.Value = CDate(.Cells("Created").Value)
            txtJobNote.Text = .Cells("Details").Value.ToString
            chkCustomerVisibleNote.Checked = cConverter.ToBool(.Cells("ForCustomer").Value)
        End With
    End Sub

    Private Sub grdJobNotes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdJobNotes.CellDoubleClick
        ' Double click and the Enter and Delete keys go through the buttons' Enabled and Visible
        ' state, so access rules and lock rules also cover keyboard and mouse shortcuts.
        If butNoteEditSave.Enabled And butNoteEditSave.Visible Then
            butNoteEditSave_Click(sender, e)
        End If
    End Sub

    Private Sub grdJobNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles grdJobNotes.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butNoteDeleteCancel.Enabled And butNoteDeleteCancel.Visible Then
                butNoteDeleteCancel_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butNoteEditSave.Enabled And butNoteEditSave.Visible Then
                butNoteEditSave_Click(sender, e)
            End If
        End If
    End Sub


    Private Sub grdJobNotes_SelectionChanged(sender As Object, e As EventArgs) Handles grdJobNotes.SelectionChanged
        UpdateNotesSelection()
    End Sub

    '// MAIN BUTTONS
    Private Sub butNoteAdd_Click(sender As Object, e As EventArgs) Handles butNoteAdd.Click
        ' Add puts the panel in edit mode with SelNoteID 0, which the save step treats as a new
        ' note that is always notified when it is customer-visible.
        SetNotesState(True)
        SelNoteID = 0
        lstNoteDateTime.Value = Now()
        txtJobNote.Text = ""
        chkCustomerVisibleNote.Checked = False
        lstNoteDateTime.Select()
    End Sub

    ''' <summary>
    ''' With Tag "EDIT" it loads the note and opens the panel; otherwise it validates and saves,
    ''' marks the parent job edited, and may trigger a customer notification.
    ''' </summary>
    Private Sub butNoteEditSave_Click(sender As Object, e As EventArgs) Handles butNoteEditSave.Click
        If butNoteEditSave.Tag = "EDIT" Then
            ' The full Notes row is read into the ItemData field so the save step can compare the
            ' old ForCustomer value.
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Notes", "ID=" & SelNoteID))
            If ItemData IsNot Nothing Then
                SetNotesState(True)
                ' For a locked note only the date and text controls are disabled; other panel
                ' controls keep their state and the note can still be saved.
                If cConverter.ToBool(ItemData("IsLocked")) Then
                    lstNoteDateTime.Enabled = False
                    txtJobNote.Enabled = False
                Else
                    lstNoteDateTime.Enabled = True
                    txtJobNote.Enabled = True
                    txtJobNote.Focus()
                    ' Moves the caret to the end of the existing text so typing appends to the
                    ' note.
                    txtJobNote.SelectionStart = Len(txtJobNote.Text)
                End If
            End If

        ElseIf ValidEntry(txtJobNote, Translate("Note Details")) Then
            Dim bForCust As Boolean = False
            Dim NoteData As New Dictionary(Of String, String)
            NoteData("JobID") = JobID
            NoteData("Created") = cConverter.ToDateStr(lstNoteDateTime.Value)
            ' JobID and Created are filled before the panel controls are read into NoteData for
            ' the Notes table.
            DictionaryFromControls(panJobNotes, NoteData, "Notes")


            '// Notify the customer when the note has newly become visible to them
            If chkCustomerVisibleNote.Checked Then
                ' An existing note notifies only when it was not already for the customer: stored
                ' ForCustomer False and box checked gives True, stored True gives False. This
                ' reads ItemData, so the Edit step must run before saving an existing note.
                If SelNoteID > 0 Then
                    bForCust = Not cConverter.ToBool(ItemData("ForCustomer"))
                Else
                    bForCust = True
                End If
            End If

            ' The returned value becomes the note's ID, so the grid reload below can reselect the
            ' row just saved.
            SelNoteID = DBM.UpdateRSRow("ID=" & SelNoteID, "Notes", NoteData)
            If bForCust Then
                '// Trigger an Automated Notification
                If cConverter.ToBool(DBM.GetFieldValue("TrackMyCarSMS", "EventStatus", "JobID=" & JobID)) Then
                    TriggerEvent("TMC_Update", JobID, True)
                    UpdateCommsGrid(SelCommID)
                Else
                    TriggerEvent("TMC_Access", JobID, False)
                    UpdateCommsGrid(SelCommID)
                End If
            End If

            UpdateNotesGrid(SelNoteID)
            ParentJobForm.IsEdited = True
        End If
    End Sub

    Private Sub butNoteDeleteCancel_Click(sender As Object, e As EventArgs) Handles butNoteDeleteCancel.Click
        If butNoteDeleteCancel.Tag = "DELETE" Then
            ' Deletion happens without a confirmation prompt, and the grid reloads only if
            ' DeleteRSRow reports success.
            If DBM.DeleteRSRow("Notes", "ID=" & SelNoteID) Then
                UpdateNotesGrid()
            End If
        Else
            ' Cancel returns to browse mode and reloads the panel from the selected row,
            ' discarding any edits.
            SetNotesState(False)
            UpdateNotesSelection()
        End If
    End Sub


    '//============================================================================================
    '// TASK NOTES
    '//============================================================================================
    Private Sub UpdateTaskGrid(Optional lSelID As Long = 0)
        ' Any error in loading or formatting jumps to L0, where it is passed to ShowError with
        ' this method's name.
        On Error GoTo L0
        ' Board rows are left-joined to SubTasks and Employees, so entries without a task or
        ' employee still appear with empty labels.
        SQLSelect = "B.ID,B.DateEntry,E.Label [EmployeeName],E.Initials [EmployeeInitials],T.Label [Task],T.Color,B.Notes"
        LoadDataGrid(grdTaskNotes, DBM.OpenTable(SQLSelect, "Board [B] LEFT JOIN SubTasks [T] On B.SubTaskID=T.ID LEFT JOIN Employees [E] On B.EmployeeID=E.ID", "B.JobID=" & JobID, "B.DateEntry,B.Pos"), True, , , "ID", lSelID)

        If grdTaskNotes.Columns.Count > 0 Then
            With grdTaskNotes.Columns
                ' Colour is an unbound column added after binding; CellPainting fills it using the
                ' hidden Color value from the joined task.
                .Add("Colour", "")
                FormatColumn(.Item("DateEntry"), 50, "d/MM", , , Translate("Date"))
                FormatColumn(.Item("EmployeeInitials"), 30, , , , "")
                FormatColumn(.Item("Task"), 110, , , , Translate("Task"))
                FormatColumn(.Item("Colour"), 25, , , .Item("Task").Index, "")
                FormatColumn(.Item("Notes"), , , , , Translate("Notes"))
                .Item("EmployeeName").Visible = False
                .Item("Color").Visible = False
                '// Pack Down
                .Item("Notes").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End With

            '// Set Tooltips
            For Each row As DataGridViewRow In grdTaskNotes.Rows
                row.Cells("DateEntry").ToolTipText = cConverter.ToDateStr(row.Cells("DateEntry").Value, "dddd, dd MMM yyyy")
                row.Cells("EmployeeInitials").ToolTipText = cConverter.ToStr(row.Cells("EmployeeName").Value)
            Next
        End If

        SetTasksState(False)
        UpdateTasksSelection()
L0:
        cConverter.ShowError(Err(), "UpdateTaskGrid")
    End Sub

    ''' <summary>
    ''' Same mode switch as the notes, except that there is no Add button, and Edit and Delete
    ''' depend on the planning access code.
    ''' </summary>
    Private Sub SetTasksState(bEditMode As Boolean)

        grdTaskNotes.Enabled = Not bEditMode

        If bEditMode Then
            '// SHOW SAVE / CANCEL BUTTONS
            butTaskEditSave.Icon = My.Resources.save2
            butTaskEditSave.Tag = "SAVE"
            butTaskEditSave.Enabled = True
            butTaskEditSave.Visible = True
            butTaskDeleteCancel.Icon = My.Resources.cancel2
            butTaskDeleteCancel.Tag = "CANCEL"
            butTaskDeleteCancel.Enabled = True
            butTaskDeleteCancel.Visible = True
        Else
            '// SHOW EDIT / DELETE BUTTONS
            butTaskEditSave.Icon = My.Resources.edit2
            butTaskEditSave.Tag = "EDIT"
            butTaskEditSave.Enabled = grdTaskNotes.SelectedRows.Count = 1
            butTaskEditSave.Visible = (UA.Planning = "F")
            butTaskDeleteCancel.Icon = My.Resources.delete2
            butTaskDeleteCancel.Tag = "DELETE"
            butTaskDeleteCancel.Enabled = grdTaskNotes.SelectedRows.Count > 0
            butTaskDeleteCancel.Visible = (UA.Planning = "F")

        End If

        '// UPDATE EDIT PANEL
        panTaskNotes.Visible = bEditMode
    End Sub


    ''' <summary>
    ''' Sets SelTaskID and the note text from the single selected board entry; with no single
    ''' selection SelTaskID stays 0.
    ''' </summary>
    Private Sub UpdateTasksSelection()

        On Error Resume Next
        If Loading Or Working Then Exit Sub
        SelTaskID = 0
        Dim bValid = grdTaskNotes.SelectedRows.Count = 1

        '// BUTTONS
        butTaskEditSave.Enabled = bValid
        butTaskDeleteCancel.Enabled = bValid

        '// DATA
        txtTaskNote.Text = ""
        If Not bValid Then Exit Sub
        With grdTaskNotes.SelectedRows(0)
            SelTaskID = cConverter.ToLng(.Cells("ID").Value)
            txtTaskNote.Text = .Cells("Notes").Value.ToString
        End With
    End Sub

    Private Sub grdTaskNotes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTaskNotes.CellDoubleClick
        If butTaskEditSave.Enabled And butTaskEditSave.Visible Then
            butTaskEditSave_Click(sender, e)
        End If
    End Sub

    Private Sub grdTaskNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles grdTaskNotes.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butTaskDeleteCancel.Enabled And butTaskDeleteCancel.Visible Then
                butTaskDeleteCancel_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butTaskEditSave.Enabled And butTaskEditSave.Visible Then
                butTaskEditSave_Click(sender, e)
            End If
        End If
    End Sub


    Private Sub grdTaskNotes_SelectionChanged(sender As Object, e As EventArgs) Handles grdTaskNotes.SelectionChanged
        UpdateTasksSelection()
    End Sub

    '// MAIN BUTTONS
    Private Sub butTaskEditSave_Click(sender As Object, e As EventArgs) Handles butTaskEditSave.Click
        If butTaskEditSave.Tag = "EDIT" Then
            SetTasksState(True)
            txtTaskNote.Focus()
            txtTaskNote.SelectionStart = Len(txtTaskNote.Text)
        Else
            ' This local dictionary is separate from the ItemData field, so the saved job note
            ' state is left untouched.
            Dim ItemData As New Dictionary(Of String, String)
            DictionaryFromControls(panTaskNotes, ItemData, "Board")
            DBM.UpdateRSRow("ID=" & SelTaskID, "Board", ItemData)
            UpdateTaskGrid(SelTaskID)
            ParentJobForm.IsEdited = True
        End If
    End Sub


    Private Sub butTaskDeleteCancel_Click(sender As Object, e As EventArgs) Handles butTaskDeleteCancel.Click
        If butTaskDeleteCancel.Tag = "DELETE" Then
            ' Delete doesn't remove the Board row; after a Yes answer it only empties that row's
            ' Notes field.
            If Msg(Translate("Are you sure you want To clear the note Of the selected record") & "?", , MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes") Then
                DBM.ExecuteNonQuery("UPDATE Board Set Notes='' WHERE ID=" & SelTaskID)
                UpdateTaskGrid()
            End If
        Else
            SetTasksState(False)
            UpdateTasksSelection()
        End If
    End Sub


    ''' <summary>
    ''' Paints only the Colour column, using the row's hidden Color string as an HTML colour.
    ''' </summary>
    Private Sub grdTaskNotes_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdTaskNotes.CellPainting
        ' Header rows (row index below 0) are skipped, and a colour string that ColorTranslator
        ' can't parse is ignored by Resume Next.
        On Error Resume Next
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = grdTaskNotes.Columns("Colour").Index Then
            ' Transparent selection colour by default, then the task colour for both states, so a
            ' selected row keeps its colour swatch visible.
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim Col As String = grdTaskNotes.Rows(e.RowIndex).Cells("Color").Value.ToString
            If Col <> "" And Col <> "Nothing" And Col <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(Col)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub


    '//============================================================================================
    '// JOB COMM NOTES
    '//============================================================================================
    Private Sub UpdateCommsGrid(Optional lSelID As Long = 0)
        ' MessageType, IsInbound and IsUnread are loaded but hidden; they drive the icons, bold
        ' rows and the edit rule.
        SQLSelect = "ID,DateTimeSentReceived,Event,MessageType,Sender,Receiver,Message,IsInbound,IsUnread"

        ' Newest entries come first, with ID as a tie-break for equal timestamps.
        LoadDataGrid(grdJobComms, DBM.OpenTable(SQLSelect, "CommLog", "JobID=" & JobID, "DateTimeSentReceived DESC, ID DESC"), True, , , "ID", lSelID)
        Working = True
        With grdJobComms.Columns
            If .Count > 0 Then
                FormatColumn(.Item("DateTimeSentReceived"), 140, DTShort & " h:mm tt", , , Translate("Date / Time"))
                FormatColumn(.Item("Event"), 60, , , , Translate("Event"))
                FormatColumn(.Item("Sender"), 100, , , , Translate("Sender"))
                FormatColumn(.Item("Receiver"), 120, , , , Translate("Receiver"))
                FormatColumn(.Item("Message"), , , , , Translate("Message"))
                .Item("ID").Visible = False
                .Item("MessageType").Visible = False
                ' Pack Down
                .Item("Message").DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .Item("IsInbound").Visible = False
                .Item("IsUnread").Visible = False
            End If
        End With

        Working = False
        SetCommsState(False)
        ' Selection is refreshed before MarkAsRead, so rows loaded now still show their unread
        ' state until the next reload.
        UpdateCommsSelection()
        '// Indicate as read
        Messaging.MarkAsRead(NotificationTypes.SMS, "JobID=" & JobID)
    End Sub

    ''' <summary>
    ''' Runs after each data binding; the Contains check makes sure the image column is added once,
    ''' at position 0, however often the grid reloads.
    ''' </summary>
    Private Sub UpdateCommsGridIcons()
        With grdJobComms.Columns
            If Not .Contains("Icon") Then
                '// Add icon column
                Dim bicon As New DataGridViewImageColumn(False)
                bicon.Name = "Icon"
                bicon.DefaultCellStyle.NullValue = Nothing
                bicon.SortMode = DataGridViewColumnSortMode.Programmatic
                .Insert(0, bicon)
                FormatColumn(.Item("Icon"), 25, , , .Item("MessageType").Index, "")
            End If
        End With

        For Each row As DataGridViewRow In grdJobComms.Rows
            Dim st As String = cConverter.ToStr(row.Cells("MessageType").Value)
            ' MessageType "3" shows the email icon and "2" the mobile icon; other types leave the
            ' cell empty.
            If st = CStr(3) Then
                row.Cells("Icon").Value = My.Resources.email
            ElseIf st = CStr(2) Then
                row.Cells("Icon").Value = My.Resources.mobile
            End If

            ' Unread rows are drawn in bold using the grid's default font.
            If cConverter.ToBool(row.Cells("IsUnread").Value) Then row.DefaultCellStyle.Font = New Font(grdJobComms.DefaultCellStyle.Font, FontStyle.Bold)
        Next

    End Sub

    Private Sub SetCommsState(bEditMode As Boolean)
        grdJobComms.Enabled = Not bEditMode
        If bEditMode Then
            '// SHOW SAVE / CANCEL BUTTONS
            butCommEditSave.Icon = My.Resources.save2
            butCommEditSave.Tag = "SAVE"
            butCommEditSave.Enabled = True
            butCommEditSave.Visible = True
            butCommDeleteCancel.Icon = My.Resources.cancel2
            butCommDeleteCancel.Tag = "CANCEL"
            butCommDeleteCancel.Enabled = True
            butCommDeleteCancel.Visible = True
        Else
            '// SHOW EDIT / DELETE BUTTONS
            butCommEditSave.Icon = My.Resources.edit2
            butCommEditSave.Tag = "EDIT"
            butCommEditSave.Enabled = grdJobComms.SelectedRows.Count = 1
            butCommEditSave.Visible = (UserType = "O")
            butCommDeleteCancel.Icon = My.Resources.delete2
            butCommDeleteCancel.Tag = "DELETE"
            butCommDeleteCancel.Enabled = grdJobComms.SelectedRows.Count > 0
            butCommDeleteCancel.Visible = (UserType = "O")
        End If

        '// ADD BUTTON
        butCommAdd.Enabled = Not bEditMode
        panJobComms.Visible = bEditMode
    End Sub


    ''' <summary>
    ''' Besides setting SelCommID, it allows Edit and Delete only on rows with MessageType 4, the
    ''' type this form writes for manual entries.
    ''' </summary>
    Private Sub UpdateCommsSelection()

        On Error Resume Next
        If Loading Or Working Then Exit Sub
        SelCommID = 0
        Dim bValid = grdJobComms.SelectedRows.Count = 1

        '// BUTTONS
        butCommEditSave.Enabled = bValid
        butCommDeleteCancel.Enabled = bValid

        '// DATA
        txtCommNote.Text = ""
        lstCommDateTime.Value = Now()
        If Not bValid Then Exit Sub
        With grdJobComms.SelectedRows(0)
            ' Edit is enabled only for MessageType 4, and Delete follows Edit, so messages of
            ' other types can't be changed or removed here.
            butCommEditSave.Enabled = (.Cells("MessageType").Value = 4)
            butCommDeleteCancel.Enabled = butCommEditSave.Enabled
            SelCommID = cConverter.ToLng(.Cells("ID").Value)
        End With
    End Sub

    Private Sub grdJobComms_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grdJobComms.DataBindingComplete
        UpdateCommsGridIcons()
    End Sub


    Private Sub grdJobComms_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdJobComms.CellDoubleClick
        If butCommEditSave.Enabled And butCommEditSave.Visible Then
            butCommEditSave_Click(sender, e)
        End If
    End Sub

    Private Sub grdJobComms_KeyDown(sender As Object, e As KeyEventArgs) Handles grdJobComms.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butCommDeleteCancel.Enabled And butCommDeleteCancel.Visible Then
                butCommDeleteCancel_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butCommEditSave.Enabled And butCommEditSave.Visible Then
                butCommEditSave_Click(sender, e)
            End If
        End If
    End Sub


    Private Sub grdJobComms_SelectionChanged(sender As Object, e As EventArgs) Handles grdJobComms.SelectionChanged
        UpdateCommsSelection()
    End Sub

    '// MAIN BUTTONS
    Private Sub butCommSMS_Click(sender As Object, e As EventArgs) Handles butCommSMS.Click
        ' The comms grid is reloaded only when the SMS form's LoadForm returns True.
        If fSendSMS.LoadForm(JobID, Me) Then
            UpdateCommsGrid()
        End If
    End Sub
    Private Sub butCommAdd_Click(sender As Object, e As EventArgs) Handles butCommAdd.Click
        ' Add starts edit mode with SelCommID 0, so the save writes to ID 0.
        SetCommsState(True)
        SelCommID = 0
        lstCommDateTime.Value = Now()
        txtCommNote.Text = ""
        lstCommDateTime.Focus()
    End Sub

    Private Sub butCommEditSave_Click(sender As Object, e As EventArgs) Handles butCommEditSave.Click
        Dim ItemData As New Dictionary(Of String, String)
        If butCommEditSave.Tag = "EDIT" Then
            ' Edit loads the CommLog row into the panel controls before showing them; if no row is
            ' found, the form stays in browse mode.
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "CommLog", "ID=" & SelCommID))
            If ItemData IsNot Nothing Then
                LoadFormData(panJobComms, ItemData, "CommLog")
                SetCommsState(True)
                txtCommNote.Focus()
                txtCommNote.SelectionStart = Len(txtCommNote.Text)
            End If
        ElseIf ValidEntry(txtCommNote, Translate("Message")) Then
            ' Panel values are read first, then the fixed fields override them: job, full
            ' timestamp, date-only "yyyy-MM-dd" copy, type 4 and empty sender and receiver.
            DictionaryFromControls(panJobComms, ItemData, "CommLog")
            ItemData("JobID") = JobID
            ItemData("DateTimeSentReceived") = cConverter.ToDateStr(lstCommDateTime.Value)
            ItemData("DateSentReceived") = cConverter.ToDateStr(lstCommDateTime.Value, "yyyy-MM-dd")
            ItemData("MessageType") = 4
            ItemData("Sender") = ""
            ItemData("Receiver") = ""

            '// Update DB
            Dim lID As Long = DBM.UpdateRSRow("ID=" & SelCommID, "CommLog", ItemData)
            ' The grid reloads and reselects the entry only when the returned ID is positive;
            ' otherwise the panel stays in edit mode.
            If lID > 0 Then UpdateCommsGrid(lID)
        End If
    End Sub

    Private Sub butCommDeleteCancel_Click(sender As Object, e As EventArgs) Handles butCommDeleteCancel.Click
        If butCommDeleteCancel.Tag = "DELETE" Then
            ' As with notes, no confirmation is asked, and the grid reloads only after a
            ' successful delete.
            If DBM.DeleteRSRow("CommLog", "ID=" & SelCommID) Then
                UpdateCommsGrid()
            End If
        Else
            SetCommsState(False)
            UpdateCommsSelection()
        End If
    End Sub

End Class
