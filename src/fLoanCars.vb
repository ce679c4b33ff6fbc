' Maintains two database lists on separate tabs: loan cars in the LoanCars table and flags in the
' LoanCarsFlags table. Each tab works the same way: its grid is reloaded from the table, selecting
' one row fills the edit fields, Add or Edit locks the grid and unlocks the fields, and Save
' either writes through DBM.UpdateRSRow and reloads with the saved row reselected or Cancel
' returns to browse mode. The shared Working flag mutes the tab and flag-selection handlers while
' the code itself changes tabs or grids. MadeChanges becomes the form's DialogResult when it
' closes.
Imports XsysConverter

Public Class fLoanCars

    ''' <summary>
    ''' Set from UA.LoanCars when the form loads.
    ''' </summary>
    Private UserAccess As String
    ''' <summary>
    ''' True while the code changes tabs or grid layout, so that TabSelected and
    ''' UpdateFlagsSelection exit early instead of reacting to those changes.
    ''' </summary>
    Private Working As Boolean
    ''' <summary>
    ''' Set only by a loan car save or delete, not by flag changes, and read at closing to choose OK
    ''' or Cancel.
    ''' </summary>
    Private MadeChanges As Boolean
    ''' <summary>
    ''' ID of the single selected car, or 0 when there is no single selection or Add has started a
    ''' new record.
    ''' </summary>
    Private SelLoanCarID As String

    ''' <summary>
    ''' ID of the selected flag; after a move it is passed back in so the moved row stays selected.
    ''' </summary>
    Private SelFlagID As Long
    Private SQLSelect As String
    ''' <summary>
    ''' Kept after each reload so UpdateFlagsSelection can compare the selected index with its row
    ''' count to decide whether Down is allowed.
    ''' </summary>
    Private FlagsTable As DataTable

    ''' <summary>
    ''' Because Working mutes TabSelected, the new tab's grid is not refreshed here; the TabSelected
    ''' call in fLoanCars_Load refreshes whichever tab is selected at that time.
    ''' </summary>
    Public Sub SelectTab(ByRef oTab As TabPage)
        Working = True
        TabsMain.SelectedTab = oTab
        Working = False
    End Sub

    Private Sub fLoanCars_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loading is raised during translation so that the selection handlers, which check it,
        ' ignore events raised while controls are being set up.
        Loading = True
        DoTranslation(Me)
        Loading = False
        '
        grdLoanCars.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        UserAccess = UA.LoanCars
        '
        TabSelected()
    End Sub

    Private Sub fLoanCars_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

#Region "Menus and Buttons"
    Private Sub fLoanCars_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' OK tells the caller that at least one loan car was saved or deleted.
        If MadeChanges Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub TabsMain_Selected(sender As Object, e As EventArgs) Handles TabsMain.Selected
        TabSelected()
    End Sub

    ''' <summary>
    ''' Refreshes only the grid of the visible tab, picked by tab name; any other tab name does
    ''' nothing.
    ''' </summary>
    Private Sub TabSelected()
        'Exit when working
        If Working Then Exit Sub
        '
        '
        Select Case TabsMain.SelectedTab.Name
            Case "tabLoanCars"
                '
                UpdateLoanCarsGrid(SelLoanCarID)
                '
            Case "tabFlags"
                '
                UpdateFlagsGrid(SelFlagID)
                '
        End Select
        '
    End Sub

#End Region

