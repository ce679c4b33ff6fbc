' Loads one job into the details form and builds its task grid. For an existing ID it copies the
' Jobs row into the controls; for a new job it sets defaults and the next estimate and job
' numbers. LoadForm is the entry point: it checks access, fills the lookup lists on first load,
' populates the controls and then calls InitGrid, which fetches task values, records per-code
' amounts in TaskAmounts, formats the columns and hands off to UpdateGrid. The Shown handler
' applies the admin/productive row filter and the colouring later, once grid rows exist. ItemData,
' ImportedJob, TaskTable, Working and Loading carry state between these steps, and Working stops
' UpdateGrid from running while the grid is being built.
Option Explicit On
Option Compare Binary

Imports XsysConverter

Partial Public Class fJobDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A value of 0 or less means a new job. InitGrid and RefreshLoanCarIndicator query with this
    ''' value, so LoadForm sets it before either of them runs.
    ''' </summary>
    Public Property JobID As Long
        Get
            Return _JobID
        End Get
        Set(value As Long)
            _JobID = value
        End Set
    End Property

    Property ParentJobForm As fJob
        Get
            Return _ParentJobForm
        End Get
        Set(ByVal value As fJob)
            _ParentJobForm = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True once the form is populated, and returns False after closing the form when Jobs
    ''' access is "N". With bRefreshing True the lookup lists and the payroll-tab check are skipped,
    ''' so a reload neither requeries the distinct values nor tries to remove the tab again. On an
    ''' error the handler shows it and the function returns its default False.
    ''' </summary>
    Public Function LoadForm(ByRef fParent As fJob, ByVal lJobID As Long, Optional bRefreshing As Boolean = False) As Boolean
        'Purpose:   Loads job details.

        On Error GoTo ErrorHandler

        ' UserAccess is reset before the Jobs permission is read; here only the value "N" denies
        ' access.
        UserAccess = "N"
        UserAccess = UA.Jobs
        If UserAccess = "N" Then
            Close()
            Return False
        End If
        ParentJobForm = fParent
        JobID = lJobID
        ImportedJob = False

        Dim bPayroll As Boolean

        ' Lookup lists hold the distinct values already used across all jobs, so they are filled
        ' only on the first load.
        If (bRefreshing = False) Then
            FillList(lstOriginEMS, TableFromDictionary(QSCodesDictionary), "Value", "Value", True) 'Fill once here, select item when Item_Data is loaded                        
            FillList(lstCustomField, DBM.OpenTable("DISTINCT CustomField", "Jobs",, "CustomField"), "CustomField",, False)
            FillList(lstInsurer, DBM.OpenTable("DISTINCT Insurer", "Jobs",, "Insurer"), "Insurer", "", True)
            FillList(lstVehicle, DBM.OpenTable("DISTINCT Vehicle", "Jobs",, "Vehicle"), "Vehicle", "", True)
            FillList(lstModel, DBM.OpenTable("DISTINCT Model", "Jobs",, "Model"), "Model", "", True)
            FillList(lstBadge, DBM.OpenTable("DISTINCT Badge", "Jobs",, "Badge"), "Badge", "", True)
            FillList(lstColour, DBM.OpenTable("DISTINCT Colour", "Jobs",, "Colour"), "Colour", "", True)
            FillList(lstEstimatorName, DBM.OpenTable("DISTINCT EstimatorName", "Jobs",, "EstimatorName"), "EstimatorName", "", True)

            ' jira -   1529
            bPayroll = DBM.RecordCount("Employees", "PayType='P' AND IsDeleted=0 AND IsActive=1") > 0
            ' The payroll tab stays only for an existing job, when at least one active,
            ' non-deleted employee has PayType 'P' and Attendance access is "F". In every other
            ' case the tab is removed.
            If (lJobID > 0) And bPayroll And (UA.Attendance = "F") = True Then
            Else
                tabsMain.TabPages.Remove(TabPayroll)
            End If
        End If

        ' Clearing the dates means a new job, or a job with null dates, carries empty strings
        ' rather than values left over from an earlier load.
        DateValues("DateAuthorized") = ""
        DateValues("DatePickupReady") = ""
        DateValues("DateInvoiced") = ""
        DateValues("PayrollFinalisedDate") = ""

        If lJobID > 0 Then
            ' Editing existing job
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Jobs", "ID=" & lJobID),
                                           0)
            ' If no job row comes back, the function exits with its default False result.
            If ItemData Is Nothing Then Exit Function
            Me.Text = Translate("Job") & " " & ItemData("JobNum")

            ' Loading is held True only around the bulk copy of ItemData into the controls mapped
            ' to Jobs fields.
            Loading = True
            LoadFormData(Me, ItemData, "Jobs")
            Loading = False

            ' Specific fields - to set values of fields that are named differently or are linked to other fields
            lstOriginEMS.SelectedValue = ItemData("OriginEMS")

            lblPayrollFinalisedDate.Text = cConverter.ToDateStr(ItemData("PayrollFinalisedDate"), DTShort2, , "--/--")
            DateValues("PayrollFinalisedDate") = cConverter.ToDateStr(ItemData("PayrollFinalisedDate"), "yyyy-MM-dd", , "")

            chkDateIn.Checked = cConverter.ToStr(ItemData("DateIn")) <> ""
            chkDateOut.Checked = cConverter.ToStr(ItemData("DateOut")) <> ""
            chkDateOutTarget.Checked = cConverter.ToStr(ItemData("DateOutTarget")) <> ""
            ' The label shows the stored count minus one and is visible only when the count
            ' exceeds 1. For example, a stored count of 3 displays 2, and a count of 0 or 1 hides
            ' the label.
            lblTargetDateChangeCount.Visible = cConverter.ToInt(ItemData("DateOutTargetChangeCount")) > 1
            lblTargetDateChangeCount.Text = cConverter.ToInt(ItemData("DateOutTargetChangeCount")) - 1

            RefreshLoanCarIndicator()

            lnkDateAuthorized.Text = cConverter.ToDateStr(ItemData("DateAuthorized"), DTShortNoYear, , "--/--")
            ' Each date keeps two forms: a short display text on its link, or "--/--" when the
            ' date is missing, and a yyyy-MM-dd string in DateValues, or an empty string when
            ' missing.
            DateValues("DateAuthorized") = cConverter.ToDateStr(ItemData("DateAuthorized"), "yyyy-MM-dd", , "")
            lnkDatePickupReady.Text = cConverter.ToDateStr(ItemData("DatePickupReady"), DTShortNoYear, , "--/--")
            DateValues("DatePickupReady") = cConverter.ToDateStr(ItemData("DatePickupReady"), "yyyy-MM-dd", , "")
            lnkDateInvoiced.Text = cConverter.ToDateStr(ItemData("DateInvoiced"), DTShortNoYear, , "--/--")
            DateValues("DateInvoiced") = cConverter.ToDateStr(ItemData("DateInvoiced"), "yyyy-MM-dd", , "")

            ' A locked job counts as imported. LockFields then makes the controls in the sync map
            ' read-only or disabled, and UpdateIcon and UpdateGridRowColours later mark its locked
            ' tasks.
            ImportedJob = cConverter.ToBool(ItemData("IsLocked"))
            If ImportedJob Then
                LockFields()
            End If
        Else
            ' New job
            Me.Text = Translate("New Job")

            lstJobType.SelectedIndex = 0
            lstStatus.SelectedIndex = 0

            ' The new estimate and job numbers are one more than the highest among unlocked jobs.
            ' For example, if the highest unlocked JobNum is 1040, the new job gets 1041.
            txtEstNum.Text = cConverter.ToLng(DBM.ExecuteScalar("SELECT MAX(EstNum) FROM Jobs WHERE IsLocked=0")) + 1
            txtJobNum.Text = cConverter.ToLng(DBM.ExecuteScalar("SELECT MAX(JobNum) FROM Jobs WHERE IsLocked=0")) + 1
            lblTargetDateChangeCount.Visible = False

            If QuotingSoftware = "PPG" Then
                chkSup9.Enabled = False
            End If

        End If

        ' InitGrid depends on the values set above: JobID decides between stored amounts and
        ' default amounts, and ImportedJob drives the lock icons.
        InitGrid()

        If ImportedJob = False Then
            ' The totals get a single border only when the job is not imported.
            txtJobTotal.BorderStyle = BorderStyle.FixedSingle
            txtPartsTotal.BorderStyle = BorderStyle.FixedSingle
        End If

        If ImportedJob Then
            Icon = My.Resources.ppicon
        Else
            Icon = My.Resources.ppicon
        End If

        grdTasks.ReadOnly = False
        Return True

