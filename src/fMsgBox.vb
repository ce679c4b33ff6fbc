Public Class fMsgBox
    Public Delegate Sub MsgBoxCallBack(ByVal ButtonPressed As String, ByVal Param As Object)

    'Variables
    Dim PressedButton As String
    Dim ButtonCollection As Microsoft.VisualBasic.Collection
    Dim TimeToClose As Integer
    Dim MsgCallbackFunction As MsgBoxCallBack
    Dim MsgCallbackParam As Object

    Private Sub fMsgBox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'Run the callback function if set (and a button was pressed)
        If PressedButton <> "" And Not MsgCallbackFunction Is Nothing Then MsgCallbackFunction.Invoke(PressedButton, MsgCallbackParam)

        ' The form disposes itself as soon as it closes, so each instance serves a single
        ' ShowMessage call and cannot be shown again.
        MyBase.Dispose()
    End Sub

    Private Sub fMsgBox_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
    End Sub

    Private Sub fMsgBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            PressedButton = ""
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the text of the pressed button, or "" after Escape or timeout. When bShowModal is
    ''' False, Show returns at once and this returns "", so the result only arrives through
    ''' CallbackFunction.
    ''' </summary>
    Public Function ShowMessage(ByVal sText As String, ByVal sTitle As String, ByVal sWindowTitle As String, ByVal iIcon As MsgIcon, ByVal sButtons As String, ByVal iTimeoutSeconds As Integer, Optional ByVal bShowModal As Boolean = True, Optional ByVal CallbackFunction As MsgBoxCallBack = Nothing, Optional ByVal CallbackParam As Object = Nothing) As String
        'Show a message with the specified text, title and buttons. Anything button the user selects will close the window
        'This is not thread-safe (it will return the result, but you can't just declare a new instance of the form and call this)
        Dim sngYMargin As Integer = 15 * DPIScale
        Dim lngCurrentWidth As Integer
        Dim lngCurrentHeight As Integer
        Dim sngSizeF As SizeF
        Dim sngNewSize As SizeF
        Dim strButtons() As String
        Dim cmdButton As Button
        Dim intNextButtonLeft As Integer

        'Prepare form
        PressedButton = ""
        MsgCallbackFunction = CallbackFunction
        MsgCallbackParam = CallbackParam

        'Set the default icon details
        Select Case iIcon
            Case MsgIcon.Chat
                Me.Icon = My.Resources.msg_chat
                picIcon.Image = My.Resources.msg_chat.ToBitmap()
                lblTitle.ForeColor = Color.RoyalBlue
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
            Case MsgIcon.Critical
                Me.Icon = My.Resources.msg_critical
                picIcon.Image = My.Resources.msg_critical.ToBitmap()
                lblTitle.ForeColor = Color.Red
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Beep)
            Case MsgIcon.Exclamation
                Me.Icon = My.Resources.msg_exclamation
                picIcon.Image = My.Resources.msg_exclamation.ToBitmap()
                lblTitle.ForeColor = Color.RoyalBlue
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
            Case MsgIcon.Information
                Me.Icon = My.Resources.msg_info
                picIcon.Image = My.Resources.msg_info.ToBitmap()
                lblTitle.ForeColor = Color.RoyalBlue
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
            Case MsgIcon.Question
                Me.Icon = My.Resources.msg_question
                picIcon.Image = My.Resources.msg_question.ToBitmap()
                lblTitle.ForeColor = Color.RoyalBlue
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Question)
            Case Else
                Me.Icon = Nothing
                picIcon.Image = Nothing
                lblTitle.ForeColor = Color.RoyalBlue
                picIcon.Visible = False
                ' With no icon, both labels move left into the icon's column.
                lblTitle.Left = picIcon.Left
                lblText.Left = picIcon.Left
        End Select

        lblText.Text = sText
        lblTitle.Text = sTitle
        Text = sWindowTitle

        If sTitle = "" Then
            'Hide the titel
            lblTitle.Visible = False
            ' With no title, the text moves up into the title's place.
            lblText.Top = lblTitle.Top
        End If

        If sText = "" Then
            'Hide the text
            lblText.Visible = False
        End If

        'Calculate the required height if we have a title
        If sTitle <> "" Then
            sngSizeF = New SizeF(lblTitle.Width, 600)
            ' Measuring at the label's width with a height cap of 600 lets long titles wrap
            ' instead of widening the form.
            Using g As Graphics = Graphics.FromHwnd(lblTitle.Handle)
                sngNewSize = g.MeasureString(lblTitle.Text, lblTitle.Font, sngSizeF)
            End Using
            lblTitle.Height = sngNewSize.Height + sngYMargin
            lblTitle.Width = sngNewSize.Width + sngYMargin

            'Move the content
            lblText.Top = lblTitle.Bottom
        End If

        'Calculate the required height if we have text 
        If sText <> "" Then
            sngSizeF = New SizeF(lblText.Width, 600)
            Using g As Graphics = Graphics.FromHwnd(lblText.Handle)
                sngNewSize = g.MeasureString(lblText.Text, lblText.Font, sngSizeF)
            End Using
            lblText.Height = sngNewSize.Height + sngYMargin
            lblText.Width = sngNewSize.Width + sngYMargin
        End If

        'Get the current size
        lngCurrentWidth = Width
        lngCurrentHeight = Height

        ' The autosized size is captured first, then AutoSize is turned off so the margin added
        ' below is kept.
        AutoSize = False

        Width = lngCurrentWidth + sngYMargin
        Height = lngCurrentHeight + sngYMargin

        TopMost = True

        strButtons = Split(sButtons, "|")
        intNextButtonLeft = -1

        ButtonCollection = New Microsoft.VisualBasic.Collection

        ' Buttons are placed right to left, so the last entry in sButtons ends up at the right
        ' edge. "Yes|No" puts No on the right and Yes to its left.
        For I = UBound(strButtons) To 0 Step -1
            'Create a button for each option
            cmdButton = New Button
            With cmdButton
                ' Buttons with the same text get the same Name. ButtonPressed reads Text, not
                ' Name.
                .Name = "btn" + strButtons(I)
                panButtons.Controls.Add(cmdButton)
                .Size = butSample.Size
                .AutoSizeMode = AutoSizeMode.GrowOnly
                .AutoSize = True
                .Text = strButtons(I)
                .Top = butSample.Top
                If intNextButtonLeft = -1 Then intNextButtonLeft = panButtons.Width - (5 * DPIScale)
                ' Width is read after Text is set, so a button grown by AutoSize still gets the
                ' full gap. At DPIScale 1 with a 610 panel and 68-wide buttons: 605-68-10=527,
                ' then 527-68-10=449.
                .Left = intNextButtonLeft - .Width - (10 * DPIScale)
                intNextButtonLeft = .Left
                .BringToFront()
                .Visible = True
                AddHandler .Click, AddressOf ButtonPressed

                'Add to the collection
                ButtonCollection.Add(cmdButton)
            End With
        Next

        'Start the timer to close the window
        If iTimeoutSeconds > 0 Then
            TimeToClose = iTimeoutSeconds
            lblClosing.Text = Translate("Closing in") & " " & TimeToClose & " " & Translate("seconds")
            lblClosing.Visible = True
            ' tmrClose fires once after the full timeout, while tmrTicker only updates the
            ' countdown every second.
            tmrClose.Interval = iTimeoutSeconds * 1000
            tmrClose.Enabled = True
            tmrTicker.Enabled = True
        End If

        ' A modeless message gets a minimize box and a taskbar entry because it does not block its
        ' owner.
        MinimizeBox = Not bShowModal
        ShowInTaskbar = Not bShowModal

        If bShowModal Then
            ShowDialog()
        Else
            Show()
        End If

        'Finished - send the user feedback
        Return PressedButton
    End Function

    Private Sub ButtonPressed(sender As Object, e As EventArgs)
        'Show a message with the specified text, title and buttons. Anything button the user selects will cause the callback function to run, or (otherwise)
        'the message to close with the result in "PressedButton". In the case of a callback, the "PressedButton" will be noted too

        'Get the text of the button pressed
        PressedButton = sender.Text

        Close()
    End Sub

    Private Sub tmrClose_Tick(sender As Object, e As EventArgs) Handles tmrClose.Tick
        Close()
    End Sub

    Private Sub tmrTicker_Tick(sender As Object, e As EventArgs) Handles tmrTicker.Tick
        ' The countdown is held at 0 so the label never shows a negative number.
        If TimeToClose > 0 Then TimeToClose -= 1
        lblClosing.Text = Translate("Closing in") & " " & TimeToClose & " " & Translate("seconds")
    End Sub
End Class
