Imports System.Data.OleDb
Imports XsysConverter

''' <summary>
''' Wraps one shared OleDbConnection for the whole class. Every query helper calls Connect(True)
''' first when the connection is closed, then builds SQL text, runs it and reports errors through
''' cConverter.ShowError or mForms.Msg instead of throwing. Changes to rows are announced through
''' DataUpdated.
''' </summary>
Public Class cDatabase

Private DB As OleDbConnection
''' <summary>
''' DBCmd and DBAdapter are replaced on most calls, so OleCommand and OleAdapter return whatever the
''' most recent query created.
''' </summary>
Private DBCmd As OleDbCommand
Private DBAdapter As OleDbDataAdapter
''' <summary>
''' Set to True by Connect; Disconnect does not reset it.
''' </summary>
Private LocalConnectedOk As Boolean
''' <summary>
''' Stays empty until UpdateConnectionString runs during a full Connect. Until then Connect(True)
''' returns an error message instead of opening.
''' </summary>
Private LocalConnectionString As String
''' <summary>
''' Set after the first connection failure message so later failures return silently. IsOpen clears
''' it again once the connection is seen open.
''' </summary>
Private SuppressConnectionError As Boolean

''' <summary>
''' action is "INS", "UPD", "DEL" or "SDEL". id is the row ID, or the setting name for Config
''' updates.
''' </summary>
Public Event DataUpdated(ByVal table As String, ByVal action As String, ByVal id As Object)

Public Property ServerProvider As String
Public Property ServerAddress As String
Public Property ServerPort As String
Public Property ServerInstance As String
Public Property ServerDatabaseName As String
Public Property ServerUsername As String
Public Property ServerPassword As String

Public Property Version As Decimal
''' <summary>
''' Formats with two decimals, so a Version of 2.5 reads "2.50".
''' </summary>
Public ReadOnly Property VersionAsString As String
    Get
        Return Format(Me.Version, "0.00").ToString
    End Get
End Property

Public ReadOnly Property ConnectedOk As Boolean
    Get
        Return LocalConnectedOk
    End Get
End Property

''' <summary>
''' When non-empty it replaces the Server* properties in UpdateConnectionString, and Connect no
''' longer requires ServerAddress.
''' </summary>
Public Property ConnectionString As String

Public ReadOnly Property OleConnection As OleDbConnection
    Get
        Return DB
    End Get
End Property

Public ReadOnly Property OleCommand As OleDbCommand
    Get
        Return DBCmd
    End Get
End Property

Public ReadOnly Property OleAdapter As OleDbDataAdapter
    Get
        Return DBAdapter
    End Get
End Property

''' <summary>
''' Any non-empty sConnectionString is returned unchanged. Otherwise the parts are appended in a
''' fixed order: ("P","srv","1433","INST","Shop","u","p") gives "Provider=P;Data
''' Source=srv,1433\INST;Database=Shop;Uid=u;Pwd=p". The password is only written when a username is
''' given.
''' </summary>
Public Function BuildConnectionString(ByVal sProvider As String, ByVal sAddress As String, ByVal sPort As String, ByVal sInstance As String, ByVal sDatabase As String, ByVal sUsername As String, ByVal sPassword As String, Optional ByVal sConnectionString As String = "") As String
    If sConnectionString = "" Then
        BuildConnectionString = "Provider=" & sProvider & ";Data Source=" & sAddress
        If sPort <> "" Then BuildConnectionString = BuildConnectionString & "," & sPort
        If sInstance <> "" Then BuildConnectionString = BuildConnectionString & "\" & sInstance
        If sDatabase <> "" Then BuildConnectionString = BuildConnectionString & ";Database=" & sDatabase
        If sUsername <> "" Then BuildConnectionString = BuildConnectionString & ";Uid=" & sUsername & ";Pwd=" & sPassword
    Else
        BuildConnectionString = sConnectionString
    End If
End Function

''' <summary>
''' Must run before a connection is opened from LocalConnectionString; a full Connect calls it so
''' edited Server* properties take effect.
''' </summary>
Public Sub UpdateConnectionString()
    If ConnectionString = "" Then
        LocalConnectionString = BuildConnectionString(Me.ServerProvider, Me.ServerAddress, Me.ServerPort, Me.ServerInstance, Me.ServerDatabaseName, Me.ServerUsername, Me.ServerPassword, "")
    Else
        LocalConnectionString = Me.ConnectionString
    End If
End Sub

