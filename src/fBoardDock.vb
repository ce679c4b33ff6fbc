' Hosts a docking panel where task elements are dragged from elsewhere and collected on a job
' board grouped by job. A drop passes the dragged TaskElement to DropTask, which creates the job's
' row on first use and adds a freshly built copy of the task from board data. RefreshJobRow takes
' tasks back off the board and deletes a job row once it has no tasks left. Mouse events on rows
' and tasks are passed to PB so the matching items are highlighted.
Imports PPControls

Public Class fBoardDock

    ''' <summary>
    ''' Holds the drop panel's original back color, read at load, so the drag handlers can restore
    ''' it after showing light blue.
    ''' </summary>
    Private PanelColor As Color

    Private Sub fBoardDock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
        GC.Collect()
    End Sub

    Private Sub fBoardDock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing rows on close leaves no job rows on the board for the next time it is shown.
        JobBoard.ClearRows()
    End Sub

    Private Sub fBoardDock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The shared Loading flag is True only while DoTranslation runs over this form.
        Loading = True
        DoTranslation(Me)
        Loading = False

        '-- Save panel hover color
        PanelColor = panDrop.BackColor

        '-- Add columns to the job board
        With JobBoard
            .Dock = DockStyle.Fill
            .DefaultRowHeight = 35
            ' The JobNum and Vehicle keys match the Jobs fields that DropTask reads when it builds
            ' a new row.
            .AddTitle("JobNum", "Job #", 60, True, "")
            .AddTitle("Vehicle", "Vehicle", 210, True, "")
            .AddTitle("TaskBreakdown", "Related Tasks", 100, True, "")
        End With

    End Sub

    Private Sub panDrop_DragDrop(sender As Object, e As DragEventArgs) Handles panDrop.DragDrop
        panDrop.BackColor = PanelColor
        ' The color is restored before DropTask runs, because DropTask can return early with a
        ' message.
        DropTask(e.Data.GetData("PPControls.TaskElement"))
        e.Data.SetData("System.Null", Nothing)
    End Sub

    Private Sub panDrop_DragEnter(sender As Object, e As DragEventArgs) Handles panDrop.DragEnter
        If e.Data.GetDataPresent("PPControls.TaskElement") = True Then
            If CType(e.Data.GetData("PPControls.TaskElement"), TaskElement) Is Me Then
                e.Effect = DragDropEffects.None
            Else
                e.Effect = DragDropEffects.Move
                panDrop.BackColor = Color.LightBlue
            End If
        End If
    End Sub

    Private Sub panDrop_DragLeave(sender As Object, e As EventArgs) Handles panDrop.DragLeave
        panDrop.BackColor = PanelColor
    End Sub

    ''' <summary>
    ''' Refuses a task that is recording time, makes sure its job has a row, then adds a task built
    ''' from its board record. If the panel already holds a task with the same ID, nothing is added,
    ''' so dropping the same task twice has no effect.
    ''' </summary>
    Public Sub DropTask(ByRef oTaskElement As TaskElement)

        On Error GoTo L0

        With oTaskElement

            '### DON'T LET PEOPLE DROP STUFF THAT'S RECORDING TIME!
            If .TimeRecording = True Then
                Msg(Translate("You cannot drop a task that's recording time! Stop the time recording then try again."), Translate("Invalid Drop"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
                Exit Sub
            End If

            '-- Add Job row?
            Dim lJobID As Long = .JobID
            ' Returns Nothing when this job has no row on the board yet.
            Dim oJobRow As JobRow = JobBoard.RowByID(lJobID)
            Dim oDataRow As DataRow

            '-- Refresh board
            JobBoard.Refresh()

            '-- Row doesn't exist, lets add it
            If oJobRow Is Nothing Then

                ' Takes the first row without a count check, so it relies on the job ID existing
                ' in Jobs.
                oDataRow = DBM.OpenTable("JobNum,Vehicle", "Jobs", "ID=" & lJobID, "").Rows(0)
                oJobRow = PBFunc.CreateDockRow(lJobID, oDataRow.Item("JobNum"), oDataRow.Item("Vehicle"))
                JobBoard.AddRow(oJobRow)
                JobBoard.ResizeAll()

            End If

            '-- Add Task to Job Row
            Dim oTaskPanel As JobRowColumn
            Dim oBoardDataTable As DataTable
            Dim oBoardDataRow As DataRow
            Dim oTaskElement2 As TaskElement
            Dim decExpected As Decimal
            Dim decPercentageCompleted As Decimal

            oTaskPanel = oJobRow.TaskPanel
            If oTaskPanel.TaskByID(.ID) Is Nothing Then

                oBoardDataTable = PBFunc.GetBoardData("B.ID=" & .ID, "", "")
                ' The task is added only when exactly one board record matches, so zero or several
                ' matches add nothing.
                If oBoardDataTable.Rows.Count = 1 Then

                    oBoardDataRow = oBoardDataTable.Rows(0)

                    '-- Calculate percentage to record
                    If XsysConverter.cConverter.ToBool(oBoardDataRow.Item("IsAdjusted")) = True Then
                        ' When IsAdjusted is true, the expected hours come from ExpectedHours;
                        ' otherwise they come from ChargedHours.
                        decExpected = XsysConverter.cConverter.ToDec(oBoardDataRow.Item("ExpectedHours"), -1)
                    Else
                        decExpected = XsysConverter.cConverter.ToDec(oBoardDataRow.Item("ChargedHours"), -1)
                    End If
                    '-- Check percentage progress
                    decPercentageCompleted = (decExpected * .PercentageCompleted)
                    '-- Divide by total amount
                    If decPercentageCompleted > 0 Then decPercentageCompleted = XsysConverter.cConverter.ToDec(decPercentageCompleted / 100, 2)

                    '-- Add task to docking area
                    oTaskElement2 = PBFunc.CreateTaskElement(.ID, oBoardDataRow, "", "")
                    oTaskElement2.DayDate = XsysConverter.cConverter.ToDate(oBoardDataRow.Item("DateEntry"), "yyyy-MM-dd")
                    oTaskElement2.Text1 = ""
                    oTaskElement2.Text2 = XsysConverter.cConverter.ToDbl(oBoardDataRow.Item("ExpectedHours"), (-1))
                    ' The "Dock" tag marks the element as the docked copy rather than the task
                    ' dragged in.
                    oTaskElement2.Tag = "Dock"
                    oTaskPanel.AddTask(oTaskElement2, Nothing)

                End If

            End If

        End With

L0:
        XsysConverter.cConverter.ShowError(Err, "DropTask")

    End Sub

    ''' <summary>
    ''' Finds the task panel either from the column passed in or from lJobID. An ID of 0 removes the
    ''' whole row; otherwise one task is removed. For example, removing the only task leaves
    ''' TaskCount at 0, and the row is removed too.
    ''' </summary>
    Public Sub RefreshJobRow(ByVal lRemoveBoardID As Long, Optional ByRef oJobRowColumn As JobRowColumn = Nothing, Optional ByVal lJobID As Long = 0)

        If oJobRowColumn Is Nothing Then

            Dim oJobRow As JobRow
            oJobRow = JobBoard.RowByID(lJobID)
            ' An unknown job ID does nothing.
            If oJobRow Is Nothing Then Exit Sub

            oJobRowColumn = oJobRow.TaskPanel

        End If

        With oJobRowColumn

            If lRemoveBoardID = 0 Then
                '-- Remove entire row
                JobBoard.RemoveRowByID(.ParentID)
                Exit Sub
            End If

            '-- Remove task
            .RemoveTaskByID(lRemoveBoardID)

            '-- Do we need to remove the job row?
            If .TaskCount = 0 Then JobBoard.RemoveRowByID(.ParentID)

        End With

    End Sub

    Private Sub JobBoard_Load(sender As Object, e As EventArgs) Handles JobBoard.Load

    End Sub

    Private Sub JobBoard_Row_MouseDown(SourceJobRow As JobRow, e As EventArgs) Handles JobBoard.Row_MouseDown
        ' Clicking a row highlights every task of that job through PB.
        PB.HighlightJobTasks(CLng(SourceJobRow.ID), True, False, False)
    End Sub

    Private Sub JobBoard_Task_MouseUp(SourceTaskElement As TaskElement, e As EventArgs) Handles JobBoard.Task_MouseUp
        PB.HighlightTask(SourceTaskElement.ID, SourceTaskElement, True)
    End Sub

End Class
