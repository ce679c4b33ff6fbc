' Copies job, note and figure data into the local database from a remote database reached through
' a linked server named quoteplus. InitClass parses five connection parts from SyncPath and turns
' SyncParameter1 into a quoted status list. It can also register the linked server. SetFieldList
' must then build the column maps, since the status expression embeds that list. Each Sync method
' fills SyncTemp from one map through SELECT ... INTO and calls the matching Sync.Process routine.
' SyncJobs also fills assessor names and, unless QuickSync is set, image order afterwards.
Imports XsysConverter
Public Class cSyncQP
	Private JobMap As Dictionary(Of String, String)
	Private FiguresMap As Dictionary(Of String, String)
	Private NotesMap As Dictionary(Of String, String)
	Private Map As Dictionary(Of String, String)
	''' <summary>
	''' Connection parts keyed by name, filled by InitClass and read by AddLinkedQPServer.
	''' </summary>
	Private QP As New Dictionary(Of String, String)
	''' <summary>
	''' With Database "Shop" this is quoteplus.Shop., so appending ".QUOTE" gives
	''' quoteplus.Shop..QUOTE, a four-part name whose empty schema part uses the remote default
	''' schema.
	''' </summary>
	Private QPDB As String
	''' <summary>
	''' Comma-separated quoted status values, used inside IN (...) against QUOTE.JOB_STATUS.
	''' </summary>
	Private OpenStatuses As String
	
	Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
		Get
			Return JobMap
		End Get
	End Property
	
	Private Function SqlText(Value As String) As String
		Return Replace(Value, "'", "''")
	End Function

	Public Sub InitClass(Optional bAddLinkedServer As Boolean = False)
		On Error GoTo Err_Handler
		Dim QPParts As String() = Split(SyncPath, "|")
		' Five parts are expected, in order: provider, server, database, user, password.
		If QPParts.Length <> 5 Then
			Msg(Translate("The server string is not in a correct format") & "!", , MsgIcon.Exclamation)
			Exit Sub
		End If
		QP("Provider") = QPParts(0)
		QP("Server") = QPParts(1)
		QP("Database") = QPParts(2)
		QP("Uid") = QPParts(3)
		QP("Pwd") = QPParts(4)
		QPDB = "quoteplus." & QP("Database") & "."
		' Each status is quoted with apostrophes doubled, so SyncParameter1 "A,B" becomes 'A','B'
		' followed by a comma that is passed to TrimEnd.
		QPParts = SyncParameter1.Split(","c)
		OpenStatuses = ""
		For Px As Integer = 0 To UBound(QPParts)
			OpenStatuses &= "'" & SqlText(QPParts(Px)) & "',"
		Next
		TrimEnd(OpenStatuses, ",")
		If bAddLinkedServer Then AddLinkedQPServer()
Err_Handler:
		ShowError(Err, "InitDBConnection")
	End Sub
	
	Public Sub AddLinkedQPServer()
		On Error GoTo Err_Handler
		If DBM.ConnectedOk Then
			' The server part is used as the data source unchanged, with no separate instance or
			' port.
			DBM.ExecuteNonQuery("EXEC sp_addlinkedserver @server='quoteplus',@srvproduct='',@provider='" & SqlText(QP("Provider")) & "',@datasrc='" & SqlText(QP("Server")) & "'", False, False)
			DBM.ExecuteNonQuery("EXEC sp_addlinkedsrvlogin 'quoteplus','false',null,'" & SqlText(QP("Uid")) & "','" & SqlText(QP("Pwd")) & "'", True, True)
			Msg("", Translate("Successfully Added Linked Server") & " 'quoteplus'")
		End If
Err_Handler:
		' Error number 5 is cleared silently, while other errors are shown.
		If Err.Number <> 5 Then ShowError(Err, "AddLinkedQPServer")
		Err.Clear()
	End Sub
	
	Public Sub SetFieldList()
		'JobMap
		JobMap = New Dictionary(Of String, String)
		NotesMap = New Dictionary(Of String, String)
		FiguresMap = New Dictionary(Of String, String)
		
		JobMap("EstNum") = "QUOTE.QUOTE#"
		JobMap("JobNum") = "QUOTE.JOB#"
		' Quotes whose JOB_STATUS is in OpenStatuses become 'O' and all others 'C'. The notes and
		' figures filters test for 'O'.
		JobMap("Status") = "(CASE WHEN QUOTE.JOB_STATUS IN (" & OpenStatuses & ") THEN 'O' ELSE 'C' END)"
		JobMap("PartsTotal") = "QUOTE.TOT_AMT_PTS"
		JobMap("JobTotal") = "QUOTE.TOT_VALUE_JOB"
		JobMap("DateIn") = "QUOTE.ARRIVAL_DATE"
		JobMap("DateOut") = "QUOTE.DEPARTURE_DATE"
		JobMap("Customer") = "RTRIM(QUOTE.OWNER_1ST_NAME)+' '+RTRIM(QUOTE.OWNER_NAME)"
		JobMap("Address1") = "QUOTE.OWNER_ADD1"
		JobMap("Address2") = "QUOTE.OWNER_ADD2"
		JobMap("City") = "QUOTE.OWNER_SUBURB"
		JobMap("PostCode") = "QUOTE.OWNER_POSTCODE"
		JobMap("PhoneHome") = "QUOTE.OWNER_PHONE#P"
		JobMap("PhoneWork") = "QUOTE.OWNER_PHONE#B"
		JobMap("Fax") = "QUOTE.OWNER_FAX#"
		JobMap("Mobile") = "QUOTE.OWNER_PHONE#M"
		' This column has no table prefix and resolves against QUOTE, the only table in SyncJobs'
		' FROM.
		JobMap("Email") = "OWNER_EMAIL"
		JobMap("Insurer") = "QUOTE.DEBTOR_CODE"
		JobMap("ClaimNum") = "QUOTE.CLAIM#"
		JobMap("Vehicle") = "QUOTE.VEHICLE_MAKE"
		JobMap("Model") = "QUOTE.VEHICLE_MODEL"
		JobMap("Badge") = "QUOTE.VEHICLE_VARIANT+' '+QUOTE.VEHICLE_SERIES"
		JobMap("BuildYear") = "QUOTE.VEHICLE_YEAR"
		JobMap("Transmission") = "QUOTE.VEHICLE_TRANS"
		JobMap("Rego") = "QUOTE.VEHICLE_REGN#"
		JobMap("VIN") = "QUOTE.VEHICLE_VIN"
		JobMap("Colour") = "RTRIM(QUOTE.VEHICLE_COLOUR)"
		JobMap("EstimatorName") = "QUOTE.ESTIMATOR"
		' Always synced as empty text. SyncJobs fills it afterwards from the ANALYS table.
		JobMap("AssessorName") = "''"
		JobMap("AssessorMobile") = "QUOTE.ASSESSOR_MOBILE"
		JobMap("AssessorPhone") = "QUOTE.ASSESSOR_PHONE#"
		JobMap("PartsOrdered") = "QUOTE.SCH_PTS_QTY_ORD"
		JobMap("PartsReceived") = "QUOTE.SCH_PTS_QTY_REC"
		JobMap("LoanCar") = "(CASE WHEN QUOTE.CAR_LOANED LIKE 'Y' THEN 1 ELSE 0 END)"
		JobMap("IsAuthorized") = "(CASE WHEN QUOTE.ORIGINAL_AUTH LIKE 'Y' THEN 1 ELSE 0 END)"

		NotesMap("EstNum") = "QREMARKS.QUOTE_ID"
		' The note date is the time of the sync. SyncID carries the remote RECID with each note.
		NotesMap("Created") = "GETDATE()"
		NotesMap("SyncID") = "QREMARKS.RECID"
		NotesMap("Details") = "QREMARKS.REMARK"

		FiguresMap("RR") = "SUM(QTEADD.TOT_AMT_RNR)"
		FiguresMap("RI") = "SUM(QTEADD.TOT_AMT_REP)"
		FiguresMap("REF") = "SUM(QTEADD.TOT_AMT_PNT)"
		FiguresMap("MEC") = "SUM(QTEADD.TOT_AMT_MEC)"
		FiguresMap("MISC") = "SUM(QTEADD.TOT_AMT_MIS)"
		FiguresMap("SUBLET") = "SUM(QTEADD.TOT_AMT_SUB)"
	End Sub
	
	Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
		On Error GoTo Err_Handler
		Map = JobMap
		' SELECT ... INTO needs SyncTemp to be absent, hence the drop first.
		DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
		Dim F As String = ""
		For Each KVP As KeyValuePair(Of String, String) In Map
			F &= KVP.Value & " AS [" & KVP.Key & "],"
		Next
		TrimEnd(F, ",")
		' Takes quotes with an open status or already in local Jobs, and only those with a
		' non-empty job number.
		Dim Q As String = "SELECT " & F & " INTO SyncTemp FROM " & QPDB & ".QUOTE" &
			" WHERE ((QUOTE.JOB_STATUS IN (" & OpenStatuses & ")) OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & "))" &
			" AND ISNULL(" & Map("JobNum") & ",'')<>''"
		DBM.Execute(Q, bHandleError, bHandleError)
		' A result of 0 or less from ProcessJobs skips both follow-up updates and returns -1.
		If Sync.ProcessJobs(Map, lUpdated, lInserted, bHandleError) > 0 Then
			' Copies the assessor from the ANALYS row with ADDIT#=0 into Jobs where it differs,
			' skipping values that ISNUMERIC accepts.
			DBM.UpdateQuery("Jobs", "AssessorName=A.ASSESSOR FROM " & QPDB & ".ANALYS [A]", "Jobs.AssessorName<>A.ASSESSOR AND A.QUOTE#=Jobs.EstNum AND A.ADDIT#=0 AND ISNUMERIC(A.ASSESSOR)=0", True, bHandleError)
			If Not QuickSync Then
				' FOR XML PATH joins the image keys in IMAGE_SEQ order, e.g. ",k1,k2", and STUFF
				' removes the first comma to give "k1,k2". The statement has no WHERE, so it sets
				' every Jobs row.
				Q = "UPDATE Jobs SET ImageOrder=STUFF((SELECT ','+IMAGE_KEY FROM " & QPDB & ".IMAGE WHERE QUOTE_ID=Jobs.EstNum AND REJECTED_FLAG<>'T' AND DELETED_FLAG<>'T' ORDER BY IMAGE_SEQ FOR XML PATH('')) , 1, 1, '')"
				DBM.ExecuteNonQuery(Q, bHandleError, bHandleError)
			End If
			' On success the return is the sum of the two counts that ProcessJobs set through
			' ByRef.
			Return lUpdated + lInserted
		End If
		Return -1
Err_Handler:
		If Err.Number <> 0 Then
			If bHandleError Then ShowError(Err, "SyncJobs")
			Return -1
		End If
	End Function
	
	Public Function SyncNotes(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
		On Error GoTo Err_Handler
		Map = NotesMap
		DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
		Dim F As String = ""
		For Each KVP As KeyValuePair(Of String, String) In Map
			F &= KVP.Value & " AS [" & KVP.Key & "],"
		Next
		TrimEnd(F, ",")
		Dim Q As String = "SELECT " & F & " INTO SyncTemp FROM " & QPDB & ".QREMARKS" &
			" INNER JOIN " & QPDB & ".QUOTE ON QREMARKS.QUOTE_ID=QUOTE.QUOTE#" &
			" WHERE " & Map("EstNum") & ">0 AND EXISTS (SELECT EstNum FROM Jobs WHERE Jobs.EstNum=" & Map("EstNum") & IIf(bOnlyOpenJobs, " AND Jobs.Status='O'", "") & ")"
		DBM.Execute(Q, bHandleError, bHandleError)
		Return Sync.ProcessNotes(Map, lUpdated, lInserted, bHandleError)
Err_Handler:
		If Err.Number <> 0 Then
			If bHandleError Then ShowError(Err, "SyncNotes")
			Return -1
		End If
	End Function
	
	Public Function SyncFigures(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True, Optional bOnlyOpenJobs As Boolean = True) As Long
		On Error GoTo Err_Handler
		Map = FiguresMap
		DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
		DBM.ExecuteNonQuery("DROP TABLE SyncTemp2", False, True)
		Dim F As String = ""
		For Each KVP As KeyValuePair(Of String, String) In Map
			F &= KVP.Value & " AS [" & KVP.Key & "],"
		Next
		TrimEnd(F, ",")
		' Sums per quote over the ADDIT#=0 row plus any rows with an authorised date, limited to
		' quotes already in Jobs.
		Dim Q As String = "SELECT QUOTE# [EstNum]," & F & " INTO SyncTemp FROM " & QPDB & ".QTEADD" &
			" WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND ", "") & " Jobs.EstNum=QTEADD.QUOTE#) AND (QTEADD.ADDIT#=0 OR (ISNULL(QTEADD.AUTHORISED_DATE,'')<>'')) " &
			"GROUP BY QUOTE#"
		DBM.Execute(Q, bHandleError, bHandleError)
		' SyncTemp2 was dropped above, and its name is passed to ProcessFigures with the figures
		' map.
		Return Sync.ProcessFigures(Map, "SyncTemp2", lUpdated, lInserted, bHandleError)
Err_Handler:
		If Err.Number <> 0 Then
			If bHandleError Then ShowError(Err, "SyncFigures")
			Return -1
		End If
	End Function
	
End Class
