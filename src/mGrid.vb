' Fills and formats WinForms DataGridView controls, then reads selected or checked values back out
' of grids and checked list boxes. LoadDataGrid is the entry point. It clears the grid and binds a
' DataTable. FormatDataGridView then picks a width, format and alignment for each column from its
' data type, through FormatColumn. LoadDataGrid then applies or restores a sort and selects rows
' through SelectGridRow, or falls back to the first row. The module-level Loading flag is True
' while the table is bound, formatted and sorted. The remaining functions join the values of
' selected or checked rows into delimited strings or collections.
Imports XsysConverter

Module mGrid
    ''' <summary>
    ''' Extension method on DataGridView. oSortCol is an index into oGrid.Columns, and -1 means no
    ''' sort. Rows are selected by value only when both sSelCheckField and oSelValue are given. Any
    ''' error jumps to L0, which clears Loading and reports through ShowError.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub LoadDataGrid(ByRef oGrid As DataGridView, ByRef rTable As DataTable, Optional bFormatData As Boolean = True, Optional oSortCol As Int32 = -1, Optional oSort As System.Windows.Forms.SortOrder = Windows.Forms.SortOrder.Ascending, Optional sSelCheckField As String = "", Optional oSelValue As Object = Nothing, Optional bHideIDColumn As Boolean = True, Optional bDisableSorting As Boolean = False)
        On Error GoTo L0
        ' Unbinding and clearing the columns first keeps columns from a previous table out of the
        ' new binding.
        oGrid.DataSource = Nothing
        oGrid.Columns.Clear()
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not oGrid.IsDisposed Then
            ' Mono binds a grid again when its handle is made, into new columns without the format
            ' given below, so the handle is made first (a disposed grid would get a window of its own).
            ' Mono also draws no text where the row height less the vertical padding less 3 px can't
            ' hold a whole line, and never makes the row taller: the rows keep their height and their
            ' text, centred, without vertical padding.
            Dim hGrid As IntPtr = oGrid.Handle
            With oGrid.RowTemplate.DefaultCellStyle : .Padding = New Padding(.Padding.Left, 0, .Padding.Right, 0) : End With
        End If
        If rTable IsNot Nothing Then
            If rTable.Columns.Count >= 1 Then
                ' A sort the user applied to the previous binding overrides the caller's
                ' arguments. For example, a sort on grid column 4 becomes oSortCol 3, while a sort
                ' on column 0 or 1 leaves oSortCol as passed.
                If oGrid.SortedColumn IsNot Nothing Then
                    If oGrid.SortedColumn.Index > 1 Then oSortCol = oGrid.SortedColumn.Index - 1
                    If oGrid.SortOrder <> SortOrder.None Then oSort = oGrid.SortOrder
                End If
                Loading = True
                oGrid.DataSource = rTable
                ' Formatting must follow the binding, because the columns it formats are generated
                ' by setting DataSource.
                FormatDataGridView(oGrid, rTable, bHideIDColumn)
                ' Mono sizes Fill columns on layout only, not as columns are inserted, sized or hidden: a
                ' layout pass once the caller has formatted them gives them the room left, as .NET does.
                If oGrid.IsHandleCreated Then oGrid.BeginInvoke(New MethodInvoker(AddressOf oGrid.PerformLayout))
                ' With sorting disabled, no column sorts on a header click and the restored sort
                ' is not applied either.
                If bDisableSorting Then
                    For Each oColumn As DataGridViewColumn In oGrid.Columns
                        oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                Else
                    For Each oColumn As DataGridViewColumn In oGrid.Columns
                        oColumn.SortMode = DataGridViewColumnSortMode.Automatic
                    Next
                    If oSortCol > -1 Then
                        If oSort = SortOrder.Ascending Then
                            oGrid.Sort(oGrid.Columns(oSortCol), System.ComponentModel.ListSortDirection.Ascending)
                        Else
                            oGrid.Sort(oGrid.Columns(oSortCol), System.ComponentModel.ListSortDirection.Descending)
                        End If
                    End If
                End If
                ' Without both a field and a value, the first row is selected instead.
                If oGrid.Rows.Count > 0 And sSelCheckField <> "" And oSelValue IsNot Nothing Then
                    ' An array of values passes True for bSelectMultiple, so every matching row is
                    ' selected; a single value stops at its first match.
                    SelectGridRow(oGrid, sSelCheckField, oSelValue, IsArray(oSelValue), True)
                ElseIf oGrid.Rows.Count > 0 Then
                    oGrid.Rows(0).Selected = True
                End If
            End If
        End If
        Loading = False