ErrorHandler:
        cConverter.ShowError(Err, "LoadForm")
    End Function

    ''' <summary>
    ''' Filtering and colouring run here, after the form is shown, because they walk the grid rows
    ''' that InitGrid created during LoadForm.
    ''' </summary>
    Private Sub fJobDetails_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        UpdateGridView()
        UpdateGridRowColours()
        UpdateGridTextColours()
    End Sub

    ''' <summary>
    ''' Translates the captions while Loading is set, then restores the task filter from the HKCU
    ''' value ShowTasks. "ADMIN" and "PRODUCTIVE" select those filters, and any other value shows
    ''' all tasks. It also sets up autocomplete for the same lists that LoadForm fills.
    ''' </summary>
    Private Sub fJobDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sShowTasks As String

        Loading = True
        DoTranslation(Me)
        Loading = False

        lnkCustomField.Text = DBM("CustomField", Translate("Custom"))

        chkExtractLabour.Checked = ExtractLabour

        sShowTasks = ReadReg("ShowTasks", "ALL", REGMainPath, RegistryRootTypes.HKCU)
        If sShowTasks = "ADMIN" Then
            rbShowAdminTasks.Checked = True
        ElseIf sShowTasks = "PRODUCTIVE" Then
            rbShowProductiveTasks.Checked = True
        Else
            rbShowAllTasks.Checked = True
        End If

        SetAutoCompleteField(lstCustomField, "CustomField", "Jobs")
        SetAutoCompleteField(lstInsurer, "Insurer", "Jobs")
        SetAutoCompleteField(lstVehicle, "Vehicle", "Jobs")
        SetAutoCompleteField(lstModel, "Model", "Jobs")
        SetAutoCompleteField(lstBadge, "Badge", "Jobs")
        SetAutoCompleteField(lstColour, "Colour", "Jobs")
        SetAutoCompleteField(lstEstimatorName, "EstimatorName", "Jobs")

        ToolTip2.IsBalloon = False
        ToolTip.SetToolTip(lblTargetDateChangeCount, Translate("Number of changes made to Date Out Target"))

        grdTasks.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 8)


    End Sub

    Private Sub fJobDetails_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Once disposed, the form cannot be shown again, so each job window needs a new instance.
        Dispose()

    End Sub

    Public Sub RefreshView()
        RefreshLoanCarIndicator()
    End Sub

    ''' <summary>
    ''' Finds the loan car booking tied to this job and uses the first row if there are several.
    ''' With a booking it shows a bold green YES and a tooltip with the pickup and return times and
    ''' the car; without one it shows a grey NO and no tooltip. LoanCarBoardID holds the booking ID,
    ''' or 0 when there is none.
    ''' </summary>
    Private Sub RefreshLoanCarIndicator()

        Dim dt As DataTable = DBM.OpenTable("B.ID [BoardID],B.DateTimePickup,B.DateTimeReturn,LC.*", "LoanCarsBoard [B] LEFT JOIN LoanCars [LC] ON B.LoanCarID=LC.ID", "JobID='" & JobID & "'")
        Dim dr = DBM.SelectFirstRow(dt)

        If dr IsNot Nothing Then

            LoanCarBoardID = dr!BoardID

            lnkLoanCar.Font = New Font(lnkLoanCar.Font.Name, lnkLoanCar.Font.Size, FontStyle.Bold)
            lnkLoanCar.LinkColor = COLOR_GREEN
            lnkLoanCar.Text = Translate("YES")

            ToolTip.SetToolTip(lnkLoanCar, Translate("Pickup") & "  " & cConverter.ToDateStr(dr!DateTimePickup, "dd MMM yyyy, h:mm:ss tt") & vbNewLine &
                                           Translate("Return") & "  " & cConverter.ToDateStr(dr!DateTimeReturn, "dd MMM yyyy, h:mm:ss tt") & vbNewLine &
                                           cConverter.ToStr(dr!BuildYear) & " " & cConverter.ToStr(dr!MakeModel) & ", " & cConverter.ToStr(dr!Colour) & ", " & cConverter.ToStr(dr!Rego))

        Else
            LoanCarBoardID = 0

            lnkLoanCar.Font = New Font(lnkLoanCar.Font.Name, lnkLoanCar.Font.Size, FontStyle.Regular)
            lnkLoanCar.LinkColor = Color.DarkGray
            lnkLoanCar.Text = Translate("NO")

            ToolTip.SetToolTip(lnkLoanCar, "")

        End If

    End Sub
    ''' <summary>
    ''' Does nothing unless a quoting software is set. Otherwise it gathers the base form controls,
    ''' and for each one whose Tag is a key in the job sync map it makes text boxes read-only and
    ''' disables other controls while the job is imported. OriginEMS always stays enabled. For
    ''' origin "MIT" the date-in and date-out controls stay editable; for other origins the date
    ''' checkboxes are disabled only when the job is imported and the map lacks that date.
    ''' </summary>
    Private Sub LockFields()

        Dim colCtrl As Collection
        Dim dctMap As Dictionary(Of String, String)
        Dim ctrl As Control

        If QuotingSoftware <> "" Then

            colCtrl = New Collection
            dctMap = New Dictionary(Of String, String)

            dctMap = Sync.GetJobMap

            HandleControls(Me, colCtrl) ' colCtrl will be filled with the base form controls

            For Each ctrl In colCtrl
                If dctMap.ContainsKey(ctrl.Tag) Then
                    If TypeOf (ctrl) Is TextBox Then
                        CObj(ctrl).ReadOnly = ImportedJob
                    ElseIf TypeOf (ctrl) Is DateTimePicker Then
                        ctrl.Enabled = Not ImportedJob
                    Else
                        ctrl.Enabled = Not ImportedJob

                    End If
                End If
            Next

            lstOriginEMS.Enabled = True

            If cConverter.ToStr(lstOriginEMS.SelectedValue) = "MIT" Then
                chkDateIn.Enabled = True
                dtpDateIn.Enabled = True
                chkDateOut.Enabled = True
                dtpDateOut.Enabled = True
            Else
                chkDateIn.Enabled = Not (ImportedJob And (Not dctMap.ContainsKey("DateIn")))
                chkDateOut.Enabled = Not (ImportedJob And (Not dctMap.ContainsKey("DateOut")))
            End If


        End If


    End Sub
    ''' <summary>
    ''' Loads the task table for JobID and adds an empty TargetHours column, treating a result with
    ''' no columns as a failure. TaskAmounts is rebuilt from stored amounts for existing jobs, or
    ''' from default values for new jobs. Working stays set throughout so that UpdateGrid does
    ''' nothing until the build ends, after which UpdateGrid is called once.
    ''' </summary>
    Private Sub InitGrid()
        On Error GoTo ErrorHandler

        Working = True

        TaskTable = Job.GetTaskValues(JobID)

        If TaskTable.Columns.Count > 0 Then
            TaskTable.Columns.Add("TargetHours", GetType(Double))
        Else
            Msg(Translate("There was a problem obtaining task values for this job") & "!" & ContactUsMsg, Translate("Task Values Error"), MsgIcon.Critical)
            Working = False
            Return
        End If

        TaskAmounts = New Dictionary(Of String, Double)

        Dim t As String
        Dim dr As DataRow
        Dim i As Integer


        For Each dr In TaskTable.Rows

            t = dr("Code").ToString  'Task code

            ' For a new job the default values are also written into Amount, so the grid shows
            ' them without a second query.
            If JobID > 0 Then
                TaskAmounts(t) = cConverter.ToDec(dr("Amount")) 'set claim amounts to the amount values pulled from db
            Else
                TaskAmounts(t) = cConverter.ToDec(dr("DefaultValue")) 'set claim amounts to default amounts
                dr("Amount") = dr("DefaultValue")                     'now add those amounts to this row so we don't have to do any exta DB work
            End If

        Next

        LoadDataGrid(grdTasks, TaskTable, True)

        If grdTasks.Columns.Count > 0 Then

            ' Adjacent rows with the same TaskID are subtasks of one task. Every row after the
            ' first has TaskName blanked and Amount zeroed, so three consecutive rows with TaskID
            ' 7 show the name and amount only on the first row. TaskAmounts was filled before this
            ' loop, so it keeps the real amounts.
            For i = 0 To TaskTable.Rows.Count - 1

                dr = TaskTable.Rows(i)

                If i > 0 Then
                    If dr("TaskID").ToString = TaskTable.Rows(i - 1)("TaskID").ToString Then
                        dr("TaskName") = ""
                        dr("Amount") = 0
                    End If
                End If

                dr = Nothing

            Next


            With grdTasks.Columns
                If .Count > 0 Then

                    HideColumns(grdTasks, "TaskName,Amount,SubTaskName,Colour,TargetHours,BoardCharged,BoardClaimed,Done,Date")

                    ' Setting NullValue to Nothing leaves rows without a lock blank instead of
                    ' showing the grid's default missing-image picture.
                    Dim colIcon As New DataGridViewImageColumn(False)
                    colIcon.Name = "Icon"
                    colIcon.DefaultCellStyle.NullValue = Nothing
                    colIcon.SortMode = DataGridViewColumnSortMode.Programmatic
                    .Insert(1, colIcon)

                    .Add("Colour", "")


                    FormatColumn(.Item("Icon"), 25, "NONE", Nothing, , "")
                    FormatColumn(.Item("TaskName"), -2, "NONE", Nothing, , Translate("Task Name"))
                    FormatColumn(.Item("Amount"), 70, FMTCurrency, , .Item("SubTaskName").Index, Translate("Labour Value"))
                    FormatColumn(.Item("Colour"), 25, "NONE", , .Item("Amount").Index, "")
                    FormatColumn(.Item("SubTaskName"), -2, "NONE", Nothing, , Translate("Sub Task Name"))
                    ' The third format section handles zero, so 2.5 shows as "2.5" and 0 shows as
                    ' blank.
                    FormatColumn(.Item("TargetHours"), 55, "0.##;-0.##;#", DataGridViewContentAlignment.MiddleRight, .Item("BoardCharged").DisplayIndex, Translate("Target Hours"))
                    FormatColumn(.Item("BoardCharged"), 55, "NONE", DataGridViewContentAlignment.MiddleRight, , Translate("Planned Hours"))
                    FormatColumn(.Item("BoardClaimed"), 55, "NONE", DataGridViewContentAlignment.MiddleRight, , Translate("Claimed Hours"))
                    FormatColumn(.Item("Done"), 45, "NONE", , , Translate("Done"))
                    FormatColumn(.Item("Date"), 75, "NONE", , , Translate("Date"))

                    ' Icons can be set only now, because the Icon column has just been inserted.
                    UpdateIcon()
                End If
            End With
        End If
        Working = False

        UpdateGrid()


