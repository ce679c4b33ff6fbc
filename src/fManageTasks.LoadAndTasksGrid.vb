' Manages several kinds of task records on a tabbed form, with one grid per tab. On load, the
' user's management access level decides which edit buttons are visible, and then the current
' tab's grid is refreshed. After that, each tab selection reloads that tab's grid and reselects
' the row whose ID was last remembered for it. The Working flag lets code switch tabs without that
' reload.
Partial Public Class fManageTasks
    Inherits System.Windows.Forms.Form

    Private Sub fManage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub SelectTab(ByRef oTab As TabPage)
        ' Working stays true during the switch so that the Selected handler's call to TabSelected
        ' does no reload, and the new tab's grid keeps what it last showed.
        Working = True
        TabsManage.SelectedTab = oTab
        Working = False
    End Sub

    Private Sub fManage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        UserAccess = "N"
        UserAccess = UA.Management

        ' Only access "F" shows the task, subtask and ordering buttons. "L" also sees the NC task
        ' and flag buttons below, and any other value, such as "N", hides all of them.
        butTaskAdd.Visible = UserAccess = "F"
        butTaskEdit.Visible = UserAccess = "F"
        butTaskDelete.Visible = UserAccess = "F"

        butSubTaskAdd.Visible = UserAccess = "F"
        butSubTaskDelete.Visible = UserAccess = "F"
        butSubTaskEdit.Visible = UserAccess = "F"

        butOrderUp.Visible = UserAccess = "F"
        butOrderDown.Visible = UserAccess = "F"

        butNCTaskAdd.Visible = (UserAccess = "F" Or UserAccess = "L")
        butNCTaskEdit.Visible = (UserAccess = "F" Or UserAccess = "L")
        butNCTaskDelete.Visible = (UserAccess = "F" Or UserAccess = "L")

        butFlagAdd.Visible = (UserAccess = "F" Or UserAccess = "L")
        butFlagEdit.Visible = (UserAccess = "F" Or UserAccess = "L")
        butFlagDelete.Visible = (UserAccess = "F" Or UserAccess = "L")

        grdTasks.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdTasks2.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdSubTasks.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdOrder.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdNCTasks.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdFlags.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        TabSelected()
    End Sub

    Private Sub TabsManage_Selected(sender As Object, e As EventArgs) Handles TabsManage.Selected
        TabSelected()
    End Sub

    Private Sub TabSelected()
        If Not Working Then
            ' The dispatch is on the tab's Name, so a renamed tab or one not listed here gets no
            ' refresh.
            Select Case TabsManage.SelectedTab.Name
                Case "tabTasks"
                    UpdateTasksGrid(SelTaskID)
                Case "tabSubTasks"
                    UpdateTasks2Grid(SelTask2ID)
                Case "tabTasksOrder"
                    UpdateOrderGrid(SelOrderID)
                Case "tabNCTasks"
                    UpdateNCTasksGrid(SelNCTaskID)
                Case "tabFlags"
                    UpdateFlagsGrid(SelFlagID)
            End Select
        End If
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub UpdateTasksGrid(Optional ByVal lSelID As Long = 0, Optional ByVal bUpdateDefaultOrder As Boolean = True)

        ' This runs before the read because the query below sorts by T.Pos; passing False skips
        ' it.
        If bUpdateDefaultOrder Then UpdateDefaultRecordOrder("Tasks", "Pos")

        SQLSelect = "T.ID,T.Label As [Task Name],T.Code,D.Label As [Department],T.DefaultValue,T.IsHidden,T.IsLocked"
        ' The LEFT JOIN keeps tasks that have no matching department, leaving their Department
        ' cell empty.
        TasksTable = DBM.OpenTable(SQLSelect, "Tasks T LEFT JOIN Departments D On T.DeptID=D.ID", "", "T.Pos")
        LoadDataGrid(grdTasks, TasksTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, True)

        With grdTasks.Columns
            ' Formatting looks columns up by their aliases, so it runs only when the load produced
            ' columns.
            If .Count > 0 Then
                FormatColumn(.Item("Task Name"), -2, "NONE", , , Translate("Task Name"))
                FormatColumn(.Item("Code"), 80, "NONE", , , Translate("Code"))
                FormatColumn(.Item("Department"), -2, "NONE", , , Translate("Department"))
                FormatColumn(.Item("DefaultValue"), 60, FMTCurrency, , , Translate("Default Value"))
                FormatColumn(.Item("IsHidden"), 50, "NONE", , , Translate("Hidden"))
                FormatColumn(.Item("IsLocked"), 50, "NONE", , , Translate("Sync"))
            End If
        End With

        FillList(lstTaskDepartment, DBM.OpenTable("ID,Label", "Departments"), "Label", "ID", True)

        ' After each reload, the edit state is switched off before the selection-dependent display
        ' is refreshed.
        SetTasksState(False)
        UpdateTasksSelection()

    End Sub

    Private Sub UpdateTasks2Grid(Optional ByVal lSelID As Long = 0)

        SQLSelect = "ID,Label As [Task Name]"
        ' Hidden tasks are left out here, unlike the main task grid, which lists them with their
        ' IsHidden flag.
        LoadDataGrid(grdTasks2, DBM.OpenTable(SQLSelect, "Tasks", "IsHidden=0", "Pos"), True, -1, SortOrder.Ascending, "ID", lSelID, True, True)
        SetSubTasksState(False)
        UpdateTasks2Selection()

    End Sub

End Class
