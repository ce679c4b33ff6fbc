' Lists the current sessions from the LoggedOn table joined to Users, lets a user whose access
' value is "F" remove selected sessions, and keeps the list current. Load translates the form and
' does a full reload. The refresh timer only compares record counts and reloads when they differ.
' Selection changes enable the shutdown button and store the selected computer names, which the
' next full reload passes to LoadDataGrid.
Imports XsysConverter

Public Class fUsersActive
    Private SelComputers As String
    Private UserAccess As String
    Private Working As Boolean
    Private UserData As New DataTable

    Private Sub fUsersActive_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fUsersActive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        grdUsers.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        UserAccess = UA.Users

        ' The button stays visible only if it was already visible and the access value is exactly
        ' "F", so any other value hides it.
        butShutdown.Visible = butShutdown.Visible And UserAccess = "F"

        UpdateUsersGrid(True)

    End Sub

    ''' <summary>
    ''' With bReloadList False, the table's record count is compared with the cached row count. For
    ''' example, 5 cached rows against 6 records triggers a full reload. Equal counts do nothing, so
    ''' changes to existing rows appear only after a full reload.
    ''' </summary>
    Private Sub UpdateUsersGrid(bReloadList As Boolean)
        Dim sSelect As String = "LO.ID,U.Username [Logged on User],U.UserTYpe [User Type],LO.DateLoggedOn [Logged On],LO.ComputerUsername [Computer User],LO.ComputerName [Computer Name],LO.Message"

        If bReloadList Then
            UserData = DBM.OpenTable(sSelect, "LoggedOn LO LEFT JOIN Users U ON LO.UserID=U.ID", , "DateLoggedOn")
        Else
            If (DBM.RecordCount("LoggedOn",, True) <> UserData.Rows.Count) Then
                ' If a person Logs in or out reload the entire list.
                UpdateUsersGrid(True)
                Exit Sub
            End If
        End If

        Dim PNRow As DataRow
        If bReloadList Then
            For Each PNRow In UserData.Rows
                    ' The User Type values are rewritten in the DataTable before binding, so the
                    ' grid shows the converted text instead of the stored value.
                    PNRow("User Type") = UT(cConverter.ToStr(PNRow("User Type")))
                Next

            ' SelComputers holds the comma-joined computer names captured by UpdateUsersSelection
            ' during earlier selections.
            LoadDataGrid(grdUsers, UserData, True, 1, Windows.Forms.SortOrder.Ascending, "Computer Name", Split(SelComputers, ","))

            With grdUsers.Columns
                If .Count > 0 Then
                    Dim imgColumn As DataGridViewImageColumn = New DataGridViewImageColumn()
                    imgColumn.Name = "Icon"
                    imgColumn.HeaderText = ""
                    imgColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                    imgColumn.Width = 25
                    ' The unbound image column is inserted at index 1 only when binding produced
                    ' columns, so the Count check keeps an empty grid untouched.
                    .Insert(1, imgColumn)

                    FormatColumn(.Item("Logged on User"), , , , , Translate("Logged on User"))
                    FormatColumn(.Item("User Type"), , , , , Translate("User Type"))
                    FormatColumn(.Item("Logged On"), , , , , Translate("Logged On"))
                    FormatColumn(.Item("Computer User"), , , , , Translate("Computer User"))
                    FormatColumn(.Item("Computer Name"), , , , , Translate("Computer Name"))
                    FormatColumn(.Item("Message"), , , , , Translate("Message"))
                    ' The icon column is unbound, so every row needs its image set by hand after
                    ' the column is inserted.
                    For Each row As DataGridViewRow In grdUsers.Rows
                        row.Cells("Icon").Value = My.Resources.person
                    Next
                End If
            End With
            UpdateUsersSelection()
        End If
    End Sub

    Private Sub UpdateUsersSelection()
        ' The Loading flag stops selection handling while the form is being translated.
        If Loading = True Then Exit Sub
        Dim bRowsSelected As Boolean = (grdUsers.SelectedRows.Count > 0)

        butShutdown.Enabled = bRowsSelected

        If bRowsSelected Then
            ' SelComputers is replaced only when rows are selected, so clearing the selection
            ' keeps the previous names.
            SelComputers = SelRowsText(grdUsers, "Computer Name")
        End If
    End Sub

    Private Sub grdUsers_SelectionChanged(sender As Object, e As EventArgs) Handles grdUsers.SelectionChanged
        UpdateUsersSelection()
    End Sub

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        UpdateUsersGrid(True)
    End Sub

    Private Sub butShutdown_Click(sender As Object, e As EventArgs) Handles butShutdown.Click
        If Msg(Translate("Are you sure you want to kick the selected user/s out of BririFen") & "?", Translate("Kickoff User"), MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes") Then
            For Each g As DataGridViewRow In grdUsers.SelectedRows
                ' Each selected grid row maps to one LoggedOn record, which is deleted by its ID
                ' cell.
                DBM.DeleteRSRow("LoggedOn", "ID=" & g.Cells("ID").Value)
            Next

            UpdateUsersGrid(True)

        End If
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub tmrRefresh_Tick(sender As Object, e As EventArgs) Handles tmrRefresh.Tick
        ' The timer uses the count-only check, so a full query runs only when a session was added
        ' or removed.
        UpdateUsersGrid(False)
    End Sub
End Class
