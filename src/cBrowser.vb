' Creates browser forms and handles the JSON messages that pages inside them send back.
' NewInstance builds and initialises an fBrowser, and NewEmbedInstance adapts one so it can be
' hosted inside another control. Pages report actions as JSON text to a callback. CallbackActions
' decodes the action and then closes the form, reloads the page, opens further browser windows or
' job forms, or updates the board. Windows opened for eForms get CallbackActions again as their
' callback, while plain web pages get WebPageCallbackActions, which filters out openform before
' delegating.
Imports XsysConverter

Public Class cBrowser

    ''' <summary>
    ''' Returns the form unshown, so callers decide whether to Show it or embed it.
    ''' </summary>
    Protected Friend Overloads Function NewInstance(ByVal url As String, ByVal sWindowTitle As String, Optional ByVal bShowClose As Boolean = False, Optional ByVal callbackFunction As fBrowser.BrowserCallback = Nothing, Optional runScriptOnLoad As String = "", Optional ByVal lWidth As Long = 0, Optional ByVal lHeight As Long = 0) As fBrowser
        Dim oBrowser As New fBrowser

        oBrowser.Init(url, sWindowTitle, bShowClose, callbackFunction, runScriptOnLoad, lWidth, lHeight)

        Return oBrowser
    End Function

    Protected Friend Function NewEmbedInstance(ByVal url As String, Optional ByVal callbackFunction As fBrowser.BrowserCallback = Nothing, Optional runScriptOnLoad As String = "") As fBrowser
        Dim oBrowser = NewInstance(url, "", False, callbackFunction, runScriptOnLoad)

        ' A form must have TopLevel set to False before it can be added to another control's
        ' Controls collection; removing the border lets it blend into the host.
        oBrowser.TopLevel = False
        oBrowser.FormBorderStyle = FormBorderStyle.None

        Return oBrowser
    End Function

    Protected Friend Sub ExecuteScript(ByRef webBrowser As Gecko.GeckoWebBrowser, ByVal script As String)
        On Error GoTo Err_

        If webBrowser Is Nothing Then Exit Sub

        If script <> "" Then
            ' Navigating to a javascript: URL runs the script in the page that is currently
            ' loaded.
            webBrowser.Navigate("javascript:" & script)
        End If

Err_:
        ' Execution also falls through to this label on success, and the error number check keeps
        ' it silent when nothing failed.
        If Err.Number Then ShowError(Err, "")
    End Sub

    Protected Friend Sub CallbackActions(ByRef browserForm As Form, ByRef webBrowser As Gecko.GeckoWebBrowser, ByVal data As String)
        ' Text that does not parse as a JSON object is treated as a plain message: it is
        ' translated and shown, unless it is empty.
        Dim oJson As Newtonsoft.Json.Linq.JObject = ToJson(data)
        If oJson Is Nothing Then
            If data <> "" Then
                Msg(Translate(data), "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            End If
            Exit Sub
        End If

        Dim sFrom = ToStr(oJson("from"))
        If oJson.ContainsKey("action") = False Then Exit Sub

        Select Case oJson("action").ToString()
            Case "close", "cancel"
                If browserForm IsNot Nothing Then browserForm.Close()
                If oJson("action").ToString = "close" Then
                    Dim lJobID = ToLng(oJson("job_id"))
                    ' With a positive job id, the views showing that job's forms are refreshed:
                    ' the board's job info and filter panel, every open job window, and the cached
                    ' form status for the job.
                    If lJobID > 0 Then
                        If BoardOpened Then
                            If PB.JobInfoPanelOpened And (lJobID = PB.JobInfoJobID Or lJobID = 0) Then PB.SetJobInfo(0, False)
                            If PB.PanelOpened And TypeOf PB.PanelForm Is fBrowser Then fBoard.FilterPanelView()
                        End If
                        If OpenJobFormCollection.Count > 0 Then
                            For Each f As fJob In OpenJobFormCollection
                                Call f.RefreshView(JobStartupTab.Forms)
                            Next
                        End If
                        eForms.UpdateJobFormStatus(lJobID)
                    End If
                End If

            Case "reload"
                If webBrowser Is Nothing Then Exit Sub

                webBrowser.Reload()

            Case "openform"
                Dim eFormUrl As String = ToStr(oJson("url"))
                ' InStr returns a 1-based position, so only URLs that start with http are
                ' accepted, which includes https.
                If InStr(eFormUrl, "http") <> 1 Then Exit Sub

                Dim oParams As New Dictionary(Of String, String)

                oParams("client_hash") = Client.Hash
                ' The identity sent depends on UA.Forms. F or L send the user id, and R asks for
                ' an employee PIN and stops if none is accepted. Any other value opens nothing.
                If UA.Forms = "F" Or UA.Forms = "L" Then
                    oParams("user_id") = UserID
                ElseIf UA.Forms = "R" Then
                    Dim lEmployeeID As Long = fBoardPin.PinAccepted(0, fBoard)
                    If lEmployeeID = 0 Then Exit Sub

                    oParams("employee_id") = lEmployeeID
                Else
                    Exit Sub
                End If

                Dim sExtraJS As String = ""
                If oJson.ContainsKey("data") Then
                    sExtraJS = "triggerFunction(" & Newtonsoft.Json.JsonConvert.ToString(oJson("data").ToString().Replace(vbCrLf, ""), "'"c).Replace("%", "\u0025") & ");"
                End If

                eFormUrl = NetFunctions.PrepareURL(eFormUrl, oParams, False)
                ' The new window uses CallbackActions as well, so an eForm can open further forms
                ' or jobs.
                Browser.NewInstance(eFormUrl, "eForms", False, AddressOf Browser.CallbackActions, sExtraJS).Show()

            Case "openjob"
                Dim lJobID As Long = ToLng(oJson("job_id"))
                If lJobID <= 0 Then Exit Sub

                OpenJobForm(lJobID, fBoard, JobStartupTab.Forms)

            Case "sendlink"
                Dim lJobID As Long = ToLng(oJson("job_id"))
                Dim eFormUrl As String = ToStr(oJson("url"))
                ' The URL gets the same http prefix check as openform, and the link is sent
                ' exactly as given, with no client or user parameters added.
                If InStr(eFormUrl, "http") <> 1 Then Exit Sub

                Dim sMessage = Messaging.GetMessageTemplate("TMC_Link")

                sMessage = sMessage.Replace("[link]", eFormUrl)
                fAutoMessage.Notify("", lJobID, sMessage)

            Case "highlightjob"
                If BoardOpened = False Then Exit Sub

                Dim lJobID As Long = ToLng(oJson("job_id"))
                PB.HighlightJobTasks(lJobID, True, False, False)

                fBoard.ShowJobInfo(lJobID, True)

            Case "dateclick"
                If BoardOpened = False Then Exit Sub

                Dim sDate As String = ToStr(oJson("date"))
                If sDate = "" Then Exit Sub

                ' A result equal to the default Date value is treated as a failed parse.
                Dim d As Date = ToDate(sDate, "yyyy-MM-dd")
                If d = Nothing Then Exit Sub

                fBoard.SetDate(d, False, True, True, False)

            Case "openurl"
                Dim sURL As String = ToStr(oJson("url"))
                If InStr(sURL, "http") <> 1 Then Exit Sub

                ' Plain web pages get a close button and are also handled by this callback, except
                ' that they cannot open eForms.
                Browser.NewInstance(sURL, "Web Browser", True, AddressOf Browser.WebPageCallbackActions).Show()
        End Select
    End Sub

    ''' <summary>
    ''' Callback for plain web pages: same as CallbackActions, but "openform" is ignored.
    ''' </summary>
    Private Sub WebPageCallbackActions(ByRef browserForm As Form, ByRef webBrowser As Gecko.GeckoWebBrowser, ByVal data As String)
        Dim oJson As Newtonsoft.Json.Linq.JObject = ToJson(data)
        ' Data that is not a JSON object falls through, so CallbackActions still shows its text as
        ' a message.
        If oJson IsNot Nothing AndAlso oJson.ContainsKey("action") AndAlso oJson("action").ToString() = "openform" Then Exit Sub

        CallbackActions(browserForm, webBrowser, data)
    End Sub
End Class