''' <summary>
''' Reads or writes the Data column of the Config row whose Name matches sName with LIKE, so
''' wildcard characters in sName match several names. Single quotes are doubled to keep the filter
''' text valid.
''' </summary>
Default Public Property Field(ByVal sName As String, Optional ByVal oDefaultValue As Object = Nothing, Optional ByVal rConfigTable As DataTable = Nothing) As String
    Get
        Dim sValue As String = ""
        ' Only connects when reading from the database; a passed rConfigTable is filtered in
        ' memory instead.
        If Not IsOpen() Then Connect(True)
        If IsOpen() Then
            Dim rConfigRow As DataRow = Nothing
            If rConfigTable Is Nothing Then
                rConfigRow = SelectFirstRow(OpenTable("*", "Config", "[Name] LIKE '" & sName.Replace("'", "''") & "'"))
            Else
                rConfigRow = SelectFirstRow(rConfigTable, "[Name] LIKE '" & sName.Replace("'", "''") & "'")
            End If

            If Not rConfigRow Is Nothing Then
                sValue = cConverter.ToStr(rConfigRow("Data"))
            ElseIf oDefaultValue Is Nothing Then
                ' A missing setting is reported only when the caller gave no default.
                mForms.Msg(mTranslate.Translate("Could not find") & " '" & sName & "' " & mTranslate.Translate("in the Config table") & "!", mTranslate.Translate("GetConfig Error"), MsgIcon.Critical)
            End If
        End If
        ' An empty stored value also falls back to the default, so a blank entry and a missing one
        ' look the same to the caller when a default is supplied.
        If sValue = "" And Not oDefaultValue Is Nothing Then sValue = oDefaultValue.ToString()
        Return sValue
    End Get
    Set(value As String)
        ' UpdateQuery may also stamp Modified (see UpdateQuery). A name that matches no row is
        ' reported, not inserted.
        If UpdateQuery("Config", "Data='" & cConverter.ToStr(value).Replace("'", "''") & "'", "Name LIKE '" & sName.Replace("'", "''") & "'") > 0 Then
            RaiseEvent DataUpdated("Config", "UPD", sName)
        Else
            mForms.Msg(mTranslate.Translate("Could not save") & " '" & sName & "' " & mTranslate.Translate("to the Config table") & "!", mTranslate.Translate("SetConfig Error"), MsgIcon.Critical)
        End If
    End Set
End Property

''' <summary>
''' Returns "" on success or a message text. Quick mode reuses LocalConnectionString and does
''' nothing if already open. Full mode checks settings, closes any open connection, rebuilds the
''' connection string and opens a new OleDbConnection.
''' </summary>
Public Function Connect(Optional ByVal bQuickConnect As Boolean = False, Optional ByVal bShowErrors As Boolean = False) As String
    ' An exception from Open jumps to ErrHandler, which shows a generic message at most once until
    ' IsOpen sees the connection open again.
    On Error GoTo ErrHandler

    If bQuickConnect Then
        If Not IsOpen() Then
            If LocalConnectionString <> "" Then
                DB = New OleDbConnection
                DB.ConnectionString = LocalConnectionString
                DB.Open()
            Else
                Return mTranslate.Translate("SQL server connection string has not been set") & "!"
            End If
        End If
        LocalConnectedOk = True
        Return ""
    End If

    Dim sError As String = ""

    ' Fails only when both the address and the explicit connection string are empty.
    If ServerAddress = "" And ConnectionString = "" Then
        sError = mTranslate.Translate("Could not connect to database") & "!" & vbNewLine & mTranslate.Translate("SQL server settings are not configured.")
    End If

    If sError = "" Then
        ' Disconnect is checked again afterwards so a connection that refuses to close is reported
        ' instead of being silently replaced.
        If IsOpen() Then Disconnect()
        If IsOpen() Then
            sError = mTranslate.Translate("Could not close existing connection") & "!"
        End If

        If sError = "" Then
            ' Rebuilt here rather than in quick mode, so new settings take effect only on a full
            ' Connect.
            UpdateConnectionString()
            DB = New OleDbConnection
            DB.ConnectionString = LocalConnectionString
            DB.Open()
            If IsOpen() Then
                LocalConnectedOk = True
            Else
                sError = mTranslate.Translate("Failed to connect to the database") & "!"
            End If

        End If    'sError=""

    End If 'sError=""

    If sError <> "" And bShowErrors Then
        Disconnect()
        mForms.Msg(sError, mTranslate.Translate("Database Connection Error"), MsgBoxStyle.Critical)
    Else
        Return sError
    End If

ErrHandler:
    If Err.Number <> 0 Then
        Dim sMsg As String = mTranslate.Translate("Could not connect to the database! Try restarting the main server/computer and try again. If the problem persist, please contact us.")
        If SuppressConnectionError = False Then mForms.Msg(sMsg, mTranslate.Translate("Database Connection Error"), MsgIcon.Critical, mTranslate.Translate("Close"), 0, False)
        SuppressConnectionError = True
        Return sMsg
    End If
End Function