ErrorHandler:
        Working = False
        cConverter.ShowError(Err, "InitGrid")


    End Sub

    ''' <summary>
    ''' Hides rows according to IsAdministrative: ADMIN shows only administrative tasks, PRODUCTIVE
    ''' shows only the rest, and ALL shows every row. The current cell is cleared first because a
    ''' DataGridView cannot hide the row that holds the current cell.
    ''' </summary>
    Private Sub UpdateGridView()
        Dim sShowTasks As String = ""
        Dim bIsAdmin As Boolean

        If rbShowAdminTasks.Checked Then
            sShowTasks = "ADMIN"
        ElseIf rbShowProductiveTasks.Checked Then
            sShowTasks = "PRODUCTIVE"
        Else
            sShowTasks = "ALL"
        End If

        grdTasks.CurrentCell = Nothing
        grdTasks.Invalidate()

        For Each row As DataGridViewRow In grdTasks.Rows
            bIsAdmin = cConverter.ToBool(row.Cells("IsAdministrative").Value)
            If sShowTasks = "ADMIN" Then
                row.Visible = bIsAdmin
            ElseIf sShowTasks = "PRODUCTIVE" Then
                row.Visible = Not bIsAdmin
            Else
                row.Visible = True
            End If
        Next

        grdTasks.Invalidate()

    End Sub

    ''' <summary>
    ''' Only rows that still have a TaskName, meaning the first row of each task group, get the lock
    ''' icon, and only when the job is imported and the task is locked.
    ''' </summary>
    Private Sub UpdateIcon()
        If grdTasks.Columns.Contains("Icon") Then
            If ImportedJob Then
                For Each row As DataGridViewRow In grdTasks.Rows
                    If row.Cells("TaskName").Value.ToString <> "" And cConverter.ToBool(row.Cells("IsLocked").Value) Then
                        row.Cells("Icon").Value = My.Resources.lock
                    End If

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greys out locked task rows in imported jobs. Other rows are never reset here, so the grey
    ''' stays until the rows are rebuilt.
    ''' </summary>
    Private Sub UpdateGridRowColours()
        For Each row As DataGridViewRow In grdTasks.Rows
            If ImportedJob And cConverter.ToBool(row.Cells("IsLocked").Value) Then
                row.DefaultCellStyle.ForeColor = Color.FromArgb(80, 80, 80)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Skipped while Working is set. Otherwise it recalculates through UpdateCalcs, hides TaskID,
    ''' repaints and reapplies the text colours. On an error it reports the error and Resume Next
    ''' continues with the following statement.
    ''' </summary>
    Private Sub UpdateGrid()

        If Working Then Exit Sub
        On Error GoTo ErrorHandler

        UpdateCalcs()

        If grdTasks.Columns.Count > 0 Then
            grdTasks.Columns("TaskID").Visible = False
        End If

        grdTasks.Refresh()
        UpdateGridTextColours()

ErrorHandler:
        If Err.Number Then
            cConverter.ShowError(Err, "UpdateGrid")
            Resume Next
        End If
        Return

    End Sub


    ''' <summary>
    ''' Planned hours turn red when they exceed the target hours, using the formatted values
    ''' converted to numbers. For example, 6 planned against a target of 5 is red, and 5 against 5
    ''' is black.
    ''' </summary>
    Private Sub UpdateGridTextColours()
        For Each row As DataGridViewRow In grdTasks.Rows
            If cConverter.ToDbl(row.Cells("BoardCharged").FormattedValue) > cConverter.ToDbl(row.Cells("TargetHours").FormattedValue) Then
                row.Cells("BoardCharged").Style.ForeColor = Color.Red
            Else
                row.Cells("BoardCharged").Style.ForeColor = Color.Black
            End If
        Next
    End Sub

End Class
