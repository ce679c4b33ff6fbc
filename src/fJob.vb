' Runs a modal job editor whose tabs are separate forms embedded in panForm. Edit sets the job ID
' and startup tab, then shows the dialog. Load chooses which tab buttons show from the user's
' access value and whether the job already exists. UpdateTabSelection swaps the embedded tab form
' and caches each one in TabForms by tab name. Save and OK call Save on the shown tab form, and a
' positive result becomes ReturnID and JobID, which Edit returns after closing and FormClosing
' passes to UpdateJobEventStatus.
Imports XsysConverter

Public Class fJob
    Private _ActiveTab As JobStartupTab
    Public Property ActiveTab() As JobStartupTab
        Get
            Return _ActiveTab
        End Get
        Set(value As JobStartupTab)
            _ActiveTab = value
        End Set
    End Property

    Private _JobID As Long
    Public Property JobID() As Long
        Get
            Return _JobID
        End Get
        Set(value As Long)
            _JobID = value
        End Set
    End Property

    Private _Edited As Boolean
    Public Property Edited() As Boolean
        Get
            Return _Edited
        End Get
        Set(value As Boolean)
            _Edited = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the same _Edited value as Edited, under a second name.
    ''' </summary>
    Public Property IsEdited() As Boolean
        Get
            Return Edited
        End Get
        Set(ByVal value As Boolean)
            Edited = value
        End Set
    End Property
    Dim UserAccess As String
    ''' <summary>
    ''' Stays zero until a Save or OK click gets a positive job ID back. Edit and FormClosing both
    ''' read it.
    ''' </summary>
    Dim ReturnID As Long
    ''' <summary>
    ''' Button of the tab now shown. It is deselected before another tab takes its place.
    ''' </summary>
    Private ActiveTabButton As PPControls.MetroButton = Nothing
    Dim TabFormDetails As fJobDetails
    Dim TabFormNotes As fJobNotes
    Dim TabFormPhotos As fJobPhotos
    Dim TabFormStatus
    ''' <summary>
    ''' Embedded tab forms keyed by the JobStartupTab name, such as "Notes", so each tab is built
    ''' once and then reused. FormClosing closes every one.
    ''' </summary>
    Dim TabForms As New Hashtable
    ''' <summary>
    ''' Declared without a type, so RefreshView, Save, LoadForm and the other calls on it bind at
    ''' run time to whichever tab form is shown.
    ''' </summary>
    Dim PanelForm

    Public Function Edit(ByVal lJobID As Long, Optional ByRef fOwner As Form = Nothing, Optional ByVal oStartupTab As JobStartupTab = JobStartupTab.Details) As Long
        JobID = lJobID
        ActiveTab = oStartupTab

        ' Blocks until the form closes. During that time the Save and OK handlers may set ReturnID
        ' and JobID.
        Me.ShowDialog(fOwner)

        ' The result is JobID if a save succeeded here or Edited was set, and 0 otherwise. A new
        ' job saved with Save or Save & Close returns its new ID.
        If Edited = True And ReturnID = 0 Then
            ReturnID = JobID
        End If

        ' For example, a Save that returned 57 leaves ReturnID and JobID at 57, so 57 is returned.
        ' Cancelling an unedited job leaves both checks false and returns 0.
        If ReturnID > 0 Or Edited = True Then
            ReturnID = JobID
        End If

        Return ReturnID
    End Function


    Private Sub fJob_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True

        DoTranslation(Me)

        Loading = False

        Me.Icon = My.Resources.ppicon

        LoadFormPos(Me)

        UserAccess = "N"
        UserAccess = UA.Jobs

        'Check properties
        If ActiveTab = JobStartupTab.Details And UserAccess <> "F" Then ActiveTab = JobStartupTab.Notes

        butTabDetails.Visible = UserAccess = "F"
        ' Notes, Photos, Files and Forms all need a saved job ID, so a new job (ID 0) shows only
        ' Details.
        butTabNotes.Visible = JobID > 0
        butTabPhotos.Visible = JobID > 0
        butTabFiles.Visible = JobID > 0 And UserAccess = "F"
        butTabForms.Visible = JobID > 0 And Client.Features.eForms And UA.Forms <> "N"
        butStatusReport.Visible = UserAccess = "F" And JobID > 0

        ' OK stays enabled only if the designer already enabled it and access is "F". Save copies
        ' OK's final state.
        butOk.Enabled = butOk.Enabled And UserAccess = "F"
        butSave.Enabled = butOk.Enabled

        If JobID > 0 Then
            RefreshHeader()
        Else
            Me.Text = Translate("New Job")
            lblEdit.Text = Translate("New record")
            panHeader.Visible = False
        End If

        UpdateTabSelection(ActiveTab)
    End Sub

    Private Sub fJob_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormPos(Me)

        ' Closes each cached tab form, whether or not it was ever shown again after creation.
        For Each tabForm As DictionaryEntry In TabForms
            tabForm.Value.Close()
        Next

        ' Runs only when a Save or OK click in this dialog stored a positive ID.
        If ReturnID > 0 Then
            UpdateJobEventStatus(ReturnID, True)
        End If
    End Sub

    Private Sub fJob_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub fJob_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so header text and the Details or Files view are reloaded
        ' after other windows change the job.
        RefreshHeader()
        If PanelForm IsNot Nothing Then
            If TypeOf PanelForm Is fJobDetails Or TypeOf PanelForm Is fJobFiles Then
                PanelForm.RefreshView()
            End If
        End If
    End Sub

    Private Sub RefreshHeader()
        Dim DTrow As DataRow
        ' Reads the job row by ID. When no row is found, for example with ID 0, the header panel
        ' is hidden.
        DTrow = DBM.SelectFirstRow(DBM.OpenTable("JobNum,Customer,Vehicle,Rego", "Jobs", "ID=" & JobID))
        If DTrow IsNot Nothing Then
            Me.Text = Translate("Job") & " " & cConverter.ToStr(DTrow("JobNum"))
            lblEdit.Text = Translate("Database ID:") & " " & JobID
            lblJob.Text = cConverter.ToStr(DTrow("JobNum"))
            lblCustomer.Text = cConverter.ToStr(DTrow("Customer"))
            lblVehicle.Text = cConverter.ToStr(DTrow("Vehicle")) & " (" & cConverter.ToStr(DTrow("Rego")) & ")"
            panHeader.Visible = True
        Else
            panHeader.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the embedded form only if oTab is the tab now showing. A hidden cached tab is
    ''' refreshed instead when it is next selected.
    ''' </summary>
    Public Sub RefreshView(ByVal oTab As JobStartupTab)
        If ActiveTab = oTab Then
            PanelForm.RefreshView()
        End If
    End Sub

    Private Sub butTabDetails_Click(sender As Object, e As EventArgs) Handles butTabDetails.Click
        UpdateTabSelection(JobStartupTab.Details)
    End Sub
    Private Sub butTabNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTabNotes.Click
        UpdateTabSelection(JobStartupTab.Notes)
    End Sub
    Private Sub butTabPhotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTabPhotos.Click
        UpdateTabSelection(JobStartupTab.Photos)
    End Sub
    Private Sub butTabStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTabFiles.Click
        UpdateTabSelection(JobStartupTab.Files)
    End Sub
    Private Sub butTabForms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTabForms.Click
        UpdateTabSelection(JobStartupTab.Forms)
    End Sub
    Public Sub UpdateTabSelection(ByVal oTab As JobStartupTab)
        ' Hides the container while the old panel is hidden and the new one is found or built. It
        ' is shown again at the end.
        panForm.Visible = False
        On Error GoTo eh

        If ActiveTabButton IsNot Nothing Then ActiveTabButton.Selected = False
        If PanelForm IsNot Nothing Then PanelForm.Visible = False

        Dim TabName As String = oTab.ToString

        butStatusReport.Enabled = JobID > 0

        Select Case oTab
            Case JobStartupTab.Details

                ActiveTabButton = butTabDetails
                ' Uses the cached form for this tab name if one exists, otherwise a new instance
                ' of the tab's form class.
                PanelForm = IIf(TabForms.ContainsKey(TabName), TabForms(TabName), New fJobDetails)

            Case JobStartupTab.Notes

                ActiveTabButton = butTabNotes
                PanelForm = IIf(TabForms.ContainsKey(TabName), TabForms(TabName), New fJobNotes())

            Case JobStartupTab.Photos

                ActiveTabButton = butTabPhotos
                PanelForm = IIf(TabForms.ContainsKey(TabName), TabForms(TabName), New fJobPhotos)

            Case JobStartupTab.Files

                ActiveTabButton = butTabFiles
                PanelForm = IIf(TabForms.ContainsKey(TabName), TabForms(TabName), New fJobFiles)

            Case JobStartupTab.Forms

                ActiveTabButton = butTabForms
                PanelForm = IIf(TabForms.ContainsKey(TabName), TabForms(TabName), New fJobForms)

        End Select
        ActiveTab = oTab
        ActiveTabButton.Selected = True

        ' Save and OK call Save on PanelForm, and they show only on the Details tab, so their
        ' calls reach the Details form.
        If ActiveTab = JobStartupTab.Details Then
            butSave.Visible = True
            butOk.Visible = True
        Else
            butSave.Visible = False
            butOk.Visible = False
        End If
        If PanelForm IsNot Nothing Then
            If TabForms.ContainsKey(TabName) Then
                ' A cached Photos form is never reused. It is disposed, dropped from the cache and
                ' replaced by a new fJobPhotos, which the next block then loads from scratch.
                If oTab = JobStartupTab.Photos Then
                    TabForms.Item(TabName).Dispose()
                    GC.Collect()
                    TabForms.Remove(TabName)
                    PanelForm = New fJobPhotos
                Else
                    ' Other cached tabs keep their form and only reload their data.
                    PanelForm.RefreshView()
                End If
            End If
            ' First use of a tab: the form is cached, embedded as a non-top-level child filling
            ' panForm, loaded with this dialog and the current JobID, then shown.
            If Not TabForms.ContainsKey(TabName) Then
                TabForms.Add(TabName, PanelForm)
                With PanelForm
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    panForm.Controls.Add(PanelForm)
                    .LoadForm(Me, JobID)
                    .Show()
                End With
            End If
            PanelForm.Visible = True
        End If
        panForm.Visible = True

eh:
        cConverter.ShowError(Err)
    End Sub

    Private Sub butStatusReport_Click(sender As Object, e As EventArgs) Handles butStatusReport.Click
        PrintJobStatus(JobID)
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click
        ' A positive result is the saved job's ID. Anything else is treated as a failed save and
        ' changes nothing here.
        Dim Saved As Long = PanelForm.Save()

        If Saved > 0 Then
            Me.Text = Translate("Job") & " " & DBM.GetFieldValue("JobNum", "Jobs", "ID=" & Saved)
            lblEdit.Text = Translate("Database ID:") & " " & Saved
            'This is first save so activate additional tabs
            butTabNotes.Visible = True
            butTabPhotos.Visible = True
            butTabFiles.Visible = True
            butStatusReport.Visible = True
            ReturnID = Saved
            JobID = Saved
            RefreshHeader()
        End If
    End Sub

    Private Sub butOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOk.Click
        ' Closes only after a successful save. Otherwise the dialog stays open with its edits.
        Dim Saved As Long = PanelForm.Save()
        If Saved > 0 Then
            ReturnID = Saved
            JobID = Saved
            Me.Close()
        End If
    End Sub

End Class
