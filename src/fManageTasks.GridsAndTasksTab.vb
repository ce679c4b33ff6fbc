' Backs the task management form's grids for sub tasks, display order, NCTasks and flags, plus the
' selection, edit-mode and reorder handlers for the task grids. Each Update*Grid method queries a
' table through mGlobal.DBM.OpenTable and binds it with mGrid.LoadDataGrid. It then formats the
' columns with Working set, so the selection routines return early while columns change. Finally
' it calls Set*State(False) and the matching Update*Selection, which copies the selected row into
' the edit controls and sets the button states. Set*State switches a section between browsing and
' editing, and the up/down handlers swap Pos values through UpdatePositions before reloading
' without recomputing the order.
Imports System.Threading
Imports Microsoft.Win32
Imports XsysConverter

Partial Public Class fManageTasks
    Inherits System.Windows.Forms.Form

#Region "Subs & Functions"

    ''' <summary>
    ''' Loads the non-group sub tasks of the task selected in grdTasks2 (SelTask2ID), ordered by
    ''' Pos, and then reads that task's group row into the group panel. lSelID is handed to
    ''' LoadDataGrid together with the "ID" column name.
    ''' </summary>
    Private Sub UpdateSubTasksGrid(Optional ByVal lSelID As Long = 0)
        ' The empty [Colour] column is a swatch placeholder that grdSubTasks_CellPainting paints
        ' from the hidden Color value. Ratio is a fraction that is shown as a percentage.
        SQLSelect = "ID,Color,'' [Colour],Label AS [Sub Task Name],Ratio AS [Percentage],IsPlannable,IsLocked"
        mGrid.LoadDataGrid(grdSubTasks, mGlobal.DBM.OpenTable(SQLSelect, "SubTasks", "TaskID=" & SelTask2ID & " AND IsGroup=0", "Pos"), True, -1, SortOrder.Ascending, "ID", lSelID)
        Working = True
        With grdSubTasks.Columns
            If .Count > 0 Then
                mGrid.FormatColumn(.Item("Colour"), 25, , , 0)
                mGrid.FormatColumn(.Item("Sub Task Name"), , , , , Translate("Sub Task Name"))
                ' The % format multiplies by 100, so a Ratio of 0.255 shows as 25.5%. The third
                ' section makes an exact zero show as 0%.
                mGrid.FormatColumn(.Item("Percentage"), 90, "#.##%;-#.##%;0%", , , Translate("Percentage"))
                mGrid.FormatColumn(.Item("IsPlannable"), 70, , , , Translate("Plannable"))
                mGrid.FormatColumn(.Item("IsLocked"), 50, , , , Translate("Locked"))
                .Item("Color").Visible = False
            End If
        End With
        Working = False

        ' The group row (IsGroup=1) is read separately from the grid rows. SelectFirstRow uses
        ' only the first row if a task has several.
        Dim row = mGlobal.DBM.SelectFirstRow(mGlobal.DBM.OpenTable("*", "SubTasks", "TaskID=" & SelTask2ID & " And IsGroup=1"))
        If row IsNot Nothing Then
            SelGroupSubTaskID = cConverter.ToLng(row("ID"))
            Me.numGroupLabourValue.Value = cConverter.ToDec(row("GroupLabourMaxValue"))
            Me.txtGroupedTaskName.Text = cConverter.ToStr(row("Label"))
            ' Ratio is stored as a fraction and the control works in percent, so 0.4 becomes 40.
            Me.numGroupTaskPercentage.Value = cConverter.ToDec(row("Ratio")) * 100
            ' Color holds an HTML colour string, which FromHtml turns into the panel colour.
            Me.picGroupTaskColor.BackColor = System.Drawing.ColorTranslator.FromHtml(row("Color").ToString)
        Else
            ' With no group row, SelGroupSubTaskID is reset to 0, which hides the panel and
            ' re-enables the checkbox below. The percentage defaults to the full 100.
            SelGroupSubTaskID = 0
            Me.numGroupLabourValue.Value = 0
            Me.txtGroupedTaskName.Text = ""
            Me.numGroupTaskPercentage.Value = 100
            Me.picGroupTaskColor.BackColor = Color.White
        End If
        ' Once a group row exists, the checkbox is ticked and locked, so it cannot be unticked
        ' here. A group can only be created while none exists.
        Me.chkGroupTask.Checked = (SelGroupSubTaskID > 0)
        Me.chkGroupTask.Enabled = Not Me.chkGroupTask.Checked
        Me.panGroupTask.Visible = (SelGroupSubTaskID > 0)

        SetSubTasksState(False)

        UpdateSubTasksSelection()
    End Sub

    ''' <summary>
    ''' Lists every sub task of every task in Pos order, with its task's label. bUpdateDefaultOrder
    ''' runs mData.UpdateDefaultRecordOrder on SubTasks.Pos before loading.
    ''' </summary>
    Private Sub UpdateOrderGrid(Optional ByVal lSelID As Long = 0, Optional ByVal bUpdateDefaultOrder As Boolean = True)

        If bUpdateDefaultOrder Then mData.UpdateDefaultRecordOrder("SubTasks", "Pos")

        SQLSelect = "ST.ID, ST.Pos [Order], ST.Color, '' [Colour],ST.Label AS [Sub Task Name],T.Label [Task Category],ST.IsPlannable"
        ' The LEFT JOIN keeps sub tasks whose TaskID has no matching task, leaving Task Category
        ' empty. OrderTable is kept so UpdateOrderSelection can tell whether the selected row is
        ' the last one.
        OrderTable = mGlobal.DBM.OpenTable(SQLSelect, "SubTasks ST LEFT JOIN Tasks T ON ST.TaskID=T.ID", , "ST.Pos")
        mGrid.LoadDataGrid(grdOrder, OrderTable, True, -1, SortOrder.Ascending, "ID", lSelID)
        Working = True
        With grdOrder.Columns
            If .Count > 0 Then
                mGrid.FormatColumn(.Item("Order"), , , , , Translate("Order"))
                mGrid.FormatColumn(.Item("Colour"), 25)
                mGrid.FormatColumn(.Item("Sub Task Name"), , , , , Translate("Sub Task Name"))
                mGrid.FormatColumn(.Item("Task Category"), , , , , Translate("Task Category"))
                mGrid.FormatColumn(.Item("IsPlannable"), , , , , Translate("Plannable"))
                .Item("Color").Visible = False
            End If
        End With
        Working = False

        UpdateOrderSelection()
    End Sub

    ''' <summary>
    ''' Loads all NCTasks sorted by Label rather than by a position column, so this grid has no
    ''' reordering.
    ''' </summary>
    Private Sub UpdateNCTasksGrid(Optional ByVal lSelID As Long = 0)
        SQLSelect = "ID,Color,'' [Colour],Label AS [Task Name]"
        mGrid.LoadDataGrid(grdNCTasks, mGlobal.DBM.OpenTable(SQLSelect, "NCTasks", , "Label"), True, -1, SortOrder.Ascending, "ID", lSelID)
        Working = True
        With grdNCTasks.Columns
            If .Count > 0 Then
                mGrid.FormatColumn(.Item("Colour"), 25, , , 0)
                mGrid.FormatColumn(.Item("Task Name"), , , , , Translate("Task Name"))
                .Item("Color").Visible = False
            End If
        End With
        Working = False

        SetNCTasksState(False)

        UpdateNCTasksSelection()
    End Sub

    ''' <summary>
    ''' Loads the flags in Pos order with the labels of the task and sub task they point to.
    ''' bUpdateDefaultOrder works as in UpdateOrderGrid but on Flags.Pos.
    ''' </summary>
    Private Sub UpdateFlagsGrid(Optional ByVal lSelID As Long = 0, Optional ByVal bUpdateDefaultOrder As Boolean = True)

        If bUpdateDefaultOrder Then mData.UpdateDefaultRecordOrder("Flags", "Pos")

        ' The CASE shows '???' when a flag holds a TaskID or SubTaskID above 0 with no matching
        ' row. An ID of 0 or NULL just leaves the label empty. TaskID and SubTaskID are fetched
        ' for UpdateFlagsSelection and hidden in the grid.
        SQLSelect = "F.ID,F.Color,'' [Colour],F.Label,(CASE WHEN F.TaskID>0 AND T.Label IS NULL THEN '???' ELSE T.Label END) [Task],(CASE WHEN F.SubTaskID>0 AND ST.Label IS NULL THEN '???' ELSE ST.Label END) [SubTask],F.TopBottom,F.TaskID,F.SubTaskID"
        ' FlagsTable is kept so UpdateFlagsSelection can bound the Down button by its row count.
        FlagsTable = mGlobal.DBM.OpenTable(SQLSelect, "Flags [F] LEFT JOIN Tasks [T] ON F.TaskID=T.ID LEFT JOIN SubTasks [ST] ON F.SubTaskID=ST.ID", , "F.Pos")
        mGrid.LoadDataGrid(grdFlags, FlagsTable, True, -1, SortOrder.Ascending, "ID", lSelID)
        Working = True
        With grdFlags.Columns
            If .Count > 0 Then
                mGrid.FormatColumn(.Item("Colour"), 25, , , 0)
                mGrid.FormatColumn(.Item("Label"), , , , , Translate("Label"))
                mGrid.FormatColumn(.Item("Task"), , , , , Translate("Task"))
                mGrid.FormatColumn(.Item("SubTask"), , , , , Translate("Sub Task"))
                mGrid.FormatColumn(.Item("TopBottom"), 100, , , , Translate("Top/Bottom"))
                .Item("Color").Visible = False
                .Item("TaskID").Visible = False
                .Item("SubTaskID").Visible = False
            End If
        End With
        Working = False

        SetFlagsState(False)

        UpdateFlagsSelection()
    End Sub

    ''' <summary>
    ''' Copies the single selected task into the tabTasks controls and sets the button states. The
    ''' early return keeps it idle while the form loads or a grid is being formatted.
    ''' </summary>
    Private Sub UpdateTasksSelection()

        If mGlobal.Loading Or Me.Working Then Return

        ' Any failing step, such as a missing cell or a failed query, is skipped and the rest
        ' still run. The button states therefore still get set.
        On Error Resume Next

        ' SelTaskID is cleared first, so it stays 0 unless exactly one row is selected.
        SelTaskID = 0

        Dim bSel As Boolean = grdTasks.SelectedRows.Count = 1
        butTaskEdit.Enabled = bSel
        butTaskDelete.Enabled = False
        butTaskUp.Enabled = False
        butTaskDown.Enabled = False

        If Not bSel Then
            txtTaskName.Text = ""
            lstTaskDepartment.SelectedIndex = -1
            chkHidden.Checked = False
        Else
            With grdTasks.SelectedRows(0)
                SelTaskID = cConverter.ToLng(.Cells("ID").Value)
                ' Locked tasks can be edited but not deleted.
                butTaskDelete.Enabled = Not cConverter.ToBool(.Cells("IsLocked").Value)
                ' Up needs a row above and Down a row below. With 5 rows, index 0 allows only Down
                ' and index 4 only Up.
                butTaskUp.Enabled = .Index > 0
                butTaskDown.Enabled = .Index < TasksTable.Rows.Count - 1
                ' The controls are filled from a fresh read of the full Tasks row, not from the
                ' grid cells, so fields not shown in the grid are loaded too.
                mData.LoadFormData(tabTasks, mGlobal.DictionaryFromRSRow(mGlobal.DBM.OpenTable("*", "Tasks", "ID=" & SelTaskID)), "Tasks")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reacts to a change of task in grdTasks2 by rebuilding the sub task grid for that task.
    ''' </summary>
    Private Sub UpdateTasks2Selection()
        If mGlobal.Loading Or Me.Working Then Return

        On Error Resume Next

        SelTask2ID = 0
        ' The old columns are cleared before reloading, so a failed or empty reload does not leave
        ' the previous task's sub tasks on screen.
        grdSubTasks.Columns.Clear()

        Dim bSel As Boolean = grdTasks2.SelectedRows.Count = 1
        butSubTaskAdd.Enabled = bSel

        If bSel Then
            With grdTasks2.SelectedRows(0)
                SelTask2ID = cConverter.ToLng(.Cells("ID").Value)
            End With
        End If

        ' SelSubTaskID is passed so the previously selected sub task is reselected if the new list
        ' contains it.
        UpdateSubTasksGrid(SelSubTaskID)
    End Sub

    ''' <summary>
    ''' Copies the selected sub task into its edit controls. Delete stays disabled for locked sub
    ''' tasks.
    ''' </summary>
    Private Sub UpdateSubTasksSelection()

        If mGlobal.Loading Or Me.Working Then Return

        Dim bSel As Boolean = grdSubTasks.SelectedRows.Count = 1
        butSubTaskEdit.Enabled = bSel
        butSubTaskDelete.Enabled = False

        If Not bSel Then
            txtSubTaskName.Text = ""
            numSubTaskPercentage.Value = 0
            picSubTaskColor.BackColor = Color.White
            chkSubTaskPlannable.Checked = False
        Else
            With grdSubTasks.SelectedRows(0)
                SelSubTaskID = cConverter.ToLng(.Cells("ID").Value)
                butSubTaskDelete.Enabled = Not cConverter.ToBool(.Cells("IsLocked").Value)
                txtSubTaskName.Text = .Cells("Sub Task Name").Value.ToString
                ' Maximum is set before Value, because NumericUpDown rejects a value above its
                ' current Maximum. A Ratio of 0.75 is written as 75.
                numSubTaskPercentage.Maximum = 100
                numSubTaskPercentage.Value = cConverter.ToDec(.Cells("Percentage").Value) * 100
                chkSubTaskPlannable.Checked = cConverter.ToBool(.Cells("IsPlannable").Value)
                picSubTaskColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.Cells("Color").Value.ToString)
            End With
        End If

    End Sub

    ''' <summary>
    ''' SelOrderID is only updated on a single selection. Otherwise it keeps its last value while
    ''' both move buttons turn off.
    ''' </summary>
    Private Sub UpdateOrderSelection()
        If mGlobal.Loading Or Me.Working Then Return

        Dim bSel As Boolean = grdOrder.SelectedRows.Count = 1
        butOrderUp.Enabled = False
        butOrderDown.Enabled = False

        If bSel Then
            With grdOrder.SelectedRows(0)
                SelOrderID = cConverter.ToLng(.Cells("ID").Value)
                butOrderUp.Enabled = .Index > 0
                butOrderDown.Enabled = .Index < OrderTable.Rows.Count - 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected NCTasks row into its edit controls. Delete is allowed only for IDs above
    ''' 0.
    ''' </summary>
    Private Sub UpdateNCTasksSelection()

        If mGlobal.Loading Or Me.Working Then Return

        Dim bSel As Boolean = grdNCTasks.SelectedRows.Count = 1
        butNCTaskEdit.Enabled = bSel
        butNCTaskDelete.Enabled = False

        If Not bSel Then
            txtNCTaskName.Text = ""
            picNCTaskColor.BackColor = Color.White
            chkSubTaskPlannable.Checked = False
        Else
            With grdNCTasks.SelectedRows(0)
                SelNCTaskID = cConverter.ToLng(.Cells("ID").Value)
                butNCTaskDelete.Enabled = (SelNCTaskID > 0)
                txtNCTaskName.Text = .Cells("Task Name").Value.ToString
                picNCTaskColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.Cells("Color").Value.ToString)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected flag into its controls, including which scope radio button applies and
    ''' the Top/Bottom choice.
    ''' </summary>
    Private Sub UpdateFlagsSelection()
        If mGlobal.Loading Or Me.Working Then Return

        Dim bSel As Boolean = grdFlags.SelectedRows.Count = 1
        butFlagEdit.Enabled = bSel
        butFlagDelete.Enabled = False
        butFlagUp.Enabled = False
        butFlagDown.Enabled = False

        If Not bSel Then
            txtFlagLabel.Text = ""
            picFlagColor.BackColor = Color.White
        Else
            With grdFlags.SelectedRows(0)
                SelFlagID = cConverter.ToLng(.Cells("ID").Value)
                butFlagDelete.Enabled = (SelFlagID > 0)
                butFlagUp.Enabled = .Index > 0
                butFlagDown.Enabled = .Index < FlagsTable.Rows.Count - 1
                txtFlagLabel.Text = .Cells("Label").Value.ToString
                ' The colour resets to white first, so an empty, "Nothing" or "Transparent" value
                ' leaves a white swatch. Other values go through PBFunc.GetFlagColour.
                picFlagColor.BackColor = Color.White
                Dim sColor As String = .Cells("Color").Value.ToString
                If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then picFlagColor.BackColor = PBFunc.GetFlagColour(sColor)
                ' TaskID takes precedence. A flag with both IDs set shows as a task flag, and one
                ' with neither counts as all tasks.
                If cConverter.ToLng(.Cells("TaskID").Value) > 0 Then
                    rbFlagTask.Checked = True
                    lstFlagTasks.SelectedValue = cConverter.ToLng(.Cells("TaskID").Value)
                ElseIf cConverter.ToLng(.Cells("SubTaskID").Value) > 0 Then
                    rbFlagSubTask.Checked = True
                    lstFlagTasks.SelectedValue = cConverter.ToLng(.Cells("SubTaskID").Value)
                Else
                    rbFlagAllTasks.Checked = True
                End If
                ' "T" maps to list index 1, "B" to index 2, and any other value, empty included,
                ' to index 0.
                Select Case cConverter.ToStr(.Cells("TopBottom").Value)
                    Case "T" : lstFlagTopBottom.SelectedIndex = 1
                    Case "B" : lstFlagTopBottom.SelectedIndex = 2
                    Case Else : lstFlagTopBottom.SelectedIndex = 0
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' bEditMode True locks the grid and its buttons and shows Save/Cancel with the fields enabled.
    ''' False restores browsing.
    ''' </summary>
    Private Sub SetTasksState(ByVal bEditMode As Boolean)
        grdTasks.Enabled = Not bEditMode
        butTaskAdd.Enabled = Not bEditMode
        butTaskEdit.Enabled = Not bEditMode
        butTaskDelete.Enabled = Not bEditMode
        butTaskUp.Enabled = Not bEditMode
        butTaskDown.Enabled = Not bEditMode
        butTaskSave.Visible = bEditMode
        butTaskCancel.Visible = bEditMode
        txtTaskName.Enabled = bEditMode
        txtTaskCode.Enabled = bEditMode
        ' For an existing, locked task the code field stays read-only even in edit mode. A new
        ' task (SelTaskID 0) skips this check.
        If SelTaskID > 0 Then txtTaskCode.Enabled = (bEditMode And Not cConverter.ToBool(grdTasks.SelectedRows(0).Cells("IsLocked").Value))
        txtTaskDefaultValue.Enabled = bEditMode
        lstTaskDepartment.Enabled = bEditMode
        chkHidden.Enabled = bEditMode

        ' Leaving edit mode re-enables Edit/Delete from the selection count. Up/Down stay off
        ' until UpdateTasksSelection recomputes them, as butCancelTask_Click does.
        If Not bEditMode Then
            butTaskEdit.Enabled = grdTasks.SelectedRows.Count = 1
            butTaskDelete.Enabled = grdTasks.SelectedRows.Count = 1
        End If

        ' An empty grid leaves nothing to show, so the fields are blanked.
        If grdTasks.Rows.Count = 0 Then
            txtTaskName.Text = ""
            txtTaskCode.Text = ""
            txtTaskDefaultValue.Text = ""
            lstTaskDepartment.SelectedIndex = -1
            chkHidden.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same edit/browse switch for sub tasks. It also locks grdTasks2, so the parent task cannot
    ''' change while a sub task is being edited.
    ''' </summary>
    Private Sub SetSubTasksState(ByVal bEditMode As Boolean)
        grdTasks2.Enabled = Not bEditMode
        grdSubTasks.Enabled = Not bEditMode
        butSubTaskAdd.Enabled = Not bEditMode
        butSubTaskEdit.Enabled = Not bEditMode
        butSubTaskDelete.Enabled = Not bEditMode
        butSubTaskSave.Visible = bEditMode
        butSubTaskCancel.Visible = bEditMode
        txtSubTaskName.Enabled = bEditMode
        numSubTaskPercentage.Enabled = bEditMode
        picSubTaskColor.Enabled = bEditMode
        chkSubTaskPlannable.Enabled = bEditMode

        If Not bEditMode Then
            butSubTaskEdit.Enabled = grdSubTasks.SelectedRows.Count = 1
            butSubTaskDelete.Enabled = grdSubTasks.SelectedRows.Count = 1
        End If

        If grdSubTasks.Rows.Count = 0 Then
            txtSubTaskName.Text = ""
            numSubTaskPercentage.Value = 0
            picSubTaskColor.BackColor = Color.White
            chkSubTaskPlannable.Checked = False
        End If
    End Sub

    Private Sub SetNCTasksState(ByVal bEditMode As Boolean)
        grdNCTasks.Enabled = Not bEditMode
        butNCTaskAdd.Enabled = Not bEditMode
        butNCTaskEdit.Enabled = Not bEditMode
        butNCTaskDelete.Enabled = Not bEditMode
        butNCTaskSave.Visible = bEditMode
        butNCTaskCancel.Visible = bEditMode
        txtNCTaskName.Enabled = bEditMode
        picNCTaskColor.Enabled = bEditMode
        chkSubTaskPlannable.Enabled = bEditMode

        If Not bEditMode Then
            butNCTaskEdit.Enabled = grdNCTasks.SelectedRows.Count = 1
            butNCTaskDelete.Enabled = grdNCTasks.SelectedRows.Count = 1
        End If

        If grdNCTasks.Rows.Count = 0 Then
            txtNCTaskName.Text = ""
            picNCTaskColor.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Same edit/browse switch for flags.
    ''' </summary>
    Private Sub SetFlagsState(ByVal bEditMode As Boolean)
        grdFlags.Enabled = Not bEditMode
        butFlagAdd.Enabled = Not bEditMode
        butFlagEdit.Enabled = Not bEditMode
        butFlagDelete.Enabled = Not bEditMode
        butFlagUp.Enabled = Not bEditMode
        butFlagDown.Enabled = Not bEditMode
        butFlagSave.Visible = bEditMode
        butFlagCancel.Visible = bEditMode
        txtFlagLabel.Enabled = bEditMode
        picFlagColor.Enabled = bEditMode
        rbFlagAllTasks.Enabled = bEditMode
        rbFlagTask.Enabled = bEditMode
        rbFlagSubTask.Enabled = bEditMode
        ' lstFlagTasks is only enabled in edit mode when its Tag holds something. The Tag is set
        ' by other code.
        lstFlagTasks.Enabled = bEditMode And lstFlagTasks.Tag <> ""
        lstFlagTopBottom.Enabled = bEditMode

        If Not bEditMode Then
            butFlagEdit.Enabled = grdFlags.SelectedRows.Count = 1
            butFlagDelete.Enabled = grdFlags.SelectedRows.Count = 1
        End If

        If grdFlags.Rows.Count = 0 Then
            txtFlagLabel.Text = ""
            picFlagColor.BackColor = Color.White
            rbFlagAllTasks.Checked = True
            lstFlagTopBottom.SelectedIndex = 0
        End If

    End Sub

#End Region

#Region "Grids Functions and Events"

    ''' <summary>
    ''' Swaps the Pos of the row at iIndex with its neighbour at iIndex + iMovement, treating Pos as
    ''' the 1-based grid index. This relies on the grid being sorted by Pos, with Pos running 1, 2,
    ''' 3 and so on.
    ''' </summary>
    Private Sub UpdatePositions(ByRef oGrid As DataGridView, ByVal iIndex As Integer, ByVal iMovement As Integer, ByVal sTable As String)
        ' For example, moving index 2 up (-1) sets that row's Pos to 2 here, and the next
        ' statement gives the row at index 1 Pos 3. Both statements must run, or two rows end up
        ' sharing a Pos.
        mGlobal.DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & iIndex + iMovement + 1 & "' WHERE ID=" & oGrid.Rows(iIndex).Cells("ID").Value, True, True)
        mGlobal.DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & iIndex + 1 & "' WHERE ID=" & oGrid.Rows(iIndex + iMovement).Cells("ID").Value, True, True)
    End Sub

    Private Sub grdTasks_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdTasks.SelectionChanged
        UpdateTasksSelection()
    End Sub

    ''' <summary>
    ''' A double-click opens editing only when the Edit button is enabled and visible, which follows
    ''' the same selection and mode rules.
    ''' </summary>
    Private Sub grdTasks_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdTasks.CellDoubleClick
        If butTaskEdit.Enabled And butTaskEdit.Visible Then
            butTaskEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The Enter key follows the same rule as a double-click.
    ''' </summary>
    Private Sub grdTasks_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdTasks.KeyDown
        If e.KeyCode = Keys.Return AndAlso (butTaskEdit.Enabled And butTaskEdit.Visible) Then
            butTaskEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clearing SelTaskID to 0 marks the save as an insert, and makes SetTasksState leave the code
    ''' field editable.
    ''' </summary>
    Private Sub butTaskAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskAdd.Click
        SelTaskID = 0
        txtTaskName.Text = ""
        txtTaskCode.Text = ""
        txtTaskDefaultValue.Text = ""
        lstTaskDepartment.SelectedIndex = -1
        chkHidden.Checked = False
        SetTasksState(True)
        txtTaskName.Select()
    End Sub

    Private Sub butTaskEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskEdit.Click
        SetTasksState(True)
        lstTaskDepartment.Select()
    End Sub

    ''' <summary>
    ''' Deletes every selected task after a confirmation, then deletes its sub tasks, Board rows and
    ''' TaskValues.
    ''' </summary>
    Private Sub butTaskDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskDelete.Click
        Dim sMessage As String = Translate("WARNING") & ":" & vbCrLf & vbCrLf & _
            Translate("This will also result in deleting data related to this task such as") & ":" & vbCrLf & _
            "- " & Translate("sub tasks") & vbCrLf & _
            "- " & Translate("planned tasks") & vbCrLf & _
            "- " & Translate("task values")
        ' The reply is compared with the translated "Yes", so it works in any language the
        ' Translate table supplies.
        If mForms.Msg(sMessage, "", MsgIcon.Critical, Translate("Yes|No"), 0, True, Nothing, Nothing) = Translate("Yes") Then
            Dim sIDs As String = mGrid.SelRowsText(grdTasks, "ID", ",")
            ' The dependent rows are only deleted when the Tasks delete reports success, so a
            ' refused delete leaves them in place.
            If mGlobal.DBM.DeleteRSRow("Tasks", "ID IN (" & sIDs & ")", True, False) Then
                mGlobal.DBM.DeleteRSRow("SubTasks", "TaskID IN (" & sIDs & ")", False, False)
                mGlobal.DBM.DeleteRSRow("Board", "TaskID IN (" & sIDs & ")", False, False)
                mGlobal.DBM.DeleteRSRow("TaskValues", "TaskID IN (" & sIDs & ")", False, False)
                UpdateTasksGrid(0, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the task: the code must be unique among other task IDs, the form is collected into a
    ''' dictionary, and the Tasks row is inserted or updated.
    ''' </summary>
    Private Sub butTaskSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskSave.Click
        Dim lID As Long
        Dim lDeptID As Long
        Dim dictData As Dictionary(Of String, String)

        If mData.UniqueEntry(txtTaskCode, Translate("Task Code"), "Tasks", "ID=" & SelTaskID, True) Then
            lDeptID = 0
            dictData = New Dictionary(Of String, String)
            mGlobal.DictionaryFromControls(tabTasks, dictData, "Tasks", True, True)
            ' The default value is stored only if it parses as a number above 0. "12.5" is kept,
            ' while "0", "-3", empty text or "abc" (read as -1) become NULL.
            If Not (cConverter.ToDbl(txtTaskDefaultValue.Text, -1) > 0) Then
                dictData("DefaultValue") = "NULL"
            End If
            ' The department is only pushed to existing Board rows when editing an existing task.
            ' A new task has no Board rows yet.
            If SelTaskID > 0 Then
                lDeptID = cConverter.ToLng(dictData("DeptID"))
            End If
            ' The filter ID=SelTaskID selects the row to update. With SelTaskID 0 the returned lID
            ' is used as the saved row's ID, and a value of 0 or less skips everything below.
            lID = mGlobal.DBM.UpdateRSRow("ID=" & SelTaskID, "Tasks", dictData, False, True)
            If lID > 0 Then
                If lDeptID > 0 Then
                    mGlobal.DBM.ExecuteNonQuery("UPDATE Board SET TaskDeptID=" & lDeptID & " WHERE TaskID=" & lID, True, True)
                End If
                ' Task values are recalculated before the grid reload, which then selects the
                ' saved task.
                mCalcs.UpdateTaskValuesData()
                UpdateTasksGrid(lID, True)
            End If
        End If
    End Sub

    Private Sub butCancelTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskCancel.Click
        SetTasksState(False)
        UpdateTasksSelection()
    End Sub

    ''' <summary>
    ''' Up is only enabled for a single selection with a row above, so SelectedRows(0) and the
    ''' neighbour exist. False skips reordering, so the swapped Pos values are reloaded as they are.
    ''' </summary>
    Private Sub butTaskUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskUp.Click
        UpdatePositions(grdTasks, grdTasks.SelectedRows(0).Index, -1, "Tasks")
        UpdateTasksGrid(SelTaskID, False)
    End Sub

    Private Sub butTaskDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTaskDown.Click
        UpdatePositions(grdTasks, grdTasks.SelectedRows(0).Index, 1, "Tasks")
        UpdateTasksGrid(SelTaskID, False)
    End Sub

    ''' <summary>
    ''' A task change in grdTasks2 rebuilds the sub task grid through UpdateTasks2Selection.
    ''' </summary>
    Private Sub grdTasks2_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdTasks2.SelectionChanged
        UpdateTasks2Selection()
    End Sub

    Private Sub grdSubTasks_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdSubTasks.SelectionChanged
        UpdateSubTasksSelection()
    End Sub

    ''' <summary>
    ''' Paints the Colour swatch from the hidden Color value. Errors such as header cells, whose
    ''' RowIndex -1 has no row, are skipped.
    ''' </summary>
    Private Sub grdSubTasks_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles grdSubTasks.CellPainting
        On Error Resume Next
        If e.ColumnIndex = grdSubTasks.Columns("Colour").Index Then
            e.CellStyle.BackColor = Color.White
            ' With no usable colour, the swatch is white and uses a transparent selection
            ' background. A real colour is also used as the selection background, so the swatch
            ' stays visible on the selected row.
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim sColor As String = grdSubTasks.Rows(e.RowIndex).Cells("Color").Value.ToString
            If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
                e.CellStyle.BackColor = System.Drawing.ColorTranslator.FromHtml(sColor)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click opens sub task editing under the same enabled-and-visible rule as the task
    ''' grid.
    ''' </summary>
    Private Sub grdSubTasks_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdSubTasks.CellDoubleClick
        If butSubTaskEdit.Enabled And butSubTaskEdit.Visible Then
            butSubTaskEdit_Click(sender, e)
        End If
    End Sub

#End Region

End Class