''' <summary>
''' Opens the shared connection on the master database, which RestoreDatabase needs because a
''' database cannot be restored over a live connection to itself.
''' </summary>
Public Function ConnectToMaster(Optional ByVal bShowErrors As Boolean = False) As String
    On Error GoTo ErrHandler

    Dim sError As String = ""
    Dim sConnectionString As String = ""
    ' Provider and address are required even when ConnectionString is set.
    If ServerProvider = "" Or ServerAddress = "" Then sError = mTranslate.Translate("Could Not connect to database") & "!" & vbNewLine & mTranslate.Translate("SQL server settings are Not configured.")

    If sError = "" Then
        If IsOpen() Then Disconnect()
        If IsOpen() Then
            sError = mTranslate.Translate("Could Not close existing connection") & "!"
        End If

        If sError = "" Then
            ' With an explicit ConnectionString every occurrence of ServerDatabaseName is swapped
            ' for "master". For example, ";Database=Shop" becomes ";Database=master", and the same
            ' text elsewhere in the string changes too.
            sConnectionString = BuildConnectionString(Me.ServerProvider, Me.ServerAddress, Me.ServerPort, Me.ServerInstance, "master", Me.ServerUsername, Me.ServerPassword, If(ConnectionString = "", "", ConnectionString.Replace(Me.ServerDatabaseName, "master")))
            ' LocalConnectionString is left as it was, so once this master connection is closed,
            ' Connect(True) reopens the regular database.
            DB = New OleDbConnection
            DB.ConnectionString = sConnectionString
            DB.Open()
        End If    'sError=""

    End If 'sError=""

    If sError <> "" And bShowErrors Then
        Disconnect()
        mForms.Msg(sError, mTranslate.Translate("Database Connection Error"), MsgIcon.Exclamation)
        Return sError
    Else
        Return sError
    End If

ErrHandler:
    If Err.Number <> 0 Then
        cConverter.ShowError(Err(), "ConnectToMaster")
        Return mTranslate.Translate("Database connection failed with error:") & vbNewLine & Err.Description
    End If
End Function

''' <summary>
''' Opens and closes a separate throwaway connection, leaving the shared one untouched. Any
''' exception is shown and yields False.
''' </summary>
Public Function TestConnection(ByVal sProvider As String, ByVal sAddress As String, ByVal sPort As String, ByVal sInstance As String, ByVal sDatabase As String, ByVal sUsername As String, ByVal sPassword As String, Optional ByVal sConnectionString As String = "") As Boolean
    On Error GoTo ErrHandler
    Dim tDB As New OleDbConnection
    Dim sDBconnectionString As String = ""
    Dim bIsOk As Boolean = False

    sDBconnectionString = BuildConnectionString(sProvider, sAddress, sPort, sInstance, sDatabase, sUsername, sPassword, sConnectionString)

    tDB = New OleDbConnection
    tDB.ConnectionString = sDBconnectionString
    tDB.Open()
    bIsOk = (tDB.State = ConnectionState.Open)
    tDB.Close()
    tDB.Dispose()

    Return bIsOk

ErrHandler:
    If Err.Number <> 0 Then
        cConverter.ShowError(Err(), "")
        Return False
    End If
End Function

