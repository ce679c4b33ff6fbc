Public Class fSync
    Dim FormShown As Boolean = False
    Dim EnableTimer As Boolean
    Dim SyncOpenJobsOnly As Boolean
    Dim SyncEnded As Boolean
    Dim WantToClose As Boolean = False
    Dim WaitCountdown As Integer = 0

    Private Sub fSync_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Inside its own ShowDialog the form is disposed by StartSync once ShowDialog has returned.
        If Not Me.Modal Then Me.Dispose()
    End Sub

    'If the user has tried to close the form and the sync has not finished, cancel the close.
    '(EVENT:Form - Request to close form)
    Private Sub fSync_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tmrWait.Enabled = False
        ' A close is refused only while a sync is in progress. The timer is stopped on every close
        ' attempt, even one that is cancelled.
        e.Cancel = SyncInProgress
    End Sub

    Public Sub StartSync(ByRef fOwner As Form, Optional ByVal bEnableTimers As Boolean = False, Optional ByVal bSyncOpenJobsOnly As Boolean = True)
        EnableTimer = bEnableTimers
        SyncOpenJobsOnly = bSyncOpenJobsOnly
        ' ShowDialog blocks until the form closes, and FormShown stops a second show. A path the
        ' module can't use shows no form: Mono raises Shown, and so syncs, after a Close in Load.
        If FormShown = False AndAlso Sync.DataPathValid("", "") Then Me.ShowDialog(fOwner) : Me.Dispose()
    End Sub

    '(EVENT:Form - Form has loaded)
    Private Sub fSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True : DoTranslation(Me) : Loading = False

        Me.Icon = My.Resources.ppicon

        'Check that data path is ok
        If Sync.DataPathValid("", "") = False Then Me.Close() : Exit Sub

        'Is there a sync already going on?
        GetServerMessage()
        If ServerMessage = "SYNC" Then
            If Msg(Translate("Another sync is in progress") & "! " & Translate("Are you sure you want to continue") & "?", "", MsgIcon.Question, Translate("Yes|No"), 5, True, Nothing, Nothing) = Translate("No") Then Me.Close() : Exit Sub
        ElseIf ServerMessage <> "" Then
            Msg(Translate("Cannot sync right now") & "! " & Translate("Server responded with") & " " & ServerMessage, "", MsgIcon.None, "Ok", 0, True, Nothing, Nothing)
            Me.Close()
            Exit Sub
        End If

        Me.Text = " " & Translate("Synchronising with") & " " & QuotingSoftware
        picStatusJobs.Image = Nothing
        picStatusNotes.Image = Nothing
        picStatusFigures.Image = Nothing
        picStatusImages.Image = Nothing
        ' This must match the QuotingSoftware check in GoSync that decides whether images are
        ' synced.
        picStatusImages.Visible = (QuotingSoftware = "PanelQuote" Or QuotingSoftware = "UNIQ")
        lblUpdateImages.Visible = picStatusImages.Visible
    End Sub

    'Once the form has been displayed to the user, kick off the sync
    '(EVENT:Form - Form has finished displaying)
    Private Sub fSync_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FormShown = True
        If EnableTimer = True Then
            lblWait.Text = Translate("Sync starting in") & " " & 3
            lblWait.Visible = True
            ' The label shows 3 but the countdown starts at 2, because each tick shows the current
            ' value before decrementing. With a 1000 ms interval the ticks show 2, then 1, and the
            ' third tick starts the sync, about 3 seconds after the form is shown.
            WaitCountdown = 2
            tmrWait.Enabled = True
        Else
            Dim dtStart As Date = Now
            GoSync()
            Me.BringToFront()
        End If
    End Sub

    'If the user clicks close, just close this form.
    '(EVENT:Button - Close button has been clicked)
    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        If SyncInProgress = True Then
            WantToClose = True
        Else
            WantToClose = False
            Me.Close()
        End If
    End Sub

    Private Sub GoSync()
        On Error GoTo ErrorHandler
        Dim iUpdated As Long
        Dim iInserted As Long
        Dim lResult As Long
        Dim lImageResult As Long
        Dim bStepFailed As Boolean = False


        Me.Cursor = Cursors.WaitCursor
        SyncInProgress = True
        ' "SYNC" is the value fSync_Load checks to warn of another sync. Both Finished and
        ' ErrorHandler clear it.
        SendServerMessage("SYNC")
        Sync.SyncDateTimeNow = cConverter.ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
        Sync.SyncOpenJobsOnly = SyncOpenJobsOnly

        'Display jobs zone and do the sync
        HighlightLabel(picStatusJobs, lblUpdateJobs)
        lResult = Sync.SyncJobs(iUpdated, iInserted, True)
        ConfirmLabel(picStatusJobs, lblUpdateJobs, lResult)
        If lResult = -1 Then bStepFailed = True
        lblUpdateJobs.Text = lblUpdateJobs.Text & "  (" & iUpdated & " " & Translate("updated") & ", " & iInserted & " " & Translate("inserted") & ")"
        ' A close request is only acted on between steps; the step already running always finishes
        ' first.
        If WantToClose = True Then GoTo Finished

        'Display notes zone and do the sync
        HighlightLabel(picStatusNotes, lblUpdateNotes)
        lResult = Sync.SyncNotes(iUpdated, iInserted, True)
        ConfirmLabel(picStatusNotes, lblUpdateNotes, lResult)
        If lResult = -1 Then bStepFailed = True
        lblUpdateNotes.Text = lblUpdateNotes.Text & "  (" & iUpdated & " " & Translate("updated") & ", " & iInserted & " " & Translate("inserted") & ")"
        If WantToClose = True Then GoTo Finished

        'Display figures zone and do the sync
        HighlightLabel(picStatusFigures, lblUpdateFigures)
        lResult = Sync.SyncFigures(iUpdated, iInserted, True)
        ConfirmLabel(picStatusFigures, lblUpdateFigures, lResult)
        lblUpdateFigures.Text = lblUpdateFigures.Text & "  (" & iUpdated & " " & Translate("updated") & ", " & iInserted & " " & Translate("inserted") & ")"
        If WantToClose = True Then GoTo Finished

        'Display images zone and do the sync
        If (QuotingSoftware = "PanelQuote" Or QuotingSoftware = "UNIQ") Then
            HighlightLabel(picStatusImages, lblUpdateImages)
            lImageResult = Sync.SyncImages(iUpdated, iInserted, True)
            ConfirmLabel(picStatusImages, lblUpdateImages, lImageResult)
            lblUpdateImages.Text = lblUpdateImages.Text & "  (" & iInserted & " " & Translate("downloaded") & ")"
            If WantToClose = True Then GoTo Finished
        End If

        'Reset the autosync counter
        Sync.ResetAutoSync()

        'Show the timestamp of the sync and put it to our local db
        If bStepFailed = False And lResult <> -1 And lImageResult <> -1 Then
            LastSync = cConverter.ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)
            DBM.Field("LastSync", Nothing, Nothing) = LastSync
            fMain.RefreshLastSync()
        End If

