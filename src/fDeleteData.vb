' Lets the user pick base tables of the current database and empties each chosen one. On load, one
' checkbox per table comes from INFORMATION_SCHEMA, with Config skipped and a fixed list
' pre-checked. The delete button later reads those checkboxes by their text, so that text must
' stay the exact table name. After a Yes confirmation, each checked table is emptied and per-table
' row counts are shown before the form closes.
Imports System.Windows.Forms
Imports XsysConverter

Public Class fDeleteData

    Private Sub fDeleteData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim TablesNotToTruncate = New String() {"Attendance", "Board", "CloudQueue", "CommLog", "CommRules", "EventStatus", "Jobs", "JobAttributes", "Messages", "Notes", "TaskValues", "TimeLogAttendance", "TimeLogTasks"}

        Dim TablesWithNoData = New String() {"Config"}

        Dim dt As DataTable = DBM.OpenCustomTable("SELECT TABLE_NAME FROM " & SQL.Database & ".INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE='BASE TABLE' ORDER BY TABLE_NAME", True)

        For Each dr As DataRow In dt.Rows
            Dim sTableName = CStr(dr.Item(0))

            If Array.IndexOf(TablesWithNoData, sTableName) >= 0 Then Continue For

            Dim chk = New CheckBox
            With chk
                .Name = "chk" & sTableName
                .Text = sTableName
                .AutoSize = True
                .Visible = True
                If Array.IndexOf(TablesNotToTruncate, sTableName) >= 0 Then .Checked = True
            End With
            panFlow.Controls.Add(chk)
        Next

        ' With only Config in the database, no checkbox exists and deleting is not offered.
        butDeleteData.Visible = (panFlow.Controls.Count > 0)

    End Sub

    Private Sub fDeleteData_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub butDeleteData_Click(sender As Object, e As EventArgs) Handles butDeleteData.Click

        If mForms.Msg("Really delete data in the selected tables?", "Delete Data", MsgIcon.Critical, "Yes|No", 0, True, Nothing, Nothing) <> "Yes" Then Exit Sub

        Dim NumRows As Integer
        Dim TotRowsDeleted = 0

        Dim s = ""

        ' The cast holds because Load puts only checkboxes into panFlow.
        For Each chk As CheckBox In panFlow.Controls
            If chk.Checked Then
                ' Doubling "]" keeps odd names one identifier, e.g. a]b becomes [a]]b].
                Dim sQuotedTable = "[" & chk.Text.Replace("]", "]]") & "]"
                NumRows = DBM.ExecuteNonQuery("DELETE FROM " & sQuotedTable, True, True)
                TotRowsDeleted += NumRows
                ' DELETE has already supplied the row count, and TRUNCATE then also resets any SQL
                ' Server identity seed.
                DBM.ExecuteNonQuery("TRUNCATE TABLE " & sQuotedTable, True, True)
                s = s & chk.Text & "  " & NumRows & vbCrLf
            End If
        Next

        cConverter.TrimEnd(s, vbCrLf)

        mForms.Msg("Deleted " & TotRowsDeleted & " rows as follows:" & vbCrLf & vbCrLf & s, "", MsgIcon.None, "Ok", 0, True, Nothing, Nothing)

        Me.Close()

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub


End Class
