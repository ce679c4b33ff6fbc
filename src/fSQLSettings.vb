''' <summary>
''' Dialog for editing the database connection settings held in SQL. On load it fills the controls
''' from SQL. OK checks the database name, copies the controls back into SQL and writes them to
''' SQLConnectionFile under "SQLSERVER" with the password encrypted. Test tries the values typed in
''' the controls without saving anything, and Cancel closes without touching SQL.
''' </summary>
Public Class fSQLSettings

    Private Sub fSQLSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        MyBase.Dispose()

    End Sub

    Private Sub fSQLSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Loading = True
        DoTranslation(Me)
        Loading = False

        lstClient.Text = SQL.Client
        txtAddress.Text = SQL.Address
        txtPort.Text = SQL.Port
        txtInstance.Text = SQL.Instance
        txtDatabase.Text = SQL.Database
        txtUsername.Text = SQL.Username
        txtPassword.Text = SQL.Password
        txtConnectionString.Text = SQL.ConnectionString

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click

        ' If the database name fails ValidEntry, the handler returns before anything is assigned,
        ' so SQL and the file stay as they were.
        If Not ValidEntry(txtDatabase, "Database Name", False, False, 0D, -1D, True) Then
            Exit Sub
        End If
        SQL.Client = lstClient.Text
        SQL.Address = txtAddress.Text
        SQL.Port = txtPort.Text
        SQL.Instance = txtInstance.Text
        SQL.Database = txtDatabase.Text
        SQL.Username = txtUsername.Text
        SQL.Password = txtPassword.Text
        SQL.ConnectionString = txtConnectionString.Text

        Dim data As Dictionary(Of String, String) = DictionaryFromStructure(GetType(SQLVariables), SQL)
        ' Only the dictionary entry is replaced, so SQL.Password keeps the plain text while the
        ' file receives the encrypted form.
        data("Password") = Encrypt(SQL.Password, CryptKey)
        WriteXMLFile(SQLConnectionFile, "SQLSERVER", data)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub txtTest_Click(sender As Object, e As EventArgs) Handles txtTest.Click

        ' Uses the current control values rather than SQL, so unsaved edits can be tried before
        ' pressing OK.
        If Not DBM.TestConnection(lstClient.Text, txtAddress.Text, txtPort.Text, txtInstance.Text, txtDatabase.Text, txtUsername.Text, txtPassword.Text, txtConnectionString.Text) Then
            Msg(Translate("Connection to") & " " & txtAddress.Text & " " & Translate("failed") & "!", Translate("Failed"), MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        Else
            Msg(Translate("Connection to") & " " & txtAddress.Text & " " & Translate("succeeded") & "!", Translate("Success"), MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
        End If

    End Sub
End Class
