Imports XsysConverter

Public Class fBoardFilter
    ''' <summary>
    ''' Re-entrancy flag: setting Checked inside lstEmployees_AfterCheck raises AfterCheck again,
    ''' and this flag makes those nested calls return at once.
    ''' </summary>
    Dim Working As Boolean

    Private Sub fBoardFilter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose
    End Sub

    Private Sub fBoardFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        Dim DR As DataRow
        Dim IDs() As String

        Loading = True : DoTranslation(Me) : Loading = False

        ' The saved setting is a comma-separated list of employee IDs to hide, so a checked
        ' employee node means that employee is hidden.
        IDs = Split(PB.Settings.HideEmployees, ",")
        With lstEmployees
            .Nodes.Clear
            ' The first root node has Tag "0" and so collects employees whose DeptID is 0.
            Dim xND As TreeNode = New TreeNode : xND.Text = Translate("Dock Lines") : xND.Tag = "0"
            .Nodes.Add(xND)
            DT = DBM.OpenTable("*", "Departments", "", "Label")
            For Each DR In DT.Rows
                xND = New TreeNode : xND.Text = DR("Label") : xND.Tag = DR("ID").ToString : .Nodes.Add(xND)
            Next

            For Each xND In .Nodes
                ' The root node's Tag is appended directly into the filter as the DeptID value.
                DT = DBM.OpenTable("*", "Employees", "IsDeleted=0 AND IsPlannable=1 AND IsActive=1 AND DeptID=" & xND.Tag, "Label")
                For Each DR In DT.Rows
                    Dim xND2 As TreeNode = New TreeNode : xND2.Text = DR("Label") : xND2.Tag = cConverter.ToInt(DR("ID")) : xND.Nodes.Add(xND2)
                    ' IDs are compared as strings, so an employee is pre-checked only when its ID
                    ' text matches one list entry exactly.
                    If Array.IndexOf(IDs, DR("ID").ToString) > -1 Then xND2.Checked = TRUE
                Next
                ' Passing the first child recomputes the department checkbox from its children, so
                ' it shows checked only if every employee in it is.
                If xND.Nodes.Count > 0 Then lstEmployees_AfterCheck(lstEmployees, New TreeViewEventArgs(xND.Nodes(0)))
                xND.Expand
            Next
        End With
    End Sub

    Private Sub lstEmployees_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles lstEmployees.AfterCheck
        If Working Then Exit Sub
        Working = True
        Dim ND As TreeNode = e.Node
        ' A department click pushes its state to all children, while an employee click sets the
        ' parent checked only when every sibling is checked.
        If ND.Level = 0 Then
            For Each xND As TreeNode In ND.Nodes : xND.Checked = ND.Checked : Next
        Else
            Dim IsCheck As Boolean = TRUE
            ND = ND.Parent
            For Each xND As TreeNode In ND.Nodes
                If xND.Checked = FALSE Then IsCheck = FALSE : Exit For
            Next
            ND.Checked = IsCheck
        End If
        Working = FALSE
    End Sub

    Private Sub butTurnOffFilter_Click(sender As Object, e As EventArgs) Handles butTurnOffFilter.Click
        ' An empty list hides nobody.
        PB.Settings.HideEmployees = ""
        WriteReg("HideEmployees", PB.Settings.HideEmployees, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        DialogResult = DialogResult.OK : Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        DialogResult = DialogResult.Cancel : Close()
    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        Dim IDs As String = ""
        Dim ND As TreeNode
        For Each ND In lstEmployees.Nodes
            Dim xND As TreeNode
            For Each xND In ND.Nodes
                ' Only employee nodes are read, so checked IDs 3 and 7 build "3,7," before the
                ' TrimEnd call on ",".
                If xND.Checked Then IDs &= xND.Tag & ","
            Next
        Next
        cConverter.TrimEnd(IDs, ",")
        PB.Settings.HideEmployees = IDs
        ' Written in the same comma format that the load step splits.
        WriteReg("HideEmployees", PB.Settings.HideEmployees, "Software\BririFen 2\Board", mSystem.RegistryRootTypes.HKCU)
        DialogResult = DialogResult.OK : Close()
    End Sub
End Class
