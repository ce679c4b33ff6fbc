' Copies job, note and figure data from a remote SQL Server database into the local database
' through a linked server named carquote. InitClass reads the connection parts from SyncPath and
' the stage list from SyncParameter1, and can register the linked server. SetFieldList builds
' three maps from local column names to remote SQL expressions. It has to run after InitClass
' because the status expression embeds the stage list. Each Sync method turns one map into a
' SELECT ... INTO SyncTemp over the linked tables and passes the map to the matching Sync.Process
' routine, returning -1 on error.
Imports XsysConverter
Public Class cSyncCQ
	Private JobMap As Dictionary(Of String, String)
	Private FiguresMap As Dictionary(Of String, String)
	Private NotesMap As Dictionary(Of String, String)
	''' <summary>
	''' The map used by the running Sync method. It is reassigned at the start of each Sync call.
	''' </summary>
	Private Map As Dictionary(Of String, String)
	''' <summary>
	''' Connection parts keyed by name, filled by InitClass and read by AddLinkedCQServer.
	''' </summary>
	Private CQ As New Dictionary(Of String, String)
	''' <summary>
	''' Prefix for remote tables: with Database "Shop" it is carquote.Shop.dbo, so the queries read
	''' four-part names such as carquote.Shop.dbo.tblJob.
	''' </summary>
	Private CQDB As String
	''' <summary>
	''' The trimmed SyncParameter1, placed verbatim inside IN (...) against tblJob.StatusID, so it
	''' must be a valid SQL value list.
	''' </summary>
	Private StageRange As String
	
	''' <summary>
	''' Nothing until SetFieldList runs. Callers get the live dictionary the Sync methods use.
	''' </summary>
	Public ReadOnly Property GetJobMap As Dictionary(Of String, String)
		Get
			Return JobMap
		End Get
	End Property
	
	Public Sub InitClass(Optional bAddLinkedServer As Boolean = False)
		On Error GoTo Err_Handler
		Dim CQParts As String() = Split(SyncPath, "|")
		' Seven parts are expected, in order: provider, data source, port, instance, database,
		' user, password. Any other count shows a message and leaves CQ and CQDB unset.
		If CQParts.Length <> 7 Then
			Msg(Translate("The server string is not in a correct format") & "!", , MsgIcon.Exclamation)
			Exit Sub
		End If
		CQ("Provider") = CQParts(0)
		CQ("DataSrc") = CQParts(1)
		CQ("Port") = CQParts(2)
		CQ("Instance") = CQParts(3)
		CQ("Database") = CQParts(4)
		CQ("Uid") = CQParts(5)
		CQ("Pwd") = CQParts(6)
		CQDB = "carquote." & CQ("Database") & ".dbo"
		StageRange = Trim(SyncParameter1)
		If bAddLinkedServer Then AddLinkedCQServer()
Err_Handler:
		ShowError(Err, "InitDBConnection")
	End Sub
	
	Public ReadOnly Property DBName As String
		Get
			Return CQDB
		End Get
	End Property

	Private Function SqlText(Value As String) As String
		Return Replace(Value, "'", "''")
	End Function

	Public Sub AddLinkedCQServer()
		On Error GoTo Err_Handler
		If DBM.ConnectedOk Then
			' The data source is built as "server\instance,port".
			DBM.ExecuteNonQuery("EXEC sp_addlinkedserver @server='carquote',@srvproduct='',@provider='" & SqlText(CQ("Provider")) & "',@datasrc='" & SqlText(CQ("DataSrc")) & "\" & SqlText(CQ("Instance")) & "," & SqlText(CQ("Port")) & "'", False, False)
			' A null local login with useself 'false' maps every local login to the remote user
			' and password taken from SyncPath.
			DBM.ExecuteNonQuery("EXEC sp_addlinkedsrvlogin 'carquote','false',null,'" & SqlText(CQ("Uid")) & "','" & SqlText(CQ("Pwd")) & "'", True, True)
			Msg("", Translate("Successfully Added Linked Server") & " 'carquote'")
		End If
Err_Handler:
		' Error number 5 is cleared without a message, while any other error is reported.
		If Not Err.Number = 5 Then ShowError(Err, "AddLinkedCQServer")
		Err.Clear()
	End Sub
	
	''' <summary>
	''' Keys are local column names and become column aliases in SyncTemp. Values are SQL
	''' expressions over the tables joined in the Sync queries.
	''' </summary>
	Public Sub SetFieldList()
		JobMap = New Dictionary(Of String, String)
		FiguresMap = New Dictionary(Of String, String)
		NotesMap = New Dictionary(Of String, String)
		
		JobMap("EstNum") = "tblJob.QuoteNo"
		JobMap("JobNum") = "tblJob.QuoteNo"	' No sync JobNum, just create a jobnumber from estnum
		' Jobs in the stage list become 'O' and all others 'C'. SyncNotes and SyncFigures filter
		' on 'O' when bOnlyOpenJobs is set.
		JobMap("Status") = "(CASE WHEN tblJob.StatusID IN (" & StageRange & ") THEN 'O' ELSE 'C' END)"
		JobMap("PartsTotal") = "tblJob.Parts"
		JobMap("JobTotal") = "tblJob.SubTotal"
		JobMap("DateIn") = "tblJob.DateBooked"
		JobMap("DateOut") = "tblJob.DateOut"
		JobMap("Customer") = "tblJob.Name"
		JobMap("Address1") = "tblDebtors.address"
		JobMap("City") = "tblDebtors.city"
		JobMap("State") = "tblDebtors.state"
		JobMap("PostCode") = "tblDebtors.postCode"
		JobMap("PhoneHome") = "tblJob.PhoneHome"
		JobMap("PhoneWork") = "tblJob.PhoneWork"
		JobMap("Fax") = "tblJob.Fax"
		JobMap("Mobile") = "tblJob.Mobile"
		JobMap("Email") = "tblJob.Email"
		' tblDebtors_2 and tblPeople_2 are aliases declared by the joins in SyncJobs, second
		' copies of the tables used for the insurer and the assessor.
		JobMap("Insurer") = "tblDebtors_2.name"
		JobMap("ClaimNum") = "tblJob.ClaimNo"
		JobMap("Vehicle") = "tblJob.Make"
		JobMap("Model") = "tblJob.Model"
		JobMap("BuildYear") = "tblJob.Year"
		JobMap("Transmission") = "tblJob.Trans"
		JobMap("Rego") = "tblJob.Rego"
		JobMap("VIN") = "tblJob.Vin"
		JobMap("Colour") = "tblJob.Colour"
		JobMap("EstimatorName") = "tblPeople.FirstName+' '+tblPeople.LastName"
		JobMap("AssessorName") = "tblPeople_2.FirstName+' '+tblPeople_2.LastName"
		JobMap("AssessorMobile") = "tblPeople_2.Mobile"
		JobMap("AssessorPhone") = "COALESCE(tblPeople_2.PhoneWork,tblPeople_2.PhoneHome)"
		JobMap("AssessorEmail") = "tblPeople_2.Email"
		JobMap("LoanCar") = "(CASE WHEN tblJob.LoanCar>0 THEN 1 ELSE 0 END)"
		JobMap("IsAuthorized") = "tblJob.Authorised"

		NotesMap("EstNum") = "tblJob.QuoteNo"
		NotesMap("Created") = "tblJobComms.comment_date"
		NotesMap("Details") = "tblJobComms.comments"

		' These sums are taken per job by the GROUP BY in SyncFigures.
		FiguresMap("RR") = "SUM(tblJobTotals.RR_Amount)"
		FiguresMap("RI") = "SUM(tblJobTotals.RA_Amount)"
		FiguresMap("REF") = "SUM(tblJobTotals.REF_Amount)"
		FiguresMap("MEC") = "SUM(tblJobTotals.MECH_Amount)"
		FiguresMap("MISC") = "SUM(tblJobTotals.MISC_Amount)"
		FiguresMap("SUBLET") = "SUM(tblJobTotals.SUB_Amount)"
		
	End Sub
	
	Public Function SyncJobs(Optional ByRef lUpdated As Long = 0, Optional ByRef lInserted As Long = 0, Optional bHandleError As Boolean = True) As Long
		On Error GoTo Err_Handler
		Map = JobMap
		' SELECT ... INTO cannot create a table that already exists, so any leftover SyncTemp is
		' dropped first.
		DBM.ExecuteNonQuery("DROP TABLE SyncTemp", False, True)
		Dim F As String = ""
		' Each entry becomes an aliased column, e.g. "tblJob.Rego AS [Rego],". The trailing comma
		' is passed to TrimEnd.
		For Each KVP As KeyValuePair(Of String, String) In Map
			F &= KVP.Value & " AS [" & KVP.Key & "],"
		Next
		TrimEnd(F, ",")
		' Takes jobs with a positive quote number that are either in the stage list or already in
		' the local Jobs table. Jobs that have left the stage list therefore still arrive, now
		' with status 'C'.
		Dim Q As String = "SELECT " & F & " INTO SyncTemp FROM " & CQDB & ".tblJob " &
			"INNER JOIN " & CQDB & ".tblDebtors ON tblJob.OwnerID=tblDebtors.debtor_id " &
			"LEFT JOIN " & CQDB & ".tblDebtors [tblDebtors_2] ON tblJob.InsuranceID=tblDebtors_2.debtor_id " &
			"LEFT JOIN " & CQDB & ".tblPeople ON tblJob.EstimatorID=tblPeople.PeopleID " &
			"LEFT JOIN " & CQDB & ".tblPeople [tblPeople_2] ON tblJob.AssesorID=tblPeople_2.PeopleID " &
			"WHERE " & Map("JobNum") & ">0 AND (tblJob.StatusID IN (" & StageRange & ") OR EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & "))"
		DBM.Execute(Q, bHandleError, bHandleError)
		Return Sync.ProcessJobs(JobMap, lUpdated, lInserted, bHandleError)
Err_Handler:
		' When bHandleError is False, an error is not shown and the function still returns -1.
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
		' Copies only notes whose job already exists in local Jobs, and with bOnlyOpenJobs only
		' jobs whose local status is 'O'.
		Dim Q As String = "SELECT " & F & " INTO SyncTemp FROM " & CQDB & ".tblJobComms " &
			"INNER JOIN " & CQDB & ".tblJob ON tblJobComms.job_id=tblJob.JobID " &
			"WHERE " & Map("EstNum") & ">0 AND EXISTS (SELECT EstNum FROM Jobs WHERE EstNum=" & Map("EstNum") & IIf(bOnlyOpenJobs, " AND Jobs.Status='O'", "") & ")"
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
		' Gives one row per quote number. tblJobTotals.Authorised=1 is not true on NULL, so jobs
		' with no authorised totals row are left out.
		Dim Q As String = "SELECT " & JobMap("EstNum") & " [EstNum]," & F & " INTO SyncTemp FROM " & CQDB & ".tblJob " &
			"LEFT JOIN " & CQDB & ".tblJobTotals ON tblJobTotals.JobID=tblJob.JobID " &
			"WHERE EXISTS (SELECT Jobs.EstNum FROM Jobs WHERE " & IIf(bOnlyOpenJobs, "Jobs.Status='O' AND ", "") & " Jobs.EstNum=" & JobMap("EstNum") & ") AND tblJobTotals.Authorised=1 " &
			"GROUP BY " & JobMap("EstNum")
		DBM.Execute(Q, bHandleError, bHandleError)
		' SyncTemp2 was dropped above, and its name is passed to ProcessFigures together with the
		' figures map.
		Return Sync.ProcessFigures(Map, "SyncTemp2", lUpdated, lInserted, bHandleError)
Err_Handler:
		If Err.Number <> 0 Then
			If bHandleError Then ShowError(Err, "SyncFigures")
			Return -1
		End If
	End Function

End Class
