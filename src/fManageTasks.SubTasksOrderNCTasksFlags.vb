' Backs the task-management form's sub-task, ordering, non-calculated task and flag tabs by wiring
' grid, button and colour-picker events to table edits through DBM. Each editable tab works the
' same way: Add clears the selected ID to 0, Add and Edit switch the tab into editing through its
' Set...State helper, and Save collects the field values into a dictionary keyed by column name.
' Save then passes "ID=" plus the selected ID to UpdateRSRow and, when a positive id comes back,
' reloads the grid on that id. Cancel leaves editing and restores the fields from the grid
' selection. Sub-task percentages are stored as fractions, so screen values are divided by 100 on
' save and stored sums are multiplied by 100 when setting the input limit.
Imports XsysConverter

Partial Public Class fManageTasks
    Inherits System.Windows.Forms.Form

#Region "SubTasks"

    ''' <summary>
    ''' The Delete and Return keys reuse the button handlers only when that button is enabled and
    ''' visible, so the keyboard follows the same editing state as the buttons.
    ''' </summary>
    Private Sub grdSubTasks_KeyDown(sender As Object, e As KeyEventArgs) Handles grdSubTasks.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butSubTaskDelete.Enabled And butSubTaskDelete.Visible Then butSubTaskDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Return Then
            If butSubTaskEdit.Enabled And butSubTaskEdit.Visible Then butSubTaskEdit_Click(sender, e)
        End If
    End Sub

    Private Sub butSubTaskAdd_Click(sender As Object, e As EventArgs) Handles butSubTaskAdd.Click
        SetSubTasksState(True)
        ' With ID 0, the key condition passed to UpdateRSRow on save is "ID=0", which no existing
        ' row has.
        SelSubTaskID = 0
        txtSubTaskName.Text = ""
        ' Only non-group rows are summed, so the group row written by butGroupTaskSave never
        ' counts against the 100% budget. For example, stored ratios 0.30 and 0.25 sum to 0.55,
        ' which becomes 55, leaving a maximum of 45 for the new sub-task.
        Dim ratio As Decimal = cConverter.ToDec(DBM.ExecuteScalar("SELECT SUM(Ratio) FROM SubTasks WHERE TaskID=" & SelTask2ID & " AND IsGroup=0", True, True), -1)
        ' Scaling is skipped unless the sum is positive.
        If ratio > 0 Then ratio *= 100
        numSubTaskPercentage.Maximum = 100 - ratio
        ' If the stored ratios already add up to more than 100%, the maximum would go negative;
        ' for example, 1.2 becomes 120, giving -20, which is clamped to 0 here.
        If numSubTaskPercentage.Maximum < 0 Then numSubTaskPercentage.Maximum = 0
        ' Add pre-fills the input with the whole remaining share.
        numSubTaskPercentage.Value = numSubTaskPercentage.Maximum
        chkSubTaskPlannable.Checked = True
        txtSubTaskName.Select()
    End Sub

    Private Sub butSubTaskEdit_Click(sender As Object, e As EventArgs) Handles butSubTaskEdit.Click
        SetSubTasksState(True)
        ' The edited row's own ratio is left out of the sum, so its current percentage stays
        ' within the new maximum. The value is not reset; NumericUpDown lowers Value to Maximum by
        ' itself if needed.
        Dim ratio As Decimal = cConverter.ToDec(DBM.ExecuteScalar("SELECT SUM(Ratio) FROM SubTasks WHERE TaskID=" & SelTask2ID & " AND IsGroup=0 AND ID<>" & SelSubTaskID, True, True), -1)
        If ratio > 0 Then ratio *= 100
        numSubTaskPercentage.Maximum = 100 - ratio
        If numSubTaskPercentage.Maximum < 0 Then numSubTaskPercentage.Maximum = 0
        txtSubTaskName.Select()
    End Sub

    Private Sub butSubTaskDelete_Click(sender As Object, e As EventArgs) Handles butSubTaskDelete.Click
        ' The reply is compared with the translated "Yes" text, so the button captions and this
        ' comparison must use the same translation key.
        If Msg(Translate("WARNING") & ":" & vbCrLf & vbCrLf & Translate("This will also result in deleting all related planned tasks") & "?", "", MsgIcon.Critical, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
            ' The ID list is built from every selected grid row. Rows with IsLocked set are
            ' excluded from the SubTasks delete.
            If DBM.DeleteRSRow("SubTasks", "ID IN (" & SelRowsText(grdSubTasks, "ID", ",") & ") AND IsLocked=0", False, False) Then
                ' Board rows tied to the selected IDs are removed only when the SubTasks delete
                ' reports success.
                DBM.DeleteRSRow("Board", "SubTaskID IN (" & SelRowsText(grdSubTasks, "ID", ",") & ")", False, False)
                UpdateSubTasksGrid(0)
            End If
        End If
    End Sub

    Private Sub butSubTaskSave_Click(sender As Object, e As EventArgs) Handles butSubTaskSave.Click
        If ValidEntry(txtSubTaskName, Translate("Sub Task Name"), False, False, 0D, -1D, True) Then
            If ValidEntry(numSubTaskPercentage, Translate("Percentage"), True, True, 1D, 100D, True) Then
                Dim d As New Dictionary(Of String, String)
                d("TaskID") = SelTask2ID
                d("Label") = txtSubTaskName.Text
                ' The percentage is stored as a fraction, so 45 becomes 0.45. The sums in
                ' butSubTaskAdd_Click and butSubTaskEdit_Click rely on this scale.
                d("Ratio") = cConverter.ToDec(numSubTaskPercentage.Value / 100, -1)
                d("Color") = ColorTranslator.ToHtml(picSubTaskColor.BackColor)
                d("IsPlannable") = IIf(chkSubTaskPlannable.Checked, 1, 0)

                ' The lock flag is copied from the parent task at each save, so a sub-task follows
                ' its task's lock state.
                d("IsLocked") = IIf(cConverter.ToBool(DBM.GetFieldValue("IsLocked", "Tasks", "ID=" & SelTask2ID, "")), 1, 0)

                ' A returned id above 0 means the write succeeded; the grid then reloads with that
                ' row selected.
                Dim id = DBM.UpdateRSRow("ID=" & SelSubTaskID, "SubTasks", d, False, True)
                If id > 0 Then UpdateSubTasksGrid(id)
            End If
        End If
    End Sub

    Private Sub butSubTaskCancel_Click(sender As Object, e As EventArgs) Handles butSubTaskCancel.Click
        SetSubTasksState(False)
        UpdateSubTasksSelection()
    End Sub

    ''' <summary>
    ''' One handler serves both colour boxes, so it works on the sender rather than a named control.
    ''' </summary>
    Private Sub picSubTaskColor_Click(sender As Object, e As EventArgs) Handles picSubTaskColor.Click, picGroupTaskColor.Click
        Dim p = DirectCast(sender, PictureBox)
        ColorDialog.Color = p.BackColor
        If ColorDialog.ShowDialog = DialogResult.OK Then p.BackColor = ColorDialog.Color
    End Sub

    Private Sub butGroupTaskDelete_Click(sender As Object, e As EventArgs) Handles butGroupTaskDelete.Click
        ' On success, the form returns to having no group row: the ID is cleared, the panel is
        ' hidden and the checkbox can be used again.
        If DBM.DeleteRSRow("SubTasks", "ID=" & SelGroupSubTaskID, True, False) Then
            SelGroupSubTaskID = 0
            panGroupTask.Visible = False
            chkGroupTask.Enabled = True
            chkGroupTask.Checked = False
        End If
    End Sub

    Private Sub butGroupTaskSave_Click(sender As Object, e As EventArgs) Handles butGroupTaskSave.Click
        If ValidEntry(txtGroupedTaskName, Translate("Task Name"), False, False, 0D, -1D, True) Then
            If ValidEntry(numGroupTaskPercentage, Translate("Percentage"), True, True, 1D, 100D, True) Then
                Dim d As New Dictionary(Of String, String)
                d("TaskID") = SelTask2ID
                d("Label") = txtGroupedTaskName.Text
                d("Ratio") = cConverter.ToDec(numGroupTaskPercentage.Value / 100, -1)
                d("Color") = ColorTranslator.ToHtml(picGroupTaskColor.BackColor)
                ' IsGroup=1 marks this row as the group entry, which keeps it out of the ratio
                ' sums used by the sub-task add and edit handlers.
                d("IsGroup") = 1
                d("GroupLabourMaxValue") = numGroupLabourValue.Value
                Dim id = DBM.UpdateRSRow("ID=" & SelGroupSubTaskID, "SubTasks", d, False, True)
                If id > 0 Then
                    ' Keeping the returned id means later saves update the same row. Disabling the
                    ' checkbox stops the panel from being hidden while a group row exists.
                    SelGroupSubTaskID = id
                    chkGroupTask.Enabled = False
                    butGroupTaskDelete.Visible = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Order"

    Private Sub grdOrder_SelectionChanged(sender As Object, e As EventArgs) Handles grdOrder.SelectionChanged
        UpdateOrderSelection()
    End Sub

    Private Sub grdOrder_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdOrder.CellPainting
        ' Errors are swallowed, for example header rows with RowIndex -1, a missing cell value or
        ' text that ColorTranslator.FromHtml cannot parse. In those cases the cell keeps the white
        ' defaults set just below.
        On Error Resume Next
        ' The visible "Colour" column is painted from the HTML text held in the "Color" column of
        ' the same row.
        If e.ColumnIndex = grdOrder.Columns("Colour").Index Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.SelectionBackColor = Color.Transparent

            Dim c = grdOrder.Rows(e.RowIndex).Cells("Color").Value.ToString
            If c <> "" And c <> "Nothing" And c <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(c)
                ' The selection colour is set to the same colour so that selecting a row does not
                ' hide the swatch.
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    Private Sub butOrderUp_Click(sender As Object, e As EventArgs) Handles butOrderUp.Click
        ' These handlers rely on one row being selected. -1 moves it up one place and +1 moves it
        ' down, and the grid is then reloaded keeping SelOrderID selected.
        UpdatePositions(grdOrder, grdOrder.SelectedRows(0).Index, -1, "SubTasks")
        UpdateOrderGrid(SelOrderID, False)
    End Sub

    Private Sub butOrderDown_Click(sender As Object, e As EventArgs) Handles butOrderDown.Click
        UpdatePositions(grdOrder, grdOrder.SelectedRows(0).Index, 1, "SubTasks")
        UpdateOrderGrid(SelOrderID, False)
    End Sub
#End Region

#Region "Non Calculated Task"

    Private Sub grdNCTasks_SelectionChanged(sender As Object, e As EventArgs) Handles grdNCTasks.SelectionChanged
        UpdateNCTasksSelection()
    End Sub

    Private Sub grdNCTasks_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdNCTasks.CellPainting
        ' Uses the same colour-swatch painting as the order grid; errors leave the cell white.
        On Error Resume Next
        If e.ColumnIndex = grdNCTasks.Columns("Colour").Index Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.SelectionBackColor = Color.Transparent

            Dim c = grdNCTasks.Rows(e.RowIndex).Cells("Color").Value.ToString
            If c <> "" And c <> "Nothing" And c <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(c)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    Private Sub grdNCTasks_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdNCTasks.CellDoubleClick
        If butNCTaskEdit.Enabled And butNCTaskEdit.Visible Then butNCTaskEdit_Click(sender, e)
    End Sub

    Private Sub grdNCTasks_KeyDown(sender As Object, e As KeyEventArgs) Handles grdNCTasks.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If butNCTaskDelete.Enabled And butNCTaskDelete.Visible Then butNCTaskDelete_Click(sender, e)
            Case Keys.Return
                If butNCTaskEdit.Enabled And butNCTaskEdit.Visible Then butNCTaskEdit_Click(sender, e)
        End Select
    End Sub

    Private Sub butNCTaskAdd_Click(sender As Object, e As EventArgs) Handles butNCTaskAdd.Click
        SetNCTasksState(True)
        SelNCTaskID = 0
        txtNCTaskName.Text = ""
        txtNCTaskName.Select()
    End Sub

    Private Sub butNCTaskEdit_Click(sender As Object, e As EventArgs) Handles butNCTaskEdit.Click
        SetNCTasksState(True)
        txtNCTaskName.Select()
    End Sub

    Private Sub butNCTaskDelete_Click(sender As Object, e As EventArgs) Handles butNCTaskDelete.Click
        ' The IDs of all selected rows are joined with commas into one IN list.
        If DBM.DeleteRSRow("NCTasks", "ID IN (" & SelRowsText(grdNCTasks, "ID", ",") & ")", True, False) Then UpdateNCTasksGrid(0)
    End Sub

    Private Sub butNCTaskSave_Click(sender As Object, e As EventArgs) Handles butNCTaskSave.Click
        If ValidEntry(txtNCTaskName, Translate("Task Name"), False, False, 0D, -1D, True) Then
            Dim d As New Dictionary(Of String, String)
            ' Values are gathered from the controls on the tab first. Color is assigned
            ' afterwards, so the picture box's colour overrides any value the controls supplied.
            DictionaryFromControls(tabNCTasks, d, "NCTasks", True, True)
            d("Color") = ColorTranslator.ToHtml(picNCTaskColor.BackColor)
            Dim id = DBM.UpdateRSRow("ID=" & SelNCTaskID, "NCTasks", d, False, True)
            If id > 0 Then UpdateNCTasksGrid(id)
        End If
    End Sub

    Private Sub butNCTaskCancel_Click(sender As Object, e As EventArgs) Handles butNCTaskCancel.Click
        SetNCTasksState(False)
        UpdateNCTasksSelection()
    End Sub

    Private Sub picNCTaskColor_Click(sender As Object, e As EventArgs) Handles picNCTaskColor.Click
        ColorDialog.Color = picNCTaskColor.BackColor
        If ColorDialog.ShowDialog = DialogResult.OK Then picNCTaskColor.BackColor = ColorDialog.Color
    End Sub

#End Region

#Region "Flags"
    Private Sub grdFlags_SelectionChanged(sender As Object, e As EventArgs) Handles grdFlags.SelectionChanged
        UpdateFlagsSelection()
    End Sub

    Private Sub grdFlags_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdFlags.CellPainting
        ' Uses the same colour-swatch painting as the other grids; errors leave the cell white.
        On Error Resume Next
        If e.ColumnIndex = grdFlags.Columns("Colour").Index Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim c = grdFlags.Rows(e.RowIndex).Cells("Color").Value.ToString

            If c <> "" And c <> "Nothing" And c <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(c)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    Private Sub grdFlags_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdFlags.CellDoubleClick
        If butFlagEdit.Enabled And butFlagEdit.Visible Then butFlagEdit_Click(sender, e)
    End Sub

    Private Sub grdFlags_KeyDown(sender As Object, e As KeyEventArgs) Handles grdFlags.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butFlagDelete.Enabled And butFlagDelete.Visible Then butFlagDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Return Then
            If butFlagEdit.Enabled And butFlagEdit.Visible Then butFlagEdit_Click(sender, e)
        End If
    End Sub

    Private Sub butFlagAdd_Click(sender As Object, e As EventArgs) Handles butFlagAdd.Click
        SetFlagsState(True)
        SelFlagID = 0
        txtFlagLabel.Text = ""
        ' Index 0 of the top/bottom list is the choice that Save turns into an empty stored value.
        lstFlagTopBottom.SelectedIndex = 0
        txtFlagLabel.Select()

    End Sub

    Private Sub butFlagEdit_Click(sender As Object, e As EventArgs) Handles butFlagEdit.Click
        SetFlagsState(True)
        txtFlagLabel.Select()
    End Sub

    Private Sub butFlagDelete_Click(sender As Object, e As EventArgs) Handles butFlagDelete.Click
        If DBM.DeleteRSRow("Flags", "ID IN (" & SelRowsText(grdFlags, "ID", ",") & ")", True, False) Then UpdateFlagsGrid(0, True)
    End Sub

    Private Sub butFlagUp_Click(sender As Object, e As EventArgs) Handles butFlagUp.Click
        ' Moves the selected flag one position up (-1) or down (+1) in Flags, then reloads the
        ' grid keeping SelFlagID selected.
        UpdatePositions(grdFlags, grdFlags.SelectedRows(0).Index, -1, "Flags")
        UpdateFlagsGrid(SelFlagID, False)
    End Sub

    Private Sub butFlagDown_Click(sender As Object, e As EventArgs) Handles butFlagDown.Click
        UpdatePositions(grdFlags, grdFlags.SelectedRows(0).Index, 1, "Flags")
        UpdateFlagsGrid(SelFlagID, False)
    End Sub

    Private Sub butFlagSave_Click(sender As Object, e As EventArgs) Handles butFlagSave.Click
        If ValidEntry(txtFlagLabel, Translate("Flag Label"), False, False, 0D, -1D, True) Then
            Dim d As New Dictionary(Of String, String)
            ' Both link columns start as NULL. A column the tab's controls do not fill stays
            ' unlinked instead of keeping an old value.
            d("TaskID") = "NULL"
            d("SubTaskID") = "NULL"
            DictionaryFromControls(tabFlags, d, "Flags", True, True)

            d("Color") = ColorTranslator.ToHtml(picFlagColor.BackColor)
            ' The list's Tag names the column the list feeds (TaskID or SubTaskID). A selected
            ' value of 0 clears that link to NULL.
            If lstFlagTasks.Tag <> "" And lstFlagTasks.SelectedValue = 0 Then d(lstFlagTasks.Tag) = "NULL"
            ' The first top/bottom choice is written as an empty string to the column named by the
            ' list's Tag.
            If lstFlagTopBottom.SelectedIndex = 0 Then d(lstFlagTopBottom.Tag) = ""

            Dim id = DBM.UpdateRSRow("ID=" & SelFlagID, "Flags", d, False, True)
            If id > 0 Then UpdateFlagsGrid(id, True)
        End If
    End Sub

    Private Sub butFlagCancel_Click(sender As Object, e As EventArgs) Handles butFlagCancel.Click
        SetFlagsState(False)
        UpdateFlagsSelection()
    End Sub

    Private Sub picFlagColor_Click(sender As Object, e As EventArgs) Handles picFlagColor.Click
        ColorDialog.Color = picFlagColor.BackColor
        If ColorDialog.ShowDialog = DialogResult.OK Then picFlagColor.BackColor = ColorDialog.Color
    End Sub

    ''' <summary>
    ''' All three radio buttons share this handler, so it runs for both the unchecked and the
    ''' checked button. Whichever button is checked at that moment decides the list contents.
    ''' </summary>
    Private Sub rbFlag_CheckedChanged(sender As Object, e As EventArgs) Handles rbFlagSubTask.CheckedChanged, rbFlagTask.CheckedChanged, rbFlagAllTasks.CheckedChanged
        If rbFlagTask.Checked Then
            ' Tasks are listed by label and sub-tasks by Pos. The Tag records which column
            ' butFlagSave_Click should write the chosen ID to.
            FillList(lstFlagTasks, DBM.OpenTable("ID,Label", "Tasks", "", "Label"), "Label", "ID", False)
            lstFlagTasks.Tag = "TaskID"
        ElseIf rbFlagSubTask.Checked Then
            FillList(lstFlagTasks, DBM.OpenTable("ID,Label", "SubTasks", "", "Pos"), "Label", "ID", False)
            lstFlagTasks.Tag = "SubTaskID"
        Else
            lstFlagTasks.DataSource = Nothing
            lstFlagTasks.Items.Clear()
            lstFlagTasks.Tag = ""
        End If
        ' The list is usable only when the all-tasks radio is enabled and a task or sub-task
        ' source has been chosen.
        lstFlagTasks.Enabled = rbFlagAllTasks.Enabled And lstFlagTasks.Tag <> ""
    End Sub

    Private Sub chkGroupTask_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroupTask.CheckedChanged
        panGroupTask.Visible = chkGroupTask.Checked
        ' The delete button appears only once a group row has been saved and has an ID.
        butGroupTaskDelete.Visible = SelGroupSubTaskID > 0
    End Sub

#End Region

    Private Sub grdSubTasks_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdSubTasks.CellContentClick

    End Sub
End Class
