' Backs the settings form's business hours, managed files, database tools and sync source pages,
' loading values into controls and reacting to user edits. The file list is rebuilt by
' UpdateFilesGrid, which raises Working so the grid's selection events are ignored until it
' finishes, then calls SetFilesState and UpdateFilesSelection itself. UpdateFilesSelection stores
' the single selected file name in SelFileID, and butFileSave_Click later renames that file, so a
' selection must exist before editing. Add, delete and rename all work on the folder in FilesPath
' and then rebuild the grid. The quoting software handler resets shared controls and then applies
' per-entry labels, flags and default text, leaving saved text alone while Loading is set.
Option Explicit On

Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports PPControls
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class fSettings
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills one panel's day checkboxes and time pickers from the three dictionaries, keyed by each
	''' control's Tag. Controls with no Tag are skipped; a tagged control whose Tag is missing from
	''' a dictionary makes Item throw. Setting Checked raises that checkbox's CheckedChanged handler
	''' when the value changes, so each day's pickers end up enabled to match the loaded flag.
	''' </summary>
	Private Sub RefreshBusinessHours(ByRef pPanel As Panel, dWorkDays As Dictionary(Of String, Boolean), dWorkFrom As Dictionary(Of String, String), dWorkTo As Dictionary(Of String, String))
		For Each ctl As Control In pPanel.Controls
			Dim sTag As String = CStr(ctl.Tag)
			Dim sName As String = ctl.Name
			If sTag <> "" Then
				If TypeOf (ctl) Is CheckBox Then
					Dim chk = CType(ctl, CheckBox)
					chk.Checked = dWorkDays.Item(sTag)
				ElseIf TypeOf (ctl) Is DateTimePicker Then
					Dim pic = CType(ctl, DateTimePicker)
					Dim sValue As String
					' Picker names are checked for "From" first, so a name holding both words is
					' treated as a start time.
					If sName.Contains("From") Then
						' The stored time text is joined to today's date, e.g. a stored "08:30"
						' becomes today's date at 08:30, because a picker needs a full date value
						' even when only the time is shown.
						sValue = CStr(CDate(Format(Now, "yyyy-MM-dd") & " " & dWorkFrom.Item(sTag)))
						pic.Value = CDate(sValue)
					ElseIf sName.Contains("To") Then
						sValue = CStr(CDate(Format(Now, "yyyy-MM-dd") & " " & dWorkTo.Item(sTag)))
						pic.Value = CDate(sValue)
					End If
				End If
			End If
		Next
	End Sub

	Private Sub butSQLSettings_Click(sender As System.Object, e As System.EventArgs) Handles butSQLSettings.Click
		' Only an OK result from the SQL dialog triggers any follow-up.
		If fSQLSettings.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
			' Once the app has loaded, the new connection is not applied live; hiding OK leaves
			' the user only the restart path.
			If AppLoaded Then
				Msg(Translate("You have to restart the program for the changes to take effect") & "!", Translate("Restart Required"), MsgIcon.Exclamation)
				butOk.Visible = False
			Else
				' Before the app has loaded, the connection is opened at once, and the
				' subscription check and dynamic settings refresh run only when it succeeds.
				OpenConnection(True)
				If DBM.ConnectedOk Then
					RoutineSubscriptionCheck(True)
					RefreshDynamicSettings()
				Else
					RefreshDisplayValues()
				End If
			End If
		End If
	End Sub

	Private Sub lnkUpdateData_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdateData.LinkClicked
		Cursor = Cursors.WaitCursor
		' Recomputes each board's recording flag as '1' when it has any time log with no end time,
		' i.e. a timer still running, and '0' otherwise.
		DBM.ExecuteNonQuery("UPDATE Board SET IsRecording=(CASE WHEN (SELECT COUNT(*) From TimeLogTasks WHERE BoardID=Board.ID AND DateTimeEnd IS NULL)>0 THEN '1' ELSE '0' END)", True, True)
		' Recomputes the recorded flag as '1' when the board has any time log at all, so both
		' flags are rebuilt from TimeLogTasks rather than trusted.
		DBM.ExecuteNonQuery("UPDATE Board SET IsRecorded=(CASE WHEN (SELECT COUNT(*) FROM TimeLogTasks WHERE BoardID=Board.ID)>0 THEN '1' ELSE '0' END)", True, True)
		Msg(Translate("Data has been synced and validated") & "!", , MsgIcon.Information)
		Cursor = Cursors.Default
	End Sub

	Private Sub lnkRestoreData_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRestoreData.LinkClicked
		' The main form's checker timer is paused for the whole restore and resumed afterwards, so
		' it cannot tick while the database is being replaced.
		If AppLoaded Then fMain.tmrChecker.Stop()
		Dim sFilePath = DBM.RestoreDatabase("", True)
		' An empty path means no restore happened, so neither the remembered folder nor the
		' settings change.
		If sFilePath <> "" Then
			' Keeps the folder of the restored file in the registry so the next restore can start
			' there.
			WriteReg("LastRestorePath", GetPathOnly(sFilePath), REGMainPath)
			RefreshDynamicSettings()
		End If
		If AppLoaded Then fMain.tmrChecker.Start()
	End Sub

	Private Sub lnkUpdateTranslation_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdateTranslation.LinkClicked
		Cursor = Cursors.WaitCursor
		' The display is refreshed and the success message shown only when the update reports
		' success.
		If UpdateTranslationData() Then
			RefreshDisplayValues()
			Msg(Translate("Translation data updated successfully"), , MsgIcon.Information)
		End If
		Cursor = Cursors.Default
	End Sub

	Private Sub UpdateFilesGrid(Optional sSelFileName As String = "")
		' With Resume Next any failing step is skipped and the rest still runs, including clearing
		' Working at the end.
		On Error Resume Next
		' Working makes UpdateFilesSelection ignore the selection events raised while rows are
		' cleared and re-added.
		Working = True
		grdFiles.Rows.Clear()
		With grdFiles.Columns
			' Columns are rebuilt on every call, so the grid layout never depends on an earlier
			' state.
			.Clear()
			Dim icon As New DataGridViewImageColumn(False)
			icon.Name = "Icon"
			' With a null NullValue an image cell with no icon shows blank instead of the grid's
			' default missing-image picture.
			icon.DefaultCellStyle.NullValue = Nothing
			icon.SortMode = DataGridViewColumnSortMode.Programmatic
			.Add(icon)

			.Add("FilePath", "")
			.Add("FileName", Translate("File Name"))

			FormatColumn(.Item("Icon"), 35)
			' The hidden FilePath column holds the full path that delete uses; only the file name
			' is shown.
			.Item("FilePath").Visible = False
			.Item("FileName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
		End With

		Dim aFilesList = GetFileList(FilesPath, "*", False)
		Dim iRow As DataGridViewRow = Nothing
		For iFileCount As Integer = 0 To UBound(aFilesList)
			' Entries listed in FilesToIgnore, compared in lower case, are left out of the grid.
			If Not FilesToIgnore.Contains(aFilesList(iFileCount).ToLower) Then
				iRow = grdFiles.Rows(grdFiles.Rows.Add)
				iRow.Cells("Icon").Value = GetFileIconBitmap(aFilesList(iFileCount))
				iRow.Cells("FilePath").Value = aFilesList(iFileCount)
				iRow.Cells("FileName").Value = GetFileNameOnly(aFilesList(iFileCount))
			End If
		Next
		' Reselects the named file after the rebuild; with the default empty name no particular
		' row is asked for.
		SelectGridRow(grdFiles, "FileName", sSelFileName)
		Working = False
		' Selection events were suppressed during the rebuild, so button states and text boxes are
		' refreshed explicitly here.
		SetFilesState(False)
		UpdateFilesSelection()
	End Sub


	Private Sub UpdateFilesSelection()
		' Does nothing while the form is Loading or the grid is being rebuilt.
		If Not (Loading Or Working) Then
			SelFileID = ""
			' Edit needs exactly one selected row; delete accepts one or more.
			Dim bIsSel As Boolean = (grdFiles.SelectedRows.Count = 1)
			butFileEdit.Enabled = bIsSel
			butFileDelete.Enabled = (grdFiles.SelectedRows.Count > 0)
			If bIsSel Then
				Dim iRow As DataGridViewRow = grdFiles.SelectedRows(0)
				' SelFileID holds the full file name with extension, the source name a later
				' rename uses.
				SelFileID = iRow.Cells("FileName").Value.ToString
				txtFileName.Text = GetFileTitleOnly(SelFileID)
				txtFileExt.Text = GetFileExtOnly(SelFileID)
			Else
				txtFileName.Text = ""
			End If
		End If
	End Sub

	Private Sub SetFilesState(bEditMode As Boolean)
		' Edit mode locks the grid and list buttons and shows Save and Cancel, so the selection
		' cannot change while a name is being edited.
		grdFiles.Enabled = Not bEditMode
		butFileAdd.Enabled = Not bEditMode
		butFileEdit.Enabled = Not bEditMode
		butFileDelete.Enabled = Not bEditMode
		butFileSave.Visible = bEditMode
		butFileCancel.Visible = bEditMode
		txtFileName.Enabled = bEditMode

		' Leaving edit mode recomputes Edit and Delete from the selection, overriding the blanket
		' enable above.
		If Not bEditMode Then
			butFileEdit.Enabled = (grdFiles.SelectedRows.Count = 1)
			butFileDelete.Enabled = (grdFiles.SelectedRows.Count > 0)
		End If

		If grdFiles.Rows.Count = 0 Then
			txtFileName.Text = ""
			txtFileExt.Text = ""
		End If
	End Sub

	Private Sub grdFiles_SelectionChanged(sender As Object, e As EventArgs) Handles grdFiles.SelectionChanged
		UpdateFilesSelection()
	End Sub

	Private Sub grdFiles_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdFiles.CellDoubleClick
		' Double-click, Enter and Delete reuse the buttons' handlers only when those buttons are
		' enabled and visible, so the keyboard obeys the same rules.
		If butFileEdit.Enabled And butFileEdit.Visible Then
			butFileEdit_Click(sender, e)
		End If
	End Sub

	Private Sub grdFiles_KeyDown(sender As Object, e As KeyEventArgs) Handles grdFiles.KeyDown
		If e.KeyCode = Keys.Delete Then
			If butFileDelete.Enabled And butFileDelete.Visible Then
				butFileDelete_Click(sender, e)
			End If
		ElseIf e.KeyCode = Keys.Enter Then
			If butFileEdit.Enabled And butFileEdit.Visible Then
				butFileEdit_Click(sender, e)
			End If
		End If
	End Sub

	Private Sub butFileAdd_Click(sender As Object, e As EventArgs) Handles butFileAdd.Click
		On Error GoTo Error_Handler
		' With multi-select on, the chosen paths come back joined by semicolons; an empty result
		' means the dialog was cancelled.
		Dim sSelFile As String = GetFilePath(OpenFileDialog, ReadReg("LastFileImportPath", , REGMainPath), , "All Files|*.*", True)
		If sSelFile = "" Then Exit Sub

		Dim aSelFiles() As String = sSelFile.Split(";"c)
		Dim sNewFile As String = ""
		Dim iAnswer As String
		Dim sFilesNotCopied As String = ""
		For iFileCount As Integer = 0 To UBound(aSelFiles)
			' FilesPath is joined directly to the file name, so it must already end with a path
			' separator.
			sNewFile = FilesPath & GetFileNameOnly(aSelFiles(iFileCount))
			If FileExists(sNewFile) Then
				' Offers three answers: Yes overwrites, No skips just this file and Cancel stops
				' the remaining files.
				iAnswer = Msg(GetFileNameOnly(aSelFiles(iFileCount)) & " " & Translate("already exists. Overwrite it?"), Translate("File Exists"), MsgIcon.Question, Translate("Yes|No") & "|" & Translate("Cancel"))
				If iAnswer = Translate("Yes") Then
					My.Computer.FileSystem.CopyFile(aSelFiles(iFileCount), sNewFile, True)
				ElseIf iAnswer = Translate("Cancel") Then
					Exit For
				End If
			Else
				My.Computer.FileSystem.CopyFile(aSelFiles(iFileCount), sNewFile, False)
			End If
			' A file counts as not added only when the target is still absent, so a skipped
			' overwrite of an existing file is not reported.
			If Not FileExists(sNewFile) Then sFilesNotCopied &= aSelFiles(iFileCount) & ControlChars.CrLf
		Next

		If sFilesNotCopied <> "" Then
			Msg(Translate("Could not add the following file/s") & ":" & ControlChars.CrLf & sFilesNotCopied, , MsgIcon.Exclamation)
		End If
		' When a single file was chosen it is selected after the rebuild; several files leave no
		' selection.
		UpdateFilesGrid(CStr(IIf(aSelFiles.Length = 1, GetFileNameOnly(sNewFile), "")))
Error_Handler:
		' Errors raised while adding are passed here with the handler's name for display.
		XsysConverter.cConverter.ShowError(Err, "butFileAdd")
	End Sub

	Private Sub butFileDelete_Click(sender As Object, e As EventArgs) Handles butFileDelete.Click
		If Msg(Translate("Are you sure you want to delete the selected file/s?"), Translate("Delete Confirmation"), MsgIcon.Exclamation, Translate("Yes|No")) = Translate("Yes") Then
			Dim sFilesNotDeleted As String = ""
			For Each iRow As DataGridViewRow In grdFiles.SelectedRows
				' Deletes by the hidden full-path column and collects each path whose delete
				' reports failure for one message.
				If Not DeleteFile(CStr(iRow.Cells("FilePath").Value)) Then sFilesNotDeleted = CStr(sFilesNotDeleted & iRow.Cells("FilePath").Value & ControlChars.CrLf)
			Next
			If sFilesNotDeleted <> "" Then
				Msg(Translate("Could not delete the following file/s") & ":" & ControlChars.CrLf & sFilesNotDeleted, , MsgIcon.Exclamation)
			End If
			' The grid is rebuilt without a selection because the selected rows may no longer
			' exist.
			UpdateFilesGrid()
		End If
	End Sub

	Private Sub butFileEdit_Click(sender As Object, e As EventArgs) Handles butFileEdit.Click
		SetFilesState(True)
		txtFileName.Select()
	End Sub

	Private Sub butFileSave_Click(sender As Object, e As EventArgs) Handles butFileSave.Click
		On Error GoTo Error_Handler
		' Builds the target name from the two boxes, e.g. "Invoice" and "pdf" give "Invoice.pdf",
		' while an empty extension gives just "Invoice".
		Dim sNewID As String = CStr(txtFileName.Text & IIf(txtFileExt.Text <> "", "." & txtFileExt.Text, ""))
		If Not ValidEntry(txtFileName, Translate("File Name")) Then Exit Sub

		' An unchanged name skips the rename and only leaves edit mode.
		If sNewID <> SelFileID Then
			If FileExists(FilesPath & sNewID) Then
				Msg(Translate("A file with that name already exists"), , MsgIcon.Exclamation)
				' Leaving here keeps edit mode on so the user can pick another name.
				Exit Sub
			Else
				' RenameFile takes the new name without a folder, so only sNewID is passed.
				My.Computer.FileSystem.RenameFile(FilesPath & SelFileID, sNewID)
				If FileExists(FilesPath & sNewID) Then
					' The grid is rebuilt and the renamed file reselected only when the new name
					' is found on disk.
					UpdateFilesGrid(sNewID)
				End If
			End If
		End If
		SetFilesState(False)
		Exit Sub

Error_Handler:
		' An error jumps past SetFilesState, so the form stays in edit mode.
		XsysConverter.cConverter.ShowError(Err, "butFileSave_Click")
	End Sub

	Private Sub butFileCancel_Click(sender As Object, e As EventArgs) Handles butFileCancel.Click
		SetFilesState(False)
		' Leaving edit mode and rereading the selection puts the original name back in the boxes,
		' discarding typed changes.
		UpdateFilesSelection()
	End Sub

	Private Sub butFileOpenFolder_Click(sender As Object, e As EventArgs) Handles butFileOpenFolder.Click
		' The folder path is wrapped in quotes so paths with spaces open correctly.
		Shell("explorer.exe """ & FilesPath & """", AppWinStyle.NormalFocus)
	End Sub

	Private Sub chkSun2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSun2.CheckedChanged
		' Each day checkbox, in both business-hours sets, enables or disables only its own pair of
		' From and To pickers.
		dtSunFrom2.Enabled = chkSun2.Checked
		dtSunTo2.Enabled = chkSun2.Checked
	End Sub

	Private Sub chkMon2_CheckedChanged(sender As Object, e As EventArgs) Handles chkMon2.CheckedChanged
		dtMonFrom2.Enabled = chkMon2.Checked
		dtMonTo2.Enabled = chkMon2.Checked
	End Sub

	Private Sub chkTue2_CheckedChanged(sender As Object, e As EventArgs) Handles chkTue2.CheckedChanged
		dtTueFrom2.Enabled = chkTue2.Checked
		dtTueTo2.Enabled = chkTue2.Checked
	End Sub

	Private Sub chkWed2_CheckedChanged(sender As Object, e As EventArgs) Handles chkWed2.CheckedChanged
		dtWedFrom2.Enabled = chkWed2.Checked
		dtWedTo2.Enabled = chkWed2.Checked
	End Sub

	Private Sub chkThu2_CheckedChanged(sender As Object, e As EventArgs) Handles chkThu2.CheckedChanged
		dtThuFrom2.Enabled = chkThu2.Checked
		dtThuTo2.Enabled = chkThu2.Checked
	End Sub

	Private Sub chkFri2_CheckedChanged(sender As Object, e As EventArgs) Handles chkFri2.CheckedChanged
		dtFriFrom2.Enabled = chkFri2.Checked
		dtFriTo2.Enabled = chkFri2.Checked
	End Sub

	Private Sub chkSat2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSat2.CheckedChanged
		dtSatFrom2.Enabled = chkSat2.Checked
		dtSatTo2.Enabled = chkSat2.Checked
	End Sub

	Private Sub chkSun_CheckedChanged(sender As Object, e As EventArgs) Handles chkSun.CheckedChanged
		' Same per-day pattern for the other business-hours set, whose controls lack the 2 suffix.
		dtSunFrom.Enabled = chkSun.Checked
		dtSunTo.Enabled = chkSun.Checked
	End Sub

	Private Sub chkMon_CheckedChanged(sender As Object, e As EventArgs) Handles chkMon.CheckedChanged
		dtMonFrom.Enabled = chkMon.Checked
		dtMonTo.Enabled = chkMon.Checked
	End Sub

	Private Sub chkTue_CheckedChanged(sender As Object, e As EventArgs) Handles chkTue.CheckedChanged
		dtTueFrom.Enabled = chkTue.Checked
		dtTueTo.Enabled = chkTue.Checked
	End Sub

	Private Sub chkWed_CheckedChanged(sender As Object, e As EventArgs) Handles chkWed.CheckedChanged
		dtWedFrom.Enabled = chkWed.Checked
		dtWedTo.Enabled = chkWed.Checked
	End Sub

	Private Sub chkThu_CheckedChanged(sender As Object, e As EventArgs) Handles chkThu.CheckedChanged
		dtThuFrom.Enabled = chkThu.Checked
		dtThuTo.Enabled = chkThu.Checked
	End Sub

	Private Sub chkFri_CheckedChanged(sender As Object, e As EventArgs) Handles chkFri.CheckedChanged
		dtFriFrom.Enabled = chkFri.Checked
		dtFriTo.Enabled = chkFri.Checked
	End Sub

	Private Sub chkSat_CheckedChanged(sender As Object, e As EventArgs) Handles chkSat.CheckedChanged
		dtSatFrom.Enabled = chkSat.Checked
		dtSatTo.Enabled = chkSat.Checked
	End Sub

	Private Sub lstQuotingSoftware_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstQuotingSoftware.SelectedIndexChanged
		On Error GoTo Error_Handler
		Dim sQS As String = lstQuotingSoftware.Text
		' The settings panel is shown only when some entry is selected.
		panSyncSettings.Visible = (lstQuotingSoftware.Text <> "")

		'reset these here
		lnkFlushEMS.Visible = False
		' Shared controls are reset to neutral defaults first so labels, flags and buttons from
		' the previously selected entry do not carry over.
		panSyncParameters.Visible = False
		txtDataPath.ReadOnly = True
		txtImagePath.ReadOnly = False
		butDataPath.Visible = True
		butClearDataPath.Visible = True
		butImagesPath.Visible = True
		butClearImagesPath.Visible = True
		' While Loading, saved paths are kept; a user change clears them so the template defaults
		' below apply.
		If Not Loading Then
			txtDataPath.Text = ""
			txtImagePath.Text = ""
		End If

		Select Case sQS
			Case "Audatex, CCC, Mitchell"
				lblDataPath.Text = "ems.exe"
				' This entry and one other write fixed text whether or not the form is Loading,
				' because their data path is not user-set.
				txtDataPath.Text = "Automatic"
				lnkFlushEMS.Visible = True
				butDataPath.Visible = False
				butClearDataPath.Visible = False
				txtImagePath.Text = "Internal"
			Case "Autoline"
				lblDataPath.Text = Translate("API Details")
				txtDataPath.ReadOnly = False
				butDataPath.Visible = False
				If Not Loading Then
					' Default templates are pipe-separated fields the user edits in place; they
					' are written only outside Loading, so saved values survive form load.
					txtDataPath.Text = "CompanyID|Token"
				End If

				txtImagePath.ReadOnly = True
				txtImagePath.Text = Translate("Internal")

				' The extra sync parameter panel is shown only when RootOrSupport is true, and its
				' label and default differ per entry.
				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("API URL")
				If Not Loading Then
					txtSyncParameter1.Text = "http://api.dealergroup.example/ipower/WipHeader/{CompanyID}/B/"
				End If

			Case "AutoQuote"
				lblDataPath.Text = Translate("Application")

				txtImagePath.ReadOnly = True

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Sync .C Lines") & " (Y/N)"
				If Not Loading Then
					txtSyncParameter1.Text = "N"
				End If

			Case "CarQuote"
				lblDataPath.Text = Translate("SQL Connection")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					' The connection template starts with the current SQL server address from
					' SQL.Address.
					txtDataPath.Text = "SQLNCLI|" & SQL.Address & "|1433|SQLEXPRESS|CQ4|cquser|YOUR_PASSWORD"
				End If

				txtImagePath.ReadOnly = True
				txtImagePath.Text = Translate("From database")
				butImagesPath.Visible = False
				butClearImagesPath.Visible = False

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Status ID's for open jobs")
				If Not Loading Then
					txtSyncParameter1.Text = "1,4,8"
				End If

			Case "JaldeVik"
				lblDataPath.Text = Translate("API Details")
				txtDataPath.ReadOnly = False
				butDataPath.Visible = False
				If Not Loading Then
					txtDataPath.Text = "CompanyID|UserID|Password"
				End If

				txtImagePath.ReadOnly = True
				txtImagePath.Text = Translate("Internal")
				butImagesPath.Visible = False
				butClearImagesPath.Visible = False

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Start sync back this many days")
				If Not Loading Then
					txtSyncParameter1.Text = "180"
				End If

			Case "FlexiQuote"
				lblDataPath.Text = Translate("SQL Connection")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "SQLNCLI|" & SQL.Address & "|1433|PANELSQL|PnlSql|sa|YOUR_PASSWORD"
				End If

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Status range for open jobs")
				If Not Loading Then
					txtSyncParameter1.Text = "50|80"
				End If

			Case "iBodyshop"
				lblDataPath.Text = Translate("Application")
				txtDataPath.Text = "Automatic"
				lnkFlushEMS.Visible = True
				butDataPath.Visible = False
				butClearDataPath.Visible = False

			Case "PanelNPaint"
				lblDataPath.Text = Translate("XML Path")

			Case "PPG"
				lblDataPath.Text = Translate("Application")
				txtImagePath.ReadOnly = True


			Case "PanelQuote"
				lblDataPath.Text = Translate("API Parameters")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "RepairerID|Key"
				End If

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("API URL")
				If Not Loading Then
					txtSyncParameter1.Text = "https://s1.panel-quote.co.nz/member/php/planning-export-jobs.php?action=preview"
				End If

			Case "QCQ"
				lblDataPath.Text = Translate("Application")

				txtImagePath.ReadOnly = True

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Status labels for open jobs")
				If Not Loading Then
					txtSyncParameter1.Text = "Job Card"
				End If

			Case "QuotePlus"
				lblDataPath.Text = Translate("ODBC Connection")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "MSDASQL|QPWIN|QPWIN|Master|YOUR_PASSWORD"
				End If

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Status codes for open jobs")
				If Not Loading Then
					txtSyncParameter1.Text = "QA,QI,QD"
				End If
			Case "Quotimation"
				lblDataPath.Text = Translate("ODBC Connection")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "PostgreSQL ANSI|MSDASQL|localhost|5432|bririfen|postgres|YOUR_PASSWORD"
				End If
			Case "UNIQ"
				lblDataPath.Text = Translate("Service Url")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "clientid|password|https://www.uniqms.com.au/WcfServices/BririFenService/BririFenService.svc?wsdl"
				End If

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Status range for open jobs")
				If Not Loading Then
					txtSyncParameter1.Text = "50|80"
				End If

			Case "ALLALIO"
				lblDataPath.Text = Translate("Service Url")
				txtDataPath.ReadOnly = False
				If Not Loading Then
					txtDataPath.Text = "http://localhost/ALLALIO-Service/QuoteAPIService.svc?wsdl"
				End If

				panSyncParameters.Visible = RootOrSupport
				lblSyncParameter1.Text = Translate("Start sync back this many days")
				If Not Loading Then
					txtSyncParameter1.Text = "180"
				End If

			Case Else
				' Any text not matched above hides the settings panel again.
				panSyncSettings.Visible = False
		End Select
Error_Handler:
		' Errors raised while switching entries are passed here with the handler's name for
		' display.
		XsysConverter.cConverter.ShowError(Err, "lstQuotingSoftware_SelectedIndexChanged")
	End Sub

End Class
