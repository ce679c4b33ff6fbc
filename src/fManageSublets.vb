' Lets a user view departments and employees in two grids on separate tabs, with buttons and rate
' columns shown according to the user's management access level. A tab change calls TabSelected,
' which reloads that tab's grid from the database and reselects the last remembered ID. Selection
' changes in the employee grid then set SelEmployeeID and enable the edit, delete and move
' buttons. Adding, editing, deleting and reordering employees each write through DBM or fEmployee
' and then reload the employee grid. While Working is True, TabSelected and
' UpdateEmployeesSelection return early, and UpdateEmployeesSelection also ignores events while
' Loading is set.
Imports XsysConverter

Public Class fManageSublets
    ''' <summary>
    ''' Working blocks event handling during programmatic changes; UserAccess holds the management
    ''' access code; EmployeesTable keeps the last loaded employee rows so the move-down check can
    ''' compare against its row count.
    ''' </summary>
    Dim Working As Boolean, UserAccess As String, SQLSelect As String, EmployeesTable As DataTable
    ''' <summary>
    ''' IDs of the last selected rows, passed back into the grid loads so the same record stays
    ''' selected after a reload; 0 means none.
    ''' </summary>
    Dim SelDepartmentID As Long, SelEmployeeID As Long


    Private Sub fManage_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Selects a tab without the usual grid reload, because TabSelected returns at once while
    ''' Working is True.
    ''' </summary>
    Public Sub SelectTab(ByRef oTab As TabPage)
        Working = True
        TabsManage.SelectedTab = oTab
        Working = False
    End Sub

    Private Sub fManageSublets_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the window position so LoadFormPos in fManage_Load can restore it when the form
        ' opens again.
        SaveFormPos(Me, True)
    End Sub

    Private Sub fManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Loading is True only during translation, so UpdateEmployeesSelection ignores any
        ' selection events raised meanwhile.
        Loading = True
        DoTranslation(Me)
        Loading = False

        LoadFormPos(Me, True, FormWindowState.Normal)

        'Set the appropriate access permissions for the user...
        UserAccess = "N" 'Set default to system access...
        UserAccess = UA.Management

        'If the user does not have full management access then disable the ability to alter departments and employees...
        butDepartmentAdd.Visible = (UserAccess = "F")
        butDepartmentDelete.Visible = (UserAccess = "F")
        butDepartmentEdit.Visible = (UserAccess = "F")
        butSubletAdd.Visible = (UserAccess = "F")
        ' Editing sublets is the one action also open to the "L" level.
        butSubletEdit.Visible = (UserAccess = "F") Or (UserAccess = "L")
        butSubletDelete.Visible = (UserAccess = "F")

        ' Fills the list with each distinct non-empty insurer found on jobs, sorted by name.
        FillList(lstDebtors, DBM.OpenTable("DISTINCT Insurer", "Jobs", "Insurer<>''", "Insurer"), "Insurer", "", True)

        grdSuppliers.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8.0F, FontStyle.Bold)
        grdSublets.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8.0F, FontStyle.Bold)

        'Force the default tab selection...
        TabSelected()

    End Sub

    Private Sub TabsManage_Selected(sender As Object, e As EventArgs) Handles TabsManage.Selected
        TabSelected()
    End Sub

    ''' <summary>
    ''' Reloads only the grid of the tab now shown and reselects its remembered ID; tabs with other
    ''' names are left unchanged.
    ''' </summary>
    Private Sub TabSelected()

        If Working Then
            Return
        End If

        Select Case TabsManage.SelectedTab.Name
            Case "tabDepartments"
                UpdateDepartmentsGrid(SelDepartmentID)
            Case "tabEmployees"
                UpdateEmployeesGrid(SelEmployeeID, True)
        End Select

    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Close()
    End Sub

#Region "Departments"

    ''' <summary>
    ''' Reloads departments from the database, then formats the columns; lSelID picks the row to
    ''' select after loading, with 0 meaning none.
    ''' </summary>
    Private Sub UpdateDepartmentsGrid(Optional lSelID As Long = 0)

        SQLSelect = "ID,Label AS [Department],IsAdministrative,LabourRate AS [Labour Rate],MaterialRate AS [Material Rate],TotalRate AS [Total Rate]"
        LoadDataGrid(grdSuppliers, DBM.OpenTable(SQLSelect, "Departments", "", ""), True, 1, SortOrder.Ascending, "ID", lSelID, True, False)

        With grdSuppliers.Columns
            ' Columns exist only after a table has loaded, so formatting is skipped when the grid
            ' has none.
            If .Count() > 0 Then
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("IsAdministrative"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Admin"))
                FormatColumn(.Item("Labour Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Rate"))
                FormatColumn(.Item("Material Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Material Rate"))
                FormatColumn(.Item("Total Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Total Rate"))
                ' The rate columns are still loaded but stay hidden unless the user has full
                ' access.
                .Item("Labour Rate").Visible = (UserAccess = "F")
                .Item("Material Rate").Visible = (UserAccess = "F")
                .Item("Total Rate").Visible = (UserAccess = "F")
            End If
        End With

        SetDepartmentsState(False)
        UpdateDepartmentsSelection()

    End Sub

    ''' <summary>
    ''' Reloads the employee grid and selects lSelID if it is given; bUpdateDefaultOrder first runs
    ''' UpdateDefaultRecordOrder on the Pos column, a step the move buttons skip.
    ''' </summary>
    Private Sub UpdateEmployeesGrid(Optional lSelID As Long = 0, Optional bUpdateDefaultOrder As Boolean = True)

        If bUpdateDefaultOrder Then
            UpdateDefaultRecordOrder("Employees", "Pos")
        End If

        SQLSelect = "Employees.ID,Employees.IsDock AS [Dock],Employees.Label AS [Employee],Employees.Initials,Employees.Class,Departments.Label AS [Department],Employees.Employment,Employees.PaidHoursPerWeek,Employees.HourlyRate,Employees.BonusHourlyRate,Employees.SuperPercentage,Employees.IsPlannable AS [Plannable],Employees.IsActive AS [Active]"
        ' The LEFT JOIN keeps employees with no matching department, leaving their Department cell
        ' empty; deleted employees are filtered out, and rows come in Pos order, then by name.
        EmployeesTable = DBM.OpenTable(SQLSelect, "Employees LEFT JOIN Departments ON Employees.DeptID=Departments.ID", "Employees.IsDeleted=0", "Employees.Pos,Employees.Label")
        LoadDataGrid(grdSublets, EmployeesTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, True)

        ' Working is set around formatting so selection changes raised by it do not run
        ' UpdateEmployeesSelection; the selection is read once at the end instead.
        Working = True
        With grdSublets.Columns
            If .Count() > 0 Then
                FormatColumn(.Item("Dock"), 40, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Dock"))
                FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                FormatColumn(.Item("Initials"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Initials"))
                FormatColumn(.Item("Class"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Class"))
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("Employment"), 80, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employment"))
                FormatColumn(.Item("PaidHoursPerWeek"), 55, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Weekly Hours"))
                FormatColumn(.Item("HourlyRate"), 55, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Hourly Rate"))
                FormatColumn(.Item("BonusHourlyRate"), 55, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Bonus Rate"))
                ' Three-part format for positive, negative and zero values; the zero part # prints
                ' nothing, so 12.5 shows as 12.5 and 0 shows blank.
                FormatColumn(.Item("SuperPercentage"), 55, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Super %"))
                FormatColumn(.Item("Plannable"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Plan"))
                FormatColumn(.Item("Active"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Active"))

                .Item("HourlyRate").Visible = (UserAccess = "F")
                .Item("BonusHourlyRate").Visible = (UserAccess = "F")
                .Item("SuperPercentage").Visible = (UserAccess = "F")
            End If
        End With
        Working = False

        UpdateEmployeesSelection()

    End Sub

    Private Sub UpdateDepartmentsSelection()
    End Sub

    ''' <summary>
    ''' Recomputes SelEmployeeID and the button states from the employee grid's current selection.
    ''' </summary>
    Private Sub UpdateEmployeesSelection()

        If (Loading) Then Exit Sub
        If (Working) Then Exit Sub

        Dim bOK As Boolean

        ' Cleared first so that an empty or multiple selection leaves no stale ID for editing.
        SelEmployeeID = 0
        bOK = (grdSublets.SelectedRows.Count = 1)
        butSubletEdit.Enabled = bOK
        ' Delete works on any number of selected rows, while editing and moving need exactly one.
        butSubletDelete.Enabled = (grdSublets.SelectedRows.Count > 0)

        butSubletUp.Enabled = False
        butSubletDown.Enabled = False
        If (bOK) Then
            Dim oRow As DataGridViewRow = grdSublets.SelectedRows(0)
            SelEmployeeID = cConverter.ToLng(oRow.Cells("ID").Value)
            ' The move buttons stop at the ends: with 5 rows, index 0 cannot move up and index 4
            ' cannot move down.
            butSubletUp.Enabled = (oRow.Index > 0)
            butSubletDown.Enabled = (oRow.Index < EmployeesTable.Rows.Count - 1)
        End If

    End Sub

    Private Sub SetDepartmentsState(bEditMode As Boolean)
    End Sub

    ''' <summary>
    ''' Swaps the Pos of the row at iIndex with its neighbour at iIndex+iMovement, writing 1-based
    ''' positions taken from grid indexes. Moving index 2 up (-1) sets that row's Pos to 2 and the
    ''' row at index 1 to 3. This assumes the grid lists rows in Pos order, numbered from 1.
    ''' </summary>
    Private Sub UpdatePositions(ByRef oGrid As DataGridView, iIndex As Integer, iMovement As Integer, sTable As String)
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & CStr(iIndex + iMovement + 1) & "' WHERE ID=" & CStr(cConverter.ToLng(oGrid.Rows.Item(iIndex).Cells("ID").Value)), True, True)
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & CStr(iIndex + 1) & "' WHERE ID=" & CStr(cConverter.ToLng(oGrid.Rows.Item(iIndex + iMovement).Cells("ID").Value)), True, True)
    End Sub

    Private Sub grdDepartments_SelectionChanged(sender As Object, e As EventArgs) Handles grdSuppliers.SelectionChanged
        UpdateDepartmentsSelection()
    End Sub

    ''' <summary>
    ''' A double-click goes through the edit button only when that button is enabled and visible, so
    ''' the access rules also apply to the mouse.
    ''' </summary>
    Private Sub grdDepartments_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdSuppliers.CellDoubleClick
        If (butDepartmentEdit.Enabled And butDepartmentEdit.Visible) Then
            butDepartmentEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The Delete and Enter keys pass the same button checks as the mouse.
    ''' </summary>
    Private Sub grdDepartments_KeyDown(sender As Object, e As KeyEventArgs) Handles grdSuppliers.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            If (butDepartmentDelete.Enabled And butDepartmentDelete.Visible) Then
                butDepartmentDelete_Click(sender, e)
            End If
        ElseIf (e.KeyCode = Keys.Enter) Then
            If (butDepartmentEdit.Enabled And butDepartmentEdit.Visible) Then
                butDepartmentEdit_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub butDepartmentAdd_Click(sender As Object, e As EventArgs) Handles butDepartmentAdd.Click
    End Sub

    Private Sub butDepartmentDelete_Click(sender As Object, e As EventArgs) Handles butDepartmentDelete.Click
        ' SelRowsText joins the IDs of all selected rows with commas, so one statement deletes the
        ' whole selection; the grid is reloaded only when the delete reports success.
        If (DBM.DeleteRSRow("Departments", "ID IN (" & SelRowsText(grdSuppliers, "ID", ",") & ")", True, False)) Then
            UpdateDepartmentsGrid()
        End If
    End Sub

    Private Sub butDepartmentEdit_Click(sender As Object, e As EventArgs) Handles butDepartmentEdit.Click
        SetDepartmentsState(True)
    End Sub

    Private Sub butDepartmentSave_Click(sender As Object, e As EventArgs) Handles butDepartmentSave.Click
    End Sub

    Private Sub butDepartmentCancel_Click(sender As Object, e As EventArgs) Handles butDepartmentCancel.Click
        SetDepartmentsState(False)
        UpdateDepartmentsSelection()
    End Sub

