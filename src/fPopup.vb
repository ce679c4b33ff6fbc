' Shows a modal picker for either an extra sub task or a printer, using one combo list. ShowPopup
' fills the list, preselects the choice saved in the user's registry, sets a default return value,
' then blocks in ShowDialog. OK stores the pick in ReturnObject and the registry; Cancel leaves
' the default, which ShowPopup returns.
Imports XsysConverter.cConverter
Imports System
Imports System.Drawing.Printing

Public Class fPopup
    ''' <summary>
    ''' Set by ShowPopup and read again by butOk_Click, so both pick the same branch.
    ''' </summary>
    Dim FormLayout As String
    Dim Working As Boolean
    ''' <summary>
    ''' Defaults to 0 for a sub task or "" for a printer, which is what a cancelled dialog returns.
    ''' </summary>
    Dim ReturnObject As Object

    Private Sub fPopup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        DoTranslation(Me)
        Loading = False
    End Sub

    Private Sub fPopup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Public Function ShowPopup(Optional sFormLayout As String = "SubTask")
        On Error Resume Next
        FormLayout = sFormLayout
        Select Case FormLayout
            Case "SubTask"
                lblTitle.Text = Translate("Choose Extra Sub Task")
                Dim dt As DataTable = DBM.OpenTable("SubTasks.ID,Tasks.Label+' '+SubTasks.Label AS [TaskName]", "SubTasks LEFT JOIN Tasks ON SubTasks.TaskID=Tasks.ID", "", "Tasks.Pos DESC")
                FillList(lstCombo, dt, "TaskName", "ID", False)
                ' With no saved key the ID read is -1.
                lstCombo.SelectedValue = ToInt(ReadReg("PrintExtraSubTaskID", -1, REGMainPath, mSystem.RegistryRootTypes.HKCU))
                ReturnObject = 0
            Case "Printer"
                lblTitle.Text = Translate("Choose Printer")
                For Each sPrinter As String In PrinterSettings.InstalledPrinters
                    lstCombo.Items.Add(sPrinter)
                Next
                lstCombo.Text = ReadReg("DefaultPrinter", "", REGMainPath, mSystem.RegistryRootTypes.HKCU)
                ReturnObject = ""
        End Select
        ShowDialog()
        Return ReturnObject
    End Function

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        Select Case FormLayout
            Case "SubTask"
                ' With nothing selected the default 0 is kept and nothing is saved, yet the dialog
                ' still reports OK.
                If lstCombo.SelectedValue IsNot Nothing Then
                    ReturnObject = lstCombo.SelectedValue.ToString
                    WriteReg("PrintExtraSubTaskID", ReturnObject, REGMainPath, mSystem.RegistryRootTypes.HKCU)
                End If
            Case "Printer"
                ReturnObject = lstCombo.Text
                WriteReg("DefaultPrinter", ReturnObject, REGMainPath, mSystem.RegistryRootTypes.HKCU)
        End Select
        ' 1 is DialogResult.OK and 2 is DialogResult.Cancel.
        DialogResult = 1
        Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        DialogResult = 2
        Close()
    End Sub
End Class
