' Lets users maintain departments and employees on two tabs, each with a grid that is reloaded
' from the database whenever its tab is selected or a record changes. Each grid reload formats the
' columns, hides rate columns unless the access code is "F", and then refreshes the button states
' for the current selection. Departments are edited inline through the text boxes on their tab,
' while employees are edited in the separate fEmployee form. The Working and Loading flags stop
' selection and tab events from reloading or refreshing while the form is changing its own
' controls.
Imports XsysConverter.cConverter
Public Class fManageEmployees
#Region "Variables"
    ''' <summary>
    ''' Guard flag that makes TabSelected and UpdateEmployeesSelection return at once while it is
    ''' True.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Management access code; "F" gives full rights, "L" only allows editing employees, any other
    ''' value leaves the grids read-only.
    ''' </summary>
    Private UserAccess As String
    Private SQLSelect As String                 'Used to store the select strings for the grid
    Private EmployeesTable As DataTable         'Datatable for employees grid
    Private SelDepartmentID As Long             'Stores ID of selected department
    Private SelEmployeeID As Long               'Stores ID of selected employee
#End Region
#Region "Form Routines"
    ''' <summary>
    ''' Runs after FormClosing, so the form position is saved before the form is disposed.
    ''' </summary>
    Private Sub fManage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Working stops the Selected event from reloading a grid, so callers should expect the grid
    ''' not to refresh until the user changes tab again.
    ''' </summary>
    Public Sub SelectTab(ByRef oTab As TabPage)
        Working = True
        TabsManage.SelectedTab = oTab
        Working = False
    End Sub
    Private Sub fManageEmployees_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me, True)
    End Sub
    Private Sub fManage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True

        'Translate the form
        DoTranslation(Me)

        Loading = False

        'Retrieve last form position
        LoadFormPos(Me, True, FormWindowState.Normal)

        ' UA.Management replaces this at once, so "N" only holds if the assignment below were
        ' removed.
        UserAccess = "N"
        UserAccess = UA.Management

        'Set Control Visibility
        butDepartmentAdd.Visible = UserAccess = "F"
        butDepartmentDelete.Visible = UserAccess = "F"
        butDepartmentEdit.Visible = UserAccess = "F"
        butEmployeeAdd.Visible = UserAccess = "F"
        ' Editing employees is the only action allowed with the "L" code as well as "F".
        butEmployeeEdit.Visible = UserAccess = "F" Or UserAccess = "L"
        butEmployeeDelete.Visible = UserAccess = "F"
        ' Reordering needs full access and a UserType of "O" or "M".
        butEmployeeUp.Visible = (UserAccess = "F" And (UserType = "O" Or UserType = "M"))
        butEmployeeDown.Visible = (UserAccess = "F" And (UserType = "O" Or UserType = "M"))

        grdDepartments.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        grdEmployees.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)

        ' Loads the grid of whichever tab is open when the form first appears.
        TabSelected()
    End Sub
    Private Sub TabsManage_Selected(sender As Object, e As EventArgs) Handles TabsManage.Selected
        TabSelected()
    End Sub
    ''' <summary>
    ''' Reloads the grid of the chosen tab and tries to reselect the record that was last selected
    ''' on it.
    ''' </summary>
    Private Sub TabSelected()
        If Working Then Exit Sub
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
#End Region
#Region "Refresh Grids"
    Private Sub UpdateDepartmentsGrid(Optional lSelID As Long = 0)
        SQLSelect = "ID,Label As [Department],IsAdministrative,LabourRate As [Labour Rate],MaterialRate As [Material Rate],TotalRate As [Total Rate]"
        ' Sorts on column 1 ascending and asks LoadDataGrid to reselect the row whose ID matches
        ' lSelID.
        LoadDataGrid(grdDepartments, DBM.OpenTable(SQLSelect, "Departments", "", ""), True, 1, SortOrder.Ascending, "ID", lSelID, True, False)
        With grdDepartments.Columns
            ' Columns are only formatted when the table returned any; .Item would fail on a grid
            ' with no columns.
            If .Count > 0 Then
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("IsAdministrative"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Admin"))
                FormatColumn(.Item("Labour Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Labour Rate"))
                FormatColumn(.Item("Material Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Material Rate"))
                FormatColumn(.Item("Total Rate"), -2, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Total Rate"))

                .Item("Labour Rate").Visible = UserAccess = "F"
                .Item("Material Rate").Visible = UserAccess = "F"
                .Item("Total Rate").Visible = UserAccess = "F"
            End If
        End With
        ' Leaves edit mode, so a save or delete always returns the tab to browse mode with the
        ' grid enabled.
        SetDepartmentsState(False)
        UpdateDepartmentsSelection()
    End Sub
    Private Sub UpdateEmployeesGrid(Optional lSelID As Long = 0, Optional bUpdateDefaultOrder As Boolean = True)
        'Make sure default sort order is set
        If bUpdateDefaultOrder Then UpdateDefaultRecordOrder("Employees", "Pos")

        SQLSelect = "Employees.ID,Employees.IsDock As [Dock],Employees.Label As [Employee],Employees.Initials,Employees.Class,Departments.Label As [Department],Employees.Employment,Employees.PinCode,Employees.PaidHoursPerWeek,Employees.HourlyRate,Employees.BonusHourlyRate,Employees.PayPercentage,Employees.SuperPercentage,Employees.IsPlannable As [Plannable],Employees.IsActive As [Active]"
        ' The LEFT JOIN keeps employees without a department, leaving Department empty; rows
        ' marked IsDeleted are dropped, and the radio buttons choose active (1) or inactive (0)
        ' employees, ordered by Pos and then by name.
        EmployeesTable = DBM.OpenTable(SQLSelect, "Employees LEFT JOIN Departments On Employees.DeptID=Departments.ID", "Employees.IsDeleted=0 And Employees.IsActive=" & IIf(rbEmployeesActive.Checked, "1", "0"), "Employees.Pos,Employees.Label")
        LoadDataGrid(grdEmployees, EmployeesTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, True)
        ' Set only after LoadDataGrid, so selection events raised while formatting columns are
        ' ignored; UpdateEmployeesSelection is then called once at the end.
        Working = True
        With grdEmployees.Columns
            If .Count > 0 Then
                FormatColumn(.Item("Dock"), 40, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Dock"))
                FormatColumn(.Item("Employee"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employee"))
                FormatColumn(.Item("Initials"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Initials"))
                FormatColumn(.Item("Class"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Class"))
                FormatColumn(.Item("Department"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Department"))
                FormatColumn(.Item("Employment"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Employment"))
                FormatColumn(.Item("PinCode"), 60, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Pin Code"))
                FormatColumn(.Item("PaidHoursPerWeek"), 55, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Weekly Hours"))
                FormatColumn(.Item("HourlyRate"), 55, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Hourly Rate"))
                FormatColumn(.Item("BonusHourlyRate"), 55, FMTCurrency, DataGridViewContentAlignment.NotSet, -1, Translate("Bonus Rate"))
                ' The third format section shows zero as blank, so 12.5 shows as "12.5", -3 as
                ' "-3" and 0 as an empty cell.
                FormatColumn(.Item("PayPercentage"), 55, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Fixed Pay %"))
                FormatColumn(.Item("SuperPercentage"), 55, "0.##;-0.##;#", DataGridViewContentAlignment.NotSet, -1, Translate("Super %"))
                FormatColumn(.Item("Plannable"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Plan"))
                FormatColumn(.Item("Active"), 45, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Active"))

                .Item("HourlyRate").Visible = UserAccess = "F"
                .Item("BonusHourlyRate").Visible = UserAccess = "F"
                .Item("PayPercentage").Visible = UserAccess = "F"
                .Item("SuperPercentage").Visible = UserAccess = "F"
            End If
        End With
        Working = False
        UpdateEmployeesSelection()
    End Sub
#End Region
#Region "Update Selected Record"
    Private Sub UpdateDepartmentsSelection()
        ' Loading and Working mark changes the form makes itself, so the text boxes are not
        ' refilled halfway through a reload.
        If Loading Or Working Then Exit Sub

        SelDepartmentID = 0
        With grdDepartments
            ' Edit needs exactly one selected row, but delete accepts several.
            Dim bSelected As Boolean = .SelectedRows.Count = 1
            Me.butDepartmentEdit.Enabled = bSelected
            Me.butDepartmentDelete.Enabled = .SelectedRows.Count > 0
            If bSelected Then
                With .SelectedRows(0)
                    SelDepartmentID = ToLng(.Cells("ID").Value)
                    txtDepartmentName.Text = .Cells("Department").Value.ToString
                    chkDepartmentIsAdministrative.Checked = ToBool(.Cells("IsAdministrative").Value)
                    ' Rates are shown with two decimals, so a stored 45.5 appears as "45.50".
                    txtDepartmentLabourRate.Text = ToDec(.Cells("Labour Rate").Value, 2)
                    txtDepartmentMaterialRate.Text = ToDec(.Cells("Material Rate").Value, 2)
                End With
            Else
                'Unload data
                txtDepartmentName.Text = ""
                chkDepartmentIsAdministrative.Checked = False
                txtDepartmentLabourRate.Text = ""
                txtDepartmentMaterialRate.Text = ""
            End If
        End With
    End Sub
    Private Sub UpdateEmployeesSelection()
        If Loading Or Working Then Exit Sub

        SelEmployeeID = 0
        With grdEmployees
            Dim bSelected As Boolean = .SelectedRows.Count = 1
            Me.butEmployeeEdit.Enabled = bSelected
            Me.butEmployeeDelete.Enabled = .SelectedRows.Count > 0
            ' Both move buttons start disabled, so they stay off when zero or several rows are
            ' selected.
            butEmployeeUp.Enabled = False
            butEmployeeDown.Enabled = False
            If bSelected Then
                With .SelectedRows(0)
                    SelEmployeeID = ToLng(.Cells("ID").Value)
                    butEmployeeUp.Enabled = .Index > 0
                    ' Down is disabled on the last row; with 5 employees, the row at index 4
                    ' cannot move down.
                    butEmployeeDown.Enabled = .Index < EmployeesTable.Rows.Count - 1
                End With
            End If
        End With
    End Sub
#End Region
#Region "Manange Positions"
    ''' <summary>
    ''' Swaps the 1-based positions of the row at iIndex and its neighbour at iIndex + iMovement,
    ''' using grid indexes as the new Pos values; moving index 3 up (-1) writes Pos 3 to that row
    ''' and Pos 4 to the row at index 2. This depends on the grid showing rows in Pos order.
    ''' </summary>
    Private Sub UpdatePositions(ByRef oGrid As DataGridView, iIndex As Integer, iMovement As Integer, sTable As String)
        DBM.ExecuteNonQuery("UPDATE " & sTable & " Set Pos='" & iIndex + iMovement + 1 & "' WHERE ID=" & oGrid.Rows(iIndex).Cells("ID").Value, True, True)
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & iIndex + 1 & "' WHERE ID=" & oGrid.Rows(iIndex + iMovement).Cells("ID").Value, True, True)
    End Sub
#End Region
#Region "Manage Departments"
    Private Sub SetDepartmentsState(bEditMode As Boolean)
        With Me
            ' Disabling the grid while editing keeps the selection, and so SelDepartmentID, fixed
            ' until Save or Cancel.
            grdDepartments.Enabled = Not bEditMode
            .butDepartmentAdd.Enabled = Not bEditMode
            .butDepartmentEdit.Enabled = Not bEditMode
            .butDepartmentDelete.Enabled = Not bEditMode
            .butDepartmentSave.Visible = bEditMode
            .butDepartmentCancel.Visible = bEditMode
            txtDepartmentName.Enabled = bEditMode
            chkDepartmentIsAdministrative.Enabled = bEditMode
            txtDepartmentLabourRate.Enabled = bEditMode
            txtDepartmentMaterialRate.Enabled = bEditMode

            ' On leaving edit mode, Edit and Delete follow the selection again instead of being
            ' simply enabled.
            If Not bEditMode Then
                .butDepartmentEdit.Enabled = .grdDepartments.SelectedRows.Count = 1
                .butDepartmentDelete.Enabled = .grdDepartments.SelectedRows.Count > 0
            End If
            ' An empty grid raises no selection to clear the fields, so they are cleared here.
            If .grdDepartments.Rows.Count = 0 Then
                txtDepartmentName.Text = ""
                chkDepartmentIsAdministrative.Checked = False
                txtDepartmentLabourRate.Text = ""
                txtDepartmentMaterialRate.Text = ""
            End If
        End With
    End Sub

    Private Sub grdDepartments_SelectionChanged(sender As Object, e As EventArgs) Handles grdDepartments.SelectionChanged
        UpdateDepartmentsSelection()
    End Sub
    Private Sub grdDepartments_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdDepartments.CellDoubleClick
        ' Double-click and Return only act when the Edit button is both enabled and visible, so
        ' they follow the same access rules as the button.
        If Me.butDepartmentEdit.Enabled And Me.butDepartmentEdit.Visible Then
            butDepartmentEdit_Click(sender, e)
        End If
    End Sub
    Private Sub grdDepartments_KeyDown(sender As Object, e As KeyEventArgs) Handles grdDepartments.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Me.butDepartmentDelete.Enabled And Me.butDepartmentDelete.Visible Then
                butDepartmentDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If Me.butDepartmentEdit.Enabled And Me.butDepartmentEdit.Visible Then
                butDepartmentEdit_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub butDepartmentAdd_Click(sender As Object, e As EventArgs) Handles butDepartmentAdd.Click
        SetDepartmentsState(True)
        ' Resetting the ID makes the save criteria "ID=0", which the save routine uses for a new
        ' department.
        SelDepartmentID = 0
        txtDepartmentName.Text = ""
        chkDepartmentIsAdministrative.Checked = False
        txtDepartmentLabourRate.Text = ""
        txtDepartmentMaterialRate.Text = ""
        txtDepartmentName.Select()
    End Sub
    Private Sub butDepartmentDelete_Click(sender As Object, e As EventArgs) Handles butDepartmentDelete.Click
        ' SelRowsText joins the IDs of all selected rows with commas, giving a criteria such as
        ' "ID IN (3,7)"; the grid is only reloaded when DeleteRSRow returns True.
        If DBM.DeleteRSRow("Departments", "ID IN (" & (SelRowsText(grdDepartments, "ID", ",")) & ")", True, False) Then UpdateDepartmentsGrid()
    End Sub
    Private Sub butDepartmentEdit_Click(sender As Object, e As EventArgs) Handles butDepartmentEdit.Click
        SetDepartmentsState(True)
        txtDepartmentName.Select()
    End Sub
    Private Sub butDepartmentSave_Click(sender As Object, e As EventArgs) Handles butDepartmentSave.Click
        'Force conversions of Decimal fields
        txtDepartmentLabourRate.Text = ToDec(txtDepartmentLabourRate.Text, -1)
        txtDepartmentMaterialRate.Text = ToDec(txtDepartmentMaterialRate.Text, -1)

        'Check Valid Entry
        If Not ValidEntry(txtDepartmentName, Translate("Department Name"), False, False, 0D, -1D, True) Then Exit Sub
        ' The labour rate call passes 1D where the material rate call passes 0D; otherwise the
        ' numeric checks use the same arguments.
        If Not ValidEntry(txtDepartmentLabourRate, Translate("Labour Rate"), True, True, 1D, -1D, True) Then Exit Sub
        If Not ValidEntry(txtDepartmentMaterialRate, Translate("Material Rate"), True, True, 0D, -1D, True) Then Exit Sub

        'Calculate values before saving
        Dim dRate As Decimal = ToCur(ToDec(txtDepartmentLabourRate.Text, -1) + ToDec(txtDepartmentMaterialRate.Text, -1), False)

        'Store Fields in dictionary
        Dim sFields As New Dictionary(Of String, String)
        DictionaryFromControls(tabDepartments, sFields, "Departments", True, True)
        ' Set after the fields are collected from the tab's controls, so the calculated total
        ' replaces any TotalRate value taken from them.
        sFields("TotalRate") = dRate

        ' A returned ID greater than zero means the row was saved; task values are then updated
        ' and the grid reloads with that department selected.
        Dim lID As Long = DBM.UpdateRSRow("ID=" & SelDepartmentID, "Departments", sFields, False, True)
        If lID > 0 Then
            UpdateTaskValuesData()
            UpdateDepartmentsGrid(lID)
        End If
    End Sub
    Private Sub butDepartmentCancel_Click(sender As Object, e As EventArgs) Handles butDepartmentCancel.Click
        ' Refilling the fields from the selected row throws away any unsaved changes typed in.
        SetDepartmentsState(False)
        UpdateDepartmentsSelection()
    End Sub
#End Region
#Region "Manage Employees"
    Private Sub grdEmployees_SelectionChanged(sender As Object, e As EventArgs) Handles grdEmployees.SelectionChanged
        UpdateEmployeesSelection()
    End Sub
    Private Sub grdEmployees_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdEmployees.CellDoubleClick
        If Me.butEmployeeEdit.Enabled And Me.butEmployeeEdit.Visible Then
            butEmployeeEdit_Click(sender, e)
        End If
    End Sub
    Private Sub grdEmployees_KeyDown(sender As Object, e As KeyEventArgs) Handles grdEmployees.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Me.butEmployeeDelete.Enabled And Me.butEmployeeDelete.Visible Then
                butEmployeeDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If Me.butEmployeeEdit.Enabled And Me.butEmployeeEdit.Visible Then
                butEmployeeEdit_Click(sender, e)
            End If
        End If
    End Sub
     ''' <summary>
     ''' Shared by both radio buttons; the grid reloads without keeping a selection because the
     ''' chosen employee may not be in the other list.
     ''' </summary>
     Private Sub EmployeesFilter_CheckedChanged(sender As Object, e As EventArgs) Handles rbEmployeesInactive.CheckedChanged,rbEmployeesActive.CheckedChanged
        UpdateEmployeesGrid(0,True)
    End Sub

    Private Sub butEmployeeAdd_Click(sender As Object, e As EventArgs) Handles butEmployeeAdd.Click
        ' fEmployee.Edit is passed 0 for a new employee and returns the saved ID, or zero or less
        ' when nothing was saved, in which case the grid is left as it is.
        Dim Res As Long = fEmployee.Edit(0, Me)
        If Res > 0 Then UpdateEmployeesGrid(Res, True)
    End Sub
    Private Sub butEmployeeEdit_Click(sender As Object, e As EventArgs) Handles butEmployeeEdit.Click
        Dim Res As Long = fEmployee.Edit(SelEmployeeID, Me)
        If Res > 0 Then UpdateEmployeesGrid(Res, True)
    End Sub
    Private Sub butEmployeeDelete_Click(sender As Object, e As EventArgs) Handles butEmployeeDelete.Click
        ' Uses the same comma-joined ID criteria as the department delete, then reloads without
        ' keeping a selection.
        If DBM.DeleteRSRow("Employees", "ID IN (" & (SelRowsText(grdEmployees, "ID", ",")) & ")", True, True) Then UpdateEmployeesGrid(0, True)
    End Sub
    Private Sub butEmployeeUp_Click(sender As Object, e As EventArgs) Handles butEmployeeUp.Click
        ' The button is only enabled with exactly one selected row, so SelectedRows(0) is the row
        ' being moved.
        UpdatePositions(grdEmployees, grdEmployees.SelectedRows(0).Index, -1, "Employees")
        ' Reselects the moved employee by ID, so the selection follows the row to its new place.
        UpdateEmployeesGrid(SelEmployeeID, False)
    End Sub
    Private Sub butEmployeeDown_Click(sender As Object, e As EventArgs) Handles butEmployeeDown.Click
        UpdatePositions(grdEmployees, grdEmployees.SelectedRows(0).Index, 1, "Employees")
        UpdateEmployeesGrid(SelEmployeeID, False)
    End Sub
#End Region
End Class