#End Region

#Region "Employees"


    Private Sub grdEmployees_SelectionChanged(sender As Object, e As EventArgs) Handles grdSublets.SelectionChanged
        UpdateEmployeesSelection()
    End Sub

    Private Sub grdEmployees_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdSublets.CellDoubleClick
        If (butSubletEdit.Enabled And butSubletEdit.Visible) Then
            butEmployeeEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdEmployees_KeyDown(sender As Object, e As KeyEventArgs) Handles grdSublets.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            If (butSubletDelete.Enabled And butSubletDelete.Visible) Then
                butEmployeeDelete_Click(sender, e)
            End If
        ElseIf (e.KeyCode = Keys.Enter) Then
            If (butSubletEdit.Enabled And butSubletEdit.Visible) Then
                butEmployeeEdit_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub butEmployeeAdd_Click(sender As Object, e As EventArgs) Handles butSubletAdd.Click

        Dim lID As Long

        ' An ID of 0 asks fEmployee for a new record; a positive return is the saved ID, which is
        ' then selected in the reloaded grid.
        lID = fEmployee.Edit(0, Me)
        If (lID > 0) Then
            UpdateEmployeesGrid(lID)
        End If

    End Sub

    Private Sub butEmployeeEdit_Click(sender As Object, e As EventArgs) Handles butSubletEdit.Click

        Dim lID As Long

        ' Opens the same dialog with the selected ID; a return of 0 or less leaves the grid as it
        ' is.
        lID = fEmployee.Edit(SelEmployeeID, Me)
        If (lID > 0) Then
            UpdateEmployeesGrid(lID)
        End If

    End Sub

    Private Sub butEmployeeDelete_Click(sender As Object, e As EventArgs) Handles butSubletDelete.Click
        ' Deletes all selected employees in one call, then reloads without a selection ID.
        If (DBM.DeleteRSRow("Employees", "ID IN (" & SelRowsText(grdSublets, "ID", ",") & ")", True, True)) Then
            UpdateEmployeesGrid()
        End If
    End Sub

    Private Sub butEmployeeUp_Click(sender As Object, e As EventArgs) Handles butSubletUp.Click
        ' Reloads with the moved employee's ID so it stays selected, and does so without the
        ' default-order step.
        UpdatePositions(grdSublets, grdSublets.SelectedRows(0).Index, -1, "Employees")
        UpdateEmployeesGrid(SelEmployeeID, False)
    End Sub

    Private Sub butEmployeeDown_Click(sender As Object, e As EventArgs) Handles butSubletDown.Click
        ' Moving down uses +1; the Down button is enabled only when a row lies below.
        UpdatePositions(grdSublets, grdSublets.SelectedRows(0).Index, +1, "Employees")
        UpdateEmployeesGrid(SelEmployeeID, False)
    End Sub

#End Region

End Class
