''' <summary>The start as fSplash's load timer runs it: SetVariables reads sql.xml, then OpenConnection.</summary>
<Collection("Program")>
Public Class StartTests
    ''' <summary>
    ''' The fixture shared by the "Program" collection; its OpenResult holds the message the start
    ''' returned when the fixture opened the program.
    ''' </summary>
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub NewDatabaseOpensAtTheLatestVersion()
        ' The version is checked twice: as the program holds it in memory and as the database's
        ' DBVersion setting stores it.
        Assert.Equal(2.65D, mGlobal.DBMVersion)
        Assert.Equal("2.65", mGlobal.DBM("DBVersion"))
        ' Connected and upgraded, the start stops on what a new database lacks: the licence key.
        Assert.Equal("The license key has Not been entered!", Fx.OpenResult)
    End Sub

    <Fact>
    Public Sub SettingsThatDoNotConnectReturnTheConnectionMessage()
        Try
            ' The settings point at a folder that does not exist. SetVariables still reads them
            ' with an empty result, so the failure shows only at OpenConnection.
            Fx.WriteSettings(IO.Path.Combine(Fx.Folder, "NoSuchFolder"))
            Assert.Equal("", mGlobal.SetVariables())
            Dim sResult As String = mGlobal.OpenConnection(False)
            Assert.StartsWith("Could not connect to the database!", sResult)
            Assert.Equal(ErrorTypes.ETConnection, mGlobal.ErrorType)
        Finally
            ' The tests of the collection share one program state, so the Data folder is restored
            ' and the connection reopened here even when an assert above failed.
            Fx.WriteSettings(IO.Path.Combine(Fx.Folder, "Data"))
            mGlobal.SetVariables()
            mGlobal.OpenConnection(False)
            Assert.True(mGlobal.DBM.ConnectedOk)
        End Try
    End Sub

    <Fact>
    Public Sub SQLSettingsOkWritesAPasswordTheStartReadsBack()
        Try
            Dim f As New fSQLSettings
            f.Show()
            ' The password holds &, < and >, so the assert checks that these characters survive
            ' being written to sql.xml and read back.
            f.txtPassword.Text = "p&w<1>"
            Fx.WithBoxesClosed(Function()
                                   f.butOk.PerformClick()
                                   Return 0
                               End Function)
            ' The password is cleared first, so the assert can pass only if SetVariables reads it
            ' back from the file.
            mGlobal.SQL.Password = ""
            mGlobal.SetVariables()
            Assert.Equal("p&w<1>", mGlobal.SQL.Password)
        Finally
            Fx.WriteSettings(IO.Path.Combine(Fx.Folder, "Data"))
            mGlobal.SetVariables()
        End Try
    End Sub

    ''' <summary>
    ''' Nothing normally listens on port 1 of the local machine, so the request fails with a
    ''' WebException rather than returning a response.
    ''' </summary>
    <Fact>
    Public Sub AServerThatDoesNotAnswerGivesItsOwnError()
        ' GetSubscriptionDetails shows this error and returns it as its refusal.
        Assert.Throws(Of Net.WebException)(Function() mGlobal.NetFunctions.GetResponseFromURL("http://localhost:1/", True))
    End Sub
End Class
