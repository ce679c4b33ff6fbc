Imports XsysConverter

Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before the form is first shown. Its last step is ShowLogin, so no user is logged in
    ''' when the Shown handler starts.
    ''' </summary>
    Private Sub fMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The login panel is docked to fill the whole client area of the form.
        panLogin.Dock = DockStyle.Fill

        ' Loading is True only while the translation calls run, and it is lowered again once the
        ' tooltips are set.
        Loading = True

        ' ### Translate any components that are not done automatically
        mTranslate.DoTranslation(Me)
        mTranslate.DoTranslation(MenuStrip)
        mTranslate.DoTranslation(popMenuJob)
        ' These two buttons get their tooltip text from Translate here, after the translation
        ' calls above.
        ToolTip1.SetToolTip(butFind, Translate("Search"))
        ToolTip1.SetToolTip(butReset, Translate("Reset"))
        Loading = False

        Dim main As Form = Me
        ' Restores the saved window position and size, with Normal as the window state passed for
        ' the restore.
        LoadFormPos(main, True, FormWindowState.Normal)

        '### Initialise the kanban board
        PB = New cBoard

        ' ### Current version
        StatusLabelAppVersion.Text = AppVersionString
        ' The database version goes through cConverter.ToCur before it is shown as text.
        StatusLabelDBVersion.Text = CStr(cConverter.ToCur(DBMVersion, True))

        ' ### Load the search fields
        mData.FillList(lstFind, JobSearchFields, "Value", "Key", False)
        ' JobSearchFields must give at least one entry, because setting SelectedIndex to 0 on an
        ' empty list throws.
        lstFind.SelectedIndex = 0

        grdJobs.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Open Sans", 9, FontStyle.Bold)

        ' ### Status Bar: Adjust Width for High DPI fonts
        StatusLabelAppVersion.Width = StatusLabelAppVersion.Width * DPIScale
        ' Each width is multiplied by DPIScale. For example, a width of 120 at a scale of 1.25
        ' becomes 150.
        StatusLabelDBVersion.Width = StatusLabelDBVersion.Width * DPIScale
        StatusLabelLastSync.Width = StatusLabelLastSync.Width * DPIScale
        StatusLabelUsername.Width = StatusLabelUsername.Width * DPIScale


        ' ### Initialise Timers
        InitEventTimers()

        ' ### Start communicating with SMS Server
        Messaging.InitMessaging(False)

        ' ### Misc
        AppRunningHours = 0

        '### Set last sync time
        RefreshLastSync()

        ' ### Start Geckofx debugging
        If DevEnvironment And GeckoDebugMode Then
            ' Only in the development environment with Gecko debug mode on, a separate browser
            ' instance loads the Geckofx debugger-server page.
            Browser.NewInstance("chrome://geckofx/content/debugger-server.html", "", False, Nothing, "", 0L, 0L)
        End If

        ' The banner browser is created with an empty address. Login loads its content later, once
        ' the user ID and type are known.
        BannerWB = Browser.NewEmbedInstance("", AddressOf Browser.CallbackActions, "")

        BannerWB.Dock = DockStyle.Fill
        BannerWB.Visible = True
        panBanner.Controls.Add(BannerWB)

        ' Every start ends on the login panel. Shown can then log in automatically from login.txt.
        ShowLogin()

    End Sub

    ''' <summary>
    ''' Runs after the first display: an optional automatic login, then the version-change notice,
    ''' then the update check.
    ''' </summary>
    Private Sub fMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Nothing runs here if shutdown has already started.
        If ShuttingDown Then Exit Sub

        Dim m_Login As String
        Dim m_Array() As String

        ' If login.txt in the application folder holds text such as "name|secret", the first two
        ' parts are passed to Login. Text without "|" is ignored.
        m_Login = ReadTextFile(AppPath & "login.txt", False)
        If m_Login.Contains("|") Then
            m_Array = Split(m_Login, "|")
            Login(m_Array(0), m_Array(1))
        End If

        ' ### Check for a major version change
        If LastAppVersion <> AppVersion Then

            ' ### Save current version as previous
            WriteReg("PreviousVersion", LastAppVersion, REGMainPath, RegistryRootTypes.HKCU)

            ' ### Save newer version as last
            WriteReg("LastVersion", AppVersion, REGMainPath, RegistryRootTypes.HKCU)

            ' A LastAppVersion of 0, as on a first run, records the versions but shows no message.
            If LastAppVersion > 0 Then
                ' Msg returns the caption of the clicked button, so comparing it with the
                ' translated caption detects the first button.
                If Msg(Translate("Previous version") & ": " & LastAppVersion, Translate("BririFen has been updated to version") & " " & AppVersion,
                       MsgIcon.Information, Translate("See What's Changed") & "|" & Translate("Close"), 0, True, Nothing, Nothing) = Translate("See What's Changed") Then
                    ' The change-log menu handler is called directly, with no sender or event
                    ' arguments.
                    ChangeLogToolStripMenuItem_Click(Nothing, Nothing)
                End If

            End If

        End If

        ' The update check starts only after the automatic login and the version notice are
        ' finished.
        StartUpdateCheck()

    End Sub


    ''' <summary>
    ''' The window position is saved before ShutDown runs.
    ''' </summary>
    Private Sub fMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim main As Form = Me
        SaveFormPos(main, True)
        ShutDown(False)

    End Sub

    ''' <summary>
    ''' Loops backwards because disposing a form removes it from OpenForms, which shifts the later
    ''' indexes. With four forms, disposing index 1 would move the old index 2 down to 1. The loop
    ''' keeps fSplash, this form, and forms whose ParentForm is this form. On Error Resume Next lets
    ''' the loop continue past a form that throws.
    ''' </summary>
    Private Sub CloseAllForms()

        Dim X As Integer
        Dim frm As Form

        ' #### Close all open forms, leaving only fMain and fSplash open
        On Error Resume Next
        For X = Application.OpenForms.Count - 1 To 0 Step -1
            frm = Application.OpenForms(X)

            If Not frm Is fSplash And Not frm.ParentForm Is Me And Not frm Is Me Then
                frm.Dispose()
                Application.DoEvents()
            End If
        Next


    End Sub

    ''' <summary>
    ''' Works in two phases. First, one code is written to every access area. Then the areas are
    ''' overwritten from the dictionary. ShowLogin passes "N", root passes "F", and a normal login
    ''' passes "" with the user's row.
    ''' </summary>
    Private Sub SetUserAccessDefaults(sDefaultAccessValue As String, Optional dValues As Dictionary(Of String, String) = Nothing)

        ' An empty code skips the first phase, so the values set earlier stay until the dictionary
        ' overrides them.
        If sDefaultAccessValue <> "" Then
            UA.Attendance = sDefaultAccessValue
            UA.BudgetCalculator = sDefaultAccessValue
            UA.Forms = sDefaultAccessValue
            UA.Jobs = sDefaultAccessValue
            UA.LoanCars = sDefaultAccessValue
            UA.Management = sDefaultAccessValue
            UA.Messaging = sDefaultAccessValue
            UA.Planning = sDefaultAccessValue
            UA.Reports = sDefaultAccessValue
            UA.Settings = sDefaultAccessValue
            UA.SMS = sDefaultAccessValue
            UA.Synchronise = sDefaultAccessValue
            UA.TimeLog = sDefaultAccessValue
            UA.Users = sDefaultAccessValue

        End If

        ' ### Override defaults with individual user access values
        On Error Resume Next

        ' Each line runs on its own. A missing key throws, and only that area keeps its earlier
        ' value. Settings has no line here, so it keeps its earlier value.
        If dValues IsNot Nothing Then

            UA.Attendance = dValues("Attendance")
            UA.BudgetCalculator = dValues("BudgetCalculator")
            UA.Forms = dValues("Forms")
            UA.Jobs = dValues("Jobs")
            UA.LoanCars = dValues("LoanCars")
            UA.Management = dValues("Management")
            UA.Messaging = dValues("Messaging")
            UA.Planning = dValues("Planning")
            UA.Reports = dValues("Reports")
            UA.SMS = dValues("SMS")
            UA.Synchronise = dValues("Synchronise")
            UA.TimeLog = dValues("TimeLog")
            UA.Users = dValues("Users")

        End If

    End Sub

    ''' <summary>
    ''' Logs out the current session and returns the form to the login panel.
    ''' </summary>
    Sub ShowLogin()

        If ShuttingDown Then Exit Sub

        ' Sync is stopped first, so no timed sync starts while forms close and the user fields are
        ' cleared.
        tmrSync.Enabled = False

        CloseAllForms()

        ' #### Logout
        If LoggedIn Then
            ' Logging out deregisters this session using its RegisteredID.
            LoggedIn = False
            RootOrSupport = False
            DeRegisterUser(RegisteredID)

        End If


        ' #### Show login panel
        RefreshActiveUsers()
        ' 0 means no user. It is kept apart from root's -1.
        UserID = 0
        UserName = ""
        UserType = ""

        ' "N" is written to every area, so nothing is allowed until the next login.
        SetUserAccessDefaults("N")
        SetLoginState()

        ' The username list is filled from the Users table, sorted by name, and gets
        ' suggest-and-append autocomplete.
        mData.FillList(lstUsername, DBM.OpenTable("Username", "Users", "", "Username"), "Username", "", True)
        mData.SetAutoCompleteField(lstUsername, "Username", "Users", "", "", AutoCompleteMode.SuggestAppend)
        lstUsername.Text = ""
        txtPassword.Text = ""

        StatusLabelUsername.Text = ""
        lstUsername.Select()

        ' Lets pending messages, such as repaints, be handled before returning.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Checks the credentials and sets the user globals and access codes. It then registers the
    ''' session and starts the logged-in interface, sync, board and banner. Each failure shows a
    ''' message and exits with LoggedIn still False.
    ''' </summary>
    Sub Login(sUsername As String, sPassword As String)

        Dim m_Row As DataRow
        Dim m_OK As Boolean = False

        ' ### Clear login state
        LoggedIn = False
        ' These flags are cleared first, so a failed attempt leaves no logged-in state.
        RootOrSupport = False

        ' #### Check
        If LCase(sUsername) = "root" Then
            ' #### Root login
            m_OK = BCryptVerify(sPassword, "<ROOT_PASSWORD_HASH>")
            ' A second stored hash is tried when the first does not match, so either password is
            ' accepted.
            If Not m_OK Then m_OK = BCryptVerify(sPassword, "<ROOT_PASSWORD_HASH_PREVIOUS>")

            If m_OK Then
                ' -1 marks root. RootOrSupport is derived from it further down.
                UserID = -1
                UserName = "root"

                ' ### Root has full access
                UserType = "O"

                ' Root has no Users row, so UserInfo is filled by hand with the keys read later:
                ' FullName for the status label and LaunchBoard for the board.
                UserInfo = New Dictionary(Of String, String)
                UserInfo("LaunchBoard") = False
                UserInfo("FullName") = "System Admin"
                UserInfo("Initials") = "SA"
                UserInfo("Email") = ""
                UserInfo("Phone") = ""
                UserInfo("Mobile") = ""
                UserInfo("Email") = ""
                UserInfo("Color") = "Black"

                ' All access
                SetUserAccessDefaults("F")

                ' Root registers without the active-user limit check, and the result of
                ' RegisterUser is not checked.
                RegisterUser(UserID, UserName)

                LoggedIn = True

            Else
                ' Root gets the same failure message as any other user.
                Msg(Translate("Your username or password is incorrect") & "!", Translate("Login Failed"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If

        Else
            ' #### Check username against encrypted password
            m_Row = DBM.SelectFirstRow(DBM.OpenTable("*", "Users", "Username='" & Replace(sUsername, "'", "''") & "'", ""), "", "")
            ' An unknown username leaves m_OK False. It then gets the same message as a wrong
            ' password.
            If m_Row IsNot Nothing Then
                m_OK = BCryptVerify(sPassword, CStr(m_Row("Password")))

            End If

            If m_OK Then

                ' #### Check active users limit
                If GetActiveUsers() Then

                    ' The user fields are set only after both the password check and the user
                    ' limit check pass.
                    UserID = cConverter.ToLng(m_Row("ID"))
                    UserName = cConverter.ToStr(m_Row("Username"))
                    UserType = cConverter.ToStr(m_Row("UserType"))
                    UserInfo = DictionaryFromRSRow(m_Row, 0, Nothing)

                    ' ### Register login
                    If Not RegisterUser(UserID, UserName) Then
                        ' On this exit the user fields are already filled, but LoggedIn stays
                        ' False.
                        Msg(Translate("Failed to register your logon") & "!" & ContactUsMsg, Translate("Logon error"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
                        Exit Sub
                    End If
                    LoggedIn = True

                    ' ### Override access with individual user access values
                    SetUserAccessDefaults("", DictionaryFromRSRow(m_Row, 0, Nothing))

                Else
                    ' The message shows Client.Workstations as the current limit.
                    Msg(Translate("The maximum number of logged in users has been reached:") & " " & Client.Workstations & vbNewLine & vbNewLine & Translate("Please contact us to increase this limit on your license") & "!", Translate("Licensed Users Reached"), MsgIcon.Critical, "Ok", 0, True, Nothing, Nothing)
                    Exit Sub
                End If

            Else
                Msg(Translate("Your username or password is incorrect") & "!", Translate("Login Failed"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If
        End If

        ' #### Setup Access
        UserAccess = UA.Jobs
        ' The label shows "name  (full name)" when FullName is not empty. Otherwise it shows only
        ' the name.
        StatusLabelUsername.Text = UserName & IIf(UserInfo("FullName") <> "", "  (" & UserInfo("FullName") & ")", "")
        ' Only an exact, case-sensitive "support" matches here, so "Support" does not.
        RootOrSupport = (UserID = -1) Or UserName = "support"

        ' ### Show main toolbars
        SetLoginState()

        ' ### Render Jobs List
        UpdateSyncInterval()
        RefreshNotificationsIndicator(-1)
        RefreshActiveUsers()

        RefreshInvalidLogButtons()

        ' After login, the Open jobs tab is selected first.
        UpdateTabSelection(butTabOpen)

        ' #### Start Sync Thread
        If Not RootOrSupport And UA.Synchronise <> "N" And SyncInterval > 0 Then
            ' Sync starts only for users who are neither root nor support, whose Synchronise code
            ' is not "N", and who have a positive interval, and only when sync is enabled.
            If SyncEnabled Then fSync.StartSync(Me, True, True)
        End If

        ' #### Launch the Kanban Board
        If Not RootOrSupport And cConverter.ToBool(UserInfo("LaunchBoard")) Then butBoard_Click(Nothing, Nothing)

        ' ### Request the Banner content
        Dim m_URL As String = NetFunctions.PrepareURL("https://api.bannerservice.example/?request=getBannerContent&user_id=" & UserID & "&user_type=" & UserType, Nothing, False)

        ' The banner request carries the user's ID and type. It is sent only if the banner browser
        ' was created.
        If BannerWB IsNot Nothing Then
            BannerWB.LoadURL(m_URL, "")
        End If

    End Sub

End Class