''' <summary>
''' Keeps the connection object, so Connect(True) replaces it with a new one later.
''' </summary>
Public Sub Disconnect()
    If IsOpen() Then DB.Close()
End Sub

''' <summary>
''' ResetState refreshes State from the provider, so a connection dropped by the server reads as
''' closed.
''' </summary>
Public Function IsOpen() As Boolean
    If DB Is Nothing Then
        Return False
    Else
        DB.ResetState()
        If SuppressConnectionError Then
            ' Clears the suppression flag once a connection is confirmed open, so a later failure
            ' is shown again.
            SuppressConnectionError = Not (DB.State = ConnectionState.Open)
        End If
        Return (DB.State = ConnectionState.Open)
    End If
End Function

''' <summary>
''' Returns a reader over the shared connection, or Nothing after an error.
''' </summary>
Public Function Execute(ByVal sSQL As String, Optional ByVal bHandleError As Boolean = True, Optional ByVal bClearError As Boolean = True) As OleDbDataReader
    ' With both flags False no handler is installed and exceptions reach the caller unchanged.
    If bHandleError Or bClearError Then On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)
    DBCmd = New OleDbCommand(sSQL, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    Return DBCmd.ExecuteReader()

ErrHandler:
    If bHandleError Then cConverter.ShowError(Err(), "Execute")
    ' Clearing Err stops a caller that checks Err.Number from seeing the failure.
    If bClearError Then Err.Clear()
End Function

''' <summary>
''' Returns the affected row count, or 0 after a handled error; UpdateRSRow and DeleteRSRow read 0
''' as failure.
''' </summary>
Public Function ExecuteNonQuery(ByVal sSQL As String, Optional ByVal bHandleError As Boolean = True, Optional ByVal bClearError As Boolean = True) As Integer
    If bHandleError Or bClearError Then On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)
    DBCmd = New OleDbCommand(sSQL, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    Return DBCmd.ExecuteNonQuery()

ErrHandler:
    If bHandleError Then cConverter.ShowError(Err(), "ExecuteNonQuery")
    If bClearError Then Err.Clear()
End Function

''' <summary>
''' Nothing, DBNull and empty strings all come back as "", because DBNull.ToString is empty.
''' </summary>
Public Function ExecuteScalar(ByVal sSQL As String, Optional ByVal bHandleError As Boolean = True, Optional ByVal bClearError As Boolean = True) As Object
    If bHandleError Or bClearError Then On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)
    DBCmd = New OleDbCommand(sSQL, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    Dim oValue As Object = DBCmd.ExecuteScalar()
    If (oValue Is Nothing) Then
        Return ""
    ElseIf oValue.ToString = "" Then
        Return ""
    Else
        Return oValue
    End If

ErrHandler:
    ' For error number 5, execution resumes after the failing statement; if that was
    ' ExecuteScalar, oValue is still Nothing and the function returns "".
    If Err.Number = 5 Then Resume Next
    If bHandleError Then cConverter.ShowError(Err(), "ExecuteNonQuery")
    If bClearError Then Err.Clear()
End Function

''' <summary>
''' Loads a DataSet whose table is named sSelectTable. The caller's adapter variable ends up holding
''' the new adapter with this query as its SelectCommand; DBAdapter is not replaced.
''' </summary>
Public Function OpenDataSet(ByVal sSql As String, Optional ByVal sSelectTable As String = "", Optional ByRef oleDBAdapter As OleDbDataAdapter = Nothing) As DataSet
    On Error GoTo ErrHandler

    Dim dsTable As New DataSet

    If Not IsOpen() Then Connect(True)
    If oleDBAdapter Is Nothing Then oleDBAdapter = DBAdapter
    oleDBAdapter = New OleDbDataAdapter
    DBCmd = New OleDbCommand(sSql, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout

    'Setup the data adapter and associated parameters
    oleDBAdapter.SelectCommand = DBCmd

    ' The schema is loaded first so the table receives the source's keys and column definitions
    ' before the rows arrive.
    oleDBAdapter.FillSchema(dsTable, SchemaType.Source, sSelectTable)
    oleDBAdapter.Fill(dsTable, sSelectTable)

    Return dsTable
    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "OpenTable")
End Function

''' <summary>
''' Builds "SELECT sSelect FROM sFrom [WHERE sWhere] [ORDER BY sOrderBy]". For example,
''' ("*","Config","ID=3") gives "SELECT * FROM Config WHERE ID=3".
''' </summary>
Public Function OpenTable(ByVal sSelect As String, ByVal sFrom As String, Optional ByVal sWhere As String = "", Optional ByVal sOrderBy As String = "") As DataTable
    On Error GoTo ErrHandler

    If Not IsOpen() Then Connect(True)

    Dim sSql As String = "SELECT " & sSelect & " FROM " & sFrom
    If sWhere <> "" Then sSql &= " WHERE " & sWhere
    If sOrderBy <> "" Then sSql &= " ORDER BY " & sOrderBy

    DBAdapter = New OleDbDataAdapter
    DBCmd = New OleDbCommand(sSql, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    DBAdapter.SelectCommand = DBCmd

    'store the results in a memory table (dac)
    OpenTable = New DataTable
    DBAdapter.Fill(OpenTable)
    Exit Function

ErrHandler:
    ' Errors numbered 5 are not reported, but the function still ends there.
    If Err.Number <> 5 Then cConverter.ShowError(Err(), "OpenTable")
    Exit Function
End Function

''' <summary>
''' Unlike OpenTable, a failure here always returns Nothing, because the Return is never reached.
''' </summary>
Public Function OpenCustomTable(ByVal sSQL As String, Optional ByVal bShowError As Boolean = True) As DataTable
    On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)

    DBAdapter = New OleDbDataAdapter
    DBCmd = New OleDbCommand(sSQL, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    DBAdapter.SelectCommand = DBCmd

    'store the results in a memory table (DAC)
    Dim rTable As New DataTable
    DBAdapter.Fill(rTable)
    Return rTable
    Exit Function

ErrHandler:
    If bShowError Then cConverter.ShowError(Err(), "OpenCustomTable")
    Exit Function
End Function

''' <summary>
''' Returns an empty table that carries only the query's column definitions and keys from the
''' source.
''' </summary>
Public Function OpenSchema(ByVal sSQL As String) As DataTable
    On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)

    DBAdapter = New OleDbDataAdapter
    DBCmd = New OleDbCommand(sSQL, DB)
    DBCmd.CommandTimeout = mGlobal.QueryTimeout
    DBAdapter.SelectCommand = DBCmd

    'store the results in a memory table (DAC)
    Dim rTable As New DataTable
    DBAdapter.FillSchema(rTable, SchemaType.Source)
    Return rTable
    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "OpenSchema")
    Exit Function
End Function

