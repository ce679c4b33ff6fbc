' Shows a job's web page inside this form. LoadForm embeds a browser, loads the job view page
' built from the client hash and job id, and routes page callbacks through LocalCallbackActions.
' Each activation calls the page's refreshView script, and closing disposes the browser. The
' browser field stays Nothing until LoadForm succeeds, so refreshing before then does nothing.
Imports Newtonsoft.Json.Linq

Public Class fJobForms
    Public Property JobID As Long
    Public Property ParentJobForm As fJob

    Private JobViewWB As fBrowser
    Private Working As Boolean
    Private UserAccess As String

    Public Function LoadForm(ByRef fParent As fJob, lJobID As Long) As Boolean
        ' A zero job id returns False and creates no browser.
        If lJobID <> 0 Then
            Me.ParentJobForm = fParent
            Me.JobID = lJobID

            Me.JobViewWB = Browser.NewEmbedInstance("", AddressOf Me.LocalCallbackActions, "")
            With Me.JobViewWB
                .Dock = DockStyle.Fill
                .Visible = True
            End With
            Me.Controls.Add(JobViewWB)

            UserAccess = UA.Forms

            Dim url As String = NetFunctions.PrepareURL("https://forms.jobportal.example/views/job_view.php?client_hash=" & Client.Hash & "&job_id=" & JobID, Nothing, False)
            Me.JobViewWB.LoadURL(url, "")
            Return True

        End If

        Return False

    End Function

    Private Sub fJobForms_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
    End Sub

    Private Sub fJobForms_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        RefreshView()
    End Sub

    Private Sub fJobForms_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.JobViewWB IsNot Nothing Then JobViewWB.Dispose()

    End Sub

    Private Sub fJobForms_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()

    End Sub

    Public Sub RefreshView()
        ' Activation can fire before LoadForm has run, or after a zero job id; the browser is
        ' still Nothing then.
        If Me.JobViewWB Is Nothing Then Exit Sub
        With Me.JobViewWB
            Browser.ExecuteScript(.WB, "refreshView()")
        End With

    End Sub

    Private Sub LocalCallbackActions(ByRef browserForm As Form, ByRef webBrowser As Gecko.GeckoWebBrowser, data As String)
        Dim oJSON As JObject = ToJson(data)
        ' An "openform" action marks the parent job form as edited. Every message, that one
        ' included, is still forwarded unchanged to the shared browser handler.
        If oJSON IsNot Nothing AndAlso oJSON.ContainsKey("action") AndAlso oJSON("action").ToString = "openform" Then
            Me.ParentJobForm.IsEdited = True
        End If

        'Pass on data to main browser
        Browser.CallbackActions(browserForm, webBrowser, data)

    End Sub

End Class
