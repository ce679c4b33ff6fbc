Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports System.Text
Imports XsysConverter.cConverter

Module mGlobal
    Public Const vbNL = vbCrLf
    ''' <summary>
    ''' Culture-dependent date patterns; they stay empty until SetVariables fills them.
    ''' </summary>
    Public DTShort As String
    Public DTShort2 As String
    Public DTShortNoYear As String
    Public DTMedium As String
    Public Const DTNormal = "dd MMM yyyy"
    Public Const DTLong = "dddd, dd MMM yyyy"
    Public Const DTFull = "dd MMM yyyy, h:mm:ss tt"
    Public Const DTTime = "h:mm tt"
    Public Const DTTimeMilitary = "HH:mm"
    Public Const DTTimeFull = "h:mm:ss tt"
    Public Const DTDB = "yyyy-MM-dd"
    Public Const DTDBFull = "yyyy-MM-dd HH:mm:ss"
    ''' <summary>
    ''' Three sections for positive, negative and zero values, so 0.1234 shows as "12.34%", -0.5 as
    ''' "-50%" and 0 as "0%".
    ''' </summary>
    Public Const FMTPercentage = "#.##%;-#.##%;0%"
    ''' <summary>
    ''' The zero section is "#", which yields an empty string for zero, while 2.5 shows as "2.5" and
    ''' -1.256 as "-1.26".
    ''' </summary>
    Public Const FMTDecimal = "0.##;-0.##;#"
    ''' <summary>
    ''' Key shared by Encrypt and Decrypt for the stored database, SMS and email passwords; only its
    ''' first eight characters are used, so changing it makes previously stored values unreadable.
    ''' </summary>
    Public Const CryptKey = "CHANGEME"
    Public Const MSG_Internal = 1
    Public Const MSG_SMS = 2
    Public Const MSG_Email = 3
    Public Const MSG_Custom = 4
    Public Const EVENT_TMC_Access = "TMC_Access"
    Public Const EVENT_TMC_Update = "TMC_Update"
    Public Const EVENT_Start = "Start"
    Public Const EVENT_Repair = "Repair"
    Public Const EVENT_Refinish = "Refinish"
    Public Const EVENT_Pickup = "Pickup"
    Public Const LIBRARY_TaskNote As Byte = 1
    Public Const TASK_RR = 1
    Public Const TASK_REPAIR = 2
    Public Const TASK_REFINISH = 3
    Structure DBTransactionType
        Const Insert = "INS"
        Const Update = "UPD"
        Const Delete = "DEL"
        Const SoftDelete = "SDEL"
    End Structure
    Structure JobAttributes
        Const GROUP_TASK = "GROUP_TASK"
        Const REVERSE_TASK = "REVERSE_TASK"
    End Structure
    ''' <summary>
    ''' Default-valued instances whose public field values SetVariables reads by reflection to build
    ''' QSDictionary and QSCodesDictionary.
    ''' </summary>
    Private QS2 As QS
    Public QSDictionary As Dictionary(Of String, String)
    Private QSCodes2 As QSCodes
    Public QSCodesDictionary As Dictionary(Of String, String)
    Public JobStatuses As JobStatusCodes
    Public DevEnvironment As Boolean
    Public RootOrSupport As Boolean
    Public GeckoDebugMode As Boolean
    Public AppVersion As Decimal
    Public AppVersionString As String
    Public LastAppVersion As Decimal
    Public AppPath As String
    Public RepPath As String
    Public InstallPath As String
    Public ImagePath As String
    Public FilesPath As String
    Public KillFile As String
    Public SQLConnectionFile As String
    Public ComputerName As String
    Public ComputerUsername As String
    ''' <summary>
    ''' The empty dictionary created here is replaced wholesale by SetVariables.
    ''' </summary>
    Public JobStatusDictionary As New Dictionary(Of String, String)
    Public TaskLine2Options As New Dictionary(Of String, String)
    Public FilesToIgnore As New ArrayList
    Public FormCriteria As New Dictionary(Of String, Dictionary(Of String, String))
    ''' <summary>
    ''' Connection settings loaded by SetVariables from the local XML file and copied into DBM by
    ''' OpenConnection; after SetVariables, Password holds decrypted text.
    ''' </summary>
    Public Structure SQLVariables
        Public Client As String
        Public Address As String
        Public Port As String
        Public Instance As String
        Public Database As String
        Public Username As String
        Public Password As String
        Public ConnectionString As String
    End Structure
    Public SQL As SQLVariables
    Public QuotingSoftware As String
    Public SyncPath As String
    Public SyncImagePath As String
    Public SyncParameter1 As String
    Public SyncInterval As Integer
    Public InsurerMaterialException As String
    Public SyncEnabled As Boolean
    Public LastSync As String
    Public QuickSync As Boolean
    Public QSIcon As Image
    Public UpdateInProgress As Boolean
    Public SyncInProgress As Boolean
    Public ServerMessage As String
    Public AutoUpdates As Boolean
    Public SSLType As String
    Public AppLatestVersion As Decimal
    Public DBLatestVersion As Decimal
    Public ExtractLabour As Boolean
    Public IncludeSuperInCosts As Boolean
    Public Language As String
    Public TargetHoursPerVehicle As Decimal
    Public TargetCycleTime As Decimal
    Public TargetKeyToKey As Decimal
    ''' <summary>
    ''' Notification rules keyed by the Event column of the CommRules table and refilled by
    ''' SetDBVariables; entries are overwritten but never removed, so an event that disappears from
    ''' the table keeps its earlier settings.
    ''' </summary>
    Public AutoNotify As New Dictionary(Of String, Boolean)
    Public AutoMessage As New Dictionary(Of String, String)
    Public AutoSMSCustomer As New Dictionary(Of String, Boolean)
    Public AutoSMSAssessor As New Dictionary(Of String, Boolean)
    Public AutoEmailCustomer As New Dictionary(Of String, Boolean)
    Public AutoEmailAssessor As New Dictionary(Of String, Boolean)
    Public TimeLogEnabled As Boolean
    Public TimeLogMinTime As Integer
    Public MessageRetentionDays As Integer
    Public InvalidLogHours As Integer
    Public Client As ClientVariables
    Public SMSProvider As String
    Public SMSCountry As String
    Public SMSMobile As String
    Public SMSFrom As String
    Public SMSUsername As String
    Public SMSPassword As String
    Public EmailServer As String
    Public EmailPort As String
    Public EmailSSL As Boolean
    Public EmailAddress As String
    Public EmailUsername As String
    Public EmailPassword As String
    Public RegisteredID As Integer
    Public LoggedIn As Boolean
    Public UserInfo As New Dictionary(Of String, String)
    Public InstalledLocally As Boolean
    Public ActiveUsers As Integer
    ''' <summary>
    ''' Default of 120 that applies until SetDBVariables reads the Config value; OpenConnection also
    ''' pushes it to the server's remote query timeout and query wait settings.
    ''' </summary>
    Public QueryTimeout As Integer = 120
    Public Sync As New cSync
    Public DBMVersion As Decimal
    Public DBMVersionString As String
    ''' <summary>
    ''' Taken from the culture of the thread that initialises the module, so it does not follow
    ''' later culture changes.
    ''' </summary>
    Public Currency As String = NumberFormatInfo.CurrentInfo.CurrencySymbol
    ''' <summary>
    ''' Depends on Currency above, and module fields initialise in declaration order; with "$",
    ''' 1234.5 formats as "$1,234.50", -3 as "-$3.00" and zero as an empty string.
    ''' </summary>
    Public FMTCurrency As String = Currency & "#,#.00;-" & Currency & "#,#.00;#"
    Public COLOR_GREEN As Color = ColorTranslator.FromHtml("#00b414")
    Public COLOR_LIGHTGREEN As Color = ColorTranslator.FromHtml("#afffb8")
    Public COLOR_FORMS_GREEN As Color = ColorTranslator.FromHtml("#00d217")
    Public COLOR_FORMS_BLUE As Color = ColorTranslator.FromHtml("#0090e3")
    Public COLOR_FORMS_GRAY As Color = ColorTranslator.FromHtml("#dddddd")
    Public SelectedDate As DateTime
    Public UserID As Long
    Public UserName As String
    Public UserType As String
    ''' <summary>
    ''' User type codes mapped to display labels; the empty code maps to "?" so a missing type still
    ''' finds an entry.
    ''' </summary>
    Public UT As New Dictionary(Of String, String)
    Public UA As UserAccess
    Public DBM As New cDatabase
    Public CheckingMessages As Boolean
    Public ErrorType As ErrorTypes
    Public AppRunningHours As Integer
    Public eForms As New ceForms
    Public PB As cBoard
    Public PBFunc As New cBoardFunctions
    Public LCB As New cLoanCarsBoard
    Public Browser As New cBrowser
    Public Messaging As New cMessaging
    Public Job As New cJob
    Public NetFunctions As New cNetFunctions("pp")
    Public ContactUsMsg As String
    Public JobSearchFields As DataTable
    Public Loading As Boolean
    Public AppLoaded As Boolean
    Public BoardOpened As Boolean
    Public ShuttingDown As Boolean
    Public DPIScale As Decimal
    Public HScrollBarSize As Integer
    Public VScrollBarSize As Integer
    ''' <summary>
    ''' Prepares everything that does not need the database and must run after AppPath is set. It
    ''' always returns an empty string; errors raised by the helpers it calls are not caught here.
    ''' </summary>
    Public Function SetVariables() As String
        DTShort = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        ' Only the first character of the culture's short date pattern is checked: "M/d/yyyy"
        ' gives month-first patterns such as "MM/dd/yy", while "dd/MM/yyyy" or "yyyy-MM-dd" falls
        ' through to the day-first set.
        If Mid(DTShort, 1, 1) = "M" Then
            DTShort2 = "MM/dd/yy"
            DTShortNoYear = "MM/dd"
            DTMedium = "MM/dd/yyyy"
        Else
            DTShort2 = "dd/MM/yy"
            DTShortNoYear = "dd/MM"
            DTMedium = "dd/MM/yyyy"
        End If
        ' The leading space lets the text be appended straight after a sentence, as OpenConnection
        ' does after a failed upgrade.
        ContactUsMsg = " " & Translate("Please contact us about this issue.")
        ' Field names become keys and field values become values, so these dictionaries mirror the
        ' structures' members.
        QSDictionary = DictionaryFromStructure(GetType(QS), QS2)
        QSCodesDictionary = DictionaryFromStructure(GetType(QSCodes), QSCodes2)
        JobStatusDictionary = DictionaryFromStructure(GetType(JobStatusCodes), JobStatuses)
        TaskLine2Options("Make") = "Vehicle Make"
        TaskLine2Options("Model") = "Vehicle Model"
        TaskLine2Options("Rego") = "Rego"
        TaskLine2Options("RegoMake") = "Rego + Vehicle Make"
        TaskLine2Options("RegoModel") = "Rego + Vehicle Model"
        TaskLine2Options("Customer") = "Customer Name"
        ' Each path assumes AppPath ends with a backslash, because the folder names are
        ' concatenated directly onto it.
        RepPath = AppPath & "Reports\"
        ImagePath = AppPath & "Images\"
        FilesPath = AppPath & "Files\"
        SQLConnectionFile = AppPath & "sql.xml"
        ' The guard stops repeated calls from adding the same names twice.
        If FilesToIgnore.Count = 0 Then
            FilesToIgnore.Add("info.xml")
            FilesToIgnore.Add("thumbs.db")
        End If
        ' InStr returns the match position, and any non-zero position counts as True, so running
        ' from that development folder redirects reports, images and the connection file and sets
        ' development mode.
        If InStr(AppPath, "D:\PPS\BririFen 2\Project Files") Then
            RepPath = "D:\PPS\BririFen 2\Project Files\Reports\"
            ImagePath = "C:\PPS\PP2\Images\"
            SQLConnectionFile = "C:\PPS\PP2\sql.xml"
            DevEnvironment = True
        Else
            ' Elsewhere, an empty marker file named "dev" in the application folder is enough to
            ' switch on development mode.
            If FileExists(AppPath & "dev") Then DevEnvironment = True
        End If
        AutoUpdates = ToBool(ReadReg("AutoUpdates", True, REGMainPath, RegistryRootTypes.HKCU))
        ' A registry value that cannot be read as a number goes through ToDec with -1 as its
        ' second argument.
        LastAppVersion = ToDec(ReadReg("LastVersion", 0, REGMainPath, RegistryRootTypes.HKCU), -1)
        SSLType = ReadReg("SSLType", "TLS", REGMainPath, RegistryRootTypes.HKCU)
        ' Only the exact value "SSL3" selects SSL 3; any other value, including the default "TLS",
        ' sets TLS 1.2 for every later .NET web request in the process.
        If SSLType = "SSL3" Then
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Ssl3
        Else
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        End If
        ' QuotingSoftware is normally loaded later by SetSyncVariables, so on a first start it is
        ' still Nothing, which VB compares as equal to "", and sync stays off here.
        SyncEnabled = (QuotingSoftware <> "")
        If SyncEnabled Then SyncEnabled = Sync.DataPathValid("", "")
        InstallPath = ReadReg("InstallLocation", Nothing, "Software\Microsoft\Windows\CurrentVersion\Uninstall\BririFen Touch", RegistryRootTypes.HKLM)
        ' "And" evaluates both sides, so FolderExists is called even when the registry value was
        ' missing.
        InstalledLocally = (FolderExists(InstallPath) And InstallPath <> "")
        ComputerName = System.Environment.MachineName
        ComputerUsername = System.Environment.UserName
        HScrollBarSize = SystemInformation.HorizontalScrollBarHeight
        VScrollBarSize = SystemInformation.VerticalScrollBarWidth
        WriteReg("AppPath", AppPath, REGMainPath, RegistryRootTypes.HKCU)
        WriteReg("AppVersion", AppVersion, REGMainPath, RegistryRootTypes.HKCU)
        ' The XML contents come back as flattened "SQLSERVER.Name" keys. Each field is cleared
        ' before its lookup, so a key absent from the file leaves that setting empty; if the file
        ' yields no entries at all, SQL keeps whatever it held before.
        Dim dData As Dictionary(Of String, String) = ReadXMLFile(SQLConnectionFile)
        If dData.Count > 0 Then
            SQL.Address = ""
            If dData.ContainsKey("SQLSERVER.Address") Then SQL.Address = dData("SQLSERVER.Address")
            SQL.Client = ""
            If dData.ContainsKey("SQLSERVER.Client") Then SQL.Client = dData("SQLSERVER.Client")
            SQL.Port = ""
            If dData.ContainsKey("SQLSERVER.Port") Then SQL.Port = dData("SQLSERVER.Port")
            SQL.Instance = ""
            If dData.ContainsKey("SQLSERVER.Instance") Then SQL.Instance = dData("SQLSERVER.Instance")
            SQL.Database = ""
            If dData.ContainsKey("SQLSERVER.Database") Then SQL.Database = dData("SQLSERVER.Database")
            SQL.Username = ""
            If dData.ContainsKey("SQLSERVER.Username") Then SQL.Username = dData("SQLSERVER.Username")
            SQL.Password = ""
            If dData.ContainsKey("SQLSERVER.Password") Then SQL.Password = dData("SQLSERVER.Password")
            SQL.ConnectionString = ""
            If dData.ContainsKey("SQLSERVER.ConnectionString") Then SQL.ConnectionString = dData("SQLSERVER.ConnectionString")
        End If
        ' The file stores the password encrypted. Decrypt returns an empty string for empty input
        ' and for text that cannot be decrypted with the key.
        SQL.Password = Decrypt(SQL.Password, CryptKey)
        UT("O") = "Owner"
        UT("M") = "Manager"
        UT("F") = "Foreman"
        UT("U") = "Standard User"
        UT("") = "?"
        SelectedDate = Now
        Return ""
    End Function
    ''' <summary>
    ''' Builds the search field list, whose Key column holds fixed identifiers and whose Value
    ''' column holds translated labels. It needs an open connection because the custom field's label
    ''' comes from the database, with the translated "Custom" as the default.
    ''' </summary>
    Public Sub SetVariablesAfterConnection()
        JobSearchFields = New DataTable
        JobSearchFields.Columns.Add("Key")
        JobSearchFields.Columns.Add("Value")
        JobSearchFields.Rows.Add("Any Field", Translate("Any Field"))
        JobSearchFields.Rows.Add("Job Number", Translate("Job Number"))
        JobSearchFields.Rows.Add("Estimate Number", Translate("Estimate Number"))
        JobSearchFields.Rows.Add("Date In", Translate("Date In"))
        JobSearchFields.Rows.Add("Date Out", Translate("Date Out"))
        JobSearchFields.Rows.Add("Date Out Target", Translate("Date Out Target"))
        JobSearchFields.Rows.Add("Date In/Out", Translate("Date In/Out"))
        JobSearchFields.Rows.Add("Customer", Translate("Customer"))
        JobSearchFields.Rows.Add("Rego", Translate("Rego"))
        JobSearchFields.Rows.Add("Vehicle", Translate("Vehicle"))
        JobSearchFields.Rows.Add("Insurer", Translate("Insurer"))
        JobSearchFields.Rows.Add("Claim Number", Translate("Claim Number"))
        JobSearchFields.Rows.Add("Address", Translate("Address"))
        JobSearchFields.Rows.Add("CustomField", DBM.Field("CustomField", Translate("Custom")))
        JobSearchFields.Rows.Add("ID", Translate("ID"))
    End Sub
    ''' <summary>
    ''' Loads the quoting software sync settings. When bSkipDBVariables is True, the current
    ''' database values are kept, but the registry values, SyncPath override and enabled state are
    ''' still recomputed. rConfig lets a caller pass an already opened Config table.
    ''' </summary>
    Public Sub SetSyncVariables(Optional ByVal bSkipDBVariables As Boolean = False, Optional ByVal rConfig As DataTable = Nothing)
        ' A snapshot of the three settings that define the sync target, compared at the end to
        ' decide whether the sync engine must be re-initialised.
        Dim sPrevious As String = QuotingSoftware & "|" & SyncPath & "|" & SyncParameter1
        If Not bSkipDBVariables Then
            QuotingSoftware = ToStr(DBM.Field("QuotingSoftware", , rConfig))
            SyncPath = ToStr(DBM.Field("SyncPath", , rConfig))
            SyncImagePath = ToStr(DBM.Field("ImagePath", , rConfig))
            InsurerMaterialException = ToStr(DBM.Field("InsurerMaterialException", , rConfig))
            ' "50|80" is used when the Config field has no value.
            SyncParameter1 = ToStr(DBM.Field("SyncParameter1", "50|80", rConfig))
        End If
        SyncInterval = ToInt(ReadReg("SynchroniseInterval", 0, REGMainPath, RegistryRootTypes.HKCU))
        QuickSync = ToBool(ReadReg("QuickSync", False, REGMainPath, RegistryRootTypes.HKCU))
        ' For Sync.IsBigThree, the configured path is replaced by a bundled executable: a relative
        ' build path in development, or ems.exe beside the application otherwise.
        If Sync.IsBigThree() Then SyncPath = IIf(DevEnvironment, "..\..\EMS Sync\bin\ems.exe", AppPath & "ems.exe")
        QSIcon = My.Resources.sync
        SyncEnabled = (QuotingSoftware <> "")
        ' Only for these two quoting software values does sync also require SyncPath to be an
        ' existing folder; the other values are enabled by a non-empty name alone.
        If SyncEnabled AndAlso (QuotingSoftware = "AutoQuote" Or QuotingSoftware = "PPG") Then SyncEnabled = FolderExists(SyncPath)
        ' LastSync is cleared when sync is disabled, so it is never stale text from an earlier
        ' configuration.
        If SyncEnabled Then LastSync = DBM.Field("LastSync", , rConfig) Else LastSync = ""
        ' Re-initialising only on a change avoids restarting sync on routine refreshes; for
        ' example, changing SyncPath from one folder to another triggers Sync.Initialise(True).
        If Not (sPrevious = QuotingSoftware & "|" & SyncPath & "|" & SyncParameter1) Then Sync.Initialise(True)
    End Sub
    ''' <summary>
    ''' Reads the Config and CommRules tables into globals and then validates the settings the
    ''' application cannot run without. It returns an empty string when everything is in order,
    ''' otherwise the translated message for the first failed check. bRoutineRefresh reloads the
    ''' values and skips validation, and bSetSyncVariables controls whether sync settings are
    ''' reloaded as well.
    ''' </summary>
    Public Function SetDBVariables(Optional ByVal bSetSyncVariables As Boolean = True, Optional bRoutineRefresh As Boolean = False) As String
        ' The Config table is opened once and passed to every DBM.Field call below.
        Dim dtCfg As DataTable = DBM.OpenTable("*", "Config", "", "")
        DBMVersion = DBM.Version
        DBMVersionString = DBM.VersionAsString
        AppLatestVersion = ToDec(DBM.Field("AppLatestVersion", 0, dtCfg), -1)
        DBLatestVersion = ToDec(DBM.Field("DBLatestVersion", 0, dtCfg), -1)
        ExtractLabour = ToBool(DBM.Field("ExtractLabour", True, dtCfg))
        IncludeSuperInCosts = ToBool(DBM.Field("IncludeSuperInCosts", True, dtCfg))
        Language = DBM.Field("TranslationLanguage", "English", dtCfg)
        Client.BusinessAddress = DBM.Field("BusinessAddress", , dtCfg)
        Client.BusinessEmail = DBM.Field("BusinessEmail", , dtCfg)
        Client.PayPeriodStart = ToDate(DBM.Field("PayPeriodStart", , dtCfg), DTDBFull)
        Client.PayPeriodLength = ToInt(DBM.Field("PayPeriodLength", , dtCfg))
        QueryTimeout = ToInt(DBM.Field("QueryTimeout", "120", dtCfg))
        TargetHoursPerVehicle = ToDec(DBM.Field("TargetHoursPerVehicle", 4, dtCfg), -1)
        TargetCycleTime = ToDec(DBM.Field("TargetCycleTime", 4, dtCfg), -1)
        TargetKeyToKey = ToDec(DBM.Field("TargetKeyToKey", 7, dtCfg), -1)
        TimeLogEnabled = ToBool(DBM.Field("TimeLogEnabled", True, dtCfg))
        TimeLogMinTime = ToInt(DBM.Field("TimeLogMinTime", 30, dtCfg))
        MessageRetentionDays = ToInt(DBM.Field("MessageRetentionDays", 30, dtCfg))
        InvalidLogHours = ToInt(DBM.Field("InvalidLogHours", 14, dtCfg))
        ' This must run before the validation block, which checks Client.SubscriptionKey and
        ' Client.Code.
        SetSubscriptionVariables(dtCfg)
        If bSetSyncVariables Then SetSyncVariables(, dtCfg)
        SMSProvider = DBM.Field("SMSProvider", , dtCfg)
        SMSCountry = DBM.Field("SMSCountry", , dtCfg)
        SMSFrom = DBM.Field("SMSFrom", , dtCfg)
        SMSUsername = DBM.Field("SMSUsername", , dtCfg)
        ' Both SMS and email passwords are stored encrypted with CryptKey; a value that cannot be
        ' decrypted becomes an empty string.
        SMSPassword = Decrypt(DBM.Field("SMSPassword", , dtCfg), CryptKey)
        SMSMobile = DBM.Field("SMSMobile", , dtCfg)
        EmailServer = DBM.Field("EmailServer", , dtCfg)
        EmailPort = DBM.Field("EmailPort", , dtCfg)
        EmailSSL = ToBool(DBM.Field("EmailSSL", , dtCfg))
        EmailAddress = DBM.Field("EmailAddress", , dtCfg)
        EmailUsername = DBM.Field("EmailUsername", , dtCfg)
        EmailPassword = Decrypt(DBM.Field("EmailPassword", , dtCfg), CryptKey)
        Dim dtRules As DataTable = DBM.OpenTable("*", "CommRules", "", "")
        Dim sEvent As String
        ' Rows with an empty Event are skipped. When two rows share an event, the later row
        ' overwrites the earlier one in all six dictionaries.
        For Each drtRule As DataRow In dtRules.Rows
            sEvent = ToStr(drtRule("Event"))
            If sEvent <> "" Then
                AutoNotify(sEvent) = ToBool(drtRule("IsEnabled"))
                AutoMessage(sEvent) = ToStr(drtRule("Message"))
                AutoSMSCustomer(sEvent) = ToBool(drtRule("SMSCustomer"))
                AutoSMSAssessor(sEvent) = ToBool(drtRule("SMSAssessor"))
                AutoEmailCustomer(sEvent) = ToBool(drtRule("EmailCustomer"))
                AutoEmailAssessor(sEvent) = ToBool(drtRule("EmailAssessor"))
            End If
        Next
        ' Called twice, with the "Office" prefix for the office schedule and an empty prefix for
        ' the general schedule, filling the matching day, from, to and hour members of Client.
        UpdateWorkingHours(dtCfg, "Office", Client.OfficeWorkDays, Client.OfficeWorkFrom, Client.OfficeWorkTo, Client.OfficeWorkHours, Client.OfficeWorkingDays, Client.OfficeWorkingHours)
        UpdateWorkingHours(dtCfg, "", Client.WorkDays, Client.WorkFrom, Client.WorkTo, Client.WorkHours, Client.WorkingDays, Client.WorkingHours)
        ' The checks run in order, and only the first failure is reported.
        If Not bRoutineRefresh Then
            If Client.SubscriptionKey = "" Then
                Return Translate("The license key has Not been entered") & "!"
            ElseIf Client.Code = "" Then
                Return Translate("The client code has Not been entered") & "!"
            ElseIf Client.PayPeriodLength < 1 Then
                Return Translate("Your payroll period must be specified")
            ElseIf TargetHoursPerVehicle = 0 Or TargetCycleTime = 0 Or TargetKeyToKey = 0 Then
                Return Translate("The target values must be set")
            ElseIf Client.WorkingDays < 1 Or Client.WorkingDays > 7 Then
                Return Translate("Your working days must be specified")
            ElseIf Client.OfficeWorkingDays < 1 Or Client.OfficeWorkingDays > 7 Then
                Return Translate("Your working days must be specified")
            ElseIf Client.WorkingHours < 1 Or Client.WorkingHours > 168 Then
                Return Translate("Your business hours must be specified")
            ElseIf Client.OfficeWorkingHours < 1 Or Client.OfficeWorkingHours > 168 Then
                Return Translate("Your business hours must be specified")
            ElseIf Client.WorkDays.Count < 1 Or Client.WorkFrom.Count < 1 Or Client.WorkTo.Count < 1 Then
                Return Translate("Your working days And hours must be specified")
            ElseIf Client.OfficeWorkDays.Count < 1 Or Client.OfficeWorkFrom.Count < 1 Or Client.OfficeWorkTo.Count < 1 Then
                Return Translate("Your working days And hours must be specified")
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Connects DBM using the settings in SQL, brings an older database up to version 2.65, loads
    ''' configuration and registers this computer. It returns an empty string on success or an error
    ''' message, with ErrorType recording which stage failed. With bConnectionTest, connection
    ''' failures are also shown in a message box.
    ''' </summary>
    Public Function OpenConnection(Optional bConnectionTest As Boolean = False) As String
        ' Any runtime error in the steps below jumps to L0, which reports it as a connection
        ' error.
        On Error GoTo L0
        Dim sResult As String = ""
        ' For a connection test while a connection already exists, this computer is deregistered
        ' first so that the new connection can register it again.
        If bConnectionTest And DBM.ConnectedOk Then DeRegisterComputer()
        DBM.ServerProvider = SQL.Client
        DBM.ServerAddress = SQL.Address
        DBM.ServerPort = SQL.Port
        DBM.ServerInstance = SQL.Instance
        DBM.ServerDatabaseName = SQL.Database
        DBM.ServerUsername = SQL.Username
        DBM.ServerPassword = SQL.Password
        DBM.ConnectionString = SQL.ConnectionString
        ' DBM.Connect returns an empty string on success and an error text otherwise.
        sResult = DBM.Connect(False, False)
        If sResult <> "" Then
            If bConnectionTest Then Msg(sResult, Translate("Database Connection Failed"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            ErrorType = ErrorTypes.ETConnection
            Return sResult
        End If
        If DBM.ConnectedOk Then
            ' Removing before adding keeps exactly one DatabaseUpdated subscription, however many
            ' times OpenConnection runs.
            RemoveHandler DBM.DataUpdated, AddressOf DatabaseUpdated
            AddHandler DBM.DataUpdated, AddressOf DatabaseUpdated
            DBM.Version = ToDec(DBM.Field("DBVersion"), -1)
            DBMVersion = DBM.Version
            DBMVersionString = DBM.VersionAsString
            ' The database records the lowest application version it accepts; an older application
            ' stops here instead of working with a newer schema.
            If ToDec(AppVersion, -1) < ToDec(DBM.Field("AppVersion"), -1) Then
                ErrorType = ErrorTypes.ETVersion
                Return Translate("You must update the software to work with the database")
            ElseIf DBMVersion < 2.65D Then
                Dim dbCurrentVersion As Decimal = DBMVersion
                Dim bUpdateResult As Boolean = True
                UpdateInProgress = True
                ' The kill file exists only while the upgrade is running and is deleted
                ' afterwards.
                WriteTextFile(KillFile, "", False)
                Do Until DBMVersion = 2.65D Or bUpdateResult = False
                    bUpdateResult = UpdateDatabase(DBMVersion)
                    DBMVersion = ToDec(DBM.Field("DBVersion"), -1)
                Loop
                DeleteFile(KillFile)
                UpdateInProgress = False
                DBM.Version = DBMVersion
                ' Success is reported only if the version changed and reached at least 2.65; a
                ' failed first step, or a stop below 2.65, returns the version error together with
                ' ContactUsMsg.
                If DBMVersion <> dbCurrentVersion And DBMVersion >= 2.65D Then
                    Msg(Translate("Your database has successfully been updated to version") & " " & DBM.VersionAsString, Translate("Database Update Successful"), MsgIcon.Information, "Ok", 0, True, Nothing, Nothing)
                Else
                    ErrorType = ErrorTypes.ETVersion
                    Return Translate("Failed to update your database to version") & " " & DBM.VersionAsString & "!" & ContactUsMsg
                End If
            End If
            ' Configuration is loaded with validation, so missing licence, payroll, target or
            ' working-hours settings stop the connection here.
            sResult = SetDBVariables()
            If sResult <> "" Then
                ErrorType = ErrorTypes.ETDBVariables
                Return sResult
            End If
            ' These SQL Server calls first enable advanced options, then allow ad hoc distributed
            ' queries, then set the remote query timeout and query wait to QueryTimeout seconds;
            ' each RECONFIGURE applies the preceding changes.
            DBM.ExecuteNonQuery("sp_configure 'Show Advanced Options', 1;", True, True)
            DBM.ExecuteNonQuery("RECONFIGURE;", True, True)
            DBM.ExecuteNonQuery("sp_configure 'Ad Hoc Distributed Queries', 1;", True, True)
            DBM.ExecuteNonQuery("sp_configure 'Remote Query Timeout', '" & QueryTimeout & "';", True, True)
            DBM.ExecuteNonQuery("sp_configure 'Query Wait', '" & QueryTimeout & "';", True, True)
            DBM.ExecuteNonQuery("RECONFIGURE;", True, True)
            If Not RegisterComputer() Then
                ErrorType = ErrorTypes.ETDBVariables
                Return Translate("Failed to register connection")
            End If
        End If
        ' This point is also reached when Connect returned no error but DBM.ConnectedOk is False;
        ' the result is then still an empty string.
        ErrorType = ErrorTypes.ETNone
        DeleteFile(KillFile)
        Return ""
' Err.Description carries the message of whatever statement failed.
L0:     ErrorType = ErrorTypes.ETConnection
        Return Err.Description
    End Function
    Public Sub CloseConnection()
        ' Resume Next makes each step run even if an earlier one fails.
        On Error Resume Next
        DeRegisterComputer()
        DBM.Disconnect()
        DBM.OleConnection.Dispose()
    End Sub
    ''' <summary>
    ''' Fills a VB Collection from delimited text. The caller must pass a non-Nothing collection
    ''' even when replacing it, because Nothing makes the routine exit without creating one. For
    ''' example, "a,b,c" with "," adds three items, and "a,,b" adds an empty middle item.
    ''' </summary>
    Public Sub CollectionFromString(ByRef cCollection As Collection, ByVal sString As String, ByVal sDelimiter As String, Optional ByVal bAppend As Boolean = False)
        If cCollection Is Nothing Then Exit Sub
        If Not bAppend Then cCollection = New Collection
        ' This check follows the reset, so empty text without bAppend leaves a new, empty
        ' collection.
        If sString = "" Then Exit Sub
        Dim asString() As String = sString.Split(sDelimiter)
        Dim i As Integer
        For i = 0 To UBound(asString)
            cCollection.Add(asString(i).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Joins the items of any indexable collection, or each item's Tag when bUseTag is set. VB
    ''' Collections are indexed from 1 by default; bStartAtZero is for zero-based lists, where a
    ''' count of 3 walks indexes 0 to 2. Items are late bound, so with bUseTag each item must expose
    ''' a Tag.
    ''' </summary>
    Public Function StringFromCollection(ByRef oCollection As Object, ByVal sDelimiter As String, Optional ByVal bUseTag As Boolean = False, Optional ByVal bStartAtZero As Boolean = False) As String
        If oCollection Is Nothing Then Return ""
        Dim sString As String = ""
        Dim i As Integer
        Dim iStart As Integer = 1
        Dim iCorrection As Integer = 0
        If bStartAtZero Then
            iStart = 0
            iCorrection = -1
        End If
        For i = iStart To oCollection.Count + iCorrection
            If bUseTag Then
                sString &= oCollection.Item(i).Tag & sDelimiter
            Else
                sString &= oCollection.Item(i).ToString & sDelimiter
            End If
        Next
        ' TrimEnd is given the finished string and the delimiter that follows each item.
        TrimEnd(sString, sDelimiter)
        Return sString
    End Function
    ''' <summary>
    ''' Joins one column's values from a DataTable or DataGridView; any other object gives an empty
    ''' string. With Resume Next, a row whose cell is missing or holds Nothing (so ToString fails)
    ''' is left out instead of stopping the loop.
    ''' </summary>
    Public Function StringFromColumn(ByRef oTableOrGrid As Object, ByVal sFieldName As String, Optional ByVal sDelimiter As String = ",") As String
        On Error Resume Next
        Dim sString As String = ""
        Dim i As Integer
        If TypeOf oTableOrGrid Is DataTable Then
            For i = 0 To oTableOrGrid.Rows.Count - 1
                sString &= oTableOrGrid.Rows(i).Item(sFieldName).ToString & sDelimiter
            Next
        ElseIf TypeOf oTableOrGrid Is DataGridView Then
            For i = 0 To oTableOrGrid.Rows.Count - 1
                sString &= oTableOrGrid.Rows(i).Cells(sFieldName).Value.ToString & sDelimiter
            Next
        End If
        TrimEnd(sString, sDelimiter)
        Return sString
    End Function
    ''' <summary>
    ''' Joins every column of row iRow in column order; sFieldName plays no part in the result.
    ''' Errors are resumed, so an out-of-range row leaves the result empty.
    ''' </summary>
    Public Function StringFromRSRow(ByRef rTable As DataTable, ByVal iRow As Integer, ByVal sFieldName As String, Optional ByVal sDelimiter As String = ",") As String
        On Error Resume Next
        Dim sString As String = ""
        Dim i As Integer
        For i = 0 To rTable.Columns.Count - 1
            sString &= rTable.Rows(iRow).Item(i).ToString & sDelimiter
        Next
        TrimEnd(sString, sDelimiter)
        Return sString
    End Function
    ''' <summary>
    ''' Serialises the dictionary in enumeration order, so {a:1, b:2} becomes "a=1,b=2". Keys and
    ''' values are not escaped, so text containing either delimiter cannot be split back apart
    ''' unambiguously.
    ''' </summary>
    Public Function StringFromDictionary(ByRef dDictionary As Dictionary(Of String, String), Optional ByVal sKeyDelimiter As String = ",", Optional ByVal sValueDelimiter As String = "=") As String
        If dDictionary Is Nothing Then Return ""
        Dim sResult As String = ""
        For Each kvp As KeyValuePair(Of String, String) In dDictionary
            sResult &= kvp.Key & sValueDelimiter & kvp.Value & sKeyDelimiter
        Next
        TrimEnd(sResult, sKeyDelimiter)
        Return sResult
    End Function
    ''' <summary>
    ''' Errors are resumed, so a missing field leaves the collection empty instead of failing, and
    ''' ToStr converts each cell before it is added.
    ''' </summary>
    Public Function AutoCollectionFromRSColumn(ByRef rTable As DataTable, ByVal sFieldName As String) As Windows.Forms.AutoCompleteStringCollection
        Dim acl As New Windows.Forms.AutoCompleteStringCollection
        On Error Resume Next
        Dim i As Integer
        For i = 0 To rTable.Rows.Count - 1
            acl.Add(ToStr(rTable.Rows(i).Item(sFieldName)))
        Next
        Return acl
    End Function
    ''' <summary>
    ''' GetField without binding flags finds only public fields, and a name that does not match
    ''' returns Nothing.
    ''' </summary>
    Public Function GetStructureMemberValue(ByRef oStructure As Object, ByVal sName As String) As Object
        Dim fInfo As FieldInfo = oStructure.GetType().GetField(sName)
        If Not fInfo Is Nothing Then Return fInfo.GetValue(oStructure)
        Return Nothing
    End Function
    ''' <summary>
    ''' Maps each public field name of the type to the value it has in oDeclaredStructure, converted
    ''' to String when assigned. On error, ShowError is called and the function returns Nothing.
    ''' </summary>
    Public Function DictionaryFromStructure(ByRef oStructure As Type, ByRef oDeclaredStructure As Object) As Dictionary(Of String, String)
        On Error GoTo L0
        Dim dDictionary As New Dictionary(Of String, String)
        For Each fInfo As FieldInfo In oStructure.GetFields()
            dDictionary(fInfo.Name) = fInfo.GetValue(oDeclaredStructure)
        Next
        Return dDictionary
L0:     ShowError(Err, "DictionaryFromStructure")
    End Function
    ''' <summary>
    ''' Copies values from the controls gathered by HandleControls into dData, keyed by each
    ''' control's Tag. When sSqlTable is given, a one-row schema query supplies each column's type
    ''' and MaxLength, which decide how checkboxes and combo boxes are encoded and where text is
    ''' truncated.
    ''' </summary>
    Public Sub DictionaryFromControls(oContainer As Control, ByRef dData As Dictionary(Of String, String), Optional ByVal sSqlTable As String = "", Optional ByVal bSqlMode As Boolean = True, Optional ByVal bUseDatesOnly As Boolean = True)
        Dim colCtrls As New Collection
        On Error GoTo L4
        HandleControls(oContainer, colCtrls)
        Dim sValue As String
        Dim dtSchema As DataTable = Nothing
        Dim dtcColumn As DataColumn = Nothing
        If sSqlTable <> "" Then dtSchema = DBM.OpenSchema("SELECT TOP 1 * FROM " & sSqlTable)
        Dim sKey As String
        ' lMaxLength is not reset on each pass; without a schema it stays 0, which disables
        ' truncation.
        Dim lMaxLength As Long
        Dim sDataType As String
        Dim bUpdateRecord As Boolean
        For Each ctrObject As Object In colCtrls
            sKey = ctrObject.Tag
            sValue = ""
            sDataType = ""
            bUpdateRecord = True
            If dtSchema IsNot Nothing Then
                dtcColumn = dtSchema.Columns(sKey)
                sDataType = dtcColumn.DataType.ToString
                lMaxLength = dtcColumn.MaxLength
            End If
            If TypeOf ctrObject Is CheckBox Then
                ' A bit column receives "1" or "0", and a one-character column receives "Y" or
                ' "N". Without a schema, both tests fail and the checkbox's Text is stored.
                If sDataType = "System.Boolean" Then
                    If ctrObject.Checked Then sValue = "1" Else sValue = "0"
                ElseIf lMaxLength = 1 Then
                    If ctrObject.Checked Then sValue = "Y" Else sValue = "N"
                Else
                    sValue = ctrObject.Text
                End If
            ElseIf TypeOf ctrObject Is DateTimePicker Then
                sValue = ctrObject.value
                ' bUseDatesOnly stores only the date, such as "2020-03-15"; otherwise time is
                ' included, as in "2020-03-15 14:05:00".
                sValue = IIf(bUseDatesOnly, ToDateStr(sValue, DTDB, "", Nothing), ToDateStr(sValue, DTDBFull, "", Nothing))
            ElseIf TypeOf ctrObject Is NumericUpDown Or TypeOf ctrObject Is TrackBar Then
                sValue = ctrObject.value
            ElseIf TypeOf ctrObject Is ComboBox Then
                ' Without a schema, sDataType is empty, so the Case Else stores SelectedIndex,
                ' which is -1 when nothing is selected. A Byte column stores the index only when
                ' something is selected, and an Int32 column stores the bound SelectedValue.
                Select Case sDataType
                    Case "System.String"
                        ' Only a bound, non-editable list stores SelectedValue; an editable combo
                        ' box stores the text the user typed.
                        If ctrObject.DropDownStyle = ComboBoxStyle.DropDownList And ctrObject.DataSource IsNot Nothing Then
                            sValue = ToStr(ctrObject.SelectedValue)
                        Else
                            sValue = ctrObject.Text
                        End If
                    Case "System.Byte"
                        If ctrObject.SelectedIndex > -1 Then sValue = ctrObject.SelectedIndex
                    Case "System.Int32"
                        sValue = ToLng(ctrObject.SelectedValue)
                    Case Else
                        sValue = ctrObject.SelectedIndex
                End Select
            Else
                sValue = ctrObject.Text
            End If
            If bUpdateRecord Then
                If sValue <> "" Then
                    ' Non-string columns report MaxLength as -1, so only positive limits trim;
                    ' with a limit of 5, "ABCDEFG" becomes "ABCDE".
                    If Not lMaxLength <= 0 And Len(sValue) > lMaxLength Then sValue = Mid(sValue, 1, lMaxLength)
                End If
            End If
            dData(sKey) = sValue
        Next
' Errors 5 and 9 are cleared and execution continues with the next statement; any other error goes
' to ShowError and ends the routine.
L4:     If Err.Number = 5 Or Err.Number = 9 Then
            Err.Clear()
            Resume Next
        End If
        ShowError(Err, "DictionaryFromControls")
    End Sub
    ''' <summary>
    ''' Pairs parallel delimited lists, so keys "a,b" with values "1,2" give a=1 and b=2, and a
    ''' repeated key keeps its last value. Without bAppend, the dictionary is replaced before the
    ''' counts are compared, so a count mismatch leaves it empty. bSqlMode doubles single quotes,
    ''' turning O'Neil into O''Neil.
    ''' </summary>
    Public Sub DictionaryFromString(ByRef dDictionary As Dictionary(Of String, String), ByVal sKeys As String, ByVal sValues As String, Optional ByVal sDelimiter As String = ",", Optional ByVal bSqlMode As Boolean = False, Optional ByVal bAppend As Boolean = False)
        On Error GoTo L0
        If dDictionary Is Nothing Then Exit Sub
        If sKeys = "" Then Exit Sub
        If Not bAppend Then dDictionary = New Dictionary(Of String, String)
        Dim asKeys() As String = sKeys.Split(sDelimiter)
        Dim asValues() As String = sValues.Split(sDelimiter)
        If asKeys.Length <> asValues.Length Then
            Msg(Translate("The number of keys and values don't match") & "!", Translate("Mismatched Data"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
            Exit Sub
        End If
        Dim sValue As String
        For i As Integer = 0 To UBound(asKeys)
            sValue = asValues(i)
            If bSqlMode Then sValue = Replace(sValue, "'", "''")
            dDictionary(asKeys(i)) = sValue
        Next
L0:     ShowError(Err, "DictionaryFromString")
    End Sub
    ''' <summary>
    ''' Parses "key=value" pairs such as "a=1,b=2". A pair with no value delimiter ("c") or with
    ''' more than one ("d=1=2") is skipped silently. bSqlMode and bAppend behave as in
    ''' DictionaryFromString.
    ''' </summary>
    Public Sub DictionaryFromString2(ByRef dDictionary As Dictionary(Of String, String), ByVal sData As String, Optional ByVal sKeyDelimiter As String = ",", Optional ByVal sValueDelimiter As String = "=", Optional ByVal bSqlMode As Boolean = False, Optional ByVal bAppend As Boolean = False)
        On Error GoTo L0
        If dDictionary Is Nothing Then Exit Sub
        If sData = "" Then Exit Sub
        If Not bAppend Then dDictionary = New Dictionary(Of String, String)
        Dim asData() As String = sData.Split(sKeyDelimiter)
        Dim asTmpData() As String
        Dim sValue As String
        For i As Integer = 0 To UBound(asData)
            asTmpData = asData(i).Split(sValueDelimiter)
            If UBound(asTmpData) = 1 Then
                sValue = asTmpData(1)
                If bSqlMode Then sValue = Replace(sValue, "'", "''")
                dDictionary(asTmpData(0)) = sValue
            End If
        Next
L0:     ShowError(Err, "DictionaryFromString2")
    End Sub
    ''' <summary>
    ''' Accepts either a DataTable, using row iRow, or a single DataRow. If a defaults dictionary is
    ''' passed, that same object is filled and returned, so the caller's dictionary is changed;
    ''' column values overwrite defaults with matching keys.
    ''' </summary>
    Public Function DictionaryFromRSRow(ByRef rTableOrRow As Object, Optional ByVal iRow As Integer = 0, Optional ByRef dDefaultsDictionary As Object = Nothing) As Dictionary(Of String, String)
        Dim rData As DataRow
        Dim dData As Dictionary(Of String, String)
        If dDefaultsDictionary IsNot Nothing Then dData = dDefaultsDictionary Else dData = New Dictionary(Of String, String)
        On Error GoTo L0
        If TypeOf rTableOrRow Is DataTable Then
            rData = rTableOrRow.Rows(iRow)
        Else
            rData = rTableOrRow
        End If
        Dim oValue As Object
        For Each dcCol As DataColumn In rData.Table.Columns
            oValue = rData(dcCol)
            ' DBNull becomes an empty string, so every returned value is text.
            If oValue.GetType().ToString = "System.DBNull" Then oValue = ""
            dData(dcCol.ColumnName) = oValue
        Next
        Return dData
L0:     ShowError(Err, "DictionaryFromRSRow")
    End Function
    ''' <summary>
    ''' Rows follow the dictionary's enumeration order; Nothing input returns Nothing instead of an
    ''' empty table.
    ''' </summary>
    Public Function TableFromDictionary(ByVal dDictionary As Dictionary(Of String, String)) As DataTable
        On Error GoTo L0
        If dDictionary Is Nothing Then Return Nothing
        Dim rTable As New DataTable
        rTable.Columns.Add("Key", Type.GetType("System.String"))
        rTable.Columns.Add("Value", Type.GetType("System.String"))
        Dim rData As DataRow
        For Each kvp As KeyValuePair(Of String, String) In dDictionary
            rData = rTable.NewRow
            rData("Key") = kvp.Key
            rData("Value") = kvp.Value
            rTable.Rows.Add(rData)
        Next
        Return rTable
L0:     ShowError(Err, "TableFromDictionary")
    End Function
    Public Function ToFriendlyDate(ByVal dtDate As DateTime, ByVal sFormat As String) As String
        ' One is subtracted from the day count for the range, so a count of 1 shows "Today", a
        ' count of 2 shows "Yesterday", and larger counts use sFormat.
        Dim iDays As Integer = GetTotalDaysInRange(dtDate, Now, True) - 1
        Dim sResult As String
        If iDays = 0 Then
            sResult = Translate("Today")
        ElseIf iDays = 1 Then
            sResult = Translate("Yesterday")
        Else
            sResult = ToDateStr(dtDate, sFormat, "", Nothing)
        End If
        Return sResult
    End Function
    ''' <summary>
    ''' NextDouble lies in [0, 1), so each code falls between 65 and 90, the letters "A" to "Z"; for
    ''' example, 0.5 gives 78, which is "N". A length of 0 or less returns an empty string.
    ''' </summary>
    Public Function GenerateRandomString(ByVal iLength As Integer) As String
        Dim rRandom As New Random()
        Dim i As Integer
        Dim sString As String = ""
        For i = 0 To iLength - 1
            sString &= Chr(CInt(Int(rRandom.NextDouble() * 26 + 65)))
        Next
        Return sString
    End Function
    Public Function GenerateRandomColour() As Color
        Dim alColours As New List(Of Color)
        alColours.Add(ColorTranslator.FromHtml("#f63f2b"))
        alColours.Add(ColorTranslator.FromHtml("#eb1960"))
        alColours.Add(ColorTranslator.FromHtml("#9d1fb2"))
        alColours.Add(ColorTranslator.FromHtml("#6632b9"))
        alColours.Add(ColorTranslator.FromHtml("#3c4cb7"))
        alColours.Add(ColorTranslator.FromHtml("#1993f6"))
        alColours.Add(ColorTranslator.FromHtml("#00a7f6"))
        alColours.Add(ColorTranslator.FromHtml("#00bbd5"))
        alColours.Add(ColorTranslator.FromHtml("#009687"))
        alColours.Add(ColorTranslator.FromHtml("#46b049"))
        alColours.Add(ColorTranslator.FromHtml("#88c43f"))
        alColours.Add(ColorTranslator.FromHtml("#ffc100"))
        alColours.Add(ColorTranslator.FromHtml("#ff9800"))
        alColours.Add(ColorTranslator.FromHtml("#ff5517"))
        alColours.Add(ColorTranslator.FromHtml("#9d9d9d"))
        alColours.Add(ColorTranslator.FromHtml("#5e7c8b"))
        alColours.Add(ColorTranslator.FromHtml("#ff76a4"))
        alColours.Add(ColorTranslator.FromHtml("#d179e0"))
        alColours.Add(ColorTranslator.FromHtml("#546872"))
        Dim rRandom As New Random()
        ' The upper bound of Random.Next is exclusive, so any of the 19 listed colours can be
        ' picked.
        Return alColours(rRandom.Next(0, alColours.Count))
    End Function
    Public Function JoinDateTime(ByVal dtDate As DateTime, ByVal dtTime As DateTime, Optional ByVal bIncludeSeconds As Boolean = False) As DateTime
        ' Milliseconds are always dropped, and seconds are kept only when bIncludeSeconds is True,
        ' so a 14:05:37 time normally joins as 14:05:00.
        Return New DateTime(dtDate.Year, dtDate.Month, dtDate.Day, dtTime.Hour, dtTime.Minute, IIf(bIncludeSeconds, dtTime.Second, 0))
    End Function
    ''' <summary>
    ''' Text that is empty or not a JSON object, including a JSON array, returns Nothing instead of
    ''' raising an error.
    ''' </summary>
    Public Function ToJson(ByVal sJson As String) As JObject
        If sJson = "" Then Return Nothing
        Try
            Return JObject.Parse(sJson)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Text that is empty or not a JSON array returns Nothing.
    ''' </summary>
    Public Function ToJsonArray(ByVal sJson As String) As JArray
        If sJson = "" Then Return Nothing
        Try
            Return JArray.Parse(sJson)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' DES encryption with a key made of the UTF-8 bytes of the first eight key characters and a
    ''' fixed IV, returned as Base64, so the same text and key always give the same output. DES
    ''' requires exactly eight key bytes, so a shorter key fails, and on any failure the exception's
    ''' message is returned instead of ciphertext.
    ''' </summary>
    Public Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        If strText = "" Then Return ""
        Dim byKey() As Byte
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            byKey = Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim byInput() As Byte
            byInput = Encoding.UTF8.GetBytes(strText)
            Dim des As New DESCryptoServiceProvider
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(byInput, 0, byInput.Length)
            cs.FlushFinalBlock()
            Dim ret As String
            ret = Convert.ToBase64String(ms.ToArray())
            Return ret
        Catch ex As Exception
            Err.Clear()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Reverses Encrypt using the same key derivation and IV. Bad Base64, a different key or
    ''' damaged data all return an empty string, which cannot be told apart from an empty original.
    ''' </summary>
    Public Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        If strText = "" Then Return ""
        Dim byKey() As Byte
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte
        Try
            byKey = Encoding.UTF8.GetBytes(Left(sDecrKey, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim utf8Encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return utf8Encoding.GetString(ms.ToArray)
        Catch ex As Exception
            Err.Clear()
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The work factor of 8 means 2^8 = 256 rounds; any failure returns an empty string.
    ''' </summary>
    Public Function BCryptHash(ByVal text As String) As String
        On Error GoTo L0
        Return BCrypt.Net.BCrypt.HashPassword(text, 8, False)
L0:     Return ""
    End Function
    ''' <summary>
    ''' Any failure during verification, such as a hash in the wrong format, counts as a non-match.
    ''' </summary>
    Public Function BCryptVerify(ByVal text As String, ByVal hash As String) As Boolean
        On Error GoTo L0
        Return BCrypt.Net.BCrypt.Verify(text, hash)
L0:     Return False
    End Function
End Module