''' <summary>
''' Uses a local adapter and command, so DBCmd, DBAdapter and mGlobal.QueryTimeout are not applied.
''' </summary>
Public Function FillDataSet(ByVal sSql As String) As DataSet
    On Error GoTo ErrHandler

    Dim dsTable As New DataSet

    If Not IsOpen() Then Connect(True)

    Dim rDataAdapter As New OleDbDataAdapter(sSql, DB)
    rDataAdapter.Fill(dsTable)
    Return dsTable

    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "FillDataSet")
End Function

''' <summary>
''' Like FillDataSet, this uses its own adapter with the default command timeout; the table name is
''' set after loading.
''' </summary>
Public Function FillDataTable(ByVal sSql As String, ByVal sTableName As String) As DataTable
    On Error GoTo ErrHandler

    Dim dtTable As New DataTable

    If Not IsOpen() Then Connect(True)
    Dim rDataAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSql, DB)
    rDataAdapter.Fill(dtTable)
    dtTable.TableName = sTableName

    Return dtTable

    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "FillDataTable")
End Function

''' <summary>
''' Filters in memory with DataTable expression syntax, not SQL sent to the server.
''' </summary>
Public Function ExistsInTable(ByRef rTable As DataTable, ByVal sWhere As String) As Boolean
    Return (rTable.Select(sWhere).Length > 0)
End Function

''' <summary>
''' Without sWhere the first stored row is returned and sOrderBy is ignored. With sWhere the matches
''' are sorted by sOrderBy and the first one is returned, or Nothing if there is none.
''' </summary>
Public Function SelectFirstRow(ByRef rTable As DataTable, Optional ByVal sWhere As String = "", Optional ByVal sOrderBy As String = "") As DataRow
    Dim rFilteredTable() As DataRow
    If sWhere = "" Then
        If rTable.Rows.Count = 0 Then
            Return Nothing
        Else
            Return rTable.Rows(0)
        End If
    Else
        rFilteredTable = rTable.Select(sWhere, sOrderBy)
        If rFilteredTable.Length > 0 Then
            Return rFilteredTable(0)
        Else
            Return Nothing
        End If
    End If
End Function