L0:
        Loading = False : ShowError(Err, "")
    End Sub
    ''' <summary>
    ''' Each visible grid column is matched to its DataTable column by HeaderText, so this must run
    ''' before any header is renamed. The type name, with its System. prefix removed, picks the
    ''' format. For example, a Decimal column becomes 80 units wide and shows Currency followed by
    ''' 0.00. Types not listed keep the grid's defaults, and errors are ignored.
    ''' </summary>
    Public Sub FormatDataGridView(ByRef oGrid As DataGridView, ByRef rTable As DataTable, Optional bHideIDColumn As Boolean = True)
        On Error Resume Next
        Dim sDataType As String, oColumn As DataGridViewColumn
        With oGrid
            If bHideIDColumn Then
                ' Hiding ID before the loop keeps it out of formatting, since only visible columns
                ' are formatted.
                oColumn = .Columns("ID") : If oColumn IsNot Nothing Then oColumn.Visible = False
            End If
            For Each oColumn In .Columns
                If oColumn.Visible Then
                    sDataType = Replace(rTable.Columns(oColumn.HeaderText).DataType.ToString, "System.", "")
                    If sDataType = "Boolean" Then
                        FormatColumn(oColumn, 60, "NONE", DataGridViewContentAlignment.MiddleCenter)
                    ElseIf sDataType = "DateTime" Then
                        FormatColumn(oColumn, 90, "dd MMM yyyy")
                    ElseIf sDataType = "Decimal" Then
                        FormatColumn(oColumn, 80, Currency & " 0.00")
                    ElseIf sDataType = "Double" Then
                        FormatColumn(oColumn, 70, "0.##")
                    ElseIf sDataType = "Int16" Then
                        FormatColumn(oColumn, 50, "NONE", DataGridViewContentAlignment.MiddleCenter)
                    ElseIf sDataType = "Int32" Then
                        FormatColumn(oColumn, 60)
                    ElseIf sDataType = "String" Then
                        ' String columns use Fill, so they share the width left over by the
                        ' fixed-width columns.
                        oColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    End If
                End If
            Next
        End With
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Compares the sFieldName cell of each row with oValue and selects the matches, returning
    ''' whether any row was selected. An array oValue is taken as a String array and matched against
    ''' each cell's ToString. A single value is compared after both sides pass through
    ''' cConverter.ToStr.
    ''' </summary>
    Public Function SelectGridRow(ByRef oGrid As DataGridView, sFieldName As String, oValue As Object, Optional bSelectMultiple As Boolean = False, Optional bDeselectOthers As Boolean = True) As Boolean
        'can take a single value or an array of values
        Dim iFieldIndex As Int32
        Dim bHasSelected As Boolean = False, sValue As String, sValues() As String
        On Error Resume Next
        ' An unknown field name raises an error that Resume Next skips, leaving iFieldIndex at 0,
        ' so the first column is compared instead.
        iFieldIndex = oGrid.Columns(sFieldName).Index
        If bDeselectOthers Then
            For Each oRow As DataGridViewRow In oGrid.SelectedRows
                oRow.Selected = False
            Next
        End If
        If IsArray(oValue) Then
            sValues = oValue
            For Each oRow As DataGridViewRow In oGrid.Rows
                If Array.IndexOf(sValues, oRow.Cells(iFieldIndex).Value.ToString) > -1 Then
                    oRow.Selected = True
                    ' Only the first match in grid order is scrolled to the top of the view.
                    If Not bHasSelected Then oGrid.FirstDisplayedScrollingRowIndex = oRow.Index
                    bHasSelected = True
                    If Not bSelectMultiple Then Exit For
                End If
            Next
        Else
            sValue = cConverter.ToStr(oValue)
            For Each oRow As DataGridViewRow In oGrid.Rows
                If cConverter.ToStr(oRow.Cells(iFieldIndex).Value) = sValue Then
                    oRow.Selected = True
                    If Not bHasSelected Then oGrid.FirstDisplayedScrollingRowIndex = oRow.Index
                    bHasSelected = True
                    If Not bSelectMultiple Then Exit For
                End If
            Next
        End If
        Return bHasSelected
    End Function

    ''' <summary>
    ''' Extension on a column. Each sentinel leaves its property unchanged: "NONE" for format,
    ''' NotSet for alignment, -1 for iNewIndex and "--" for title. Any width below -1 leaves both
    ''' the size and the AutoSizeMode untouched.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub FormatColumn(ByRef oColumn As DataGridViewColumn, Optional width As Int32 = -2, Optional format As String = "NONE", Optional alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.NotSet, Optional iNewIndex As Int32 = -1, Optional title As String = "--")
        'width -2 to avoid auto size, -1 for Fill, 0,1,2,3.. for minimum width
        On Error Resume Next

        With oColumn
            If width = -1 Then
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ElseIf width > -1 Then
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                ' Widths are given in units scaled by DPIScale; for example, 60 at a DPIScale of
                ' 1.5 becomes 90 pixels.
                .Width = CType(width * DPIScale, Int32)
            End If
            If format <> "NONE" Then .DefaultCellStyle.Format = format
            If alignment <> DataGridViewContentAlignment.NotSet Then
                ' The alignment is applied to both the header and the cells, so the two line up.
                .HeaderCell.Style.Alignment = alignment
                .DefaultCellStyle.Alignment = alignment
            End If
            If iNewIndex > -1 Then .DisplayIndex = iNewIndex
            If title <> "--" Then .HeaderText = title
        End With
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Only columns whose Name appears exactly in the comma-separated list stay visible. No spaces
    ''' are trimmed, so "ID, Name" keeps ID but hides Name. An empty list hides every column that
    ''' has a name.
    ''' </summary>
    Public Sub HideColumns(ByRef oGrid As DataGridView, sExceptColumns As String)
        Dim sCols() As String
        sCols = Microsoft.VisualBasic.Split(sExceptColumns, ",")
        For Each oColumn As DataGridViewColumn In oGrid.Columns
            oColumn.Visible = Array.IndexOf(sCols, oColumn.Name) > -1
        Next
    End Sub

    ''' <summary>
    ''' Appends each selected row's sFieldName value followed by sDelimiter, then calls TrimEnd with
    ''' the delimiter. There is no error handler, so a failure on a cell reaches the caller.
    ''' </summary>
    Public Function SelRowsText(ByRef oGrid As DataGridView, sFieldName As String, Optional sDelimiter As String = ",") As String
        Dim sRows As String = ""
        For Each oRow As DataGridViewRow In oGrid.SelectedRows
            sRows &= oRow.Cells(sFieldName).Value.ToString & sDelimiter
        Next
        TrimEnd(sRows, sDelimiter)
        Return sRows
    End Function
    ''' <summary>
    ''' Returns a VB Collection of rows, in grid order, whose check cell converts through ToBool to
    ''' bCheckedState. Passing False collects the unchecked rows instead.
    ''' </summary>
    Public Function CheckedRows(ByRef oGrid As DataGridView, sCheckFieldName As String, Optional bCheckedState As Boolean = True) As Collection
        Dim iFieldIndex As Int32 = oGrid.Columns(sCheckFieldName).Index
        Dim oCollection As New Collection
        For Each oRow As DataGridViewRow In oGrid.Rows
            If ToBool(oRow.Cells(iFieldIndex).Value) = bCheckedState Then oCollection.Add(oRow)
        Next
        Return oCollection
    End Function
    ''' <summary>
    ''' Builds on CheckedRows and reads each chosen row's text cell through ToStr.
    ''' </summary>
    Public Function CheckedRowsText(ByRef oGrid As DataGridView, sCheckFieldName As String, sTextFieldName As String, Optional sDelimiter As String = ",", Optional bCheckedState As Boolean = True) As String
        Dim iTextFieldIndex As Int32 = oGrid.Columns(sTextFieldName).Index, oCollection As Collection = CheckedRows(oGrid, sCheckFieldName, bCheckedState), sText As String = ""
        For Each oRow As DataGridViewRow In oCollection
            sText &= ToStr(oRow.Cells(iTextFieldIndex).Value) & sDelimiter
        Next
        TrimEnd(sText, sDelimiter)
        Return sText
    End Function
    Public Function CheckedItemsText(ByRef oListbox As CheckedListBox, Optional sDelimiter As String = ",", Optional bCheckedState As Boolean = True, Optional sPreText As String = "", Optional sPostText As String = "") As String
        Dim sText As String = ""
        For iX As Int32 = 0 To oListbox.Items.Count - 1
            ' Each item's display text is wrapped in sPreText and sPostText. For example, with '
            ' on both sides, items A and B give 'A','B', before TrimEnd.
            If oListbox.GetItemChecked(iX) = bCheckedState Then sText &= sPreText & oListbox.GetItemText(oListbox.Items(iX)) & sPostText & sDelimiter
        Next
        TrimEnd(sText, sDelimiter)
        Return sText
    End Function
End Module
