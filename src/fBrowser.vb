' Shows a web page in a Gecko browser form, can run a script after each page finishes loading, and
' passes data from the page back to a caller-supplied callback. Init stores the URL, script,
' callback and size, then starts navigation. Load sizes the form and adds the browser hidden; each
' navigation hides the browser and each completed document shows it again. A page reaches the
' callback by opening a window on the callback address, with Base64 ASCII text after the prefix.
Imports XsysConverter

Public Class fBrowser
    Public WithEvents WB As New Gecko.GeckoWebBrowser
    Public Delegate Sub BrowserCallback(ByRef containingForm As Form, ByRef webBrowser As Gecko.GeckoWebBrowser, ByVal data As String)
    Private BrowserCallbackFunction As BrowserCallback = Nothing
    Private CustomWidth As Long
    Private CustomHeight As Long
    Private OriginURL As String
    Private RunScript As String

    Private Sub fBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ppicon
        Loading = True
        DoTranslation(Me)
        Loading = False

        If Me.TopLevel Then
            ' A custom size from Init overrides the saved position. A zero value for one dimension
            ' leaves that dimension at its current size.
            If CustomWidth > 0 Or CustomHeight > 0 Then
                If CustomWidth > 0 Then
                    Me.Width = CustomWidth
                End If
                If CustomHeight > 0 Then
                    Me.Height = CustomHeight
                End If
            Else
                LoadFormPos(Me, True, FormWindowState.Normal)
            End If
        End If

        ' The browser's context menu is suppressed unless DevEnvironment is True.
        WB.NoDefaultContextMenu = (DevEnvironment = False)

        WB.Dock = Windows.Forms.DockStyle.Fill
        ' The browser stays hidden until DocumentCompleted, so pages that are still loading are
        ' not displayed.
        WB.Visible = False
        Me.Controls.Add(WB)
        WB.BringToFront()
    End Sub

    Private Sub fBrowser_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.TopLevel Then
            SaveFormPos(Me, True)
        End If
        WB.Dispose()
    End Sub

    Private Sub fBrowser_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The width and height apply at once and are also stored, so Load reapplies them instead of
    ''' restoring the saved position.
    ''' </summary>
    Sub Init(ByVal sURL As String, ByVal sWindowTitle As String, ByVal bShowClose As Boolean, ByVal callbackFunction As BrowserCallback, ByVal sRunScriptOnLoad As String, ByVal lWidth As Long, ByVal lHeight As Long)
        On Error GoTo Err_Handler

        Me.Text = sWindowTitle

        OriginURL = sURL
        RunScript = sRunScriptOnLoad
        BrowserCallbackFunction = callbackFunction

        WB.Navigate(OriginURL)

        panBottom.Visible = bShowClose

        CustomWidth = lWidth
        CustomHeight = lHeight
        If CustomWidth > 0 Then
            Me.Width = CustomWidth
        End If

        If CustomHeight > 0 Then
            Me.Height = CustomHeight
        End If

Err_Handler:
        ShowError(Err, "")
    End Sub

    Public Sub LoadURL(ByVal url As String, Optional sRunScriptOnLoad As String = "")
        ' The old script is kept so that a failed Navigate leaves the current page's script in
        ' place.
        Dim sPrevScript As String = RunScript
        Try
            RunScript = sRunScriptOnLoad
            WB.Navigate(url)
        Catch ex As Exception
            RunScript = sPrevScript
            ShowError(Err, "")
        End Try
    End Sub

    Public Sub ReloadBrowser()
        WB.Reload()
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub WB_CallbackInvoker(ByVal data As String)
        If BrowserCallbackFunction IsNot Nothing Then
            BrowserCallbackFunction.Invoke(Me, WB, data)
        End If
    End Sub

    Private Sub WB_DocumentCompleted(sender As Object, e As Gecko.Events.GeckoDocumentCompletedEventArgs) Handles WB.DocumentCompleted
        WB.Visible = True
        ' The script runs after every completed document, including reloads, until LoadURL
        ' replaces it.
        If RunScript <> "" Then Browser.ExecuteScript(WB, RunScript)
    End Sub

    Private Sub WB_Navigating(sender As Object, e As Gecko.Events.GeckoNavigatingEventArgs) Handles WB.Navigating
        WB.Visible = False
        ' This processes pending messages so the browser's hidden state takes effect while
        ' navigation proceeds.
        Application.DoEvents()
    End Sub

    Private Sub WB_DomKeyDown(sender As Object, e As Gecko.DomKeyEventArgs) Handles WB.DomKeyDown
        If e.KeyCode = 116 Then WB.Reload() ' F5
    End Sub

    ''' <summary>
    ''' This catches F5 when the form, not the page, has key focus.
    ''' </summary>
    Private Sub WB_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then WB.Reload()
    End Sub

    Private Sub WB_CreateWindow(sender As Object, e As Gecko.GeckoCreateWindowEventArgs) Handles WB.CreateWindow
        If InStr(e.Uri, "http://vb.callback/") = 1 Then
            e.Cancel = True
            If BrowserCallbackFunction IsNot Nothing Then
                Dim sData As String = e.Uri.Replace("http://vb.callback/", "")
                ' An empty payload does not invoke the callback.
                If sData <> "" Then
                    sData = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(sData))
                    BrowserCallbackFunction.Invoke(Me, WB, sData)
                End If
            End If
        End If
    End Sub

    Private Sub WB_NavigationError(sender As Object, e As Gecko.Events.GeckoNavigationErrorEventArgs) Handles WB.NavigationError

    End Sub
End Class
