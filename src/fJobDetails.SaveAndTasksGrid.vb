' Keeps the job details form's task grid, derived totals and saved record in step. An edited
' Amount cell is parsed into TaskAmounts during validation, written back to the cell when editing
' ends, and then UpdateGrid is called; UpdateCalcs reads TaskAmounts and TaskTable to work out
' hours, target hours and the labour, sublet and misc totals shown in the text boxes. SaveChanges
' validates the fields, writes the Jobs row from a column dictionary, rebuilds the job's visible
' task values from the grid, carries the lock state to Notes and TaskValues, and reloads the form.
' The status check boxes stamp dates into DateValues, which SaveChanges then reads.
Imports PPControls
Imports XsysConverter

Partial Public Class fJobDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each task row, hours are the amount divided by the labour rate, and target hours are
    ''' those hours times the ratio, rounded through ToCur; for example 300 at a rate of 60 gives 5
    ''' hours, and a ratio of 0.8 gives 4 target hours. Misc is then recomputed as the remainder of
    ''' the job total.
    ''' </summary>
    Private Sub UpdateCalcs()
        ' Skips recalculation while the form is loading or busy, so fields that are only partly
        ' filled are never summed.
        If Loading Or Working Then Return

        cConverter.ToDec(txtJobTotal.Text, -1)

        Dim nSubletAmount As Decimal = 0
        cConverter.ToDec(txtPartsTotal.Text, -1)
        ' The SUBLET task's amount is held apart so it can be taken out of the labour total later;
        ' with no SUBLET entry it stays 0.
        If TaskAmounts.ContainsKey("SUBLET") Then
            nSubletAmount = CDec(TaskAmounts("SUBLET"))
        End If

        Dim nTotalHoursAct As Decimal
        Dim nTaskHours As Decimal
        Dim nLabourAmount As Decimal
        Dim nTaskAmount As Decimal
        Dim nLabourRate As Decimal
        Dim nMaterialRate As Decimal
        Dim nMiscAmount As Decimal
        Dim nRatio As Decimal

        Dim nTotalHoursTarget As Decimal = 0
        Dim nTotalMiscAmount As Decimal = 0
        Dim nTotalLabourAmount As Decimal = 0

        For Each roRow As DataRow In TaskTable.Rows

            Dim bIsAdministrative As Boolean = cConverter.ToBool(roRow("IsAdministrative"))
            nTaskHours = 0
            nLabourRate = cConverter.ToDec(roRow("LabourRate"), -1)
            nMaterialRate = cConverter.ToDec(roRow("MaterialRate"), -1)

            nTaskAmount = CDec(TaskAmounts(roRow("Code")))

            nRatio = cConverter.ToDec(roRow("Ratio"), -1)

            ' Hours are derived only when both the amount and the labour rate are positive;
            ' otherwise the Hours column keeps its old value and nTaskHours stays 0.
            If nTaskAmount > 0 And nLabourRate > 0 Then
                nTotalHoursAct = (nTaskAmount / nLabourRate)
                roRow("Hours") = nTotalHoursAct
                nTaskHours = nTotalHoursAct
                nTaskHours = CDec(cConverter.ToCur(nTaskHours * nRatio, False))
            End If

            ' TargetHours is set to 0 when there are no hours or the ratio is not positive, so a
            ' stale target never remains on the row.
            If nTaskHours > 0 And nRatio > 0 Then
                roRow("TargetHours") = nTaskHours
            Else
                roRow("TargetHours") = 0
            End If

            ' A row with no task name adds nothing to the labour amount, but any hours it has
            ' still count toward the target.
            If roRow("TaskName").ToString = "" Then
                nTaskAmount = 0
            End If

            ' Administrative tasks still have Hours and TargetHours written, but are left out of
            ' all three totals.
            If Not bIsAdministrative Then
                nTotalHoursTarget += nTaskHours
                nTotalLabourAmount += nTaskAmount
                ' The misc estimate is target hours times material rate, for example 4 h at 15
                ' gives 60.
                nTotalMiscAmount += (nTaskHours * nMaterialRate)
            End If
        Next roRow

        ' A non-administrative SUBLET row was added into the labour sum by the loop, so its amount
        ' is taken back out here and reported as sublet instead.
        nTotalLabourAmount = nTotalLabourAmount - nSubletAmount


        If chkExtractLabour.Checked Then
            txtMiscTotal.Text = cConverter.ToCur(IIf((ImportedJob And Sync.IsBigThree()), cConverter.ToDec(txtMiscTotal.Text, -1), nTotalMiscAmount), True)
        End If

        ' Imported jobs keep the totals already in their boxes and only have them reformatted;
        ' manual jobs take labour and sublet from the task calculation.
        If ImportedJob Then
            txtJobTotal.Text = cConverter.ToCur(txtJobTotal.Text, True)
            txtPartsTotal.Text = cConverter.ToCur(txtPartsTotal.Text, True)
            txtLabourTotal.Text = cConverter.ToCur(txtLabourTotal.Text, True)
            txtSubletTotal.Text = cConverter.ToCur(txtSubletTotal.Text, True)
        Else
            txtLabourTotal.Text = cConverter.ToCur(nTotalLabourAmount, True)
            txtSubletTotal.Text = cConverter.ToCur(nSubletAmount, True)
        End If

        ' Misc is whatever the job total leaves over, for example 1000 - 500 labour - 300 parts -
        ' 100 sublet = 100. A negative result is shown in red, and SaveChanges refuses to save it
        ' for manual jobs.
        nTotalMiscAmount = cConverter.ToDec(txtJobTotal.Text, -1) - cConverter.ToDec(txtLabourTotal.Text, -1) - cConverter.ToDec(txtPartsTotal.Text, -1) - cConverter.ToDec(txtSubletTotal.Text, -1)

        txtMiscTotal.Text = cConverter.ToCur(nTotalMiscAmount, True)

        txtMiscTotal.ForeColor = CType(IIf(nTotalMiscAmount < 0, Color.Red, Color.Black), Color)

        txtTargetHoursTotal.Text = cConverter.ToCur(nTotalHoursTarget, False)
        txtDaysToComplete.Text = cConverter.ToCur(nTotalHoursTarget / mGlobal.TargetHoursPerVehicle, False)
        ' TargetHoursPerVehicle must be non-zero, because Decimal division by zero throws. The
        ' text reads "days / whole days", for example 20 h at 8 per vehicle gives "2.50  /  "
        ' followed by 3, which is 2.5 rounded up.
        txtDaysToComplete.Text = txtDaysToComplete.Text & "  /  " & cConverter.ToInt(Math.Ceiling(nTotalHoursTarget / mGlobal.TargetHoursPerVehicle))
    End Sub

    Private Sub chkDateIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateIn.CheckedChanged
        dtpDateIn.Visible = chkDateIn.Checked
    End Sub

    Private Sub chkDateOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateOut.CheckedChanged
        dtpDateOut.Visible = chkDateOut.Checked
    End Sub

    Private Sub chkDateOutTarget_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateOutTarget.CheckedChanged
        dtpDateOutTarget.Visible = chkDateOutTarget.Checked
    End Sub

    Private Sub lnkLoanCar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLoanCar.LinkClicked
        fLoanCarBoard.Show()
        fLoanCarBoard.BringToFront()
        LCB.HighlightTask(LoanCarBoardID, Nothing, True)
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the job's ID after a successful save, which for a new job is the newly assigned ID,
    ''' or 0 when saving failed.
    ''' </summary>
    Public Function Save() As Long
        Return CType(IIf(SaveChanges, JobID, 0), Long)
    End Function

    Public Function Ok() As Boolean
        Return SaveChanges()
    End Function

    ''' <summary>
    ''' Returns True only when writing the Jobs row yields a positive ID. Validation failures return
    ''' Nothing, which reads as False. After an error the handler shows it and the function ends
    ''' returning False.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        On Error GoTo ErrorHandler

        ' Field checks run only for manual jobs with no origin chosen; imported or origin-tagged
        ' jobs bypass them.
        If ImportedJob = False And lstOriginEMS.Text = "" Then
            If Not ValidEntry(txtJobNum, Translate("Job Number"), False, False, 0, -1, True) Then Return Nothing
            If Not ValidEntry(txtCustomer, Translate("Customer's Name"), False, False, 0, -1, True) Then Return Nothing
            If Not ValidEntry(txtRego, Translate("Vehicle's Rego Number"), False, False, 0, -1, True) Then Return Nothing
            If Not ValidEntry(lstVehicle, Translate("Vehicle Details"), False, False, 0, -1, True) Then Return Nothing
            If txtBuildYear.Text <> "" Then
                If Not ValidEntry(txtBuildYear, Translate("Build Year"), True, True, 1900, Now.Year + 1, True) Then Return Nothing
            End If
            If Not UniqueEntry(txtJobNum, Translate("Job Number"), "Jobs", "ID=" & JobID & " AND IsLocked=0", True) Then Return Nothing
            If Not UniqueEntry(txtEstNum, Translate("Estimate Number"), "Jobs", "ID=" & JobID & " AND IsLocked=0", True) Then Return Nothing
            If ImportedJob = False Then
                Dim nTotal As Decimal = cConverter.ToDec(txtPartsTotal.Text, -1) + cConverter.ToDec(txtLabourTotal.Text, -1) + cConverter.ToDec(txtSubletTotal.Text, -1)

                ' When parts, labour and sublet add up to more than zero, that sum is the lower
                ' bound for the job total; for example 300 + 500 + 100 requires at least 900.
                If nTotal > 0 Then
                    If Not ValidEntry(txtJobTotal, Translate("Job Total"), True, True, nTotal, -1, True) Then Return Nothing
                End If

                ' A negative misc total blocks the save without a message; the red text set by
                ' UpdateCalcs is the only cue.
                If cConverter.ToDec(txtMiscTotal.Text, -1) < 0 Then Return Nothing
            End If
        End If

        'Save Job
        Dim oDictionary As New Dictionary(Of String, String)
        ' Collects the form's field values under Jobs column names; the five money totals are then
        ' rounded to two decimals.
        DictionaryFromControls(Me, oDictionary, "Jobs", True, True)
        oDictionary("LabourTotal") = cConverter.ToDec(oDictionary("LabourTotal"), 2)
        oDictionary("PartsTotal") = cConverter.ToDec(oDictionary("PartsTotal"), 2)
        oDictionary("SubletTotal") = cConverter.ToDec(oDictionary("SubletTotal"), 2)
        oDictionary("MiscTotal") = cConverter.ToDec(oDictionary("MiscTotal"), 2)
        oDictionary("JobTotal") = cConverter.ToDec(oDictionary("JobTotal"), 2)
        ' OriginEMS as entered decides the duplicate check and the lock transition below.
        OriginEMS = oDictionary("OriginEMS")

        ' Blocks the save if another job has the same estimate number, converted to a whole
        ' number. With no origin, only unlocked jobs are checked; otherwise only locked jobs from
        ' the same origin. Quotes in the origin are doubled for the SQL text.
        If DBM.RecordCount("Jobs", "ID<>" & JobID & " AND EstNum='" & cConverter.ToLng(txtEstNum.Text) & "' AND IsLocked=" & IIf(OriginEMS = "", "0", "1 AND OriginEMS='" & Replace(OriginEMS, "'", "''") & "'"), True) > 0 Then
            Msg(Translate("Another") & " " & lstOriginEMS.Text & " " & Translate("job already contains this estimate number") & "!", "", MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Return False
        End If

        ' An imported job whose origin was cleared becomes unlocked. A manual job given an origin
        ' becomes locked, and its parts and job totals are left out of the update.
        If ImportedJob And OriginEMS = "" Then
            'Set job as unlocked
            oDictionary("IsLocked") = 0
            oDictionary("PartsTotal") = cConverter.ToDec(oDictionary("PartsTotal"), 2)
            oDictionary("JobTotal") = cConverter.ToDec(oDictionary("JobTotal"), 2)
        ElseIf ImportedJob = False And OriginEMS <> "" Then
            'Set job as locked
            oDictionary("IsLocked") = 1
            oDictionary.Remove("PartsTotal")
            oDictionary.Remove("JobTotal")
        End If

        ' Stamps Modified for an existing job or Created for a new one.
        oDictionary(IIf(JobID > 0, "Modified", "Created")) = ToDateStr(Now, "yyyy-MM-dd HH:mm:ss", "", Nothing)

        ' An unticked date picker is saved as the literal "NULL", so the stored date is cleared.
        If Not chkDateIn.Checked Then oDictionary("DateIn") = "NULL"
        If Not chkDateOut.Checked Then oDictionary("DateOut") = "NULL"
        If Not chkDateOutTarget.Checked Then oDictionary("DateOutTarget") = "NULL"

        ' A stamped date is saved only while its box is ticked, so unticking clears the stored
        ' date; a date with no value ("") is saved as NULL.
        oDictionary("DateAuthorized") = IIf(chkIsAuthorized.Checked And DateValues("DateAuthorized") <> "", DateValues("DateAuthorized"), "NULL")
        oDictionary("DatePickupReady") = IIf(chkReadyForPickup.Checked And DateValues("DatePickupReady") <> "", DateValues("DatePickupReady"), "NULL")
        oDictionary("DateInvoiced") = IIf(chkIsInvoiced.Checked And DateValues("DateInvoiced") <> "", DateValues("DateInvoiced"), "NULL")
        ' The payroll date has no check box and is saved whenever a value is present.
        oDictionary("PayrollFinalisedDate") = IIf(DateValues("PayrollFinalisedDate") <> "", DateValues("PayrollFinalisedDate"), "NULL")

        If JobID > 0 Then
            ' The stored target date is brought to the same yyyy-MM-dd or NULL text form as the
            ' new value so they compare as strings; any difference adds one to the change count,
            ' for example from 2 to 3.
            ItemData("DateOutTarget") = ToDateStr(ItemData("DateOutTarget"), "yyyy-MM-dd", "", "NULL")

            If ItemData("DateOutTarget") <> oDictionary("DateOutTarget") Then
                oDictionary("DateOutTargetChangeCount") = cConverter.ToInt(ItemData("DateOutTargetChangeCount")) + 1
            End If

            ' The TrackMyCar event fires only when the feature is on, this save moves the job from
            ' not in to in, and no TrackMyCarSMS status is recorded for the job yet.
            If Client.Features.TrackMyCar And Not cConverter.ToBool(ItemData("IsIn")) And cConverter.ToBool(oDictionary("IsIn")) AndAlso Not EventStatus(JobID, "TrackMyCarSMS") Then
                TriggerEvent("TMC_Access", JobID, False)
            End If
        End If

        ' The ID returned by the row update becomes JobID, so a new job has its ID before its task
        ' values are written.
        Dim nID As Long = DBM.UpdateRSRow("ID=" & JobID, "Jobs", oDictionary, False, True)

        If nID > 0 Then
            JobID = nID
            ' Task values for non-hidden tasks are deleted and then re-inserted from the grid,
            ' while values of hidden tasks stay as they are.
            DBM.ExecuteNonQuery("DELETE TV FROM TaskValues [TV] LEFT JOIN Tasks [T] ON TV.TaskID=T.ID WHERE T.IsHidden=0 AND TV.JobID=" & JobID, True, True)

            'Save TaskValues
            For Each roRow As DataGridViewRow In grdTasks.Rows
                ' Only rows with a positive amount are written, so zeroed tasks stay deleted. The
                ' amount goes into both SyncAmount and Amount, and Hours takes the cell's
                ' displayed text.
                If cConverter.ToDec(roRow.Cells("Amount").Value, -1) > 0 Then

                    oDictionary = New Dictionary(Of String, String)
                    oDictionary("JobID") = JobID
                    oDictionary("TaskID") = roRow.Cells("TaskID").Value
                    oDictionary("TaskCode") = roRow.Cells("Code").Value
                    oDictionary("SyncAmount") = roRow.Cells("Amount").Value
                    oDictionary("Amount") = roRow.Cells("Amount").Value
                    oDictionary("Hours") = roRow.Cells("Hours").FormattedValue

                    DBM.UpdateRSRow("", "TaskValues", oDictionary, False, True)
                End If
            Next roRow

            ' The lock transition is applied to the job's Notes and TaskValues as well.
            ' ImportedJob is then flipped and LockFields called so the form matches the saved
            ' state.
            If ImportedJob And OriginEMS = "" Then
                'Set job as unlocked
                DBM.UpdateQuery("Notes", "OriginEMS=NULL,IsLocked=0", "JobID=" & JobID, True, True)
                DBM.ExecuteNonQuery("UPDATE TaskValues SET OriginEMS=NULL WHERE JobID=" & JobID, True, True)

                ImportedJob = False
                LockFields()
            ElseIf ImportedJob = False And OriginEMS <> "" Then
                'Set job as locked
                DBM.UpdateQuery("Notes", "OriginEMS='" & Replace(OriginEMS, "'", "''") & "',IsLocked=1", "JobID=" & JobID, True, True)
                DBM.ExecuteNonQuery("UPDATE TaskValues SET OriginEMS='" & Replace(OriginEMS, "'", "''") & "' WHERE JobID=" & JobID, True, True)

                ImportedJob = True
                LockFields()
            End If

            ' ParentForm must be an fJob or Nothing for the cast to succeed before the form
            ' reloads the saved job.
            UpdateJobEventStatus(JobID, True, False, Nothing)
            LoadForm(CType(ParentForm, fJob), JobID, True)
            Return True
        End If

        Return False

ErrorHandler:
        ShowError(Err, "")
    End Function

    ''' <summary>
    ''' Header rows are skipped, and any error is ignored so painting continues. The Colour cell is
    ''' filled from the HTML colour string in the Color column, and the selection colour is set to
    ''' the same value so selecting a row doesn't hide it.
    ''' </summary>
    Private Sub grdTasks_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdTasks.CellPainting
        On Error Resume Next

        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = grdTasks.Columns("Icon").Index Then
            e.CellStyle.SelectionBackColor = Color.Transparent
        ElseIf e.ColumnIndex = grdTasks.Columns("Colour").Index Then
            e.CellStyle.SelectionBackColor = Color.Transparent
            Dim sColor As String
            sColor = grdTasks.Rows(e.RowIndex).Cells("Color").Value.ToString

            If sColor <> "" And sColor <> "Nothing" And sColor <> "Transparent" Then
                e.CellStyle.BackColor = ColorTranslator.FromHtml(sColor)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' All three checks are independent: only the Amount column can be edited, only on rows with a
    ''' task name, and on imported jobs a locked row can't be edited at all.
    ''' </summary>
    Private Sub grdTasks_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdTasks.CellBeginEdit
        If e.ColumnIndex <> grdTasks.Columns("Amount").Index Then
            e.Cancel = True
        End If
        If grdTasks.Rows(e.RowIndex).Cells("TaskName").Value.ToString = "" Then
            e.Cancel = True
        End If
        If ImportedJob AndAlso grdTasks.Rows(e.RowIndex).Cells("IsLocked").Value = True Then
            e.Cancel = True
        End If
    End Sub

    Private Sub grdTasks_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdTasks.CellValidating
        On Error Resume Next

        ' Validation acts only on a cell still in edit mode; other validations pass through
        ' unchanged.
        If grdTasks.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then 'If Combinded Ratio increased happens when last cell remains in edit mode
            ' Non-numeric input cancels the edit, so TaskAmounts keeps its previous value.
            If Not cConverter.IsNumber(e.FormattedValue) Then
                grdTasks.CancelEdit()
            Else
                Dim nTaskAmount As Decimal = cConverter.ToDec(e.FormattedValue, 2)
                Dim sTaskCode As String = cConverter.ToStr(grdTasks.Rows(e.RowIndex).Cells("Code").Value)

                ' With labour extraction on, the typed figure is treated as labour plus material
                ' and reduced to its labour share: 1000 with rates 60 and 15 gives 1000 / 75 * 60
                ' = 800. If both rates are 0 the division raises an error, On Error Resume Next
                ' moves past it, and the typed amount is stored unchanged.
                If chkExtractLabour.Checked Then
                    Dim nLabourRate As Decimal = cConverter.ToDec(grdTasks.Rows(e.RowIndex).Cells("LabourRate").Value, -1)
                    Dim nMaterialRate As Decimal = cConverter.ToDec(grdTasks.Rows(e.RowIndex).Cells("MaterialRate").Value, -1)
                    nTaskAmount = cConverter.ToDec((nTaskAmount / (nLabourRate + nMaterialRate)) * nLabourRate, 2)
                End If

                TaskAmounts(sTaskCode) = cConverter.ToDec(nTaskAmount, 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the stored amount, possibly the labour share, back into the edited cell, then
    ''' refreshes the grid.
    ''' </summary>
    Private Sub grdTasks_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTasks.CellEndEdit
        Dim sTaskCode As String
        sTaskCode = cConverter.ToStr(grdTasks.Rows(e.RowIndex).Cells("Code").Value)

        grdTasks.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = TaskAmounts(sTaskCode)
        UpdateGrid()
    End Sub

    Private Sub grdTasks_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTasks.CellMouseEnter
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = grdTasks.Columns("Done").Index Then
                ' Shows who completed the task in a tooltip just below and to the right of the
                ' Done cell, offset by the grid's position, for five seconds; leaving the cell
                ' hides it.
                If grdTasks.Rows(e.RowIndex).Cells("Completed By").Value <> "" Then
                    Dim recRectangle As System.Drawing.Rectangle = grdTasks.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    Dim x As Long = recRectangle.X + recRectangle.Width + grdTasks.Left + 10
                    Dim y As Long = recRectangle.Y + recRectangle.Height + grdTasks.Top + 25

                    ToolTip2.Show(CType(grdTasks.Rows(e.RowIndex).Cells("Completed By").Value, String), Me, CInt(x), CInt(y), 5000)
                End If
            End If
        End If
    End Sub

    Private Sub grdTasks_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTasks.CellMouseLeave
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = grdTasks.Columns("Done").Index Then
                ToolTip2.Hide(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the icons after each data binding, since binding recreates the rows.
    ''' </summary>
    Private Sub grdTasks_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles grdTasks.DataBindingComplete
        UpdateIcon()
    End Sub

    Private Sub chkExtractLabour_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExtractLabour.CheckedChanged
        If chkExtractLabour.Checked Then
            chkExtractLabour.Text = Translate("YES")
        Else
            chkExtractLabour.Text = Translate("NO")
        End If
    End Sub

    ''' <summary>
    ''' The selected filter is saved in the user's registry, so the choice is kept for next time,
    ''' and then the grid view is refreshed.
    ''' </summary>
    Private Sub rbShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShowAllTasks.Click, rbShowProductiveTasks.Click, rbShowAdminTasks.Click
        Dim sChoice As String = ""

        If rbShowAdminTasks.Checked Then
            sChoice = "ADMIN"
        ElseIf rbShowProductiveTasks.Checked Then
            sChoice = "PRODUCTIVE"
        ElseIf rbShowAllTasks.Checked Then
            sChoice = "ALL"
        End If

        If sChoice <> "" Then
            WriteReg("ShowTasks", sChoice, REGMainPath, RegistryRootTypes.HKCU)
            UpdateGridView()
        End If
    End Sub

    ''' <summary>
    ''' Ticking enables the date link and stamps today if no date is set. Unticking keeps the date
    ''' in DateValues, but SaveChanges then stores NULL.
    ''' </summary>
    Private Sub chkIsAuthorized_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsAuthorized.CheckedChanged
        lnkDateAuthorized.LinkColor = CType(IIf(chkIsAuthorized.Checked, COLOR_GREEN, Color.DarkGray), Color)
        lnkDateAuthorized.Enabled = chkIsAuthorized.Checked

        If chkIsAuthorized.Checked And DateValues("DateAuthorized") = "" Then
            DateValues("DateAuthorized") = ToDateStr(Now, "yyyy-MM-dd", "", Nothing)
            lnkDateAuthorized.Text = ToDateStr(Now, DTShortNoYear, "", Nothing)
        End If
    End Sub

    Private Sub lnkDateAuthorised_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDateAuthorized.LinkClicked
        ShowCalendar(lnkDateAuthorized, "DateAuthorized")
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the authorised box, for the pickup-ready date.
    ''' </summary>
    Private Sub chkReadyForPickup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReadyForPickup.CheckedChanged
        lnkDatePickupReady.LinkColor = CType(IIf(chkReadyForPickup.Checked, COLOR_GREEN, Color.DarkGray), Color)
        lnkDatePickupReady.Enabled = chkReadyForPickup.Checked

        If chkReadyForPickup.Checked And DateValues("DatePickupReady") = "" Then
            DateValues("DatePickupReady") = ToDateStr(Now, "yyyy-MM-dd", "", Nothing)
            lnkDatePickupReady.Text = ToDateStr(Now, DTShortNoYear, "", Nothing)
        End If
    End Sub

    Private Sub lnkDatePickupReady_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDatePickupReady.LinkClicked
        ShowCalendar(lnkDatePickupReady, "DatePickupReady")
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the authorised box, for the invoiced date.
    ''' </summary>
    Private Sub chkIsInvoiced_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsInvoiced.CheckedChanged
        lnkDateInvoiced.LinkColor = CType(IIf(chkIsInvoiced.Checked, COLOR_GREEN, Color.DarkGray), Color)
        lnkDateInvoiced.Enabled = chkIsInvoiced.Checked

        If chkIsInvoiced.Checked And DateValues("DateInvoiced") = "" Then
            DateValues("DateInvoiced") = ToDateStr(Now, "yyyy-MM-dd", "", Nothing)
            lnkDateInvoiced.Text = ToDateStr(Now, DTShortNoYear, "", Nothing)
        End If
    End Sub

End Class
