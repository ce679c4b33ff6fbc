' Shared data helpers for the forms. They queue changed rows into a CloudQueue table for syncing,
' copy values between dictionaries, data tables and tagged form controls, validate user entries
' and check that they are unique, and build SQL WHERE fragments for job searches. Most database
' and conversion work is handed to DBM and cConverter. Each control's Tag doubles as its column
' name, so HandleControls must gather the controls before LoadFormData can fill them, and
' UniqueEntry reads the column from the same Tag. The three table arrays decide which tables
' DatabaseUpdated and PushAllDataToCloud will queue.
Imports System.Data.OleDb
Imports XsysConverter

Module mData

    ''' <summary>
    ''' Codes written to and read from CloudQueue.Action; callers of DatabaseUpdated must pass these
    ''' same three-letter strings, or the Delete/Insert comparisons below will never match.
    ''' </summary>
    Private Structure DBTransactionType
        Const Insert As String = "INS"
        Const Update As String = "UPD"
        Const Delete As String = "DEL"
    End Structure

    Public TablesWithTimestamps() As String = {"CommLog", "CompanyLeave", "Departments", "Employees", "Jobs", "NCTasks", "Notes", "SubTasks", "Tasks", "Users"}
    ''' <summary>
    ''' DatabaseUpdated ignores any table not in this list. PushAllDataToCloud walks it too, but
    ''' skips names that also appear in TablesForTrackPlus, and it queues Config rows by their Name
    ''' column instead of ID.
    ''' </summary>
    Public TablesToSync() As String = {"Config", "CommLog", "CompanyLeave", "Departments", "Employees", "Jobs", "NCTasks", "Notes", "SubTasks", "Tasks", "Users"}
    ''' <summary>
    ''' These tables are left out of the bulk loop in PushAllDataToCloud and are queued afterwards,
    ''' limited to the rows that belong to the filtered jobs.
    ''' </summary>
    Public TablesForTrackPlus() As String = {"CommLog", "Jobs", "Notes"}

    ''' <summary>
    ''' For each .stl file returned by GetFileList, points one reused connection at that file
    ''' through the vfpoledb provider and selects every row from a table named after the file name
    ''' without its extension. Any error jumps to PROC_ERR, which reports it and leaves the sub, so
    ''' files after the failing one are not read.
    ''' </summary>
    Public Sub ReadDBF(ByVal sFolderPath As String)
        On Error GoTo PROC_ERR

        Dim cn As New OleDbConnection

        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable

        Dim aFiles() As String = mSystem.GetFileList(sFolderPath, "*.stl", False)

        For Each sFilePath As String In aFiles
            Dim sTable As String = mSystem.GetFileNameOnly(sFilePath)
            cn.ConnectionString = "Provider=vfpoledb;Data Source='" & sFilePath & "';Collating Sequence=machine;Extended Properties=dBase IV"
            cn.Open()
            da.SelectCommand = New OleDbCommand("SELECT * FROM " & sTable, cn)
            ' A fresh DataTable for each file keeps one file's rows and columns from being merged
            ' into the previous file's table by Fill.
            dt = New DataTable
            da.Fill(dt)
            cn.Close()
        Next

PROC_EXIT:
        Exit Sub

PROC_ERR:
        cConverter.ShowError(Err, "ReadDBF")
        GoTo PROC_EXIT
    End Sub

    ''' <summary>
    ''' Keeps a single pending CloudQueue entry per table and row. No pending entry: a new entry is
    ''' written. DEL over a pending INS: the pending entry is deleted and nothing is queued, so a
    ''' row added and removed before syncing never reaches the cloud. DEL over UPD or DEL: the
    ''' pending entry is rewritten as DEL. INS or UPD over a pending DEL: it is rewritten with the
    ''' new action. INS or UPD over a pending INS or UPD: nothing changes, because the existing
    ''' entry already covers the row.
    ''' </summary>
    Public Sub DatabaseUpdated(ByVal table As String, ByVal action As String, ByVal id As Object)

        ' Nothing is queued while DBM.Version converts to a number below 2.48.
        If Convert.ToDouble(DBM.Version) < 2.48 Then Exit Sub

        'Delete old queue record and queue a new one
        'Ignore tables it should not sync
        If Array.IndexOf(TablesToSync, table) <= -1 Then Exit Sub

        ' Quotes in the id are doubled. The table name needs no escaping because it was just
        ' matched against TablesToSync. IsProcessing=0 skips entries already being worked on, so a
        ' change made during processing gets its own new entry.
        Dim where As String = "TableName='" & table & "' AND RowID='" & Replace(cConverter.ToStr(id), "'", "''") & "' AND IsProcessing=0"

        Dim rQueue As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "CloudQueue", where, ""), "", "")
        ' With no pending entry the filter is cleared, so UpdateRSRow gets an empty filter, just
        ' as SaveToLibrary passes one when adding a Library row.
        If rQueue Is Nothing Then
            where = ""
        ElseIf action = DBTransactionType.Delete Then
            If rQueue("Action") = DBTransactionType.Insert Then
                'Row was never added so delete row from CloudQueue
                DBM.DeleteRSRow("CloudQueue", where, False, False)
                Exit Sub
            End If
        ElseIf rQueue("Action") <> DBTransactionType.Delete Then
            Exit Sub
        End If

        Dim fields As New Dictionary(Of String, String)
        fields("Created") = "GETDATE()"
        fields("TableName") = table
        fields("RowID") = id
        fields("Action") = action
        ' where is either the pending entry's filter or empty; together with the checks above this
        ' decides whether an existing queue row is written over or a new one is created.
        DBM.UpdateRSRow(where, "CloudQueue", fields, False, True)

    End Sub

    ''' <summary>
    ''' Fills every tagged control from dData, using the Tag as the dictionary key, and picks the
    ''' assignment by control type. On Error Resume Next covers the whole loop. A missing key
    ''' therefore leaves sValue as the empty string it was declared with for this control, and a
    ''' missing schema column or a failed conversion skips only that statement.
    ''' </summary>
    Public Sub LoadFormData(ByRef oContainer As Control, ByRef dData As Dictionary(Of String, String), Optional ByVal sSqlTable As String = "")

        'If collection is nothing then exit
        If dData Is Nothing Then Exit Sub

        Dim cControls As New Collection
        'Retrieve all listboxes and textboxes
        '------------------------------------
        On Error Resume Next
        HandleControls(oContainer, cControls)

        Dim dtSchema As DataTable = Nothing
        Dim oCol As DataColumn = Nothing

        'If database table is specified then retrieve schema
        '---------------------------------------------------
        If sSqlTable <> "" Then
            ' A one-row query is enough to get the column types and MaxLength, which are used
            ' below to choose the combo box branch and to cap text lengths.
            dtSchema = DBM.OpenSchema("SELECT TOP 1 * FROM " & sSqlTable)
        End If

        Dim iNoOfChars As Integer
        For Each ctl In cControls
            Dim sTag As String = "", sValue As String = "", sDataType As String = ""
            sTag = ctl.Tag.ToString
            sValue = dData(sTag)

            If dtSchema IsNot Nothing Then
                'Get datatype of field
                iNoOfChars = 0
                oCol = dtSchema.Columns(sTag)
                sDataType = oCol.DataType.ToString
                iNoOfChars = oCol.MaxLength
            End If

            If TypeOf ctl Is CheckBox Then
                ctl.Checked = cConverter.ToBool(sValue)
            ElseIf TypeOf ctl Is DateTimePicker Then
                ctl.value = CDate(sValue)
            ElseIf TypeOf ctl Is NumericUpDown Or TypeOf ctl Is TrackBar Then
                ctl.Value = cConverter.ToDec(sValue, -1)
            ElseIf TypeOf ctl Is ComboBox Then
                'Set length of combobox text
                If iNoOfChars > 0 And ctl.DropDownStyle <> ComboBoxStyle.DropDownList Then
                    ctl.MaxLength = iNoOfChars
                End If

                'Different data types in combobox
                '--------------------------------
                If sDataType = "System.String" Then
                    'This is a string data type
                    If ctl.DropDownStyle = ComboBoxStyle.DropDownList Then
                        ' A DropDownList combo cannot take free text, so the stored string is
                        ' turned into an item index. The other styles accept the text directly.
                        ctl.SelectedIndex = GetListIndex(ctl, sValue, False)
                    Else
                        ctl.Text = sValue
                    End If

                ElseIf ctl.DataSource IsNot Nothing Then
                    'Select by using value member of datasource
                    '------------------------------------------
                    ' The list matches the value by Equals, so it is given in the type of the
                    ' list's value column (a String never equals an Int32 ID).
                    ctl.SelectedValue = If(sValue = "", sValue, Convert.ChangeType(sValue, ctl.BindingContext(ctl.DataSource).GetItemProperties().Find(ctl.ValueMember, True).PropertyType))

                Else
                    'This is an integer data type of combobox
                    'Number specified should indicate select index position
                    ctl.SelectedIndex = cConverter.ToInt(sValue)

                End If

            ElseIf TypeOf ctl Is TextBox Then
                If iNoOfChars > 0 Then
                    ctl.MaxLength = iNoOfChars
                End If
                ctl.Text = sValue

            ElseIf TypeOf ctl Is TableLayoutPanel Or TypeOf ctl Is FlowLayoutPanel Or TypeOf ctl Is Panel Then
                ' The stored value is handed to SelectRadioOption, which chooses among the radio
                ' buttons inside the panel.
                SelectRadioOption(ctl, sValue)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Binds a ComboBox or ListBox to rTable, with Loading set to True during the refill. The
    ''' earlier value of Loading is restored rather than set to False, so a call made while an outer
    ''' load is running leaves it still flagged. A ComboBox keeps the text that was showing before
    ''' the rebind; anything else ends with no selection.
    ''' </summary>
    Public Sub FillList(ByRef oComboOrListbox As Object, ByRef rTable As DataTable, ByVal sTextField As String, Optional ByVal sValueField As String = "", Optional ByVal bAddBlank As Boolean = False)

        Dim bLoading As Boolean = Loading
        Dim sSelectedText As String = ""
        Loading = True

        With oComboOrListbox
            'Get previously selected text value
            If TypeOf oComboOrListbox Is ComboBox Then
                sSelectedText = .Text
            End If
            ' The DataSource is removed first because the Items of a bound list cannot be cleared.
            .DataSource = Nothing

            'Clear list
            .Items.Clear()

            'If option is to add blank report list
            If bAddBlank Then
                ' The blank entry is an empty row added to the caller's own table, so it is
                ' appended at the end and stays in rTable after this call.
                rTable.Rows.Add()
            End If

            'Fill list box
            .DataSource = rTable
            .DisplayMember = sTextField
            If sValueField <> "" Then
                .ValueMember = sValueField
            End If
            If sSelectedText <> "" Then
                .Text = sSelectedText
            Else
                .SelectedIndex = -1
            End If

        End With

        Loading = bLoading
    End Sub

    ''' <summary>
    ''' Fills the list with plain strings and no DataSource, so there is no ValueMember. bValueIsKey
    ''' chooses which half of each pair is shown: True shows the dictionary values, False shows the
    ''' keys. An optional blank item comes first.
    ''' </summary>
    Public Sub FillListByDictionary(ByRef oComboOrListbox As Object, ByRef dDictionary As Dictionary(Of String, String), Optional ByVal bValueIsKey As Boolean = False, Optional ByVal bAddBlank As Boolean = False)

        Dim bLoading As Boolean = Loading
        Loading = True

        With oComboOrListbox
            .DataSource = Nothing

            .Items.Clear()
            If bAddBlank Then
                .Items.Add("")
            End If
            For Each kvp As KeyValuePair(Of String, String) In dDictionary
                .Items.Add(IIf(bValueIsKey, kvp.Value, kvp.Key))
            Next

            .SelectedIndex = -1

        End With

        Loading = bLoading
    End Sub
    ''' <summary>
    ''' Walks the container recursively and adds each control whose trimmed Tag is not empty to
    ''' cControls, keyed by that Tag. A tagged control is added as a whole and its children are not
    ''' searched; a tagged panel, for example, is later handled by SelectRadioOption. Tags that
    ''' start with "=" are skipped and not searched either. Untagged controls are only searched when
    ''' they have children.
    ''' </summary>
    Public Sub HandleControls(ByVal oContainer As Control, ByRef cControls As Collection)
        'Retrieves respective controls
        'that has key names as tags
        'and adds to collection of controls

        On Error GoTo PROC_ERR
        Dim sTag As String = ""

        'Recursive: Retrieve all controls
        '--------------------------------
        For Each ctl As Control In oContainer.Controls

            sTag = Trim(cConverter.ToStr(ctl.Tag))

            If sTag <> "" Then 'Retrieve controls that contain data
                If Not sTag.StartsWith("=") Then
                    ' Collection keys must be unique. A second control with the same Tag raises an
                    ' error in Add, and the handler below lets only error 5 continue, so any other
                    ' error ends the walk there.
                    cControls.Add(ctl, sTag)
                End If

            Else    'If panel or groupbox
                If ctl.HasChildren Then 'Call recursively
                    HandleControls(ctl, cControls)
                End If
            End If

        Next

PROC_EXIT:
        Exit Sub

' Every error is reported. Only error number 5 resumes at the next statement; any other error
' falls out of the sub with the collection only partly filled.
PROC_ERR:
        cConverter.ShowError(Err, "HandleControls")
        If Err.Number = 5 Then 'Ignore
            Err.Clear()
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Sets oBox to use a custom autocomplete list made from the distinct sSelectField values of
    ''' sTable, filtered by sWhere. The strings are read from sValueField when one is given and from
    ''' sSelectField otherwise. If the box, field or table is missing, the box is left unchanged.
    ''' </summary>
    Public Sub SetAutoCompleteField(ByRef oBox As Object, ByVal sSelectField As String, ByVal sTable As String, Optional ByVal sWhere As String = "", Optional ByVal sValueField As String = "", Optional ByVal oAutoCompleteMode As AutoCompleteMode = AutoCompleteMode.SuggestAppend)
        On Error GoTo PROC_ERR

        If oBox Is Nothing Or sSelectField = "" Or sTable = "" Then Exit Sub

        oBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        oBox.AutoCompleteMode = oAutoCompleteMode

        Dim acsc As AutoCompleteStringCollection = mGlobal.AutoCollectionFromRSColumn(DBM.OpenTable("DISTINCT " & sSelectField, sTable, sWhere, ""), IIf(sValueField = "", sSelectField, sValueField))

        oBox.AutoCompleteCustomSource = acsc

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' After the standard error report, a second message shows the field and table names passed
        ' in, which makes it easier to see which call built bad SQL.
        cConverter.ShowError(Err, "SetAutoCompleteField")
        If Err.Number <> 0 Then
            Msg("More details on error:" & vbCrLf _
                & "Select field: " & sSelectField & vbCrLf _
                & "Value field: " & sValueField & vbCrLf _
                & "Table: " & sTable, "", MsgIcon.None, "Ok", 0, True, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Returns False, shows "&lt;display name&gt; &lt;reason&gt;" and moves focus to the control
    ''' when the entry fails. Only TextBox, ComboBox and NumericUpDown are read; for any other
    ''' control vValue stays "", which fails both as blank and as non-numeric. A dMaxValue of -1 or
    ''' lower turns off the upper limit.
    ''' </summary>
    Public Function ValidEntry(ByRef oCtl As Object, ByVal sDisplayName As String, Optional ByVal bIsNumeric As Boolean = False, Optional ByVal bEnableMinMax As Boolean = False, Optional ByVal dMinValue As Decimal = 0, Optional ByVal dMaxValue As Decimal = -1, Optional ByVal bAllowMinMaxValue As Boolean = True) As Boolean
        'bAllowMinMaxValue is used when the value is required to be below the min or above the min, not equal

        'Validates data input of text and numeric boxes

        'Determine if textbox data entry is valid
        '-----------------------------------------
        'sText is instruction of what the user should do to the data
        Dim vValue As Object = ""
        Dim sText As String = ""

        If TypeOf oCtl Is TextBox Then
            vValue = oCtl.Text
        ElseIf TypeOf oCtl Is ComboBox Then
            vValue = oCtl.Text
        ElseIf TypeOf oCtl Is NumericUpDown Then
            vValue = oCtl.Value
        End If

        'Validate minimum value
        '----------------------
        If bIsNumeric Then 'Must be numeric value
            If Not IsNumeric(vValue) Then
                sText = mTranslate.Translate("must be numeric")
            ElseIf bEnableMinMax Then 'Check min max values
                vValue = CDbl(vValue)
                ' Inclusive mode accepts min <= value <= max. The else branch needs min < value <
                ' max. Example with min 0 and max 10: a value of 0 passes here but fails below
                ' with "must be greater than 0".
                If bAllowMinMaxValue Then 'Value should not be outside range inclusive
                    If vValue < dMinValue Then
                        sText = mTranslate.Translate("cannot be lower than") & " " & dMinValue
                    ElseIf vValue > dMaxValue And dMaxValue > -1 Then
                        sText = mTranslate.Translate("cannot be greater than") & " " & dMaxValue
                    End If
                Else 'Value should be outside of range, not equal to range
                    If vValue <= dMinValue Then
                        sText = mTranslate.Translate("must be greater than") & " " & dMinValue
                    ElseIf vValue >= dMaxValue And dMaxValue > -1 Then
                        sText = mTranslate.Translate("must be lower than") & " " & dMaxValue
                    End If
                End If

            End If

        Else 'non numeric value
            If Trim(vValue.ToString) = "" Then
                sText = mTranslate.Translate("cannot be left blank")
            End If

        End If

        If sText <> "" Then
            Msg(sDisplayName & " " & sText, "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            oCtl.Select()
            ValidEntry = False
        Else
            ValidEntry = True
        End If
    End Function

    ''' <summary>
    ''' Returns False and warns when another row in sTable already holds the box's text in the
    ''' column named by its Tag. The ] in the tag is doubled so the name stays inside its brackets,
    ''' and quotes in the text are doubled.
    ''' </summary>
    Public Function UniqueEntry(ByRef oBox As Object, ByVal sDisplayName As String, ByVal sTable As String, ByVal sWhereNot As String, Optional ByVal bUseLikeOperator As Boolean = True) As Boolean
        'sWhereNot is for excluding from search or else textbox value does not change

        'When bUseLikeOperator = True, LIKE is used to compare string to avoid differing case Store vs STORE
        'Turn off to allow for searching for values containing a percent sign

        Dim sWhere As String

        Dim sColumn As String = Replace(cConverter.ToStr(oBox.Tag), "]", "]]")

        If bUseLikeOperator Then
            sWhere = "[" & sColumn & "]" & " LIKE '" & Replace(CStr(oBox.Text), "'", "''") & "'"
        Else
            sWhere = "[" & sColumn & "]=" & "'" & Replace(CStr(oBox.Text), "'", "''") & "'"
        End If

        'Only check for other records, not the current record
        '---------------------------------------------------
        If sWhereNot <> "" Then
            ' sWhereNot is inserted as written, so a filter that contains OR needs its own
            ' parentheses for NOT to apply to all of it.
            sWhere &= " AND NOT " & sWhereNot
        End If

        'If records exist with same name
        '-------------------------------
        If DBM.RecordCount(sTable, sWhere, True) > 0 Then
            'Display warning and exit
            Msg(sDisplayName & " " & mTranslate.Translate("must be unique") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            oBox.Select()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Replaces each "[columnname]" in sText with that column's value from row iRowIndex, then
    ''' replaces [tmcurl] with the tracking link from Client.Features. Only the lowercased column
    ''' name is searched for, and Replace compares case by default, so placeholders must be written
    ''' in lowercase. Example: column CustName with value A turns "Dear [custname]" into "Dear A".
    ''' An empty table returns sText untouched, [tmcurl] included.
    ''' </summary>
    Public Function MergeFields(ByVal sText As String, ByVal rTable As DataTable, Optional ByVal iRowIndex As Integer = 0) As String
        'When row is passed with by MailDocument procedure in CommLog, iRowIndex should = 0, otherwise record position

        On Error Resume Next

        'Go to required row as specified by ExportRow procedure
        '------------------------------------------------------
        If rTable.Rows.Count = 0 Then
            Return sText
        End If
        Dim rRow As DataRow = rTable.Rows(iRowIndex)

        'Loop through columns of row to retrieve all fields
        '--------------------------------------------------
        Dim sOld As String, sNew As String
        For Each c As DataColumn In rTable.Columns

            sOld = "[" & c.ColumnName.ToLower & "]"
            sNew = cConverter.ToStr(rRow(c))
            'Substitute fields in sText with field value
            '-------------------------------------------
            sText = Replace(sText, sOld, sNew)

        Next

        'Replace [tmcurl] with tracking link
        '-----------------------------------
        sText = Replace(sText, "[tmcurl]", Client.Features.TrackMyCarURL)

        Return sText
    End Function

    ''' <summary>
    ''' Reads ID and Pos ordered by sPosField and renumbers Pos as 1..n in that order, so positions
    ''' 1, 3, 7 become 1, 2, 3. The OleDbCommandBuilder builds the UPDATE from the select, which
    ''' needs ID to be a key column of the table. Saving happens only when the dataset reports
    ''' changes.
    ''' </summary>
    Public Sub UpdateDefaultRecordOrder(ByVal sTable As String, ByVal sPosField As String)

        'Make list default order if different
        '------------------------------------
        Dim dsData As New DataSet
        Dim dtList As DataTable
        Dim da As New OleDbDataAdapter

        'Open table and retrieve columns
        dsData = DBM.OpenDataSet("SELECT ID,Pos FROM " & sTable & " ORDER BY " & sPosField, sTable, da)

        'Assign datatable for easier reference
        dtList = dsData.Tables(0)
        For i As Integer = 0 To dtList.Rows.Count - 1
            dtList.Rows(i).Item("Pos") = i + 1
        Next

        If dsData.HasChanges Then
            Dim dtBuilder As New OleDbCommandBuilder(da)
            da.Update(dtList)
        End If

    End Sub

    ''' <summary>
    ''' Builds a WHERE fragment for one search field and puts sFieldPrefix in front of each column,
    ''' for example a table alias. An empty field returns "". Fragments joined by OR have no outer
    ''' parentheses, so a caller adding more conditions with AND should wrap them. After an error
    ''' the report is shown and the function ends without reaching PROC_EXIT, so it returns Nothing
    ''' instead of a string.
    ''' </summary>
    Public Function GetJobSearchQuery(ByVal sField As String, ByVal sSearchQuery As String, Optional ByVal dtFrom As Date = Nothing, Optional ByVal dtTo As Date = Nothing, Optional ByVal sFieldPrefix As String = "") As String
        'Get SQL query for searching with specified fields
        '-------------------------------------------------
        If sField = "" Then Return ""

        On Error GoTo PROC_ERR

        Dim sSql As String = ""
        Dim sOperator As String
        Dim sFieldName As String = "[" & Replace(GetJobSearchFieldName(sField), "]", "]]") & "]"

        If sField = "Any Field" Then
            ' Every space-separated word must match one of the ten columns, and the groups are
            ' joined with AND. "red sedan" becomes (... LIKE '%red%' ...) AND (... LIKE '%sedan%'
            ' ...). Repeated spaces produce an empty word whose '%%' pattern matches any non-null
            ' value.
            Dim aQueries() As String = sSearchQuery.Split(" ")
            For Each s As String In aQueries
                sOperator = "LIKE '%" & s.Replace("'", "''") & "%'"
                sSql &= "(" & sFieldPrefix & "[JobNum] " & sOperator _
                    & " OR " & sFieldPrefix & "[EstNum] " & sOperator _
                    & " OR " & sFieldPrefix & "[Customer] " & sOperator _
                    & " OR " & sFieldPrefix & "[Vehicle] " & sOperator _
                    & " OR " & sFieldPrefix & "[Model] " & sOperator _
                    & " OR " & sFieldPrefix & "[Badge] " & sOperator _
                    & " OR " & sFieldPrefix & "[Colour] " & sOperator _
                    & " OR " & sFieldPrefix & "[Rego] " & sOperator _
                    & " OR " & sFieldPrefix & "[Insurer] " & sOperator _
                    & " OR " & sFieldPrefix & "[ClaimNum] " & sOperator & ") AND "
            Next
            ' The loop leaves a trailing " AND " after the last group, and that ending is given to
            ' cConverter.TrimEnd.
            cConverter.TrimEnd(sSql, " AND ")

        Else

            sSearchQuery = Replace(sSearchQuery, "'", "''")

            ' sDateFrom gets the earlier of the two dates and sDateTo the later, so a range
            ' entered backwards still gives a valid BETWEEN.
            Dim sDateFrom As String = IIf(dtFrom <= dtTo, cConverter.ToDateStr(dtFrom, "yyyy-MM-dd", "", Nothing), cConverter.ToDateStr(dtTo, "yyyy-MM-dd", "", Nothing))
            Dim sDateTo As String = IIf(dtTo >= dtFrom, cConverter.ToDateStr(dtTo, "yyyy-MM-dd", "", Nothing), cConverter.ToDateStr(dtFrom, "yyyy-MM-dd", "", Nothing))

            Select Case sField
                Case "Date In", "Date Out", "Date Out Target"
                    'Return exact date by default
                    If dtFrom = Nothing Or dtTo = Nothing Then
                        sSql = sFieldPrefix & sFieldName & "='" & sSearchQuery & "'"
                    Else 'Get date between range
                        sSql = sFieldPrefix & sFieldName & " BETWEEN '" & sDateFrom & "' AND '" & sDateTo & "'"
                    End If

                Case "Date In/Out"
                    ' An exact value matches when either date equals it, but a range needs both
                    ' DateIn and DateOut to fall inside it.
                    If dtFrom = Nothing Or dtTo = Nothing Then
                        sSql = sFieldPrefix & "[DateIn]='" & sSearchQuery & "'" _
                            & " OR " & sFieldPrefix & "[DateOut]='" & sSearchQuery & "'"
                    Else
                        sSql = sFieldPrefix & "[DateIn] BETWEEN '" & sDateFrom & "' AND '" & sDateTo & "'" _
                            & " AND " & sFieldPrefix & "[DateOut] BETWEEN '" & sDateFrom & "' AND '" & sDateTo & "'"
                    End If

                Case "Vehicle"
                    sSql = sFieldPrefix & sFieldName & " LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[Model] LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[Badge] LIKE '%" & sSearchQuery & "%'"

                Case "Address"
                    sSql = sFieldPrefix & "[Address1] LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[Address2] LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[City] LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[State] LIKE '%" & sSearchQuery & "%'" _
                        & " OR " & sFieldPrefix & "[PostCode] LIKE '%" & sSearchQuery & "%'"

                Case "ID"
                    sSql = sFieldPrefix & sFieldName & "='" & sSearchQuery & "'"

                Case Else
                    ' sFieldName is "[]" only when GetJobSearchFieldName returned an empty name;
                    ' no condition is built then.
                    If sFieldName <> "[]" Then
                        sSql = sFieldPrefix & sFieldName & " LIKE '%" & sSearchQuery & "%'"
                    End If

            End Select

        End If

PROC_EXIT:
        Return sSql

PROC_ERR:
        cConverter.ShowError(Err, "GetJobSearchQuery")
    End Function

    ''' <summary>
    ''' Maps a search label to its Jobs column name. Address maps to Address1, and Date In/Out maps
    ''' to DateIn. A label equal to the value DBM returns for "CustomField" maps to the CustomField
    ''' column. Any other label is returned unchanged and used directly as a column name.
    ''' </summary>
    Public Function GetJobSearchFieldName(ByVal sField As String) As String
        'Pass display text and it will provide the required database field name

        Dim sFieldName As String

        Select Case sField
            Case "Job Number"
                sFieldName = "JobNum"
            Case "Date In"
                sFieldName = "DateIn"
            Case "Date Out"
                sFieldName = "DateOut"
            Case "Date In/Out"
                sFieldName = "DateIn"
            Case "Date Out Target"
                sFieldName = "DateOutTarget"
            Case "Estimate Number"
                sFieldName = "EstNum"
            Case "Claim Number"
                sFieldName = "ClaimNum"
            Case "Address"
                sFieldName = "Address1"
            Case Else
                'Custom Field
                If sField = DBM("CustomField", Nothing, Nothing) Then
                    sFieldName = "CustomField"
                Else
                    sFieldName = sField
                End If
        End Select

        Return sFieldName
    End Function

    ''' <summary>
    ''' Accepts either the label or its one-letter code. Open also matches an empty Status. Unknown
    ''' text returns "", which callers should treat as no status filter.
    ''' </summary>
    Public Function GetJobStatusQuery(ByVal sStatusText As String, Optional ByVal sTablePrefix As String = "") As String
        Dim sStatus As String
        Select Case sStatusText
            Case "Open", "O"
                sStatus = "(" & sTablePrefix & "[Status]='O' OR " & sTablePrefix & "[Status]='')"
            Case "Completed", "C"
                sStatus = sTablePrefix & "[Status]='C'"
            Case "On Hold", "N"
                sStatus = sTablePrefix & "[Status]='N'"
            Case "Cancelled", "X"
                sStatus = sTablePrefix & "[Status]='X'"
            Case Else
                sStatus = ""
        End Select

        Return sStatus
    End Function

    ''' <summary>
    ''' Returns -1 without inserting when a row of the same Type already has ShortText and LongText
    ''' matching these texts; otherwise returns UpdateRSRow's result for the new row. Quotes are
    ''' doubled before the LIKE test, and any % or _ in the texts act as wildcards there.
    ''' </summary>
    Public Function SaveToLibrary(ByVal iType As Integer, ByVal sShortText As String, ByVal sLongText As String) As Long

        sShortText = sShortText.Replace("'", "''")
        sLongText = sLongText.Replace("'", "''")

        'Check for existing text
        '-----------------------
        Dim sWhere As String = "Type=" & iType _
            & " AND ShortText LIKE '" & sShortText & "'" _
            & " AND LongText LIKE '" & sLongText & "'"

        If DBM.OpenTable("ID", "Library", sWhere, "").Rows.Count > 0 Then Return -1

        Dim tblName As String = "Library"
        Dim fields As New Dictionary(Of String, String)

        fields("Type") = iType
        fields("ShortText") = sShortText
        fields("LongText") = sLongText

        Return DBM.UpdateRSRow("", tblName, fields, False, True)

    End Function

    ''' <summary>
    ''' Clears the whole queue with TRUNCATE, including entries marked IsProcessing, then queues INS
    ''' entries for every row of the sync tables unless bJobDataOnly is set. After that it queues
    ''' the filtered jobs and their CommLog and Notes rows. sJobWhere is placed after FROM Jobs [J],
    ''' so its columns must be qualified with J or be unambiguous.
    ''' </summary>
    Public Sub PushAllDataToCloud(Optional ByVal sJobWhere As String = "", Optional ByVal bJobDataOnly As Boolean = False)

        'Clear current queue
        '-------------------
        DBM.ExecuteNonQuery("TRUNCATE TABLE CloudQueue", True, True)

        'Add remaining records to push to cloud
        '--------------------------------------
        If Not bJobDataOnly Then

            Dim sTable As String
            For i As Integer = 0 To UBound(TablesToSync)
                sTable = TablesToSync(i)
                If Array.IndexOf(TablesForTrackPlus, sTable) > -1 Then Continue For 'Exclude tables that Cloud System cannot receive
                ' Config rows are identified by Name and all other tables by ID; the value goes
                ' into RowID just as DatabaseUpdated stores it.
                DBM.ExecuteNonQuery("INSERT INTO CloudQueue (Created,TableName,RowID,Action)
                                         SELECT GETDATE() [Created],'" & sTable & "' [TableName]," & IIf(sTable = "Config", "[Name]", "ID") & " [RowID],'" & DBTransactionType.Insert & "' [Action] FROM " & sTable, True, True)
            Next

        End If

        If sJobWhere = "" Then
            'All Jobs and their related records
            '----------------------------------
            Dim sThreeMonthsAgo As String = cConverter.ToDateStr(Now.AddMonths(-3), "yyyy-MM-dd HH:mm:ss", "", Nothing)
            sJobWhere = "J.Created>='" & sThreeMonthsAgo & "'"
        End If

        DBM.ExecuteNonQuery("INSERT INTO CloudQueue (Created,TableName,RowID,Action) SELECT GETDATE() [Created],'Jobs' [TableName],ID [RowID],'" & DBTransactionType.Insert & "' [Action]
                             FROM Jobs [J] WHERE " & sJobWhere, True, True)

        ' CommLog and Notes rows are picked through the same job filter, so they match exactly the
        ' jobs queued just above.
        DBM.ExecuteNonQuery("INSERT INTO CloudQueue (Created,TableName,RowID,Action) SELECT GETDATE() [Created],'CommLog' [TableName],ID [RowID],'" & DBTransactionType.Insert & "' [Action]
                             FROM CommLog WHERE JobID IN (SELECT J.ID FROM Jobs [J] WHERE " & sJobWhere & ")", True, True)

        DBM.ExecuteNonQuery("INSERT INTO CloudQueue (Created,TableName,RowID,Action) SELECT GETDATE() [Created],'Notes' [TableName],ID [RowID],'" & DBTransactionType.Insert & "' [Action]
                             FROM Notes WHERE JobID IN (SELECT J.ID FROM Jobs [J] WHERE " & sJobWhere & ")", True, True)

    End Sub

End Module