''' <summary>
''' Returns the affected row count, or 0 on failure or when skipped.
''' </summary>
Public Function UpdateQuery(ByVal sTable As String, ByVal sSET As String, ByVal sWhere As String, Optional ByVal bUpdateModifiedDate As Boolean = True, Optional ByVal bShowErrors As Boolean = True) As Integer
    ' An empty SET list is skipped on databases older than 2.48.
    If sSET = "" And mGlobal.DBM.Version < 2.48 Then Return Nothing
    On Error GoTo ErrHandler
    If Not IsOpen() Then Connect(True)
    If mGlobal.DBM.Version < 2.49 Then bUpdateModifiedDate = False
    ' From 2.49 on, Modified is stamped first. For example, sSET "Data='1'" becomes
    ' "Modified=GETDATE(),Data='1'".
    If bUpdateModifiedDate Then sSET = "Modified=GETDATE()" & IIf(sSET <> "", "," & sSET, "")
    Dim sSql As String = "UPDATE " & sTable & " SET " & sSET & " " & IIf(sWhere <> "", " WHERE " & sWhere, "")

    ' Both flags are False, so errors jump to this function's handler, where bShowErrors decides
    ' whether they are shown.
    Return ExecuteNonQuery(sSql, False, False)

ErrHandler:
    If bShowErrors Then cConverter.ShowError(Err(), "UpdateQuery")
    Err.Clear()
End Function

'Inserts a new row when sWhere is empty or matches ID 0, otherwise updates the rows found by sWhere
'Returns the ID of the inserted or updated row, the number of affected rows if bReturnAffectedRows is true, or 0 on failure
Public Function UpdateRSRow(ByVal sWhere As String, ByVal sTable As String, ByRef dData As Dictionary(Of String, String), Optional ByVal bReturnAffectedRows As Boolean = False, Optional ByVal bShowErrors As Boolean = True) As Long
    On Error GoTo ErrHandler
    Dim sColumns As String
    Dim sValues As String
    Dim sValue As String

    Dim sSql As String = ""
    Dim lMatchValue As Object = -1
    ' "ID=15" splits into ("ID","15") and gives a match value of 15. A filter with more or fewer
    ' than one "=" leaves it at -1.
    Dim sBits() As String = Split(sWhere, "=")
    If sBits.Length = 2 AndAlso IsNumber(sBits(1)) Then lMatchValue = ToLng(sBits(1))

    Dim bInsertRecord As Boolean
    Dim nAffectedRows As Integer

    ' Any two-part filter whose right side is numeric zero, such as "CustomerID=0", also counts as
    ' an insert.
    If sWhere = "" Or sWhere = "ID=0" Or (sBits.Length = 2 And lMatchValue = 0) Then
        'INSERT operation
        bInsertRecord = True
        ' The key is added to the caller's own dictionary, so it is still there after the call.
        If Array.IndexOf(mData.TablesWithTimestamps, sTable) > -1 Then dData("Created") = "GETDATE()"

        sColumns = ""
        sValues = ""
        For Each kvData As KeyValuePair(Of String, String) In dData
            sValue = kvData.Value
            ' Values become Unicode literals with doubled quotes, so "O'Neil" becomes N'O''Neil'.
            ' Only the exact texts "NULL" and "GETDATE()" pass through as SQL.
            If sValue <> "NULL" And sValue <> "GETDATE()" Then sValue = "N'" & cConverter.ToStr(sValue).Replace("'", "''") & "'"
            sColumns &= "[" & kvData.Key & "],"
            sValues &= sValue & ","
        Next
        ' Each loop pass leaves a trailing comma that has to go before the lists are wrapped in
        ' parentheses.
        TrimEnd(sColumns, ",")
        TrimEnd(sValues, ",")

        ' {Name:"A", Qty:"NULL"} gives "INSERT INTO T ([Name],[Qty]) VALUES (N'A',NULL)".
        sSql = "INSERT INTO " & sTable & " (" & sColumns & ") VALUES (" & sValues & ")"
    Else
        'UPDATE operation
        bInsertRecord = False
        If Array.IndexOf(mData.TablesWithTimestamps, sTable) > -1 Then dData("Modified") = "GETDATE()"
        For Each kvData As KeyValuePair(Of String, String) In dData
            sValue = kvData.Value
            If sValue <> "NULL" And sValue <> "GETDATE()" Then sValue = "N'" & cConverter.ToStr(sValue).Replace("'", "''") & "'"
            sSql &= "[" & kvData.Key & "]=" & sValue & ","
        Next
        TrimEnd(sSql, ",")
        ' The SET list is built first in sSql and only then prefixed with the UPDATE clause.
        sSql = "UPDATE " & sTable & " SET " & sSql
        If sWhere <> "" Then sSql &= " WHERE " & sWhere
    End If

    nAffectedRows = ExecuteNonQuery(sSql)

    If nAffectedRows > 0 Then
        If bReturnAffectedRows Then Return nAffectedRows

        ' Inserts via "" or "ID=0" have no positive match value, so the new ID is read back with
        ' @@IDENTITY on the same connection.
        If bInsertRecord AndAlso Not lMatchValue > 0 Then lMatchValue = GetInsertedID()
        ' An update by another filter has no one row ID to give: the count of rows tells success.
        If Not bInsertRecord AndAlso Not lMatchValue > 0 Then Return nAffectedRows
        If lMatchValue > 0 Then
            ' DataUpdated is not raised for CloudQueue.
            If sTable <> "CloudQueue" Then RaiseEvent DataUpdated(sTable, IIf(bInsertRecord, "INS", "UPD"), lMatchValue)
            Return lMatchValue
        Else
            ' Reached when an insert succeeded but no positive identity came back.
            Return 0
        End If
    Else
        If bShowErrors Then
            If bInsertRecord Then
                mForms.Msg(mTranslate.Translate("Failed to insert a new record! No new record added."), mTranslate.Translate("Insert Failed"), MsgIcon.Exclamation)
            Else
                mForms.Msg(mTranslate.Translate("Failed to update record with") & " '" & sWhere & "'!", mTranslate.Translate("Update Failed"), MsgIcon.Exclamation)
            End If
        End If
        Return 0
    End If
    Exit Function

ErrHandler:
    ' Any error here returns 0.
    cConverter.ShowError(Err(), "UpdateRSRow")
End Function

'Deletes records found by sWhere, ex. DBM.DeleteRSRow("tblCustomers", "lngCustomerID = 1")
'Returns True if all records found are deleted, or otherwise returns False
Public Function DeleteRSRow(ByVal sTable As String, ByVal sWhere As String, Optional ByVal bShowMsg As Boolean = True, Optional ByVal bSoftDelete As Boolean = False) As Boolean
    ' The rows are read before deleting so the count can be confirmed and their IDs announced
    ' afterwards.
    Dim rData As DataTable = OpenTable("*", sTable, sWhere)
    Dim nMaxRecordsToDelete As Integer = rData.Rows.Count

    If nMaxRecordsToDelete < 1 Then
        If bShowMsg Then mForms.Msg(mTranslate.Translate("There are no records to delete") & "!", mTranslate.Translate("Delete Failed"), MsgIcon.Exclamation)
        Return False
    Else
        'Get user confirmation if bShowMsg is true
        If bShowMsg Then
            If nMaxRecordsToDelete = 1 Then
                ' The button text returned by Msg is compared with the translated "Yes", so both
                ' must use the same translation.
                If mForms.Msg(mTranslate.Translate("Are you sure you want to delete the selected record") & "?", mTranslate.Translate("Delete Confirmation"), MsgIcon.Exclamation, mTranslate.Translate("Yes|No")) <> mTranslate.Translate("Yes") Then Return False
            ElseIf nMaxRecordsToDelete > 1 Then
                If mForms.Msg(mTranslate.Translate("Are you sure you want to delete the selected") & " " & nMaxRecordsToDelete & " " & mTranslate.Translate("records") & "?", mTranslate.Translate("Delete Confirmation"), MsgIcon.Exclamation, mTranslate.Translate("Yes|No")) <> mTranslate.Translate("Yes") Then Return False
            End If
        End If

        Dim sSql As String
        If bSoftDelete Then
            ' A soft delete only sets IsDeleted, so the table must have that column.
            sSql = "UPDATE " & sTable & " SET IsDeleted=1 WHERE " & sWhere
        Else
            sSql = "DELETE FROM " & sTable & " WHERE " & sWhere
        End If

        'Execute the delete and check # of affected records affected
        Dim nAffectedRecords As Integer = ExecuteNonQuery(sSql)

        ' One event is raised for each row read earlier, not for each row actually affected.
        If nAffectedRecords > 0 And rData.Columns.Contains("ID") Then
            For Each row As DataRow In rData.Rows
                RaiseEvent DataUpdated(sTable, IIf(bSoftDelete, "SDEL", "DEL"), row("ID"))
            Next
        End If

        ' Returns False if rows changed between the read and the delete, making the counts differ.
        Return (nAffectedRecords = nMaxRecordsToDelete)
    End If
End Function

''' <summary>
''' Only bHandleError is passed on; ExecuteScalar still clears its own errors by default.
''' </summary>
Public Function RecordCount(ByVal sTable As String, Optional ByVal sWhere As String = "", Optional ByVal bHandleError As Boolean = True) As Integer
    On Error GoTo ErrHandler

    Dim nCount

    If sWhere <> "" Then
        nCount = ToLng(ExecuteScalar("SELECT COUNT(*) FROM " & sTable & " WHERE " & sWhere, bHandleError))
    Else
        nCount = ToLng(ExecuteScalar("SELECT COUNT(*) FROM " & sTable, bHandleError))
    End If
    ' Negative results are clamped to 0.
    If nCount < 0 Then nCount = 0
    Return nCount

