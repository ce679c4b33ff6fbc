' Checks a client's subscription against a remote web service, stores the returned details in the
' Config table, and loads them into the global Client object. GetSubscriptionDetails posts the
' code and key and writes the reply through DBM, encrypting the workstation count and the
' features. It then calls SetSubscriptionVariables, which reads those values back and decrypts
' them. A LoggedOn row per computer records which user is signed on. RegisterComputer sets the
' shared RegisteredID, which RegisterUser and DeRegisterComputer then use to address the row.
' Sign-on changes are announced with BroadcastMessage("RefreshUsers").
Imports Newtonsoft.Json.Linq
Imports XsysConverter

Module mSubscription

    Public Sub SetSubscriptionVariables(Optional ByVal rConfig As DataTable = Nothing)
        ' Without a table, Config is opened once and every value below is read from that one copy.
        If rConfig Is Nothing Then rConfig = DBM.OpenTable("*", "Config")
        With Client
            .SubscriptionKey = DBM("SubscriptionKey", , rConfig)
            .SubscriptionPlan = DBM("SubscriptionPlan", , rConfig)
            ' Code must be set before the two Decrypt calls below, because their key ends with
            ' Client.Code.
            .Code = DBM("ClientCode", , rConfig)
            .Hash = DBM("ClientHash", , rConfig)
            .Name = DBM("ClientName", , rConfig)
            .BN = DBM("ClientBN", , rConfig)
            .Country = DBM("ClientCountry", , rConfig)
            .Workstations = ToInt(Decrypt(DBM("ClientWorkstations", 0, rConfig), "KEY_PREFIX_PLACEHOLDER" & Client.Code))
            Dim sFeatures As String = Decrypt(DBM("Features", "", rConfig), "KEY_PREFIX_PLACEHOLDER" & Client.Code), oJson As JObject = ToJson(sFeatures)
            ' When the decrypted text is not valid JSON, Features becomes Nothing, so readers of
            ' Client.Features must allow for Nothing.
            If oJson IsNot Nothing Then
                ' RawJson keeps the decrypted text with its line breaks removed, and each flag is
                ' read by its lower-case key.
                .Features.RawJson = Replace(sFeatures, vbNewLine, "") : .Features.SMSReplies = ToBool(oJson("smsreplies")) : .Features.eForms = ToBool(oJson("eforms")) : .Features.TrackMyCar = ToBool(oJson("trackmycar")) : .Features.TrackMyCarURL = ToStr(oJson("trackmycar_url")) : .Features.TrackPlus = ToBool(oJson("trackplus"))
            Else
                .Features = Nothing
            End If 'just checks that oJSON is valid format
        End With
    End Sub

    Public Function CheckSubscription(ByVal sClientCode As String, ByVal sSubscriptionKey As String, Optional bSetGlobalVariables As Boolean = False) As String
        ' Unlike GetSubscriptionDetails, this defaults bSetGlobalVariables to False, so it only
        ' validates unless told to store.
        Return GetSubscriptionDetails(sClientCode, sSubscriptionKey, bSetGlobalVariables, False)
    End Function

    ''' <summary>
    ''' Returns an empty string when the service answers TRUE. Otherwise it returns a message: the
    ''' service's msg translated and followed by ContactUsMsg, or the raw reply when that reply is
    ''' not JSON. A reply missing an expected key raises an error that ends at L0.
    ''' </summary>
    Public Function GetSubscriptionDetails(ByVal sClientCode As String, ByVal sSubscriptionKey As String, Optional bSetGlobalVariables As Boolean = True, Optional bUsingLicense As Boolean = False) As String
        Dim oJson As JObject, sMsg As String, sResult As String
        On Error GoTo L0
        Dim dValues As New Dictionary(Of String, String) From {{"clientcode", sClientCode}, {"subscriptionkey", sSubscriptionKey}}
        sMsg = NetFunctions.GetResponseFromURL("https://api.subscriptions.example/?request=checkSubscriptionStatus", , dValues)
        oJson = ToJson(sMsg)
        If oJson IsNot Nothing Then
            sResult = oJson("result").ToString
            ' The comparison is case-sensitive, so only the exact text TRUE counts as valid.
            If sResult = "TRUE" Then
                If bSetGlobalVariables Then
                    ' The encryption key ends with the clientcode returned by the service.
                    ' SetSubscriptionVariables decrypts with the stored ClientCode, so the two
                    ' codes must agree.
                    DBM("ClientCode") = sClientCode.ToUpper : DBM("SubscriptionKey") = sSubscriptionKey : DBM("SubscriptionPlan") = oJson("plan").ToString : DBM("ClientHash") = oJson("clienthash").ToString : DBM("ClientName") = oJson("name").ToString : DBM("ClientBN") = oJson("bn").ToString : DBM("ClientCountry") = oJson("country").ToString : DBM("ClientWorkstations") = Encrypt(oJson("workstations").ToString, "KEY_PREFIX_PLACEHOLDER" & oJson("clientcode").ToString) : DBM("Features") = Encrypt(oJson("features").ToString, "KEY_PREFIX_PLACEHOLDER" & oJson("clientcode").ToString)
                    SetSubscriptionVariables()
                End If
                Return ""
            Else
                Return Translate(oJson("msg").ToString) & "! " & ContactUsMsg
            End If
        Else
            Return Translate("Subscription check failed") & ": " & sMsg
        End If
L0:     If Err.Number <> 0 Then
            ' The error is read before ShowError and Translate, which clears Err.
            sMsg = Err.Number & ", " & Err.Description
            ShowError(Err, "GetSubscriptionDetails")
            GetSubscriptionDetails = Translate("Subscription check failed") & ": " & sMsg
        End If
    End Function

    ''' <summary>
    ''' A row with a NULL user is written only when ComputerRegistered finds no single row for this
    ''' computer. The second check then sets RegisteredID and the result from the table, and it is
    ''' False if the row cannot be found exactly once. On error, False is returned.
    ''' </summary>
    Public Function RegisterComputer() As Boolean
        Dim dValues As New Dictionary(Of String, String)
        On Error GoTo L0
        If Not ComputerRegistered() Then
            RegisteredID = DBM.NextID("LoggedOn") : dValues("ID") = RegisteredID : dValues("UserID") = "NULL" : dValues("Username") = "NULL" : dValues("ComputerUsername") = ComputerUsername : dValues("ComputerName") = ComputerName : dValues("DateLoggedOn") = ToDateStr(Now) : dValues("Message") = "" : DBM.UpdateRSRow("ID=0", "LoggedOn", dValues) 'register only if not already logged on
        End If
        Return ComputerRegistered()
