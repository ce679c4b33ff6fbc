Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region "JOB GRID"
    ''' <summary>
    ''' Reloads the job list with SQLWhere, which holds the tab's status filter and any search on top
    ''' of it. A positive lSelJobID selects that job; otherwise the first row is selected.
    ''' </summary>
    Public Sub UpdateJobsGrid(ByVal lSelJobID As Long)

        If Not LoggedIn Then Exit Sub

        Dim sCustomField As String = DBM("CustomField", "", Nothing)

        SQLSelect = "J.ID,J.JobNum,J.EstNum,J.Status,J.DateIn,J.DateOut,J.DateOutTarget,J.Customer,J.Rego,(ISNULL(J.Vehicle,'')+' '+ISNULL(J.Model,'')) [Vehicle],J.Insurer,J.ClaimNum" _
                  & IIf(sCustomField <> "", ",J.CustomField", "")

        Working = True
        Cursor = Cursors.WaitCursor

        Dim dt As DataTable = DBM.OpenTable(SQLSelect, "Jobs [J]", SQLWhere, "J.JobNum DESC")

        ' The status code is shown as the name of the tab that lists it; a blank status counts as
        ' Open, as in GetJobStatusQuery.
        For Each dr As DataRow In dt.Rows
            Select Case ToStr(dr("Status"))
                Case "C" : dr("Status") = Translate("Completed")
                Case "N" : dr("Status") = Translate("On Hold")
                Case "X" : dr("Status") = Translate("Cancelled")
                Case Else : dr("Status") = Translate("Open")
            End Select
        Next

        LoadDataGrid(grdJobs, dt, True, -1, SortOrder.Ascending, IIf(lSelJobID > 0, "ID", ""), IIf(lSelJobID > 0, lSelJobID, Nothing), True, False)

        With grdJobs.Columns
            If .Count > 0 Then
                FormatColumn(.Item("JobNum"), 80, , , , Translate("Job No."))
                FormatColumn(.Item("EstNum"), 80, , , , Translate("Est No."))
                FormatColumn(.Item("Status"), 80, , , , Translate("Status"))
                FormatColumn(.Item("DateIn"), 90, DTMedium, , , Translate("Date In"))
                FormatColumn(.Item("DateOut"), 90, DTMedium, , , Translate("Date Out"))
                FormatColumn(.Item("DateOutTarget"), 90, DTMedium, , , Translate("Target Out"))
                FormatColumn(.Item("Customer"), -1, , , , Translate("Customer"))
                FormatColumn(.Item("Rego"), 80, , , , Translate("Rego"))
                FormatColumn(.Item("Vehicle"), -1, , , , Translate("Vehicle"))
                FormatColumn(.Item("Insurer"), -1, , , , Translate("Insurer"))
                FormatColumn(.Item("ClaimNum"), 100, , , , Translate("Claim Number"))
                If sCustomField <> "" Then FormatColumn(.Item("CustomField"), 100, , , , sCustomField)
            End If
        End With

        Cursor = Cursors.Default
        Working = False

        UpdateJobsSelection()

    End Sub

    ''' <summary>
    ''' Takes the selected job into SelJobID (0 when none or several are selected), shows the counts
    ''' and enables the job buttons for the selection.
    ''' </summary>
    Private Sub UpdateJobsSelection()

        If Working Or Loading Then Exit Sub

        Dim iSelected As Integer = grdJobs.SelectedRows.Count

        If iSelected = 1 Then
            SelJobID = ToLng(grdJobs.SelectedRows(0).Cells("ID").Value)
        Else
            SelJobID = 0
        End If

        lblCount.Text = Translate("Items:") & " " & grdJobs.Rows.Count & "    " & Translate("Selected:") & " " & iSelected

        butJobEdit.Enabled = (SelJobID > 0)
        butJobStatusReport.Enabled = (SelJobID > 0)
        butJobDelete.Enabled = (iSelected > 0)
        grdJobs.ContextMenuStrip = IIf(SelJobID > 0 And UserAccess <> "N", popMenuJob, Nothing)

    End Sub
#End Region