ErrHandler:
    If bHandleError Then
        Return 0
    Else
        ' Without handling, the error is raised again with "RecordCount" as its source.
        If Err.Number > 0 Then Err.Raise(Err.Number, "RecordCount", Err.Description)
    End If
End Function

Public Function GetInsertedID() As Long
    Return ToLng(ExecuteScalar("SELECT @@IDENTITY"))
End Function

''' <summary>
''' Returns the first column of the first row; sOrderBy decides which row comes first.
''' </summary>
Public Function GetFieldValue(ByVal sSelectField As String, ByVal sTable As String, Optional ByVal sWhere As String = "", Optional ByVal sOrderBy As String = "") As Object
    Dim sSql As String = "SELECT " & sSelectField & " FROM " & sTable
    If sWhere <> "" Then sSql &= " WHERE " & sWhere
    If sOrderBy <> "" Then sSql &= " ORDER BY " & sOrderBy
    Dim oReturnValue As Object = ExecuteScalar(sSql)
    If oReturnValue.GetType().ToString = "System.DBNull" Then oReturnValue = ""
    Return oReturnValue
End Function

''' <summary>
''' Reads the whole column. Only a table with exactly one row yields a type name, such as
''' "System.Int32", or "System.DBNull" for a null value; zero or several rows give "".
''' </summary>
Public Function GetFieldType(ByVal sSelectField As String, ByVal sTable As String) As String
    Dim rData As DataTable = Me.OpenTable(sSelectField, sTable)
    If rData.Rows.Count = 1 Then
        Return rData.Rows(0).Item(0).GetType.ToString
    Else
        Return ""
    End If

End Function

Public Function OffsetFieldValue(ByVal sSelectField As String, ByVal sTable As String, ByVal sWhere As String, ByVal dOffsetValue As Decimal) As Boolean
    ' The invariant culture keeps "." as the decimal mark, so an offset of 1.5 gives
    ' "Qty=(Qty+'1.5')" whatever the user's locale.
    Dim sSql As String = "UPDATE " & sTable & " SET " & sSelectField & "=(" & sSelectField & "+'" & dOffsetValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "')"
    If sWhere <> "" Then sSql &= " WHERE " & sWhere

    ' True when at least one row changed.
    Return ExecuteNonQuery(sSql) > 0
End Function

''' <summary>
''' One more than the current maximum; the number is not reserved, so callers that read it before
''' either inserts get the same value.
''' </summary>
Public Function NextID(ByVal sTableName As String, Optional ByVal sIDFieldName As String = "ID") As Long
    Return ToLng(GetFieldValue("MAX(" & sIDFieldName & ")", sTableName)) + 1
End Function

Public Function BackupDatabase(Optional ByVal sFile As String = "", Optional ByVal bShowMessages As Boolean = True) As String
    On Error GoTo ErrHandler

    ' Named "<database> (<version>) <yy.MM.dd - HH.mm>.bak".
    Dim sBackupFileName As String = mGlobal.SQL.Database & " (" & mGlobal.DBMVersionString & ") " & cConverter.ToDateStr(Now, "yy.MM.dd - HH.mm") & ".bak"
    Dim saveDlg As New System.Windows.Forms.SaveFileDialog

    ' The save dialog appears only when no file is given; it starts in the LastBackupPath registry
    ' folder or the application path.
    If sFile = "" Then sFile = mSystem.GetFilePath(saveDlg, mSystem.GetAbsolutePath(mSystem.ReadReg("LastBackupPath", mGlobal.AppPath)), sBackupFileName, "Database Backup|*.bak")

    If sFile <> "" Then
        If mSystem.FileExists(sFile) Then
            ' The old file is removed first, so finding the file afterwards shows the server wrote
            ' a new backup. BACKUP writes the path on the server machine, so the check works only
            ' where the path means the same place on both machines.
            IO.File.Delete(sFile)
        End If
        ExecuteNonQuery("BACKUP DATABASE " & mGlobal.SQL.Database & " TO DISK='" & sFile.Replace("'", "''") & "'")
        If mSystem.FileExists(sFile) Then
            If bShowMessages Then
                If mForms.Msg(sFile, mTranslate.Translate("Database backup successful") & "!", MsgIcon.Information, mTranslate.Translate("Open Folder") & "|" & mTranslate.Translate("Close")) = mTranslate.Translate("Open Folder") Then
                    ' Opens Explorer on the backup's folder.
                    Shell("explorer.exe " & mSystem.GetPathOnly(sFile), AppWinStyle.NormalFocus)
                End If
            End If
            Return sFile
        Else
            If bShowMessages Then mForms.Msg("", mTranslate.Translate("Database backup failed") & "!", MsgIcon.Critical)
            Return ""
        End If
    Else
        Return ""
    End If

    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "Backup Database")
End Function

Public Function RestoreDatabase(Optional ByVal sFile As String = "", Optional ByVal bShowMessages As Boolean = True) As String
    On Error GoTo ErrHandler

    Dim sDatabase As String = mGlobal.SQL.Database

    Dim openDlg As New System.Windows.Forms.OpenFileDialog

    ' The open dialog starts in the LastRestorePath registry folder or the application path.
    If sFile = "" Then sFile = mSystem.GetFilePath(openDlg, mSystem.GetAbsolutePath(mSystem.ReadReg("LastRestorePath", mGlobal.AppPath)), "", "SQL Database Backup|*.bak")

    If sFile <> "" Then
        ' Without a configured database name the user is asked; an empty answer cancels.
        If sDatabase = "" Then sDatabase = InputBox("Specify the database name")

        If sDatabase = "" Then Return ""
        ' The shared connection is moved to master before the target database can be restored.
        If ConnectToMaster(True) = "" Then
            'Disconnect all users for the current database
            ExecuteNonQuery("ALTER DATABASE [" & sDatabase.Replace("]", "]]") & "] SET SINGLE_USER WITH ROLLBACK IMMEDIATE")

            ' WITH REPLACE overwrites the existing database. Errors are handled inside
            ' ExecuteNonQuery, so MULTI_USER below still runs after a failed restore.
            ExecuteNonQuery("RESTORE DATABASE [" & sDatabase.Replace("]", "]]") & "] FROM DISK='" & sFile.Replace("'", "''") & "' WITH REPLACE")

            'Enable all users for the current database
            ExecuteNonQuery("ALTER DATABASE [" & sDatabase.Replace("]", "]]") & "] SET MULTI_USER")

            ' The application's regular connection is reopened, since this object is still on
            ' master.
            mGlobal.OpenConnection()

            If bShowMessages Then mForms.Msg(sFile, mTranslate.Translate("Database restore finished") & "!", MsgIcon.Information)
            Return sFile
        End If
    End If

    Exit Function

ErrHandler:
    cConverter.ShowError(Err(), "Restore Database")
End Function

''' <summary>
''' Empties the listed tables after confirmation. TRUNCATE resets identity counters and raises no
''' DataUpdated events, and each statement's error is shown without stopping the rest.
''' </summary>
Public Sub DeleteAllData()
    If mForms.Msg(mTranslate.Translate("Are you sure you want to delete ALL DATA in the database") & "?", mTranslate.Translate("DELETE ALL DATA"), MsgIcon.Critical, mTranslate.Translate("Yes|No")) = mTranslate.Translate("Yes") Then
        ExecuteNonQuery("TRUNCATE TABLE Attendance")
        ExecuteNonQuery("TRUNCATE TABLE Board")
        ExecuteNonQuery("TRUNCATE TABLE CommLog")
        ExecuteNonQuery("TRUNCATE TABLE CommRules")
        ExecuteNonQuery("TRUNCATE TABLE EventStatus")
        ExecuteNonQuery("TRUNCATE TABLE Jobs")
        ExecuteNonQuery("TRUNCATE TABLE Messages")
        ExecuteNonQuery("TRUNCATE TABLE Notes")
        ExecuteNonQuery("TRUNCATE TABLE TaskValues")
        ExecuteNonQuery("TRUNCATE TABLE TimeLogAttendance")
        ExecuteNonQuery("TRUNCATE TABLE TimeLogTasks")
    End If
End Sub
End Class