L0:     If Err.Number <> 0 Then
            ShowError(Err, "RegisterComputer") : RegisterComputer = False
        End If
    End Function

    'when a user signs on this gets called
    Public Function RegisterUser(lUserID As Int64, sUserName As String) As Boolean
        Dim bWasRegistered As Boolean = False
        On Error GoTo L0
        ' And binds tighter than Or, so -1 is accepted even with an empty name, and 0 is never
        ' accepted.
        If lUserID = -1 Or lUserID > 0 And sUserName <> "" Then
            Dim dValues As New Dictionary(Of String, String) : dValues("UserID") = lUserID : dValues("UserName") = sUserName : dValues("DateLoggedOn") = ToDateStr(Now) : DBM.UpdateRSRow("ID=" & RegisteredID, "LoggedOn", dValues)
            ' Success is judged by reading the row back rather than by the update itself.
            bWasRegistered = UserRegistered(RegisteredID, lUserID)
        End If
        If bWasRegistered Then BroadcastMessage("RefreshUsers")
        Return bWasRegistered
L0:     If Err.Number <> 0 Then
            ShowError(Err, "RegisterUser") : RegisterUser = False
        End If
    End Function

    Public Function DeRegisterComputer() As Boolean
        On Error GoTo L0
        Dim bItWasRegistered As Boolean = DBM.DeleteRSRow("LoggedOn", "ID=" & RegisteredID, False) : If bItWasRegistered Then BroadcastMessage("RefreshUsers")
        Return bItWasRegistered
' On error, the function also returns False, the default value of a Boolean function.
L0:     ShowError(Err, "DeRegisterComputer")
    End Function

    Public Function DeRegisterUser(lRegisteredID As Int64) As Boolean
        On Error GoTo L0
        Dim dValues As New Dictionary(Of String, String) : dValues("UserID") = "NULL" : dValues("UserName") = "NULL"
        ' The computer's row stays in place; only its user is cleared, and success means at least
        ' one row was updated.
        Dim bItWasRegistered As Boolean = DBM.UpdateRSRow("ID=" & lRegisteredID, "LoggedOn", dValues) > 0 : If bItWasRegistered Then BroadcastMessage("RefreshUsers")
        Return bItWasRegistered
L0:     ShowError(Err, "DeRegisterUser")
    End Function

    Public Function ComputerRegistered() As Boolean
        ' Single quotes in the names are doubled so they stay inside the SQL literals, and the
        ' test needs exactly one matching row.
        If DBM.RecordCount("LoggedOn", "ComputerUsername LIKE '" & Replace(ComputerUsername, "'", "''") & "' AND ComputerName LIKE '" & Replace(ComputerName, "'", "''") & "'") = 1 Then
            RegisteredID = DBM.GetFieldValue("ID", "LoggedOn", "ComputerUsername LIKE '" & Replace(ComputerUsername, "'", "''") & "' AND ComputerName LIKE '" & Replace(ComputerName, "'", "''") & "'") : Return True
        Else
            Return False
        End If
    End Function
    Public Function UserRegistered(lRegisteredID As Int32, lUserID As Int64) As Boolean
        ' True only when exactly one LoggedOn row has this ID and this user.
        Return DBM.RecordCount("LoggedOn", "ID=" & lRegisteredID & " AND UserID=" & lUserID) = 1
    End Function
End Module