#Region "LOGIN STATE"
    ''' <summary>
    ''' Shows the login panel while nobody is logged in, and otherwise the menus, toolbar and job list,
    ''' each part only where the user's access (UA) allows it.
    ''' </summary>
    Private Sub SetLoginState()

        panLogin.Visible = Not LoggedIn
        If Not LoggedIn Then panLogin.BringToFront()

        FlowMenuTop.Visible = LoggedIn
        panTabs.Visible = LoggedIn
        panFind.Visible = LoggedIn
        grdJobs.Visible = LoggedIn
        panBottom.Visible = LoggedIn

        FileToolStripMenuItem.Visible = LoggedIn
        ToolsToolStripMenuItem.Visible = LoggedIn
        LogoutToolStripMenuItem.Visible = LoggedIn
        SynchroniseMenuItem.Visible = LoggedIn And UA.Synchronise <> "N"
        UpdateAvailableMenuItem.Visible = LoggedIn And UpdateAvailable
        ' RefreshNotificationsIndicator shows it again once a user is in and has unread items.
        If Not LoggedIn Then NotificationsMenuItem.Visible = False

        If Not LoggedIn Then
            grdJobs.DataSource = Nothing
            SelJobID = 0
            Exit Sub
        End If

        ' The toolbar buttons carry the name of the access field that governs them in their Tag.
        For Each oControl As Control In FlowMenuTop.Controls
            If ToStr(oControl.Tag) <> "" Then oControl.Visible = (ToStr(CallByName(UA, ToStr(oControl.Tag), CallType.Get)) <> "N")
        Next
        butBoard.Visible = (UA.Planning <> "N")
        butInOut.Visible = (UA.Planning = "F") Or (UA.Reports = "F")
        butTimeClock.Visible = (UA.Planning <> "N") And TimeLogEnabled
        butTrackPlus.Visible = Client.Features.TrackPlus

        butJobAdd.Visible = (UserAccess = "F")
        butJobDelete.Visible = (UserAccess = "F")
        butJobEdit.Visible = (UserAccess <> "N")
        butJobStatusReport.Visible = (UserAccess <> "N")

        EmployeesDepartmentsMenuItem.Visible = (UA.Management <> "N")
        TasksFlagsMenuItem.Visible = (UA.Management <> "N")
        FormsManageMenuItem.Visible = Client.Features.eForms And (UA.Forms = "F")
        UsersToolStripMenuItem.Visible = (UA.Users <> "N")
        ActiveUsersToolStripMenuItem.Visible = (UA.Users <> "N")
        MessagingToolStripMenuItem.Visible = (UA.Messaging <> "N") Or (UA.SMS <> "N")
        ' Settings, Backup and Restore are the owner's, as other owner-only controls are decided
        ' (UA.Settings has no column in Users: only root's defaults would set it).
        SettingsToolStripMenuItem.Visible = (UserType = "O")

        ResetActiveUsersToolStripMenuItem.Visible = RootOrSupport
        PushAllDataToCloudMenuItem.Visible = RootOrSupport
        DeleteAllDataToolStripMenuItem.Visible = RootOrSupport
        BackupDatabaseMenuItem.Visible = (UserType = "O")
        RestoreDatabaseMenuItem.Visible = (UserType = "O")

    End Sub

    ''' <summary>
    ''' Shows the count of unread messages and SMS in the menu bar. -1 reads the count from
    ''' messaging; any other value is shown as given, and 0 or less hides the item.
    ''' </summary>
    Public Sub RefreshNotificationsIndicator(Optional iNotifications As Integer = -1)

        If iNotifications = -1 Then Messaging.GetUnreadNotifications(iNotifications)

        NotificationsMenuItem.Text = iNotifications & " " & Translate("New &Notifications")
        NotificationsMenuItem.Visible = LoggedIn And iNotifications > 0

    End Sub
#End Region

#Region "UPDATES"
    ''' <summary>
    ''' Runs CheckForUpdate on its own thread, which ends itself when done. A check already running
    ''' is left to finish. Nothing is checked when Settings' "Automatically check for program
    ''' updates" (AutoUpdates) is off.
    ''' </summary>
    Private Sub StartUpdateCheck()

        If SoftwareUpdateThread IsNot Nothing Or Not AutoUpdates Then Exit Sub

        SoftwareUpdateThread = New Threading.Thread(AddressOf CheckForUpdate)
        SoftwareUpdateThread.IsBackground = True
        SoftwareUpdateThread.Start()

    End Sub

    Private Sub ChangeLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeLogToolStripMenuItem.Click
        Browser.NewInstance(URL.ChangeLog, Translate("Change Log"), True, Nothing, "", 500, 450).Show()
    End Sub
#End Region

    Private Sub butBoard_Click(sender As Object, e As EventArgs) Handles butBoard.Click

        fBoard.Show()

        If fBoard.WindowState = FormWindowState.Minimized Then
            fBoard.WindowState = FormWindowState.Normal
        End If

        fBoard.BringToFront()

    End Sub

End Class
