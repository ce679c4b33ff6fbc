' Shows the files in one job's folder and in a shared folder of frequent files, and lets the user
' open, add, rename, delete and annotate the job's files. LoadForm fixes the job ID and folder,
' then RefreshView fills both grids through UpdateFilesGrid, which lists the folder, merges the
' ModifiedBy and Comments columns from a hidden info.xml in the job folder and rebinds the grid.
' The add dialog, a double-click or drag from the frequent-files grid, and a drop from Explorer
' each fill FilesToImport and then call CopyFilesToJob. SaveGridXML writes edited notes back to
' info.xml at each end of edit and on closing, and a timer keeps the last-edited times current.
Imports System.IO
Imports XsysConverter.cConverter

Public Class fJobFiles

    Property JobID As Long

    Property ParentJobForm As fJob

    ''' <summary>
    ''' Working is True while UpdateFilesGrid rebinds a grid, so the selection changes that
    ''' rebinding raises do not overwrite SelFile in UpdateFilesSelection.
    ''' </summary>
    Private Working As Boolean, UserAccess As String
    ''' <summary>
    ''' The job's database row as column name to value; only IsLocked is read from it here.
    ''' </summary>
    Dim ItemData As New Dictionary(Of String, String)
    Dim ImportedJob As Boolean
    ''' <summary>
    ''' Always ends in a backslash, so file names and info.xml are appended straight onto it.
    ''' </summary>
    Dim JobFilesPath As String
    ''' <summary>
    ''' Path of the first selected job file, used to select the same row again after the grid is
    ''' rebuilt.
    ''' </summary>
    Dim SelFile As String
    ''' <summary>
    ''' The table bound to grdFiles; the timer updates its Modified column in place.
    ''' </summary>
    Dim JobFilesData As DataTable
    ''' <summary>
    ''' Source paths for CopyFilesToJob; each entry point replaces the list before calling it.
    ''' </summary>
    Dim FilesToImport As ArrayList
    Dim CanEditFiles As Boolean
    Dim HaveImportedFiles As Boolean
    ''' <summary>
    ''' Set just before each BeginEdit this form asks for; grdFiles_CellBeginEdit cancels any edit
    ''' without it and clears it, so one flag allows one edit.
    ''' </summary>
    Dim EditAsked As Boolean

    ''' <summary>
    ''' Returns False without changing any state when lJobID is zero, otherwise True after the grid
    ''' has been filled.
    ''' </summary>
    Public Function LoadForm(ByRef fParent As fJob, ByVal lJobID As Long) As Boolean
        'Called from the parent form when one of the tabs associated with this form is selected

        If lJobID = 0 Then Exit Function

        ParentJobForm = fParent
        JobID = lJobID

        UserAccess = UA.Jobs

        ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Jobs", "ID=" & lJobID))
        ImportedJob = ToBool(ItemData.Item("IsLocked"))

        ' With FilesPath ending in a separator, JobID 42 gives FilesPath & "Jobs\42\".
        JobFilesPath = FilesPath & "Jobs\" & JobID & "\"
        ' The folder must exist before it is listed or info.xml is written into it.
        If Not FolderExists(JobFilesPath) Then MkDir(JobFilesPath)

        If ItemData IsNot Nothing Then
            ' Only access level "F" may add or delete files.
            CanEditFiles = UA.Jobs = "F"
        End If

        'Set the visibility of the add & delete buttons
        butFileAdd.Visible = CanEditFiles
        butFileDelete.Visible = CanEditFiles

        RefreshView()
        Return True
    End Function

    Private Sub fJobFiles_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Loading stays True during translation, so UpdateFilesSelection ignores any events it
        ' raises.
        Loading = True
        DoTranslation(Me)
        Loading = False

        panJobFilesButtons.Visible = UA.Jobs = "F"
        ' Only user type "O" can open the frequent-files settings.
        butManageTemplates.Visible = UserType = "O"

        With ToolTip
            .SetToolTip(butManageTemplates, Translate("Manage Frequent Files"))
            .SetToolTip(butFileAdd, Translate("Add"))
            .SetToolTip(butFileEdit, Translate("Edit"))
            .SetToolTip(butFileRename, Translate("Rename"))
            .SetToolTip(butFileDelete, Translate("Delete"))
            .SetToolTip(butFileRefresh, Translate("Refresh"))
            .SetToolTip(butFileOpenFolder, Translate("Open Job Files Folder"))
        End With

        grdFiles.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)
        grdTemplates.ColumnHeadersDefaultCellStyle.Font = New Font("Open Sans", 9, FontStyle.Bold)

    End Sub

    Private Sub fJobFiles_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs each time the form regains focus, so changes made to the folders outside the
        ' program show up.
        RefreshView()
    End Sub

    Private Sub fJobFiles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves typed notes before the grid and its table go away.
        SaveGridXML()
    End Sub

    Private Sub fJobFiles_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Sub RefreshView()
        'Refresh the tab
        If Not grdFiles.IsCurrentCellInEditMode Then
            ' Rebinding during an edit would throw away the typed text, so only the job grid
            ' waits; the frequent-files grid is always rebuilt.
            UpdateFilesGrid(grdFiles, JobFilesPath)
        End If
        UpdateFilesGrid(grdTemplates, FilesPath)
    End Sub

    ''' <summary>
    ''' Builds a new table from the folder listing on each call and rebinds it. sSelFilePath names
    ''' the row to select afterwards. Under On Error Resume Next, a failing step is skipped
    ''' silently.
    ''' </summary>
    Private Sub UpdateFilesGrid(ByRef oGrid As DataGridView, ByVal sFilePath As String, Optional sSelFilePath As String = "")
        On Error Resume Next

        Working = True

        ' With no explicit target, the job grid reselects the file that was selected before the
        ' rebuild.
        If sSelFilePath = "" And oGrid Is grdFiles Then sSelFilePath = SelFile

        Dim oTable As New DataTable, vFiles() As String = GetFileList(sFilePath, "*", False)
        Dim oRow As DataRow, dCreatedOn As Date, dModifiedOn As Date

        With oTable
            .Columns.Add("Icon", GetType(Bitmap))
            .Columns.Add("FilePath", GetType(String))
            .Columns.Add("FileName", GetType(String))
            If oGrid Is grdFiles Then
                .Columns.Add("Modified", GetType(String))
                .Columns.Add("ModifiedBy", GetType(String))
                .Columns.Add("Comments", GetType(String))
            End If
            For i As Integer = 0 To UBound(vFiles)
                ' Names in FilesToIgnore are matched in lower case against the file name with its
                ' extension.
                If Not FilesToIgnore.Contains(GetFileNameOnly(vFiles(i)).ToLower) Then
                    oRow = .NewRow
                    oRow.Item("Icon") = GetFileIconBitmap(vFiles(i))
                    oRow.Item("FilePath") = vFiles(i)
                    oRow.Item("FileName") = GetFileTitleOnly(vFiles(i))
                    If oGrid Is grdFiles Then
                        dCreatedOn = File.GetCreationTime(vFiles(i))
                        dModifiedOn = File.GetLastWriteTime(vFiles(i))
                        ' Left blank when the creation time is later than the last write, as for a
                        ' file just copied in, which keeps its old write time; it fills in once
                        ' the file is saved again.
                        oRow.Item("Modified") = IIf(dCreatedOn > dModifiedOn, "", ToDateStr(dModifiedOn, DTShort & " h:mm tt"))
                    End If
                    .Rows.Add(oRow)
                End If
            Next
        End With

        If oGrid Is grdFiles Then
            'Update ModifiedBy & Comments columns from info.xml
            If FileExists(JobFilesPath & "info.xml") Then

                Dim oDs As New DataSet, oTmpTable As DataTable, oSelRow As DataRow

                oDs.ReadXml(JobFilesPath & "info.xml")
                If oDs.Tables.Contains("JobFiles") Then
                    oTmpTable = oDs.Tables("JobFiles")
                    For Each oRow In oTmpTable.Rows
                        ' Rows are matched on full path, with single quotes doubled for the
                        ' filter, so O'Neil.doc becomes O''Neil.doc. Entries for files no longer
                        ' on disk find no row and are dropped at the next save.
                        oSelRow = DBM.SelectFirstRow(oTable, "FilePath='" & Replace(oRow.Item("FilePath"), "'", "''") & "'")
                        If oSelRow IsNot Nothing Then
                            If oTmpTable.Columns.Contains("ModifiedBy") Then oSelRow.Item("ModifiedBy") = oRow.Item("ModifiedBy")
                            If oTmpTable.Columns.Contains("Comments") Then oSelRow.Item("Comments") = oRow.Item("Comments")
                        End If
                    Next
                End If

            End If
        End If

        ' FilePath is the key used to find and select sSelFilePath after binding.
        LoadDataGrid(oGrid, oTable, , , , "FilePath", sSelFilePath)

        With oGrid.Columns
            FormatColumn(.Item("Icon"), 40, "NONE")
            FormatColumn(.Item("FileName"), -2, "NONE", DataGridViewContentAlignment.NotSet, , Translate("File Name"))
            If oGrid Is grdFiles Then
                FormatColumn(.Item("Modified"), 160, "NONE", DataGridViewContentAlignment.NotSet, , Translate("Last Edited"))
                FormatColumn(.Item("ModifiedBy"), 100, "NONE", DataGridViewContentAlignment.NotSet, , Translate("Edited By"))
                FormatColumn(.Item("Comments"), -2, "NONE", DataGridViewContentAlignment.NotSet, , Translate("Comments"))
                ' Kept for tmrRefreshInfo_Tick, which walks this same table.
                JobFilesData = oTable
            End If
            .Item("FilePath").Visible = False
        End With

        ' Cleared before UpdateFilesSelection, which exits while Working is True.
        Working = False

        UpdateFilesSelection()

        tmrRefreshInfo.Enabled = True

    End Sub

    Private Sub SetFilesState()

        ' Same button rules as UpdateFilesSelection, but without its Loading and Working guard and
        ' without updating SelFile.
        butFileEdit.Enabled = grdFiles.SelectedRows.Count = 1
        butFileRename.Enabled = grdFiles.SelectedRows.Count = 1
        butFileDelete.Enabled = grdFiles.SelectedRows.Count > 0

    End Sub

    Private Sub UpdateFilesSelection()
        On Error Resume Next

        ' Skipping here keeps SelFile at the previous selection while a rebuild is running.
        If Loading Or Working Then Exit Sub

        Dim iSelCount As Integer = grdFiles.SelectedRows.Count

        butFileEdit.Enabled = iSelCount = 1
        butFileRename.Enabled = iSelCount = 1
        butFileDelete.Enabled = iSelCount > 0

        SelFile = ""

        ' With several rows selected, only the first is remembered.
        If iSelCount > 0 Then SelFile = grdFiles.SelectedRows(0).Cells("FilePath").Value

    End Sub

    ''' <summary>
    ''' Writes the whole bound table, Icon and Modified columns included, as a table named JobFiles,
    ''' the name UpdateFilesGrid looks for when it reads the file back.
    ''' </summary>
    Private Sub SaveGridXML()

        Dim sInfoPath As String = JobFilesPath & "info.xml", oDt As DataTable
        oDt = grdFiles.DataSource
        oDt.TableName = "JobFiles"
        ' The file is cleared of its hidden attribute first, since recreating a hidden file fails,
        ' and is hidden again after writing.
        If FileExists(sInfoPath) Then File.SetAttributes(sInfoPath, FileAttributes.Normal)
        oDt.WriteXml(sInfoPath)
        File.SetAttributes(sInfoPath, FileAttributes.Hidden)

    End Sub

    ''' <summary>
    ''' Each file keeps only its name in the job folder. On a clash, Yes overwrites, No skips that
    ''' file, and Cancel stops the rest. Any error jumps to errHandler and skips the refresh.
    ''' </summary>
    Private Sub CopyFilesToJob()
        'Copy to Job Folder

        On Error GoTo errHandler

        If FilesToImport.Count = 0 Then Exit Sub

        Dim sFilePath As String = "", sMsg As String, sErrFiles As String = ""

        For i As Integer = 0 To FilesToImport.Count - 1

            sFilePath = JobFilesPath & GetFileNameOnly(FilesToImport(i))

            If FileExists(sFilePath) Then
                sMsg = Msg(GetFileNameOnly(FilesToImport(i)) & " " & Translate("already exists. Overwrite it?"), Translate("File Exists"), MsgIcon.Question, Translate("Yes|No") & "|" & Translate("Cancel"))
                If sMsg = Translate("Yes") Then
                    My.Computer.FileSystem.CopyFile(FilesToImport(i), sFilePath, True)
                ElseIf sMsg = Translate("Cancel") Then
                    Exit For
                Else
                    Continue For
                End If
            Else
                My.Computer.FileSystem.CopyFile(FilesToImport(i), sFilePath, False)
            End If

            ' A file still missing after its copy is reported; skipped files never reach this
            ' check.
            If Not FileExists(sFilePath) Then sErrFiles &= FilesToImport(i) & vbCrLf

        Next

        If sErrFiles <> "" Then
            Msg(Translate("Could not add the following file/s") & ":" & vbCrLf & sErrFiles, "", MsgIcon.Exclamation)
        End If

        ' sFilePath then holds the target of the single import, so that row is selected; with
        ' several files, the previous selection is kept.
        UpdateFilesGrid(grdFiles, JobFilesPath, IIf(FilesToImport.Count = 1, sFilePath, ""))

        Exit Sub

errHandler:
        ShowError(Err, "butFileAdd")

    End Sub

    Private Sub butManageTemplates_Click(sender As Object, e As EventArgs) Handles butManageTemplates.Click

        ' Opens the settings dialog on its files tab, modally, then reloads the frequent-files
        ' grid in case it changed.
        fSettings.SelectTab(fSettings.tabFiles)
        fSettings.ShowDialog(Me)
        UpdateFilesGrid(grdTemplates, FilesPath)

    End Sub

    Private Sub butAddFiles_Click(sender As Object, e As EventArgs) Handles butFileAdd.Click
        On Error GoTo errHandler

        ' The dialog starts in the last import folder, or in FilesPath the first time.
        Dim sPath As String = ReadReg("LastFileImportPath", FilesPath), Fname As String

        Fname = GetFilePath(OpenFileDialog, sPath, "", "All Files|*.*")
        If Fname = "" Then Exit Sub

        ' The dialog result is split on semicolons, one entry per chosen file.
        FilesToImport = New ArrayList(Fname.Split(";"))

        If FilesToImport.Count > 0 Then
            WriteReg("LastFileImportPath", GetPathOnly(FilesToImport(0)))
            CopyFilesToJob()
        End If

        Exit Sub

errHandler:
        ShowError(Err, "butAddFiles")

    End Sub

    Private Sub butFileEdit_Click(sender As Object, e As EventArgs) Handles butFileEdit.Click

        ' Explorer opens the quoted path with its default program; the button is enabled only with
        ' exactly one row selected.
        Shell("explorer.exe """ & grdFiles.SelectedRows(0).Cells("FilePath").Value & """", AppWinStyle.NormalFocus)

    End Sub

    Private Sub butFileRename_Click(sender As Object, e As EventArgs) Handles butFileRename.Click

        ' Moves the current cell to the name column so the edit starts there, not in the cell that
        ' was clicked.
        grdFiles.CurrentCell = grdFiles.SelectedRows(0).Cells("FileName")
        EditAsked = True
        grdFiles.BeginEdit(True)

    End Sub

    Private Sub butFileDelete_Click(sender As Object, e As EventArgs) Handles butFileDelete.Click

        If Msg(Translate("Are you sure you want to delete the selected file/s?"), Translate("Delete Confirmation"), MsgIcon.Exclamation, Translate("Yes|No")) <> Translate("Yes") Then Exit Sub

        Dim sMsg As String = ""

        For Each oRow As DataGridViewRow In grdFiles.SelectedRows
            ' Failures are gathered and shown together, so one failed file does not stop the
            ' others being deleted.
            If Not DeleteFile(oRow.Cells("FilePath").Value) Then
                sMsg &= oRow.Cells("FilePath").Value & vbCrLf
            End If
        Next

        If sMsg <> "" Then
            Msg(Translate("Could not delete the following file/s") & ":" & vbCrLf & sMsg, "", MsgIcon.Exclamation)
        End If

        UpdateFilesGrid(grdFiles, JobFilesPath)

    End Sub

    Private Sub butFileRefresh_Click(sender As Object, e As EventArgs) Handles butFileRefresh.Click

        UpdateFilesGrid(grdFiles, JobFilesPath)

    End Sub

    Private Sub butFileOpenFolder_Click(sender As Object, e As EventArgs) Handles butFileOpenFolder.Click

        Shell("explorer.exe """ & JobFilesPath & """", AppWinStyle.NormalFocus)

    End Sub

    Private Sub grdTemplates_MouseMove(sender As Object, e As MouseEventArgs) Handles grdTemplates.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If grdTemplates.SelectedRows.Count > 0 Then
                ' The drag carries the grid itself; grdFiles_DragDrop reads its selected rows.
                grdTemplates.DoDragDrop(grdTemplates, DragDropEffects.Copy)
            End If
        End If

    End Sub

    Private Sub grdTemplates_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTemplates.CellDoubleClick

        'Copy the selected file into the job
        If e.RowIndex < 0 Then Exit Sub

        ' A double-click imports just the row that was clicked, whatever else is selected.
        FilesToImport = New ArrayList
        FilesToImport.Add(grdTemplates.Rows(e.RowIndex).Cells("FilePath").Value)
        CopyFilesToJob()

    End Sub

    Private Sub grdFiles_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdFiles.CellBeginEdit

        grdFiles.CurrentCell.Tag = grdFiles.CurrentCell.FormattedValue
        ' Mono's grid begins an edit when the current cell is clicked, EditProgrammatically or not
        ' (so a double-click found the cell in edit mode): only the edits asked for here go ahead.
        e.Cancel = Not EditAsked
        ' Cleared at once, so the next edit the form did not ask for is cancelled.
        EditAsked = False

    End Sub

    Private Sub grdFiles_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdFiles.CellDoubleClick

        ' Header clicks have RowIndex -1, and a double-click inside a cell being edited must not
        ' start another edit.
        If e.RowIndex < 0 Or grdFiles.IsCurrentCellInEditMode Then Exit Sub

        ' Double-clicking the name opens the file; renaming is only started by the rename button.
        If e.ColumnIndex = grdFiles.Columns("FileName").Index Then

            Shell("explorer.exe """ & grdFiles.Rows(e.RowIndex).Cells("FilePath").Value & """", AppWinStyle.NormalFocus)

        ElseIf e.ColumnIndex = grdFiles.Columns("ModifiedBy").Index Then

            EditAsked = True
            grdFiles.BeginEdit(True)

        ElseIf e.ColumnIndex = grdFiles.Columns("Comments").Index Then

            EditAsked = True
            grdFiles.BeginEdit(True)

        End If

    End Sub

    Private Sub grdFiles_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdFiles.CellValidating
        On Error Resume Next
        If grdFiles.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then
            ' An unchanged value has nothing to rename or save, so the edit is dropped.
            If e.FormattedValue = grdFiles.CurrentCell.FormattedValue Then
                grdFiles.CancelEdit()
            Else
                ' Mono's CommitEdit below raises CellValidating again once the file has its new name:
                ' that pass finds no file at the old path and leaves it.
                If e.ColumnIndex = grdFiles.Columns("FileName").Index AndAlso FileExists(grdFiles.Rows(e.RowIndex).Cells("FilePath").Value) Then

                    Dim sPath As String = grdFiles.Rows(e.RowIndex).Cells("FilePath").Value
                    Dim sExt As String = GetFileExtOnly(sPath)
                    ' For a path ending in Plan.docx and typed text "Plan v2", this gives "Plan
                    ' v2.docx": the extension is kept and cannot be changed here, and a file with
                    ' no extension gets just the typed name.
                    Dim sNewFileName As String = e.FormattedValue & IIf(sExt <> "", "." & sExt, "")

                    If FileExists(JobFilesPath & sNewFileName) Then
                        Msg(Translate("A file with that name already exists"), "", MsgIcon.Exclamation)
                        ' Cancelling keeps the cell in edit mode so the user can type another
                        ' name.
                        e.Cancel = True
                    Else
                        ' Clears any earlier error, so the check below reflects only RenameFile.
                        Err.Clear()
                        My.Computer.FileSystem.RenameFile(sPath, sNewFileName)
                        If Err.Number <> 0 Then
                            Msg(Translate("Could not rename the file") & ":" & vbCrLf & Err.Description, "", MsgIcon.Exclamation)
                            Err.Clear()
                            e.Cancel = True
                        Else
                            grdFiles.CommitEdit(DataGridViewDataErrorContexts.CurrentCellChange)
                            ' Set after CommitEdit, whose second pass must still find no file at the old path, and
                            ' beside the old path as the folder listing wrote it, so info.xml matches after reload.
                            grdFiles.Rows(e.RowIndex).Cells("FilePath").Value = sPath.Substring(0, Len(sPath) - Len(GetFileNameOnly(sPath))) & sNewFileName
                        End If
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub grdFiles_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdFiles.CellEndEdit

        On Error GoTo errHandler

        ' Pushes the edited cell value into the bound DataTable before it is saved.
        grdFiles.BindingContext(grdFiles.DataSource).EndCurrentEdit()

        If e.ColumnIndex = grdFiles.Columns("FileName").Index Then
            ' A rename saves first, then rebuilds the grid from disk to refresh the icon and
            ' dates, and the second save writes the rebuilt table.
            SaveGridXML()
            UpdateFilesGrid(grdFiles, JobFilesPath)
        End If
        SaveGridXML()

        Exit Sub

errHandler:
        ShowError(Err, "grdFiles_CellEndEdit")

    End Sub

    Private Sub grdFiles_DragDrop(sender As Object, e As DragEventArgs) Handles grdFiles.DragDrop

        FilesToImport = New ArrayList

        ' A grid drag brings every selected row of any grid that has a FilePath column; an
        ' Explorer drop brings full paths.
        If e.Data.GetDataPresent(GetType(DataGridView)) Then
            Dim senderGrid As DataGridView = CType(e.Data.GetData(GetType(DataGridView)), DataGridView)
            If senderGrid.Columns.Contains("FilePath") Then
                For Each oRow As DataGridViewRow In senderGrid.SelectedRows
                    FilesToImport.Add(oRow.Cells("FilePath").Value)
                Next
                CopyFilesToJob()
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim aFileNames As String() = e.Data.GetData(DataFormats.FileDrop)
            For Each sFile As String In aFileNames
                FilesToImport.Add(sFile)
            Next
            CopyFilesToJob()
        End If

        ' Replaces the drop data on the event's data object once the drop has been handled.
        e.Data.SetData("System.Null", Nothing)

        ' Undoes the highlight set in grdFiles_DragEnter.
        grdFiles.BackgroundColor = SystemColors.Window

    End Sub

    Private Sub grdFiles_DragEnter(sender As Object, e As DragEventArgs) Handles grdFiles.DragEnter

        With e
            ' Only these two kinds of data are accepted and highlighted; anything else keeps the
            ' default no-drop effect.
            If .Data.GetDataPresent(GetType(DataGridView)) Or .Data.GetDataPresent(DataFormats.FileDrop) Then
                .Effect = DragDropEffects.Copy
                grdFiles.BackgroundColor = grdFiles.RowsDefaultCellStyle.SelectionBackColor
            End If
        End With

    End Sub

    Private Sub grdFiles_DragLeave(sender As Object, e As EventArgs) Handles grdFiles.DragLeave

        grdFiles.BackgroundColor = SystemColors.Window

    End Sub

    Private Sub grdFiles_KeyDown(sender As Object, e As KeyEventArgs) Handles grdFiles.KeyDown

        If e.KeyCode = Keys.Delete Then
            ' Delete acts only when the delete button can be used, so users without edit rights
            ' and empty selections do nothing.
            If butFileDelete.Enabled And butFileDelete.Visible Then
                butFileDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled.
            e.Handled = True
        End If

    End Sub

    Private Sub grdFiles_SelectionChanged(sender As Object, e As EventArgs) Handles grdFiles.SelectionChanged

        UpdateFilesSelection()

    End Sub

    Private Sub tmrRefreshInfo_Tick(sender As Object, e As EventArgs) Handles tmrRefreshInfo.Tick
        'Refreshes the last edited dates eg. if a file has been modified

        If JobFilesData.Rows.Count = 0 Or grdFiles.IsCurrentCellInEditMode Then Exit Sub

        Dim dCreatedOn As Date, dModifiedOn As Date

        For Each oRow As DataRow In JobFilesData.Rows
            If FileExists(oRow.Item("FilePath")) Then
                dCreatedOn = File.GetCreationTime(oRow.Item("FilePath"))
                dModifiedOn = File.GetLastWriteTime(oRow.Item("FilePath"))
                oRow.Item("Modified") = IIf(dCreatedOn > dModifiedOn, "", ToDateStr(dModifiedOn, DTShort & " h:mm tt"))
            End If
        Next

    End Sub
End Class
