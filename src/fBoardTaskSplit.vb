' A modal dialog that splits a task's expected hours in two by dragging a splitter across a panel.
' Edit loads a Board record by ID and, on OK, calls PBFunc.SplitTask with the first part's hours,
' returning its result. LoadForm takes the hours directly and returns the chosen ratio, or 0 if
' the dialog is cancelled. The mouse handlers move the splitter themselves, and RefreshInfo
' recomputes the ratio, both hour values and the labels after each move.
Imports XsysConverter

Public Class fBoardTaskSplit
    Private ItemData As New Dictionary(Of String, String)

    ''' <summary>
    ''' ItemID of zero or less selects the LoadForm path in butOk_Click. ReturnID stays 0 unless
    ''' SplitTask returns a value.
    ''' </summary>
    Private ItemID As Long,
            ReturnID As Long,
            OriginalHours As Decimal,
            CompletedHours As Decimal,
            SplitRatio As Decimal

    Private Split1Hours As Decimal,
            Split2Hours As Decimal

    Private StartPoint As Point

    Private Sub fBoardTaskSplit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Sub fBoardTask_Load(sender As Object, e As EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)

        Loading = False
    End Sub

    Public Function Edit(lItemID As Long, Optional ByRef fOwner As Form = Nothing) As Long
        ItemID = lItemID

        If lItemID > 0 Then
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Board", "ID=" & lItemID, ""), 0, Nothing)

            OriginalHours = cConverter.ToDec(ItemData.Item("ExpectedHours"), -1)
            splitPanels.BackColor = PBFunc.GetTaskColor("", cConverter.ToLng(ItemData.Item("SubTaskID")), "")

            CompletedHours = cConverter.ToDbl(ItemData.Item("CompletedHours"), -1)
            ' The link appears only when some, but not all, hours are done, so it can set the
            ' split at the completed hours.
            lblRemainingHours.Visible = CompletedHours > 0 And CompletedHours < OriginalHours

            lblEdit.Text = Translate("Database ID:") & " " & lItemID

        Else
            ' A non-positive ID closes the form without showing it and returns 0.
            Me.Close()
            Return ReturnID

        End If

        Me.ShowDialog(fOwner)

        Edit = ReturnID

    End Function

    Function LoadForm(dExpectedHours As Decimal, lSubTaskID As Long, Optional ByRef fOwner As Form = Nothing) As Decimal
        OriginalHours = dExpectedHours
        splitPanels.BackColor = PBFunc.GetTaskColor("", lSubTaskID, "")
        ' Assigning Nothing to a Decimal stores 0.
        CompletedHours = Nothing

        If Me.ShowDialog(fOwner) <> DialogResult.OK Then
            ' Only butOk_Click sets DialogResult.OK. Any other close returns 0, since Nothing
            ' becomes 0 here.
            SplitRatio = Nothing
        End If

        LoadForm = SplitRatio

    End Function

    Private Sub fBoardTaskSplit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Starts centred, giving a 50/50 split.
        splitPanels.SplitterDistance = (splitPanels.Width - splitPanels.SplitterWidth) / 2
        RefreshInfo(splitPanels.SplitterDistance)
    End Sub

    Private Sub RefreshInfo(X As Integer)
        ' The ratio is the fraction of the usable width left of the splitter. For example, with
        ' width 410 and splitter 10 the usable width is 400, so X=100 gives 0.25, and 8 hours
        ' becomes 2 and 6.
        SplitRatio = X / (splitPanels.Width - splitPanels.SplitterWidth)

        Split1Hours = OriginalHours * SplitRatio
        Split2Hours = OriginalHours * (1 - SplitRatio)

        lblSplit1.Text = cConverter.ToCur(Split1Hours, True) & " " & Translate("hrs")
        lblSplit2.Text = cConverter.ToCur(Split2Hours, True) & " " & Translate("hrs")

        lblSplit1Percentage.Text = cConverter.ToDec(SplitRatio * 100, 1) & "%"
        lblSplit2Percentage.Text = cConverter.ToDec((1 - SplitRatio) * 100, 1) & "%"

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        SplitRatio = Nothing

        Me.Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        ' Each part must be at least a quarter hour.
        If Split1Hours >= 0.25 And Split2Hours >= 0.25 Then
            If ItemID > 0 Then
                ReturnID = PBFunc.SplitTask(ItemID, Split1Hours, False)
                ' On a non-positive result the dialog stays open.
                If ReturnID > 0 Then
                    Me.Close()
                End If
            Else
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Else
            Msg(Translate("Split ratio is out of accepted range! Adjust the split to be within the applicable range."), Translate("Invalid Split"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
        End If

    End Sub

    Private Sub splitPanels_MouseDown(sender As Object, e As MouseEventArgs) Handles splitPanels.MouseDown
        ' Fixing the splitter stops the built-in drag, so MouseMove alone positions it.
        splitPanels.IsSplitterFixed = True
    End Sub

    Private Sub splitPanels_MouseMove(sender As Object, e As MouseEventArgs) Handles splitPanels.MouseMove
        ' Errors from an out-of-range distance are ignored, leaving the splitter at its last
        ' position.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Centres the splitter bar under the cursor.
            splitPanels.SplitterDistance = e.X - splitPanels.SplitterWidth / 2
            RefreshInfo(splitPanels.SplitterDistance)
        End If
    End Sub

    Private Sub splitPanels_MouseUp(sender As Object, e As MouseEventArgs) Handles splitPanels.MouseUp
        splitPanels.IsSplitterFixed = False
    End Sub

    Private Sub splitPanels_SplitterMoving(sender As Object, e As SplitterCancelEventArgs) Handles splitPanels.SplitterMoving
        splitPanels.Refresh()
        ' Cancels the control's own move, because MouseMove handles it.
        e.Cancel = True

    End Sub

    Private Sub lblRemainingHours_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblRemainingHours.LinkClicked

        ' Pixels per hour. For example, 400 px over 8 hours is 50, so 3 completed hours puts the
        ' splitter at 150.
        Dim dWidthRatio As Decimal = (splitPanels.Width - splitPanels.SplitterWidth) / OriginalHours
        splitPanels.SplitterDistance = cConverter.ToDec(dWidthRatio * CompletedHours, 2)
        RefreshInfo(splitPanels.SplitterDistance)

    End Sub

End Class
