Imports XsysConverter

Public Class cJob
  'SQL Strings
  Private SQLSelect As String
  Private SQLFrom As String
  Private SQLWhere As String

  ''' <summary>
  ''' Returns one row per visible task and subtask for the job, with hours scaled by ratio and group
  ''' rows filtered.
  ''' </summary>
  Protected Friend Function GetTaskValues(lJobID As Long, Optional bShowCompletedBy As Boolean = False,
                                          Optional bIsPlannableOnly As Boolean = False, Optional sOrderBy As String = "") As DataTable
    ' EligibleToGroup is 1 only for a group subtask whose summed amount is below
    ' GroupLabourMaxValue; a NULL amount makes the test false, giving 0.
    SQLSelect = "T.ID AS [TaskID],ST.ID AS [SubTaskID],ST.IsGroup AS [SubTaskGroup],(CASE WHEN ST.IsGroup=1 AND TV.Amount<ST.GroupLabourMaxValue THEN 1 ELSE 0 END) [EligibleToGroup],D.ID AS [DeptID],T.Label AS [TaskName]," +
                "T.Code,T.DefaultValue,ST.Label AS [SubTaskName],ST.Color,ST.Ratio,ST.IsPlannable AS [Plannable],ST.IsLocked,TV.Amount, TV.Hours,B1.BoardChargedTask," +
                "B.BoardCharged, B.BoardExpected, B.BoardCompleted, B.BoardClaimed,0.1 AS [UnplannedHours],CONVERT(bit,B2.Done) [Done], B2.Date," +
                "JA.Attribute,D.Label AS [Department],D.IsAdministrative, D.LabourRate, D.MaterialRate"
    SQLFrom = "Tasks [T] LEFT JOIN SubTasks [ST] ON ST.TaskID=T.ID" +
              " LEFT JOIN Departments [D] ON D.ID=T.DeptID" +
              " LEFT JOIN (SELECT TV.TaskID,SUM(TV.Amount) [Amount],SUM(TV.Hours) [Hours] FROM TaskValues AS [TV] WHERE TV.JobID=" & lJobID & " GROUP BY TV.TaskID) [TV] ON TV.TaskID=T.ID" +
              " LEFT JOIN (SELECT B.SubTaskID,SUM(B.ChargedHours) BoardCharged,SUM(B.ExpectedHours) BoardExpected,SUM(B.CompletedHours) BoardCompleted,SUM(B.ClaimedHours) BoardClaimed FROM Board AS [B] WHERE B.JobID=" & lJobID & " GROUP BY B.SubTaskID) [B] ON B.SubTaskID=ST.ID" +
              " LEFT JOIN (SELECT B1.TaskID,SUM(B1.ChargedHours) BoardChargedTask FROM Board AS [B1] WHERE B1.JobID=" & lJobID & " GROUP BY B1.TaskID) [B1] ON B1.TaskID=T.ID" +
              " LEFT JOIN (SELECT DISTINCT B2.SubTaskID,MAX(CONVERT(int,B2.IsCompleted)) [Done],MAX(B2.DateCompleted) [Date] FROM Board AS [B2] WHERE B2.JobID=" & lJobID & " GROUP BY B2.SubTaskID) [B2] ON B2.SubTaskID=ST.ID" +
              " OUTER APPLY (SELECT TOP 1 * FROM JobAttributes [JA] WHERE [Value]=T.ID AND JobID=" & lJobID & ") [JA]"
    SQLWhere = ""
    If bIsPlannableOnly Then
      SQLWhere = "T.IsHidden=0 AND ST.IsPlannable=1"
      If sOrderBy = "" Then sOrderBy = "ST.Pos"
    Else
      SQLWhere = "T.IsHidden=0"
      If sOrderBy = "" Then sOrderBy = "T.Pos,ST.Pos"
    End If
    Dim dt As DataTable = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere, sOrderBy)
    Dim drT As DataRow = Nothing
    Dim sCompletedBy As String
    Dim dAmount, dRatio, dBChargedHours As Decimal
    Dim lTaskID As Long = 0
    Dim lSubTaskID As Long = 0

    Dim bGroupAdded As Boolean
    Dim groups As New Microsoft.VisualBasic.Collection
    Dim tasksReversed As New Microsoft.VisualBasic.Collection 'contains which tasks have been already reversed
    Dim rowsToRemove As New Microsoft.VisualBasic.Collection  'tasks to be removed

    '*** Over calculate the values to cater for the extra hours needed if material and labour are different ***
    For Each drT In dt.Rows
      lTaskID = cConverter.ToLng(drT("TaskID"))
      lSubTaskID = cConverter.ToLng(drT("SubTaskID"))
      dAmount = cConverter.ToDec(drT("Hours"))
      dRatio = cConverter.ToDec(drT("Ratio"))
      bGroupAdded = False

      'DEALING WITH GROUP TASKS ----------------------------------------------------------------------------------------------------------------
      'populate the tasks to be removed
      'only add group tasks to board if a) they are empty or b) there are no non-grouped jobs in the group
      'this prevents the addition of group tasks once a part have been charged to board
      'if the group tasks has been added to board but removed from board (ie board expected = 0) then we should not be able to add a group task again to the board
      'BoardExpected should not be 0 under any other circumstance than having been added then removed from the board
      If (cConverter.ToBool(drT("EligibleToGroup")) Or cConverter.ToBool(drT("SubTaskGroup"))) Then
        ' A group subtask whose amount is not under the group maximum, with nothing expected on
        ' the board, is kept only if the job carries a GROUP_TASK attribute for this task.
        If (Not cConverter.ToBool(drT("EligibleToGroup"))) AndAlso cConverter.ToDec(drT("BoardExpected")) = 0 Then
          If HasAttribute(lJobID, "GROUP_TASK", lTaskID) Then
            bGroupAdded = True 'Group attribute found, so add regardless
          Else
            rowsToRemove.Add(drT) 'don't allow group of this task to be added if it has already been added to the board
          End If
        Else
          ' A NULL BoardExpected fails the > 0 test, so only non-group subtasks actually on the
          ' board block the group.
          If dt.Select("TaskID=" & lTaskID & " AND SubTaskGroup=0 AND BoardExpected>0").Length > 0 Then
            rowsToRemove.Add(drT)
          Else
            bGroupAdded = True
          End If
        End If
      End If
      'populate the groups collection so these tasks are not added twice
      'all non grouped tasks should be added to the board even if a group of the same task has been added
      'but not vice versa
      If (bGroupAdded AndAlso (Not groups.Contains(lTaskID.ToString))) Then
        ' Keyed by task ID; the stored value is unused, only the key is tested.
        groups.Add(String.Empty, lTaskID.ToString)
        'any grouped tasks should not be added as multiple tasks where there are multiple tasktypes
        For Each drTemp As DataRow In dt.Select("TaskID=" & lTaskID & " AND SubTaskGroup=0 AND ISNULL(BoardExpected,0)=0")
          rowsToRemove.Add(drTemp) 'If grouped, remove any other matching tasks
        Next
      End If
      'DEALING WITH REVERSE VALUES ----------------------------------------------------------------------------------------------------------------
      'Reverse new labour/material relationship
      If Not (cConverter.ToBool(drT("SubTaskGroup"))) Then
        If HasAttribute(lJobID, "REVERSE_TASK", lTaskID) AndAlso Not tasksReversed.Contains(lTaskID.ToString) Then
          tasksReversed.Add(String.Empty, lTaskID.ToString)
          ' Swaps Ratio with another non-group subtask of the same task, so labour and material
          ' ratios trade places; tasksReversed lets this happen once per task, because a second
          ' swap from the other subtask's row would undo it.
          Dim drTask As DataRow = DBM.SelectFirstRow(dt, "TaskID=" & lTaskID & " AND SubTaskGroup=0 AND SubTaskID<>" & lSubTaskID)
          If drTask IsNot Nothing Then
            drT("Ratio") = drTask("Ratio")
            drTask("Ratio") = dRatio
          End If
        End If
      End If
      'Now calculate the values
      dRatio = cConverter.ToDec(drT("Ratio"))
      dAmount = Math.Round(dAmount * dRatio, 2)
      dBChargedHours = cConverter.ToDec(drT("BoardCharged"))
      drT("Hours") = dAmount
      drT("UnplannedHours") = Math.Round(dAmount - dBChargedHours, 2)
    Next
    'Remove tasks
    For Each drT In rowsToRemove
      ' A row can be queued more than once, at the group checks and again in the grouped-task
      ' sweep, so rows already gone are skipped. Removal waits until after the loop because
      ' dt.Rows is being enumerated there.
      If dt.Rows.IndexOf(drT) >= 0 Then dt.Rows.Remove(drT)
    Next
    'Get Completed By value if required
    If bShowCompletedBy Then
      Dim dt1 As DataTable
      ' Added after removals, so only remaining rows get a value. Each completed row runs its own
      ' query.
      dt.Columns.Add("Completed By")
      For Each drT In dt.Rows
        If cConverter.ToBool(drT("Done")) Then
          SQLSelect = "DISTINCT B.EmployeeID,E.Label AS [Employee]"
          SQLFrom = "Board AS B LEFT JOIN Employees AS E ON B.EmployeeID=E.ID"
          SQLWhere = "B.JobID=" & lJobID & " AND B.SubTaskID=" & cConverter.ToLng(drT("SubTaskID")) & " AND B.IsCompleted=1"
          dt1 = DBM.OpenTable(SQLSelect, SQLFrom, SQLWhere)
          sCompletedBy = ""
          sCompletedBy = StringFromColumn(dt1, "Employee", ", ")
          drT("Completed By") = sCompletedBy
        Else
          drT("Completed By") = ""
        End If
      Next
    End If
    Return dt
  End Function

  Protected Friend Function GetPlannedTasks(lJobID As Long, Optional sOrderBy As String = "B.DateEntry ASC,B.Pos ASC") As DataTable
    SQLSelect = "B.*,J.JobNum, J.Vehicle, J.Model, J.Rego, J.Customer, J.IsFastTrack, J.IsLocked," +
                "JA.Attribute, F1.Label [F1Label], F1.Color [F1Color], F2.Label [F2Label], F2.Color [F2Color],ST.Label [Task],T.Code,ST.Color,D.Label [Department],E.Label [Employee],E.Initials [EmployeeInitials],(CASE WHEN E.IsDeleted=1 OR E.IsPlannable=0 OR E.IsActive=0 THEN 1 ELSE 0 END) [EmployeeInactive],TD.IsAdministrative [AdminTask]," +
                "(SELECT TOP 1 'Y' FROM TimeLogTasks TLT WHERE TLT.BoardID=B.ID AND TLT.DateEnd IS NULL) [Recording]"
    SQLFrom = "Board [B] LEFT JOIN Jobs [J] ON B.JobID=J.ID" +
              " LEFT JOIN Flags [F1] ON B.Flag1ID=F1.ID" +
              " LEFT JOIN Flags [F2] ON B.Flag2ID=F2.ID" +
              " LEFT JOIN Tasks [T] ON B.TaskID=T.ID" +
              " LEFT JOIN SubTasks [ST] ON B.SubTaskID=ST.ID" +
              " LEFT JOIN Employees [E] ON B.EmployeeID=E.ID" +
              " LEFT JOIN Departments [D] ON B.DeptID=D.ID" +
              " LEFT JOIN Departments [TD] ON B.TaskDeptID=TD.ID" +
              " OUTER APPLY (SELECT TOP 1 * FROM JobAttributes [JA] WHERE [Value]=B.TaskID AND JobID=" & lJobID & ") [JA]"
    Dim dt As DataTable = DBM.OpenTable(SQLSelect, SQLFrom, "B.JobID=" & lJobID, sOrderBy)
    Dim sDate As String
    Dim dDate As DateTime
    If dt.Rows.Count > 0 Then
      ' Pos is turned into a time of day and joined to DateEntry, giving a single sortable
      ' DateTime. The column exists only when rows were returned.
      dt.Columns.Add("DateTime", Type.GetType("System.DateTime"))
      'Get the date and time for this task in a suitable format for converting into sortable date.
      For Each dr As DataRow In dt.Rows
        sDate = cConverter.ToDateStr(mGlobal.PBFunc.GetTimeFromPos(cConverter.ToDate(dr("DateEntry")), cConverter.ToDec(dr("Pos"))), "HH:mm")
        dDate = cConverter.ToDate(cConverter.ToDateStr(dr("DateEntry"), "yyyy-MM-dd") & " " & sDate, "yyyy-MM-dd HH:mm:ss")
        dr("DateTime") = dDate
      Next
    End If
    Return dt
  End Function

  Protected Friend Function SetAttribute(ByVal lJobID As Long, attr As String, value As String) As Boolean
    ' Job ID 0 is refused without touching the database.
    If lJobID = 0 Then Return False
    ' Quotes are doubled so the values sit inside SQL string literals.
    Dim sw As String = "JobID=" & lJobID & " AND Attribute='" & Replace(attr, "'", "''") & "' AND Value='" & Replace(value, "'", "''") & "'"
    Dim ht As New Dictionary(Of String, String)
    Dim dr As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "JobAttributes", sw))
    ht("Value") = value
    ' The lookup matches on value too, so an existing row is rewritten with the same value rather
    ' than duplicated.
    If dr Is Nothing Then
      ht("JobID") = lJobID
      ht("Attribute") = attr.ToString
      Return DBM.UpdateRSRow("", "JobAttributes", ht, True, True) > 0
    Else
      Return DBM.UpdateRSRow(sw, "JobAttributes", ht, True, True) > 0
    End If
  End Function

  Protected Friend Function HasAttribute(ByVal lJobID As Long, attr As String, value As String) As Boolean
    Dim sw As String = "JobID=" & lJobID & " AND Attribute='" & Replace(attr, "'", "''") & "' AND Value='" & Replace(value, "'", "''") & "'"
    Return DBM.SelectFirstRow(DBM.OpenTable("*", "JobAttributes", sw)) IsNot Nothing
  End Function

  Protected Friend Function RemoveAttribute(ByVal lJobID As Long, attr As String, ByVal value As String) As Boolean
    Dim sw As String = "JobID=" & lJobID & " AND Attribute='" & Replace(attr, "'", "''") & "' AND Value='" & Replace(value, "'", "''") & "'"
    Return DBM.DeleteRSRow("JobAttributes", sw)
  End Function

End Class
