' Drives application startup from a splash form. On first load it works out the startup path,
' version strings and DPI scale, honours a recent kill marker file, then starts a timer. The timer
' tick sets variables, opens the database connection, loads translations and checks the
' subscription. On success it sets AppLoaded, shows fMain and closes itself. On failure it shows
' the error, an Exit button and an options menu whose dialogs can restart the timer for another
' attempt. ErrorType, Loading and AppLoaded are shared globals that carry state between these
' steps.
Imports PPControls
Imports XsysConverter
Public NotInheritable Class fSplash

    Private Sub fSplash_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        On Error GoTo ErrorHandler

        Me.Icon = My.Resources.ppicon

        If AppLoaded = False Then
            ' An empty AppPath means this is the first start in the process. Otherwise the form
            ' was reopened before loading finished, so it only translates itself and offers the
            ' close button.
            If AppPath = "" Then
                Dim g As Graphics = Me.CreateGraphics()

                AppPath = GetAbsolutePath(Application.StartupPath)
                KillFile = AppPath & "kill"
                Dim sv As String() = Application.ProductVersion.Split(".")
                AppVersion = cConverter.ToDec(sv(0) & "." & sv(1).PadLeft(2, "0") & IIf(cConverter.ToInt(sv(2)) > 0, sv(2), ""), -1)
                AppVersionString = sv(0) & "." & sv(1).PadLeft(2, "0") & IIf(cConverter.ToInt(sv(2)) > 0, "." & sv(2), "")

                ' Scale is relative to the 96 DPI baseline, so a 144 DPI screen gives 1.5.
                DPIScale = g.DpiX / 96
                g.Dispose()

                If FileExists(KillFile) Then
                    'session being investigated so don't allow to run
                    Select Case DateDiff(DateInterval.Minute, System.IO.File.GetCreationTime(KillFile), Now)
                        ' A kill file at least five minutes old is deleted and startup carries on.
                        ' A newer one makes the app shut down.
                        Case Is >= 5
                            DeleteFile(KillFile)
                        Case Else
                            ShutDown(True)
                    End Select
                End If

                InitKillTimer()

                ' The load work runs in the timer tick after Load returns, so the splash is on
                ' screen first.
                tmrLoad.Enabled = True
            Else
                Loading = True

                DoTranslation(Me)
                'Translate the toolstrip menu items
                DoTranslation(OptionsMenu)

                Loading = False

                lblStatus.Visible = False
                butClose.Visible = True
            End If
        Else
            lblStatus.Text = ""
        End If

        lblAppVersion.Text = Translate("Software Version") & " " & AppVersionString
        lblDBVersion.Text = Translate("Database Version") & " " & DBMVersionString
        lblDBVersion.Visible = DBMVersion > 0

        If Client.Name <> "" Then
            lblLicensedTo.Text = Translate("Licensed to") & " " & Client.Name
        Else
            lblLicensedTo.Text = ""
        End If
        butOptions.Visible = Not AppLoaded

        Exit Sub

ErrorHandler:
        cConverter.ShowError(Err, "fSplash_Load")
    End Sub

    Private Sub fSplash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub tmrLoad_Tick(sender As Object, e As EventArgs) Handles tmrLoad.Tick
        Dim sError As String = ""

        ' Disabled at once so each attempt runs a single time. SettingsMenuItem_Click turns it
        ' back on to retry.
        tmrLoad.Enabled = False

        lblStatus.Visible = True
        Application.DoEvents()

        Cursor = Cursors.WaitCursor

        ' Reset for each attempt. The failing stage is recorded here, and SettingsMenuItem_Click
        ' reads it to choose a dialog.
        ErrorType = ErrorTypes.ETNone
        sError = SetVariables()
        If sError <> "" Then
            ErrorType = ErrorTypes.ETVariables
        Else
            sError = OpenConnection(False)
            If sError = "" Then
                SetVariablesAfterConnection()

                InitTranslation()

                Loading = True

                DoTranslation(Me)
                'Translate the toolstrip menu items
                DoTranslation(OptionsMenu)

                Loading = False

                sError = RoutineSubscriptionCheck(False)

                If sError <> "" Then
                    ErrorType = ErrorTypes.ETLicense
                Else
                    ' All good so we can exit the splash part
                    GoFinish(True)
                    Exit Sub
                End If

            End If
        End If

        ' Only reached on failure, so the status label shows the message from the stage that
        ' failed.
        lblStatus.Text = sError

        GoFinish(False)
    End Sub

    Private Sub GoFinish(bPassed As Boolean)
        Cursor = Cursors.Default

        ' Read again because the connection attempt may have set DBMVersion since Load showed it.
        lblDBVersion.Text = Translate("Database Version") & " " & cConverter.ToCur(DBMVersion, True)
        lblDBVersion.Visible = DBMVersion > 0

        ' Once AppLoaded is True, the close button only closes the form instead of shutting the
        ' app down.
        AppLoaded = bPassed
        If bPassed Then
            fMain.Show()
            Me.Close()
        Else
            lblStatus.ForeColor = Color.White
            butClose.Text = Translate("Exit")
            butClose.Visible = True

            ' The menu offers general settings when the database connected, and SQL Server
            ' settings when it did not.
            If DBM.ConnectedOk Then
                SettingsMenuItem.Text = Translate("Settings")
            Else
                SettingsMenuItem.Text = Translate("SQL Server")
            End If
            butOptions.Visible = True
            butOptions.Select()

            Me.Show()
        End If
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        If AppLoaded = False Then
            ShutDown(True)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub CheckForUpdatesMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesMenuItem.Click
        ' TopMost is dropped while the browser window opens so it can appear above the splash,
        ' then restored.
        Me.TopMost = False
        Browser.NewInstance("https://updates.example/pp2/updates.php?appver=" & AppVersion, Translate("Check for Updates"), True, Nothing, "", 500, 450).Show()
        Me.TopMost = True
    End Sub

    Private Sub SettingsMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsMenuItem.Click
        Dim dr As DialogResult

        Me.TopMost = False

        ' The SQL settings dialog is used only after a connection error. Any other error opens
        ' general settings.
        dr = CType(IIf(ErrorType = ErrorTypes.ETConnection, fSQLSettings, fSettings), Form).ShowDialog(Me)
        If dr = DialogResult.OK Then

            lblStatus.Text = ""
            butClose.Visible = False
            butOptions.Visible = False

            Select Case ErrorType
                Case ErrorTypes.ETConnection
                    ' Connection error so move along
            End Select

            ' OK hides the error controls and reruns the whole load sequence through the timer.
            tmrLoad.Enabled = True
        End If

        Me.TopMost = True
    End Sub

    Private Sub butOptions_Click(sender As Object, e As EventArgs) Handles butOptions.Click
        ' Opens the menu just below the button's bottom edge.
        OptionsMenu.Show(butOptions, 0, butOptions.Height)
    End Sub
End Class
