''' <summary>The start as fSplash's load timer runs it: SetVariables reads sql.xml, then OpenConnection.</summary>
<Collection("Program")>
Public Class StartTests
    Private ReadOnly Fx As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub NewDatabaseOpensAtTheLatestVersion()
        Assert.Equal(2.65D, mGlobal.DBMVersion)
        Assert.Equal("2.65", mGlobal.DBM("DBVersion"))
        ' Connected and upgraded, the start stops on what a new database lacks: the licence key.
        Assert.Equal("The license key has Not been entered!", Fx.OpenResult)
    End Sub

    <Fact>
    Public Sub SettingsThatDoNotConnectReturnTheConnectionMessage()
        Try
            Fx.WriteSettings(IO.Path.Combine(Fx.Folder, "NoSuchFolder"))
            Assert.Equal("", mGlobal.SetVariables())
            Dim sResult As String = mGlobal.OpenConnection(False)
            Assert.StartsWith("Could not connect to the database!", sResult)
            Assert.Equal(ErrorTypes.ETConnection, mGlobal.ErrorType)
        Finally
            Fx.WriteSettings(IO.Path.Combine(Fx.Folder, "Data"))
            mGlobal.SetVariables()
            Assert.Equal(Fx.OpenResult, mGlobal.OpenConnection(False))
        End Try
    End Sub
End Class