Finished:
        Me.Cursor = Cursors.Default
        SyncInProgress = False
        SyncEnded = True
        Sync.SyncDateTimeNow = ""
        SendServerMessage("")

        If EnableTimer = True Then
            lblWait.Text = Translate("Closing in") & " " & 1
            ' With the countdown at 0, the first tick closes the form, so "Closing in 1" shows for
            ' about one second.
            WaitCountdown = 0
            tmrWait.Enabled = True
        End If

        butClose.Text = Translate("Close")
        Exit Sub

' An error skips the LastSync update and the closing countdown, and leaves the form open.
ErrorHandler:
        Me.Cursor = Cursors.Default
        SyncInProgress = False
        SyncEnded = True
        Sync.SyncDateTimeNow = ""
        SendServerMessage("")
        cConverter.ShowError(Err, "")
        butClose.Enabled = True
    End Sub

    Public Sub HighlightLabel(ByRef oStatusLabel As PictureBox, ByRef oTextLabel As Label)
        oStatusLabel.Image = My.Resources.arrow
        oTextLabel.ForeColor = Color.FromKnownColor(KnownColor.Black)
        ' The sync runs on the UI thread, so DoEvents lets the new icon paint and lets a Close
        ' click reach butClose_Click between steps.
        Application.DoEvents()
    End Sub

    Public Sub ConfirmLabel(ByRef oStatusLabel As PictureBox, ByRef oTextLabel As Label, ByVal lResult As Long)
        ' Positive results show apply, zero shows minus, and negative shows delete.
        If lResult > 0 Then
            oStatusLabel.Image = My.Resources.apply
            oTextLabel.ForeColor = Color.FromKnownColor(KnownColor.GrayText)
        ElseIf lResult = 0 Then
            oStatusLabel.Image = My.Resources.minus
            oTextLabel.ForeColor = Color.FromKnownColor(KnownColor.GrayText)
        Else
            oStatusLabel.Image = My.Resources.delete
            oTextLabel.ForeColor = Color.FromKnownColor(KnownColor.GrayText)
        End If
        Application.DoEvents()
    End Sub

    'Handle any additional timers 
    Private Sub tmrWait_Tick(sender As Object, e As EventArgs) Handles tmrWait.Tick
        ' SyncEnded tells the post-sync closing countdown apart from the pre-sync starting
        ' countdown.
        If SyncEnded = True Then
            If WaitCountdown = 0 Then
                tmrWait.Enabled = False
                Me.Close()
            Else
                lblWait.Text = Translate("Closing in") & " " & WaitCountdown
                Application.DoEvents()
                WaitCountdown -= 1
            End If
        Else
            If WaitCountdown = 0 Then
                ' Stop the timer before GoSync, because GoSync runs inside this handler and calls
                ' DoEvents, which could otherwise fire another tick during the sync.
                tmrWait.Enabled = False
                lblWait.Visible = False
                Application.DoEvents()
                GoSync()
            Else
                lblWait.Text = Translate("Sync starting in") & " " & WaitCountdown
                Application.DoEvents()
                WaitCountdown -= 1
            End If
        End If
        lblWait.Visible = tmrWait.Enabled
        Application.DoEvents()
    End Sub

End Class
