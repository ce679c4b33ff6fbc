' Loads the settings form and copies saved settings and client details into its controls. On load,
' the form is translated, the list controls are filled and the global values are shown.
' RefreshDynamicSettings then calls RefreshDisplayValues, which connects to the database, shows
' the connection status and fills the client fields. Loading is True while code fills the
' controls, and Working is True while code changes the selected tab. Failing statements in the
' load and refresh methods are skipped by On Error Resume Next.
Imports System.ComponentModel
Imports System.Globalization.CultureInfo
Imports System.Data.OleDb
Imports System.Net.Mail
Imports PPControls
Imports System.Environment
Imports Newtonsoft.Json
Imports BCrypt.Net
Imports System.Security
Imports XsysConverter

Partial Public Class fSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working stays True while the tab changes, so TabSelected, raised through the Selected event,
    ''' skips its per-tab refresh for this code-driven change.
    ''' </summary>
    Public Sub SelectTab(ByRef oTab As TabPage)
        Working = True
        TabsSetup.SelectedTab = oTab
        Working = False
    End Sub

    Private Sub fSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        'Init Error Handling
        On Error Resume Next 'DO NOT REMOVE !!

        ' From here on a failing statement is skipped and the next one runs, so a missing value
        ' leaves its control unchanged instead of aborting the load.
        Loading = True

        ToolTip.SetToolTip(butFileOpenFolder, Translate("Open Frequent Files Folder"))

        ' The leave-reason list and its autocomplete are filled only when the database is already
        ' connected; otherwise the list stays empty.
        If DBM.ConnectedOk Then
            ' Fills the list with each distinct non-empty, non-null leave reason already recorded
            ' in CompanyLeave.
            FillList(lstLeaveReason, DBM.OpenTable("DISTINCT Reason", "CompanyLeave", "Reason<>'' AND NOT Reason IS NULL"), "Reason")
            SetAutoCompleteField(lstLeaveReason, "Reason", "CompanyLeave")
        End If

        lblDBStatus.Text = ""
        lnkUpdateData.Enabled = False
        chkAutoUpdates.Checked = AutoUpdates
        lstLanguage.Items.Add("English")
        lstLanguage.Items.Add("English_US")
        lstLanguage.Items.Add("Chinese")
        lstLanguage.Items.Add("Thai")

        '5. License
        txtClientCode.Enabled = RootOrSupport Or Not AppLoaded

        panSubscriptionDetails.Visible = RootOrSupport

        FillListByDictionary(lstQuotingSoftware, QSDictionary, True, True)
        lstQuotingSoftware.Text = QuotingSoftware

        '7. Sync
        txtDataPath.Text = SyncPath
        txtImagePath.Text = SyncImagePath
        numSynchronise.Value = SyncInterval

        '10. Files
        grdFiles.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8, FontStyle.Bold)
        ' TabSelected runs after the refresh, so the Files grid is filled at once if the Files tab
        ' is already the selected tab.
        RefreshDynamicSettings()
        TabSelected()

        Loading = False

    End Sub

    Private Sub fSetup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub TabsSetup_Selected(sender As Object, e As TabControlEventArgs) Handles TabsSetup.Selected
        TabSelected()
    End Sub

    ''' <summary>
    ''' Only the Files tab has refresh work, which is skipped while Working is True.
    ''' </summary>
    Private Sub TabSelected()
        If Not Working Then
            Select Case TabsSetup.SelectedTab.Name
                Case "tabFiles"
                    UpdateFilesGrid(SelFileID)
            End Select
        End If
    End Sub

    Private Sub RefreshDisplayValues()
        Dim DBOpen As Boolean

        Dim i As Integer

        ' Connect runs before the error handler is set, so an exception from Connect is not
        ' suppressed here.
        If Not DBM.IsOpen Then
            DBM.Connect(True, False)
        End If
        DBOpen = DBM.IsOpen

        'Init Error Handling
        On Error Resume Next 'DO NOT REMOVE !!

        If DBOpen Then
            If Client.SubscriptionKey = "" Then
                SetDBVariables(True, False)
            End If

            lblDBStatus.Text = Translate("Connected to") & " " & SQL.Address
            lblDBStatus.ForeColor = Color.Green
        Else
            lblDBStatus.Text = Translate("Not connected")
            lblDBStatus.ForeColor = Color.Red
        End If
        lnkUpdateData.Enabled = DBOpen
        lnkRestoreData.Enabled = DBOpen

        If DBOpen Then
            If Language <> "English" Then
                ' An empty value shows "Never"; otherwise the stored time is shown as, for
                ' example, "05 Mar 2021, 2:07:09 PM".
                Dim UpdateTime As String = DBM("TranslationUpdated", Nothing, Nothing)
                lblLanguageLastUpdated.Text = Translate("Last updated") & ": " & IIf(UpdateTime <> "", cConverter.ToDateStr(UpdateTime, "dd MMM yyyy, h:mm:ss tt", "", Nothing), "Never")
            End If
            lblLanguageLastUpdated.Visible = Language <> "English"
            lnkUpdateTranslation.Visible = Language <> "English"

            txtClientName.Text = Client.Name
            txtClientBN.Text = Client.BN
            txtClientCountry.Text = Client.Country
            txtSubscriptionPlan.Text = Client.SubscriptionPlan
            txtClientWorkstations.Text = Client.Workstations

            txtName.Text = Client.Name
            txtBN.Text = Client.BN
            txtCountry.Text = Client.Country
            txtDisplaySubscriptionKey.Text = "Subscription Key:   " & Client.SubscriptionKey
            txtDisplayClientHash.Text = "Client Hash:   " & Client.Hash
            txtDisplayFeatures.Text = "Features:   " & Client.Features.RawJson
            ' Enabled only when both the client code and the subscription key are non-empty.
            butRefreshSubscription.Enabled = (Client.Code <> "") And (Client.SubscriptionKey <> "")
        Else
            ' Removes pages from the last index down to 1 so that earlier indices don't shift;
            ' with five tabs it removes 4, 3, 2 and 1, leaving only the first.
            For i = TabsSetup.TabPages.Count - 1 To 1 Step -1
                TabsSetup.TabPages.Remove(TabsSetup.TabPages.Item(i))
            Next
        End If

    End Sub

    Private Sub RefreshDynamicSettings()
        Dim CompanySettings As New Collection

        'Init Error Handling
        On Error Resume Next 'DO NOT REMOVE !!

        ' This runs first, so a failed connection has already reduced the form to its first tab
        ' before the values below are set.
        RefreshDisplayValues()


        '1. STARTUP
        lstLanguage.Text = Language

        chkExtractLabour.Checked = ExtractLabour
        chkIncludeSuperInCosts.Checked = IncludeSuperInCosts
        chkTimeLogEnabled.Checked = TimeLogEnabled
        numTimeLogMinTime.Value = TimeLogMinTime
        numMessageRetention.Value = MessageRetentionDays
        numInvalidLogHours.Value = InvalidLogHours


        '5. License
        txtClientCode.Text = Client.Code
        txtAddress.Text = Client.BusinessAddress
        txtEmail.Text = Client.BusinessEmail

        dtPayPeriodStart.Value = Client.PayPeriodStart
        numPayPeriodDays.Value = Client.PayPeriodLength

        '6. Perm
        numHoursPerVehicle.Value = TargetHoursPerVehicle
        numCycleTime.Value = TargetCycleTime
        numKeyToKey.Value = TargetKeyToKey
        RefreshBusinessHours(panOfficeHours, Client.OfficeWorkDays, Client.OfficeWorkFrom, Client.OfficeWorkTo)
        RefreshBusinessHours(panProductionHours, Client.WorkDays, Client.WorkFrom, Client.WorkTo)

        ' Sets the calendar to the first day of the current month, so on the 17th it shows day 1
        ' of that month.
        CalendarCurrentDate = New Date(Now.Year, Now.Month, 1)
        UpdateCalendarMY()

        '7. Sync
        txtSyncParameter1.Text = SyncParameter1

        ' LastSync is stored as text in the form "yyyy-MM-dd HH:mm:ss".
        dtpLastSync.Value = cConverter.ToDate(LastSync, "yyyy-MM-dd HH:mm:ss")

        '15. Insurer
        txtInsurerMaterialException.Text = InsurerMaterialException

        '16. Ints
        If Client.SubscriptionKey = "" Then
            ' Without a subscription key, the second tab is selected. If only one tab remains,
            ' this line fails and the failure is skipped.
            TabsSetup.SelectedTab = TabsSetup.TabPages(1)
        End If

    End Sub

End Class