#Region "Loan Cars"

    ''' <summary>
    ''' Loads the non-deleted cars, ordered with IsInactive first so that rows with 0 come before
    ''' rows with 1, reselects lSelID, relabels the columns and returns the tab to browse mode.
    ''' </summary>
    Private Sub UpdateLoanCarsGrid(Optional lSelID As Long = 0)
        'Update Loan Cars grid
        Dim sSQL As String = "ID,MakeModel,BuildYear,Colour,Rego,IsInactive"
        '
        Dim oTable As DataTable = DBM.OpenTable(sSQL, "LoanCars", "IsDeleted=0", "IsInactive,MakeModel,BuildYear,Rego")
        LoadDataGrid(grdLoanCars, oTable, True, 1, System.Windows.Forms.SortOrder.Ascending, "ID", lSelID, True, False)
        '
        With grdLoanCars.Columns
            ' Item lookups by name would throw on a grid that has no columns, so formatting is
            ' skipped in that case.
            If .Count > 0 Then
                FormatColumn(.Item("MakeModel"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Make / Model"))
                FormatColumn(.Item("BuildYear"), 50, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Year"))
                FormatColumn(.Item("Colour"), 75, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Colour"))
                FormatColumn(.Item("Rego"), 55, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Rego"))
                FormatColumn(.Item("IsInactive"), 55, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Inactive"))
            End If
        End With
        '
        SetLoanCarsState(False)
        ' Runs after SetLoanCarsState so the fields show the reselected row rather than what the
        ' browse-mode reset left behind.
        UpdateLoanCarsSelection()
        '
    End Sub

    ''' <summary>
    ''' Edit needs exactly one selected row and Delete needs at least one. Only with one row does it
    ''' re-read the full record by ID and push it into the form's controls through LoadFormData.
    ''' </summary>
    Private Sub UpdateLoanCarsSelection()
        If Loading = True Then Exit Sub
        '
        SelLoanCarID = 0
        butLoanCarEdit.Enabled = (grdLoanCars.SelectedRows.Count = 1)
        butLoanCarDelete.Enabled = (grdLoanCars.SelectedRows.Count > 0)
        ' With zero rows or several rows selected there is no single record to show, so the fields
        ' and the ID label are blanked.
        If grdLoanCars.SelectedRows.Count <> 1 Then
            ClearFields()
            lblEdit.Text = ""
            Exit Sub
        End If
        '
        SelLoanCarID = cConverter.ToLng(grdLoanCars.SelectedRows(0).Cells("ID").Value)
        Dim dD As New Dictionary(Of String, String)
        dD = DictionaryFromRSRow(DBM.OpenTable("*", "LoanCars", "ID=" & SelLoanCarID, ""), 0, Nothing)
        ' Working is raised while the fields are filled, so handlers that check it ignore the
        ' programmatic changes.
        Working = True
        LoadFormData(Me, dD, "LoanCars")
        lblEdit.Text = Translate("Database ID:") & " " & SelLoanCarID
        Working = False
        '
    End Sub

    Private Sub ClearFields()
        Dim ctlRecurse As New Collection
        ' Errors are ignored here, so a control that rejects its reset, or an lstTrans with no
        ' items, does not stop the clearing.
        On Error Resume Next
        HandleControls(Me, ctlRecurse)
        For Each YFld In ctlRecurse
            If TypeOf YFld Is TextBox Then
                YFld.Text = ""
            ElseIf TypeOf YFld Is ComboBox Then
                YFld.SelectedIndex = -1
            End If
        Next YFld
        lstTrans.SelectedIndex = 0
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Switches between edit mode (grid and list buttons locked, fields and Save/Cancel available)
    ''' and browse mode. For example, bEditMode True with SelLoanCarID 0 labels the record "New
    ''' record".
    ''' </summary>
    Private Sub SetLoanCarsState(bEditMode As Boolean)
        Dim ctlRecurse As New Collection
        lblEdit.Text = IIf(bEditMode = True And SelLoanCarID = 0, "New record", Translate("Database ID:") & " " & SelLoanCarID)
        grdLoanCars.Enabled = Not bEditMode
        butLoanCarAdd.Enabled = Not bEditMode
        butLoanCarEdit.Enabled = Not bEditMode
        butLoanCarDelete.Enabled = Not bEditMode
        butLoanCarSave.Visible = bEditMode
        butLoanCarCancel.Visible = bEditMode
        HandleControls(Me, ctlRecurse)
        For Each YFld In ctlRecurse
            YFld.Enabled = bEditMode
        Next
        ' The lines above enabled Edit and Delete for browse mode; here they are narrowed back to
        ' what the current selection allows.
        If bEditMode = False Then
            butLoanCarEdit.Enabled = (grdLoanCars.SelectedRows.Count = 1)
            butLoanCarDelete.Enabled = (grdLoanCars.SelectedRows.Count > 0)
        End If
        '
        If grdLoanCars.Rows.Count = 0 Then
            ClearFields()
        End If
        '
    End Sub

    Private Sub grdLoanCars_SelectionChanged(sender As Object, e As EventArgs) Handles grdLoanCars.SelectionChanged
        UpdateLoanCarsSelection()
    End Sub

    Private Sub grdLoanCars_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdLoanCars.CellDoubleClick
        ' Only acts when Edit is usable, so a double-click during edit mode, when the grid is
        ' disabled anyway, starts nothing.
        If butLoanCarEdit.Enabled And butLoanCarEdit.Visible Then
            butLoanCarEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdLoanCars_KeyDown(sender As Object, e As KeyEventArgs) Handles grdLoanCars.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butLoanCarDelete.Enabled And butLoanCarDelete.Visible Then
                butLoanCarDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butLoanCarEdit.Enabled And butLoanCarEdit.Visible Then
                butLoanCarEdit_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub butLoanCarAdd_Click(sender As Object, e As EventArgs) Handles butLoanCarAdd.Click
        ' The ID is reset before SetLoanCarsState so the label reads "New record", and the fields
        ' are cleared after they are enabled.
        SelLoanCarID = 0
        SetLoanCarsState(True)
        ClearFields()
        txtMakeModel.Select()
    End Sub

    Private Sub butLoanCarEdit_Click(sender As Object, e As EventArgs) Handles butLoanCarEdit.Click
        SetLoanCarsState(True)
        txtMakeModel.Select()
    End Sub

    Private Sub butLoanCarDelete_Click(sender As Object, e As EventArgs) Handles butLoanCarDelete.Click
        ' Every selected row is removed in one statement. For example, rows with IDs 4 and 9 give
        ' ID IN (4,9), assuming SelRowsText joins with the comma it is passed.
        If DBM.DeleteRSRow("LoanCars", "ID IN (" & SelRowsText(grdLoanCars, "ID", ",") & ")", True, False) = True Then
            'Update the grid
            UpdateLoanCarsGrid(0)
            MadeChanges = True
        End If
    End Sub

    Private Sub butLoanCarSave_Click(sender As Object, e As EventArgs) Handles butLoanCarSave.Click
        ' Fields are checked in screen order, and the first one that fails ValidEntry stops the
        ' save with nothing written.
        If ValidEntry(txtMakeModel, Translate("Make / Model"), False, False, 0, -1, True) Then
            If ValidEntry(txtBuildYear, Translate("Build Year"), False, False, 0, -1, True) Then
                If ValidEntry(txtColour, Translate("Colour"), False, False, 0, -1, True) Then
                    If ValidEntry(txtRego, Translate("Rego"), False, False, 0, -1, True) Then
                        Dim dData As New Dictionary(Of String, String)
                        DictionaryFromControls(tabLoanCars, dData, "LoanCars", True, True)
                        ' A positive result is treated as the saved row's ID and reselected in the
                        ' reloaded grid; zero or less leaves the form in edit mode.
                        Dim lRow As Long = DBM.UpdateRSRow("ID=" & SelLoanCarID, "LoanCars", dData, False, True)
                        If lRow > 0 Then
                            UpdateLoanCarsGrid(lRow)
                            MadeChanges = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel discards unsaved edits by reloading the selected record's stored values through
    ''' UpdateLoanCarsSelection.
    ''' </summary>
    Private Sub butLoanCarCancel_Click(sender As Object, e As EventArgs) Handles butLoanCarCancel.Click
        SetLoanCarsState(False)
        UpdateLoanCarsSelection()
    End Sub

#End Region

#Region "Flags"

    ''' <summary>
    ''' The blank Colour column is a placeholder that grdFlags_CellPainting fills from the hidden
    ''' Color column. bUpdateDefaultOrder is False after a move, so UpdateDefaultRecordOrder does
    ''' not touch the Pos values just swapped.
    ''' </summary>
    Private Sub UpdateFlagsGrid(Optional lSelID As Long = 0, Optional bUpdateDefaultOrder As Boolean = True)
        'Update default records order if required
        If bUpdateDefaultOrder = True Then UpdateDefaultRecordOrder("LoanCarsFlags", "Pos")
        'Update grid
        SQLSelect = "ID,Color,'' [Colour],Label"
        FlagsTable = DBM.OpenTable(SQLSelect, "LoanCarsFlags", "", "Pos")
        LoadDataGrid(grdFlags, FlagsTable, True, -1, SortOrder.Ascending, "ID", lSelID, True, True)
        '
        Working = True
        '
        With grdFlags.Columns
            If .Count > 0 Then
                ' A narrow column with no header that shows only the colour swatch.
                FormatColumn(.Item("Colour"), 25, "NONE", DataGridViewContentAlignment.NotSet, 0, "")
                FormatColumn(.Item("Label"), -2, "NONE", DataGridViewContentAlignment.NotSet, -1, Translate("Label"))
                .Item("Color").Visible = False
            End If
        End With
        '
        Working = False
        'Update controls
        SetFlagsState(False)
        UpdateFlagsSelection()
        '
    End Sub

    ''' <summary>
    ''' Up is allowed unless the first row is selected, and Down unless the last is. For example,
    ''' with three flags and index 2 selected, 2 &lt; 3 - 1 is false, so Down is disabled.
    ''' </summary>
    Private Sub UpdateFlagsSelection()
        If Loading = True Or Working = True Then Exit Sub
        '
        butFlagEdit.Enabled = (grdFlags.SelectedRows.Count = 1)
        butFlagDelete.Enabled = False
        butFlagUp.Enabled = False
        butFlagDown.Enabled = False
        If grdFlags.SelectedRows.Count <> 1 Then
            txtFlagLabel.Text = ""
            picFlagColor.BackColor = Color.White
        Else
            With grdFlags.SelectedRows(0)
                SelFlagID = cConverter.ToLng(.Cells("ID").Value)
                butFlagDelete.Enabled = SelFlagID > 0
                butFlagUp.Enabled = (.Index > 0)
                butFlagDown.Enabled = (.Index < (FlagsTable.Rows.Count - 1))
                txtFlagLabel.Text = .Cells("Label").Value.ToString
                ' Empty, "Nothing", "Transparent" and unreadable values leave the swatch white.
                picFlagColor.BackColor = Color.White
                Dim sColor As String = .Cells("Color").Value.ToString
                ' Only other strings are handed to PBFunc.GetFlagColour.
                If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then picFlagColor.BackColor = PBFunc.GetFlagColour(sColor)
            End With
        End If
        '
    End Sub

    ''' <summary>
    ''' In browse mode the move buttons are left enabled here; callers follow this with
    ''' UpdateFlagsSelection, which sets them from the selected row's position.
    ''' </summary>
    Private Sub SetFlagsState(bEditMode As Boolean)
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
        '
        If bEditMode = False Then
            butFlagEdit.Enabled = (grdFlags.SelectedRows.Count = 1)
            butFlagDelete.Enabled = (grdFlags.SelectedRows.Count = 1)
        End If
        '
        If grdFlags.Rows.Count = 0 Then
            txtFlagLabel.Text = ""
            picFlagColor.BackColor = Color.White
        End If
        '
    End Sub

    ''' <summary>
    ''' Swaps two rows' Pos values using grid indexes plus one, which matches Pos as long as the
    ''' grid is ordered by Pos. For example, moving index 2 up (iMovement -1) sets the selected row
    ''' to Pos 2 and the row at index 1 to Pos 3.
    ''' </summary>
    Private Sub UpdatePositions(ByRef oGrid As DataGridView, iIndex As Integer, iMovement As Integer, sTable As String)
        'Update selected row to new position
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & iIndex + iMovement + 1 & "' WHERE ID=" & oGrid.Rows(iIndex).Cells("ID").Value, True, True)
        'Update row to switch positions with
        DBM.ExecuteNonQuery("UPDATE " & sTable & " SET Pos='" & iIndex + 1 & "' WHERE ID=" & oGrid.Rows(iIndex + iMovement).Cells("ID").Value, True, True)
    End Sub

    Private Sub grdFlags_SelectionChanged(sender As Object, e As EventArgs) Handles grdFlags.SelectionChanged
        UpdateFlagsSelection()
    End Sub

    ''' <summary>
    ''' Paints the Colour column from the same row's hidden Color value.
    ''' </summary>
    Private Sub grdFlags_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdFlags.CellPainting
        On Error Resume Next
        'Added "On Error Resume Next" because it's throwing errors - colours are invalid or in wrong format
        If e.ColumnIndex = grdFlags.Columns("Colour").Index Then
            ' White is the default. When a colour is set, the selection colour is made the same,
            ' so selecting a row does not hide its swatch.
            e.CellStyle.BackColor = Color.White
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim sColor As String = grdFlags.Rows(e.RowIndex).Cells("Color").Value.ToString
            If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(sColor)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
        On Error GoTo 0
    End Sub

    Private Sub grdFlags_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdFlags.CellDoubleClick
        If butFlagEdit.Enabled And butFlagEdit.Visible Then
            butFlagEdit_Click(sender, e)
        End If
    End Sub

    Private Sub grdFlags_KeyDown(sender As Object, e As KeyEventArgs) Handles grdFlags.KeyDown
        If e.KeyCode = Keys.Delete Then
            If butFlagDelete.Enabled And butFlagDelete.Visible Then
                butFlagDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If butFlagEdit.Enabled And butFlagEdit.Visible Then
                butFlagEdit_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub butFlagAdd_Click(sender As Object, e As EventArgs) Handles butFlagAdd.Click
        ' The swatch keeps the colour of the previously selected flag, so a new flag starts with
        ' that colour unless another is picked.
        SetFlagsState(True)
        SelFlagID = 0
        txtFlagLabel.Text = ""
        txtFlagLabel.Select()
    End Sub

    Private Sub butFlagEdit_Click(sender As Object, e As EventArgs) Handles butFlagEdit.Click
        SetFlagsState(True)
        txtFlagLabel.Select()
    End Sub

    Private Sub butFlagDelete_Click(sender As Object, e As EventArgs) Handles butFlagDelete.Click
        ' After deleting, the grid reload also rewrites the default order, so the remaining Pos
        ' values are normalised.
        If DBM.DeleteRSRow("LoanCarsFlags", "ID IN (" & SelRowsText(grdFlags, "ID", ",") & ")", True, False) = True Then
            UpdateFlagsGrid(0, True)
        End If
    End Sub

    Private Sub butFlagUp_Click(sender As Object, e As EventArgs) Handles butFlagUp.Click
        ' Up is only enabled when exactly one row is selected and it is not the first, so
        ' SelectedRows(0) and the row above it exist.
        UpdatePositions(grdFlags, grdFlags.SelectedRows(0).Index, -1, "LoanCarsFlags")
        UpdateFlagsGrid(SelFlagID, False)
    End Sub

    Private Sub butFlagDown_Click(sender As Object, e As EventArgs) Handles butFlagDown.Click
        UpdatePositions(grdFlags, grdFlags.SelectedRows(0).Index, 1, "LoanCarsFlags")
        UpdateFlagsGrid(SelFlagID, False)
    End Sub

    Private Sub butFlagSave_Click(sender As Object, e As EventArgs) Handles butFlagSave.Click
        If ValidEntry(txtFlagLabel, Translate("Flag Label"), False, False, 0, -1, True) Then
            Dim dData As New Dictionary(Of String, String)
            dData("Label") = txtFlagLabel.Text
            ' Stored as an HTML colour string, for example "#FF8000" for an orange picked in the
            ' dialog, which grdFlags_CellPainting later reads back with ColorTranslator.FromHtml.
            dData("Color") = ColorTranslator.ToHtml(picFlagColor.BackColor)
            Dim lRow As Long = DBM.UpdateRSRow("ID=" & SelFlagID, "LoanCarsFlags", dData, False, True)
            If lRow > 0 Then
                ' Flag saves reload the grid but do not set MadeChanges.
                UpdateFlagsGrid(lRow, True)
            End If
        End If
    End Sub

    Private Sub butFlagCancel_Click(sender As Object, e As EventArgs) Handles butFlagCancel.Click
        SetFlagsState(False)
        UpdateFlagsSelection()
    End Sub

    Private Sub picFlagColor_Click(sender As Object, e As EventArgs) Handles picFlagColor.Click
        ' The dialog opens at the current swatch colour, and cancelling it leaves the swatch
        ' unchanged. picFlagColor is only enabled in edit mode, so this is reachable only while
        ' editing.
        ColorDialog.Color = picFlagColor.BackColor
        If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            picFlagColor.BackColor = ColorDialog.Color
        End If
    End Sub

#End Region


End Class
