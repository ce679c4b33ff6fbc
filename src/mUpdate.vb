' Upgrades the application's SQL Server database one version step per call. UpdateDatabase adds
' 0.01 to the version it is given and runs the SQL statements and helper calls under the matching
' Case. It then writes the new DBVersion and clears StatusCheck. The steps change tables, columns,
' indexes, Config rows and stored passwords. Some also touch the pp2_ems database, keys written
' with WriteReg, or PushAllDataToCloud. Later steps depend on objects created by earlier ones, for
' example step 2.45 renames a column that step 2.43 adds, so steps must run in ascending order
' without gaps. DBUpdate_UpdateJobStatus serves step 2.47 and recomputes event status for every
' open job behind a progress form.
Imports XsysConverter

Module mUpdate
    ''' <summary>
    ''' Equals the highest Case below. If this value is raised without adding a matching Case, that
    ''' step falls into Case Else, and UpdateDatabase returns False without advancing DBVersion.
    ''' </summary>
    Public Const DBMLatestVersion As Decimal = 2.65

    ''' <summary>
    ''' dDBVersion is the version currently stored. True means the step for dDBVersion + 0.01 ran
    ''' and DBVersion was advanced. False means one of four things: no Case exists for that version,
    ''' step 2.11's figure sync returned False, step 2.11's Exit Function left the default result,
    ''' or an exception was caught.
    ''' </summary>
    Public Function UpdateDatabase(ByVal dDBVersion As Decimal) As Boolean

        ' Decimal arithmetic is exact, so 2.64 + 0.01 gives 2.65 and matches Case 2.65. Likewise
        ' 2.59 + 0.01 gives 2.60, which equals Case 2.6 because Decimal compares by value. With
        ' Double, binary rounding could leave a value slightly off every Case.
        Dim dNewDBVersion As Decimal = dDBVersion + 0.01
        ' Only steps 2.03 and 2.04 use this, to hold SQL expression text before it is quoted into
        ' a Mapping row.
        Dim sFieldName As String
        ' Only step 2.16 uses this, to hold the configured subtask that receives the migrated
        ' denib flag.
        Dim iSubTaskID As Integer

        ' No transaction is opened here. If a later statement throws, the statements already run
        ' inside the same Case stay applied, and DBVersion is not advanced.
        Try
            'If the update creates/changes tables or fields, ensure the sync point of the "actions" is AFTER the update

            Select Case dNewDBVersion


                ' Step 2.65 changes Jobs.PayrollFinalised from the int column added in step 2.62
                ' to bit. SQL Server will not alter a column while a default constraint is bound
                ' to it. So the unnamed default is dropped first, the type is changed, and then a
                ' default with a fixed name is added back.
                Case 2.65
                    'UPDATE PAYROLL
                    Dim sConstraintName As String = cConverter.ToStr(DBM.GetFieldValue("[name]", "sys.objects", "[name] Like '%_PayrollFin%'"))
                    ' Step 2.62 created the default without a name, so the lookup uses a LIKE
                    ' pattern on sys.objects; in LIKE, the underscore matches any single
                    ' character. Doubling any closing bracket keeps the found name valid inside
                    ' the square-bracket quoting of DROP CONSTRAINT.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs DROP CONSTRAINT [" & Replace(sConstraintName, "]", "]]") & "]")
                    ' When int converts to bit, 0 stays 0 and any nonzero value becomes 1. For
                    ' example, a stored 2 ends up as 1.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ALTER COLUMN [PayrollFinalised] [bit]")
                    ' The explicit name DF_Jobs_PayrollFinalised lets any later step drop this
                    ' default by name. Step 2.54 handles PinCode that way, without a pattern
                    ' lookup.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD CONSTRAINT [DF_Jobs_PayrollFinalised] DEFAULT(0) FOR [PayrollFinalised]")

                    ' The text is stored exactly as written. It is independent of the DBVersion
                    ' written after the Select.
                    DBM("AppVersion") = "2.621"


                ' Step 2.64 widens MessageTemplates.Message, created as varchar(255) in step 2.03,
                ' to ntext.
                Case 2.64
                    'UPDATE INVOICE
                    DBM.ExecuteNonQuery("ALTER TABLE MessageTemplates ALTER COLUMN [Message] [ntext]", True, True)


                Case 2.63
                    ' Board.Notes started as the Comments column renamed in step 2.1.
                    DBM.ExecuteNonQuery("ALTER TABLE Board ALTER COLUMN [Notes] [ntext]", True, True)

                ' Step 2.62 reworks payroll percentages. The rename has to come first, because the
                ' following UPDATE and all later code use the new name LabourBalance. Every
                ' existing balance then starts equal to LabourClaimed, and LabourAdjustment starts
                ' at 0 through its default.
                Case 2.62

                    'UPDATE PAYROLL
                    DBM.ExecuteNonQuery("sp_rename 'PayrollPercentage.LabourProduced', 'LabourBalance', 'COLUMN'", True, True)
                    'Set all Balances to be the same as the Claimed value(LabourBalance is the old LabourProduced field)
                    DBM.ExecuteNonQuery("UPDATE PayrollPercentage SET LabourBalance=LabourClaimed", True, True)
                    'Add the LabourAdjustment field
                    DBM.ExecuteNonQuery("ALTER TABLE PayrollPercentage ADD [LabourAdjustment] float NOT NULL DEFAULT(0)", True, True)

                    ' Added as int with a default of 0. Step 2.65 converts it to bit, which is why
                    ' that step has to find this default by pattern.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [PayrollFinalised] int NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [PayrollFinalisedDate] [datetime] NULL", True, True)

                    ' This table has no primary key or identity column. The same payroll,
                    ' employee, job and task combination can therefore appear more than once, for
                    ' example once normally and once with IsAdjustment set.
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[PayrollPercentageData]
                    (
	                    [PayrollID] [int] NOT NULL,
	                    [EmployeeID] [int] NOT NULL,
                        [JobID] [int] NOT NULL,
	                    [TaskID] [int] NOT NULL,
                        [JobNum] [nvarchar](10) NOT NULL,
                        [TaskCode] [nvarchar](10) NOT NULL,
	                    [LabourClaimed] [float] NOT NULL DEFAULT(0),
	                    [IsAdjustment] [bit] NULL DEFAULT(0)
                    )", False)
                    ' The key order PayrollID, EmployeeID, JobID, TaskID lets a lookup that
                    ' filters on PayrollID alone, or on PayrollID and EmployeeID, use this index.
                    DBM.ExecuteNonQuery("CREATE INDEX IX_PayrollPercentageData ON PayrollPercentageData (PayrollID,EmployeeID,JobID,TaskID)", False)


                    'UPDATE INVOICE
                    DBM.ExecuteNonQuery("ALTER TABLE pp2_ems.dbo.Jobs ADD [DateInvoiced] [datetime] NULL", False, True)

                    ' The DBVersion row in pp2_ems.dbo.Config advances together with each pp2_ems
                    ' column added here. It goes 1.01 in step 2.24, 1.02 in step 2.43, 1.03 in
                    ' step 2.6 and 1.04 here.
                    DBM.ExecuteNonQuery("UPDATE pp2_ems.dbo.Config SET Data='1.04' WHERE Name='DBVersion'", False, True)

                ' Step 2.61 adds the SubscriptionPlan row with no data.
                Case 2.61

                    'UPDATE PAYROLL
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SubscriptionPlan','')", False)

                ' Step 2.6 adds DateAuthorized to the pp2_ems Jobs table, and step 2.43 already
                ' added the same column to the local Jobs table. The pp2_ems version moves to 1.03
                ' right after.
                Case 2.6
                    'UPDATE STATUS
                    DBM.ExecuteNonQuery("ALTER TABLE pp2_ems.dbo.Jobs ADD [DateAuthorized] [datetime] NULL", False, True)
                    DBM.ExecuteNonQuery("UPDATE pp2_ems.dbo.Config SET Data='1.03' WHERE Name='DBVersion'", False, True)

                    ' The setting is seeded as the text False, not as 0.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('HideTasksOnComplete','False')", False)

                ' Step 2.59 adds the pay type and percentage columns that the payroll percentage
                ' rows depend on. Existing employees get PayType H and a percentage of 0 through
                ' the column defaults.
                Case 2.59

                    'UPDATE PAYROLL
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [PayType] varchar(1) NOT NULL DEFAULT('H')", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [PayPercentage] float NOT NULL DEFAULT(0)", True, True)

                    ' Existing Board rows get PayrollID 0 through the default.
                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [PayrollID] int NOT NULL DEFAULT(0)", True, True)
                    ' Jobs.DateInvoiced is added here on the local database. Step 2.62 later adds
                    ' a column with the same name to pp2_ems Jobs.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsInvoiced] bit NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DateInvoiced] [datetime] NULL", True, True)

                    ' Creates the payroll table, with an identity primary key, for each
                    ' department, employee and date range. Step 2.62 renames its LabourProduced
                    ' column to LabourBalance.
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[PayrollPercentage]
                    (
	                    [ID] [int] IDENTITY(1,1) NOT NULL,
                        [DeptID] [int] NOT NULL,
	                    [EmployeeID] [int] NOT NULL,
	                    [DateFrom] [datetime] NOT NULL,
	                    [DateTo] [datetime] NOT NULL,
	                    [LabourProduced] [float] NOT NULL DEFAULT(0),
	                    [LabourClaimed] [float] NOT NULL DEFAULT(0),
	                    [PayPercentage] [float] NOT NULL DEFAULT(0),
	                    [PayEntitlement] [float] NOT NULL DEFAULT(0),
	                    [Adjustment] [float] NOT NULL DEFAULT(0),
	                    [AdjustmentNote] [nvarchar](100) NULL,
	                    [SuperPercentage] [float] NOT NULL DEFAULT(0),
	                    [PaidAmount] [float] NOT NULL DEFAULT(0),
	                    [PaidSuper] [float] NOT NULL DEFAULT(0),
                                            
                        CONSTRAINT [PK_PayrollPercentage] PRIMARY KEY CLUSTERED ([ID] ASC)
                        WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
                    ) ON [PRIMARY]", False)

                ' Step 2.58 adds a Config row whose value, Custom, is stored alongside the new
                ' Jobs.CustomField column.
                Case 2.58
                    'TIMELOG
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('CustomField','Custom')", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [CustomField] [varchar](50) NULL", False)

                    ' The stored AppVersion text does not follow the step number.
                    DBM("AppVersion") = "2.531"

                ' Step 2.57 creates JobAttributes with no key. A job can therefore hold any number
                ' of attribute and value pairs, and they are found through the JobID index.
                Case 2.57

                    'JOB ATTRIBUTES
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[JobAttributes]
                    (
	                    [JobID] [int] NOT NULL,
	                    [Attribute] [varchar](25) NOT NULL,
	                    [Value] [varchar](50) NOT NULL
                    )", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IX_JobAttributes ON JobAttributes (JobID)", False)

                    'ADD NEW FIELDS FOR SUBTASK GROUPING
                    DBM.ExecuteNonQuery("ALTER TABLE SubTasks ADD [IsGroup] bit NOT NULL DEFAULT(0)", True, True)
                    ' Existing subtasks start as non-groups with GroupLabourMaxValue 0 through the
                    ' defaults.
                    DBM.ExecuteNonQuery("ALTER TABLE SubTasks ADD [GroupLabourMaxValue] float NOT NULL DEFAULT(0)", True, True)


                ' Step 2.56 passes PushAllDataToCloud a SQL filter text on the alias J. It selects
                ' jobs created within the last three months, counted back from Now, that have no
                ' DateUploaded. The date is formatted as yyyy-MM-dd HH:mm:ss, so SQL Server reads
                ' it independently of regional settings.
                Case 2.56
                    'SYNC
                    PushAllDataToCloud("J.Created>='" & cConverter.ToDateStr(Now.AddMonths(-3), "yyyy-MM-dd HH:mm:ss") & "' AND J.DateUploaded IS NULL", True)


                ' Steps 2.55, 2.53 and 2.4 have empty bodies. Reaching them only writes the new
                ' DBVersion and clears StatusCheck.
                Case 2.55

                ' Step 2.54 widens PinCode to six characters with the same drop, alter and re-add
                ' pattern as step 2.65. Here the default already has a known name, so it is
                ' dropped by name.
                Case 2.54
                    DBM.ExecuteNonQuery("ALTER TABLE Employees DROP CONSTRAINT [DF_Employees_PinCode]", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ALTER COLUMN [PinCode] [nvarchar](6)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD CONSTRAINT [DF_Employees_PinCode] DEFAULT ('') FOR [PinCode]", True, True)

                Case 2.53

                ' Step 2.52 adds Key and IsLocked before the INSERT that fills them. Running the
                ' INSERT earlier would fail on the unknown columns.
                Case 2.52

                    'NOTIFY TMC
                    DBM.ExecuteNonQuery("ALTER TABLE MessageTemplates ADD [Key] [varchar](15) NOT NULL DEFAULT('')", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE MessageTemplates ADD [IsLocked] bit NOT NULL DEFAULT(0)", True, True)
                    ' Seeds one locked template with the key TMC_Link. The bracketed word [link]
                    ' is left in the stored text as a placeholder.
                    DBM.ExecuteNonQuery("INSERT INTO MessageTemplates (MessageType, Message, [Key], IsLocked) VALUES (2, 'We value your feedback. Please let us know how we did via this link [link]', 'TMC_Link', 1)", True, True)


                ' Step 2.51 calls PushAllDataToCloud with no filter text and False, unlike the
                ' filtered call in step 2.56.
                Case 2.51
                    PushAllDataToCloud("", False)

                ' Step 2.5 seeds two CommRules events that send SMS to the customer and are
                ' enabled. Their message text keeps the [vehicle], [tmcurl] and [jobnum]
                ' placeholders as literal text.
                Case 2.5
                    'SYNC
                    DBM.ExecuteNonQuery("INSERT INTO CommRules (Event, Message, SMSCustomer, IsEnabled) VALUES ('TMC_Access','Track the repair progress of your [vehicle] here [tmcurl][jobnum]', 1, 1)", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO CommRules (Event, Message, SMSCustomer, IsEnabled) VALUES ('TMC_Update','There is an update on your repair progress. See it here [tmcurl][jobnum]', 1, 1)", True, True)
                    ' Existing EventStatus rows get TrackMyCarSMS 0 and no TrackMyCarSMSDate.
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [TrackMyCarSMS] [bit] NOT NULL DEFAULT(0)")
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [TrackMyCarSMSDate] [datetime] NULL")

                ' Step 2.49 makes EventStatus hold at most one row per job. Any job with duplicate
                ' rows loses all of its rows, not just the extras.
                Case 2.49

                    'SYNC
                    DBM.ExecuteNonQuery("DELETE FROM EventStatus WHERE JobID IN (SELECT JobID FROM EventStatus GROUP BY JobID HAVING COUNT(JobID) > 1)", False, True)
                    ' The old non-unique index from step 2.07 is dropped before the unique one is
                    ' created. The duplicate delete above must run first, or CREATE UNIQUE INDEX
                    ' fails.
                    DBM.ExecuteNonQuery("DROP INDEX IDX ON EventStatus", False, True)

                    DBM.ExecuteNonQuery("CREATE UNIQUE INDEX UNQ_JobID ON EventStatus (JobID)")

                    ' The identity column has to exist before it can be made the primary key on
                    ' the next line.
                    DBM.ExecuteNonQuery("ALTER TABLE CompanyLeave ADD ID INT IDENTITY(1,1) Not NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CompanyLeave ADD PRIMARY KEY (ID)", False)

                    'PERMISSIONS
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Forms] [varchar](1) Not NULL DEFAULT('N')", True, True)
                    ' Users with Reports permission S are remapped to L. All other values stay
                    ' unchanged.
                    DBM.ExecuteNonQuery("UPDATE Users SET Reports='L' WHERE Reports='S'", True, True)
                    ' These four statements run in order, and later ones override earlier ones.
                    ' Every user first gets R. Then types M and F get L, and type O gets F. For
                    ' example, a type U user ends with R and a type O user ends with F.
                    DBM.ExecuteNonQuery("UPDATE Users SET Forms='R'", True, True)
                    DBM.ExecuteNonQuery("UPDATE Users SET Forms='L' WHERE (UserType='M' OR UserType='F')", True, True)
                    DBM.ExecuteNonQuery("UPDATE Users SET Forms='F' WHERE UserType='O'", True, True)

                    'SUBSCRIPTION
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientHash','')", False, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('Features','')", False, True)
                    SetSubscriptionVariables()
                    RoutineSubscriptionCheck(True)

                    'CLOUD SYNC
                    DBM.ExecuteNonQuery("ALTER TABLE Config ADD [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [Created] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CompanyLeave ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Departments ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [Modified] [datetime] NULL, [DateUploaded] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE NCTasks ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Tasks ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE SubTasks ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Created] [datetime] NULL, [Modified] [datetime] NULL", False)
                    ' CommLog takes its creation time from each message's own timestamp, which is
                    ' the column renamed to DateTimeSentReceived in step 2.39. The other tables
                    ' get the time the step ran.
                    DBM.ExecuteNonQuery("UPDATE CommLog SET Created=DateTimeSentReceived", False)
                    DBM.ExecuteNonQuery("UPDATE CompanyLeave SET Created=GETDATE()", False)
                    DBM.ExecuteNonQuery("UPDATE Departments SET Created=GETDATE()", False)
                    DBM.ExecuteNonQuery("UPDATE Employees SET Created=GETDATE()", False)
                    ' EventStatus copies Modified and DateUploaded from its job, so a job's status
                    ' row carries the same upload state as the job itself.
                    DBM.ExecuteNonQuery("UPDATE EventStatus SET Modified=Jobs.Modified, DateUploaded=Jobs.DateUploaded FROM Jobs WHERE EventStatus.JobID=Jobs.ID", False)
                    DBM.ExecuteNonQuery("UPDATE NCTasks SET Created=GETDATE()", False)
                    DBM.ExecuteNonQuery("UPDATE Tasks SET Created=GETDATE()", False)
                    DBM.ExecuteNonQuery("UPDATE SubTasks SET Created=GETDATE()", False)
                    DBM.ExecuteNonQuery("UPDATE Users SET Created=GETDATE()", False)
                    ' Holds pending changes as a table name, row key and action of up to four
                    ' characters, with IsProcessing defaulting to 0. Once the step is done, each
                    ' row's ID comes from the identity and is the primary key.
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[CloudQueue]
                    (
	                    [ID] [int] IDENTITY(1,1) NOT NULL,
	                    [Created] [datetime] NOT NULL,
	                    [TableName] [varchar](25) NOT NULL,
	                    [RowID] [varchar](50) NOT NULL,
	                    [Action] [varchar](4) NOT NULL,
                        [IsProcessing] [bit] NOT NULL DEFAULT (0),
                    
                        CONSTRAINT [PK_CloudQueue] PRIMARY KEY CLUSTERED (ID)
                    )")

                    'UPDATE CLOUD USERS
                    Dim oDA As New OleDb.OleDbDataAdapter
                    ' The adapter passed in is the one the command builder below attaches to.
                    ' Update needs that adapter, with the SELECT * it was filled from, to write
                    ' the changed rows back.
                    Dim ds As DataSet = DBM.OpenDataSet("SELECT * FROM Users", "Users", oDA)
                    Dim dt As DataTable = ds.Tables(0)
                    For Each rUser As DataRow In dt.Rows
                        ' Each stored password is decrypted with the key that step 2.19 used for
                        ' Encrypt and replaced with a BCrypt hash. After this step the column
                        ' holds hashes instead of reversibly encrypted text.
                        rUser("Password") = BCryptHash(Decrypt(rUser("Password"), "<ENCRYPTION_KEY>"))
                    Next
                    ' With no users there are no changes, and the write-back is skipped.
                    If ds.HasChanges Then
                        ' Creating the OleDbCommandBuilder on oDA is what supplies the UPDATE
                        ' command that oDA.Update uses. The variable itself is not read again.
                        Dim cmbOle As New OleDb.OleDbCommandBuilder(oDA)
                        oDA.Update(dt)
                    End If

                    'SET APP VERSION
                    DBM("AppVersion") = "2.50"

                ' Step 2.48 adds a customer flag to Notes. Existing notes get 0 through the
                ' default.
                Case 2.48
                    'MESSAGES
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [ForCustomer] [bit] NOT NULL DEFAULT(0)", False)

                ' Step 2.47 must add CycleTimeHours before recomputing, because
                ' DBUpdate_UpdateJobStatus refreshes every open job's event status, which now
                ' includes this column.
                Case 2.47
                    'CYCLE TIME
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [CycleTimeHours] [float] Not NULL Default (0)", False)
                    DBUpdate_UpdateJobStatus()

                ' Step 2.46 sets LaunchBoard to 1 for existing users through the default. Jobs
                ' permission R is raised to L, and other values are left alone.
                Case 2.46
                    'JOB IN/OUT
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [LaunchBoard] [bit] Not NULL DEFAULT(1)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [IsShrunk] [bit] Not NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("UPDATE Users SET Jobs='L' WHERE Jobs='R'", False, True)

                ' Step 2.45 renames the AuthToKeyHours column that step 2.43 added.
                Case 2.45
                    'JOB IN/OUT
                    DBM.ExecuteNonQuery("sp_rename 'EventStatus.AuthToKeyHours', 'AuthToReadyPickupHours', 'COLUMN'", False)

                ' Step 2.44 adds the ShrinkToRecordedTime setting as 0. It then writes the value 2
                ' under nine names, split between two key paths: one per-form settings key built
                ' from fBoardInOut.Name, and a fixed Board key.
                Case 2.44
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ShrinkToRecordedTime','0')", True, True)
                    WriteReg("FT", 2, "Software\BririFen 2\Forms\Settings\" & fBoardInOut.Name)
                    WriteReg("ND", 2, "Software\BririFen 2\Forms\Settings\" & fBoardInOut.Name)

                    ' The Find settings come as three pairs, each written once for Jobs and once
                    ' for Tracker.
                    WriteReg("FindInWorkshop_Jobs", 2, "Software\BririFen 2\Board")
                    WriteReg("FindFastTrack_Jobs", 2, "Software\BririFen 2\Board")
                    WriteReg("FindAuthorised_Jobs", 2, "Software\BririFen 2\Board")
                    WriteReg("FindInWorkshop_Tracker", 2, "Software\BririFen 2\Board")
                    WriteReg("FindFastTrack_Tracker", 2, "Software\BririFen 2\Board")
                    WriteReg("FindAuthorised_Tracker", 2, "Software\BririFen 2\Board")

                    DBM("AppVersion") = "2.35"

                ' Step 2.43 moves the pickup-ready date from EventStatus onto Jobs. The copy must
                ' run before PickupDate is dropped from EventStatus later in this step, or the
                ' data is lost.
                Case 2.43
                    'JOBS TABLE
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DateOutTargetChangeCount] [tinyint] NOT NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DateAuthorized] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DatePickupReady] [datetime] NULL", False)
                    ' Only jobs with an EventStatus row get a date. Other jobs keep
                    ' DatePickupReady NULL.
                    DBM.ExecuteNonQuery("UPDATE Jobs SET DatePickupReady=EventStatus.PickupDate FROM Jobs,EventStatus WHERE EventStatus.JobID=Jobs.ID", True, True)

                    'EVENTSTATUS TABLE
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [AuthToKeyHours] [float] NOT NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [AuthorizedLeadTime] [int] NOT NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [ProductionLeadTime] [int] NOT NULL Default (0)", False)
                    ' Dropping PickupDate is safe only because the UPDATE above has already copied
                    ' it into Jobs.DatePickupReady.
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus DROP COLUMN [PickupDate]", False)

                    'NOTES TABLE
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD ID INT IDENTITY(1,1) NOT NULL", True, True)
                    ' The identity column added just before this line becomes the primary key of
                    ' Notes.
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD PRIMARY KEY (ID)", True, True)

                    'ADD DATEAUTHORIZED TO 2E-DATA
                    DBM.ExecuteNonQuery("ALTER TABLE pp2_ems.dbo.Jobs ADD [DateAuthorized] [datetime] NULL", False, True)
                    ' The pp2_ems version becomes 1.02 right after its DateAuthorized column is
                    ' added.
                    DBM.ExecuteNonQuery("UPDATE pp2_ems.dbo.Config SET Data='1.02' WHERE Name='DBVersion'", False, True)

                    'SET APP VERSION
                    DBM("AppVersion") = "2.34"

                Case 2.42
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('InvalidLogHours','14')", True, True)

                Case 2.41
                    'UPDATES THE CLOUD UPLOAD DATES, THIS ENSURES NEWLY CREATED AND PREVIOUSLY UPLOADED DATA IS OVERWRITTEN IN THE CLOUD
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [Modified] [datetime]", False)
                    ' Added without a default, so existing rows start NULL in both Modified and
                    ' DateUploaded.
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [DateUploaded] [datetime]", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [Modified] [datetime]", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [DateUploaded] [datetime]", False)

                Case 2.4

                ' Step 2.39 reshapes CommLog for two-way messaging. The renames come before the
                ' column adds and the index, and step 2.49 later reads DateTimeSentReceived.
                Case 2.39
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('MessageRetentionDays','30')", True, True)

                    ' sp_rename takes the table-qualified old name, the new bare name, and the
                    ' object type COLUMN.
                    DBM.ExecuteNonQuery("sp_rename 'CommLog.DateTimeSent', 'DateTimeSentReceived', 'COLUMN'", False)
                    DBM.ExecuteNonQuery("sp_rename 'CommLog.DateSent', 'DateSentReceived', 'COLUMN'", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [UserID] [Int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [SmsID] [Int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [MessageID] [Int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [IsReceived] [bit] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [IsUnread] [bit] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE CommLog ADD [IsInbound] [bit] NOT NULL DEFAULT(0)", False)
                    ' One index over UserID, SmsID and MessageID serves lookups that filter on
                    ' UserID first.
                    DBM.ExecuteNonQuery("CREATE INDEX IX_CommLog ON CommLog (UserID,SmsID,MessageID)", False)

                    ' Dropping Messages discards its rows and the IsRead, IsImportant and IsSMS
                    ' columns that step 2.33 added. The table is recreated with an identity
                    ' primary key and different columns.
                    DBM.ExecuteNonQuery("DROP TABLE Messages", False, True)
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[Messages]
                (
	                [ID] [int] IDENTITY(1,1) NOT NULL,
	                [SenderDeviceName] [nvarchar](50) NOT NULL,
	                [SendDate] [datetime] NOT NULL,
	                [SenderID] [int] NOT NULL,
	                [RecipientID] [int] NOT NULL,
	                [Message] [ntext] NOT NULL,
                    [IsReceived] [bit] NOT NULL Default (0),
	                [IsUnread] [bit] NOT NULL Default (0),
	                [IsImportant] [bit] NOT NULL Default (0),
	                [IsSMS] [bit] NOT NULL Default (0),
                    
                    CONSTRAINT [PK_Messages] PRIMARY KEY CLUSTERED (ID)
                )", False)
                    ' The index orders on RecipientID first, so lookups of a recipient's messages
                    ' can use it.
                    DBM.ExecuteNonQuery("CREATE INDEX IX_Messages ON Messages (RecipientID,SenderID)", False)

                ' Step 2.38 adds five float measures to EventStatus, each defaulting to 0 for
                ' existing rows.
                Case 2.38
                    'ADD FIELDS FOR RENAMING PHASES IN TRACKER
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [KeyToKeyDays] [float] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [KeyToKeyHours] [float] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [TouchTime] [float] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [CycleTime] [float] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [LeadTime] [float] Not NULL Default (0)", False)

                    DBM("AppVersion") = "2.33"

                ' Step 2.37 fills SyncAmount, added as nullable in step 2.35, before making it NOT
                ' NULL. ALTER COLUMN to NOT NULL fails while any row is still NULL.
                Case 2.37
                    DBM.ExecuteNonQuery("UPDATE TaskValues Set SyncAmount=Amount", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TaskValues ALTER COLUMN SyncAmount [float] Not NULL", False)

                ' Step 2.36 adds the attendance setting as False and widens Insurer to
                ' nvarchar(255). It then creates AttendanceNotes and adds four phase dates to
                ' EventStatus, backfilled from Board.
                Case 2.36
                    'ADD OPTION FOR SETTING RECORDING ON/OFF AND FOR BARCODE SETTINGS
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('AttendanceRequiredToRecord','False')", True, True)
                    'ENABLE VEHICLE AND CUSTOMER SEARCH IGNORE PUNCTUATION
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ALTER COLUMN [Insurer] [nvarchar](255) NULL", True, True)

                    'ADD ATTENDANCE NOTES
                    DBM.ExecuteNonQuery("CREATE TABLE [AttendanceNotes]([ID] [int] IDENTITY(1, 1) Not NULL,[EmployeeID] [int] Not NULL, [DateEntry] [datetime] Not NULL,[Note] [nvarchar](255) Not NULL, CONSTRAINT [PK_AttendanceNotes] PRIMARY KEY CLUSTERED ([ID] ASC) With (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = On, ALLOW_PAGE_LOCKS  = On) On [PRIMARY] ) On [PRIMARY]", True, True)
                    ' These four columns must exist before the backfill UPDATE statements below
                    ' reference them.
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [StartDate] [datetime]")
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [RepairDate] [datetime]")
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [RefinishDate] [datetime]")
                    DBM.ExecuteNonQuery("ALTER TABLE EventStatus ADD [PickupDate] [datetime]")
                    ' StartDate becomes the earliest DateEntry among the job's completed Board
                    ' rows. When a job has no completed rows, the subquery yields NULL.
                    DBM.ExecuteNonQuery("UPDATE EventStatus SET StartDate=(SELECT MIN(DateEntry) FROM Board [B] WHERE B.JobID=EventStatus.JobID AND B.IsCompleted=1)", False)
                    ' RepairDate is the latest completion among completed Board rows whose task
                    ' code is RI. The next line does the same for REF to get RefinishDate.
                    DBM.ExecuteNonQuery("UPDATE EventStatus SET RepairDate=(SELECT MAX(DateCompleted) FROM Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID WHERE B.JobID=EventStatus.JobID AND B.IsCompleted=1 AND T.Code='RI')", False)
                    DBM.ExecuteNonQuery("UPDATE EventStatus SET RefinishDate=(SELECT MAX(DateCompleted) FROM Board [B] LEFT JOIN Tasks [T] ON B.TaskID=T.ID WHERE B.JobID=EventStatus.JobID AND B.IsCompleted=1 AND T.Code='REF')", False)
                    ' PickupDate is the latest completion of any completed Board row, but only for
                    ' jobs flagged IsReadyForPickup. Other jobs get NULL.
                    DBM.ExecuteNonQuery("UPDATE EventStatus SET PickupDate=(SELECT MAX(DateCompleted) FROM Board [B] LEFT JOIN Jobs [J] ON B.JobID=J.ID WHERE B.JobID=EventStatus.JobID AND B.IsCompleted=1 AND J.IsReadyForPickup=1)", False)

                ' Step 2.35 formats the timestamp once, so every job receives the identical
                ' Created and Modified value.
                Case 2.35
                    'SET ALL JOB DATA AS CREATED AND MODIFIED NOW TO ENSURE THAT DATA UPLOADS TO CLOUD PROPERLY
                    Dim sNow As String = cConverter.ToDateStr(Now, "yyyy-MM-dd HH:mm:ss")
                    ' SyncAmount starts nullable here. Step 2.37 fills it from Amount and then
                    ' makes it NOT NULL.
                    DBM.ExecuteNonQuery("ALTER TABLE TaskValues ADD [SyncAmount] [float]", False)
                    DBM.ExecuteNonQuery("UPDATE Jobs SET Created='" & sNow & "',Modified='" & sNow & "'", False)

                Case 2.34
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailSSL', 'False')", True, True)

                ' Step 2.33 adds the Created, Modified and DateUploaded columns that later steps
                ' fill. It then extends Users with profile columns.
                Case 2.33
                    'ADD CREATED AND MODIFIED FIELD TO JOBS
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [Created] [datetime]", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [Modified] [datetime]", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DateUploaded] [datetime]", False)

                    DBM.ExecuteNonQuery("ALTER TABLE SubTasks ALTER COLUMN [Color] [varchar](20)", False)
                    ' Users.Class becomes UserType at this step. That is why steps 2.29 and 2.07
                    ' below still refer to Class, while step 2.49 uses UserType.
                    DBM.ExecuteNonQuery("sp_rename 'Users.Class', 'UserType', 'COLUMN'", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [FullName] [nvarchar](50) NOT NULL DEFAULT ('')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Initials] [nvarchar](2) NOT NULL DEFAULT ('')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Phone] [nvarchar](20) NOT NULL DEFAULT ('')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Mobile] [nvarchar](20) NOT NULL DEFAULT ('')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Email] [nvarchar](100) NOT NULL DEFAULT ('')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Color] [varchar](20)  NOT NULL DEFAULT ('Gray')", False)
                    ' FullName starts as a copy of Username.
                    DBM.ExecuteNonQuery("UPDATE Users SET FullName=Username", False)
                    ' Initials are the first and last characters of Username, upper-cased. For
                    ' example, admin gives AN, and a one-character name x gives XX.
                    DBM.ExecuteNonQuery("UPDATE Users SET Initials=UPPER(LEFT(Username,1))+UPPER(RIGHT(Username,1))", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Messages ADD [IsRead] [bit] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Messages ADD [IsImportant] [bit] Not NULL Default (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Messages ADD [IsSMS] [bit] Not NULL Default(0)", False)

                    ' Every user row is loaded so that each one can get its own colour.
                    Dim dtUsers As DataTable = DBM.OpenTable("*", "Users")
                    For Each dr As DataRow In dtUsers.Rows
                        ' GenerateRandomColour is called once per user, and ColorTranslator.ToHtml
                        ' turns the colour into text for the varchar(20) Color column. Each UPDATE
                        ' targets one user's ID.
                        DBM.ExecuteNonQuery("UPDATE Users SET Color='" & ColorTranslator.ToHtml(GenerateRandomColour) & "' WHERE ID='" & dr("ID") & "'", True, True)
                    Next

                ' Step 2.32 gives existing rounding rules DefaultRoundMins 5 and existing
                ' employees BreakType 1 through the defaults.
                Case 2.32
                    DBM.ExecuteNonQuery("ALTER TABLE RoundingRules ADD [DefaultRoundMins] [int] Not NULL Default(5)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [BreakType] [smallint] Not NULL Default(1)", False)

                Case 2.31
                    'ADD NEW TIMELOG SETTINGS TO TABLE
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('OfficeWorkDays', '" & Replace(DBM("WorkDays"), "'", "''") & "')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('OfficeWorkFrom', '" & Replace(DBM("WorkFrom"), "'", "''") & "')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('OfficeWorkTo', '" & Replace(DBM("WorkTo"), "'", "''") & "')", True, True)
                    ' Target cycle time and key-to-key values are seeded as 4 and 7.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('TargetCycleTime', '4')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('TargetKeyToKey', '7')", True, True)

                    DBM("AppVersion") = "2.30"

                ' Step 2.3 creates the flag list for loan cars. Pos defaults to 0.
                Case 2.3
                    'ADD LOANCARS FLAGS TABLE
                    DBM.ExecuteNonQuery("CREATE TABLE [LoanCarsFlags]([ID] [int] IDENTITY(1, 1) Not NULL,[Label] [nvarchar](255) Not NULL,[Color] [nvarchar](255) NULL, [Pos] [smallint] NULL Default(0), CONSTRAINT [PK_LoanCarsFlags] PRIMARY KEY CLUSTERED ([ID] ASC) With (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = On, ALLOW_PAGE_LOCKS  = On) On [PRIMARY] ) On [PRIMARY]", True, True)

                ' Step 2.29 gives loan car permission F to users whose Class is not U, and R to
                ' users whose Class is U. Class is renamed to UserType only in step 2.33.
                Case 2.29
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [LoanCars] [varchar](1) Not NULL Default('R')", False)
                    DBM.ExecuteNonQuery("UPDATE Users SET LoanCars=(CASE WHEN Class<>'U' THEN 'F' ELSE 'R' END)", False)
                    ' Each loan booking row links a task, a loan car and an optional job. It
                    ' records pickup and return times, two flag slots, and condition notes at both
                    ' ends.
                    DBM.ExecuteNonQuery("CREATE TABLE [LoanCarsBoard] ([ID] [int] IDENTITY(1,1) NOT NULL,[TaskID] [int] Not NULL,[LoanCarID] [int] NOT NULL,[JobID] [int] NULL,[DateTimePickup] [datetime] NOT NULL,[DatePickup] [datetime] NOT NULL,[DateTimeReturn] [datetime] NOT NULL,[DateReturn] [datetime] NOT NULL,[Flag1ID] [int] NULL,[Flag1DateTime] [datetime] NULL, [Flag2ID] [int] NULL,[Flag2DateTime] [datetime] NULL,[DateTimeLoaned] [datetime] NULL,[DateTimeReturned] [datetime] NULL,[IsCompleted] [bit] NOT NULL DEFAULT ((0)),[Notes] [ntext] NULL,[CustomerLicenseNum] [nvarchar](25) NULL,[CustomerCharge] [float] NULL,[PickupOdo] [nvarchar](6) NULL,[PickupFuelLevel] [nvarchar](5) NULL,[PickupCheckedBy] [nvarchar](25) NULL,[PickupNotes] [ntext] NULL,[ReturnOdo] [nvarchar](6) NULL,[ReturnFuelLevel] [nvarchar](5) NULL,[ReturnCheckedBy] [nvarchar](25) NULL,[ReturnNotes] [ntext] NULL, CONSTRAINT [PK_LoanCarsBoard] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY]", True, True)
                    ' The index covers TaskID, LoanCarID and JobID, in that order.
                    DBM.ExecuteNonQuery("CREATE INDEX IDX On LoanCarsBoard (TaskID,LoanCarID,JobID)", False)
                    DBM.ExecuteNonQuery("CREATE TABLE LoanCars ([ID] [int] IDENTITY(1,1) NOT NULL,[MakeModel] [nvarchar](50) NOT NULL,[BuildYear] [nvarchar](10) NULL,[Colour] [nvarchar](15) NOT NULL,[Rego] [nvarchar](15) Not NULL,[Transmission] [nvarchar](10) NULL,[Notes] [ntext] NULL,[IsInactive] [bit] NOT NULL DEFAULT ((0)),[IsDeleted] [bit] NOT NULL DEFAULT ((0)), CONSTRAINT [PK_LoanCars] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY]", True, True)

                ' Step 2.28 creates Library with an identity key and indexes it on Type then
                ' ShortText.
                Case 2.28
                    DBM.ExecuteNonQuery("CREATE TABLE [Library]([ID] [int] IDENTITY(1, 1) Not NULL,[Type] [smallint] NULL Default(0), [ShortText] [nvarchar](255) NULL,[LongText] [ntext] NULL,CONSTRAINT [PK_Library] PRIMARY KEY CLUSTERED ([ID] ASC) With (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = On, ALLOW_PAGE_LOCKS  = On) On [PRIMARY] ) On [PRIMARY]", True, True)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX On Library (Type,ShortText)", False)
                ' Step 2.27 calls SetSyncVariables first, so that SyncEnabled and QuotingSoftware
                ' are set before they are tested below.
                Case 2.27
                    SetSyncVariables()
                    ' Only the two named quoting systems are handled. For any other value, or when
                    ' sync is off, this step only advances the version.
                    If SyncEnabled AndAlso (QuotingSoftware = "QuotePlus" Or QuotingSoftware = "Quotimation") Then
                        ' Removes locked notes whose OriginEMS is QP or QM, so the resync below
                        ' can write them again.
                        DBM.ExecuteNonQuery("DELETE FROM Notes WHERE IsLocked=1 And (OriginEMS='QP' OR OriginEMS='QM')")
                        ' The colon joins two statements. SyncOpenJobsOnly is set to False before
                        ' SyncNotes(0, 0, True) is called, so the call is not limited to open
                        ' jobs.
                        If SyncEnabled Then Sync.SyncOpenJobsOnly = False : Call Sync.SyncNotes(0, 0, True)
                    End If
                ' Step 2.26 adds OriginEMS to Notes and TaskValues, switches the stored path
                ' separators, and stamps the origin code onto existing rows.
                Case 2.26
                    'ADD UNIQUE IDENTIFIER FOR NOTES AND TASKVALUES
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [OriginEMS] [varchar](5) NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TaskValues ADD [OriginEMS] [varchar](5) NULL", False)

                    'SWITCH TO PIPE SEPERATION AND UPDATE ORIGIN EMS
                    SyncPath = cConverter.ToStr(DBM("SyncPath"))
                    ' The stored values are read into the module-level SyncPath and SyncParameter1
                    ' before being rewritten. The variables keep the text with semicolons.
                    SyncParameter1 = cConverter.ToStr(DBM("SyncParameter1"))
                    ' Every semicolon becomes a pipe. For example, a;b;c is stored as a|b|c.
                    DBM("SyncPath") = SyncPath.Replace(";", "|")
                    DBM("SyncParameter1") = SyncParameter1.Replace(";", "|")

                    QuotingSoftware = cConverter.ToStr(DBM("QuotingSoftware"))
                    ' ContainsKey keeps an unknown quoting system from throwing on the dictionary
                    ' lookup. In that case no origin codes are stamped.
                    If QuotingSoftware <> "" AndAlso QSCodesDictionary.ContainsKey(QuotingSoftware) Then
                        ' Only locked jobs with an empty or NULL OriginEMS receive the code. Jobs
                        ' that already carry one keep it.
                        DBM.Execute("UPDATE Jobs SET OriginEMS='" & QSCodesDictionary(QuotingSoftware) & "' WHERE IsLocked=1 AND (OriginEMS='' OR OriginEMS IS NULL)", True, True)
                        ' Notes and TaskValues copy the origin from their job after the job update
                        ' above. Rows whose job still has no code receive NULL.
                        DBM.Execute("UPDATE Notes SET OriginEMS=Jobs.OriginEMS FROM Jobs WHERE Jobs.ID=Notes.JobID", True, True)
                        DBM.Execute("UPDATE TaskValues SET OriginEMS=Jobs.OriginEMS FROM Jobs WHERE Jobs.ID=TaskValues.JobID", True, True)

                    End If


                ' Step 2.25 gives existing flags an empty TopBottom value.
                Case 2.25
                    DBM.ExecuteNonQuery("ALTER TABLE Flags ADD [TopBottom] [varchar](1) NOT NULL DEFAULT('')", True, True)

                ' Step 2.24 adds MiscTotal and DateOutTarget to local Jobs. It then adds JobID and
                ' MiscTotal to pp2_ems Jobs and sets that database's version to 1.01.
                Case 2.24
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [MiscTotal] [float] NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [DateOutTarget] [datetime] NULL", True, True)

                    'ADD NECESSARY 2-EDATA TABLES TO BACKEND
                    DBM.ExecuteNonQuery("ALTER TABLE pp2_ems.dbo.Jobs ADD [JobID] [int] NULL", False, True)
                    ' The pp2_ems column gets the same 0 default as the local MiscTotal.
                    DBM.ExecuteNonQuery("ALTER TABLE pp2_ems.dbo.Jobs ADD [MiscTotal] [float] NOT NULL DEFAULT(0)", False, True)
                    DBM.ExecuteNonQuery("UPDATE pp2_ems.dbo.Config SET Data='1.01' WHERE Name='DBVersion'", False, True)

                ' Step 2.23 gives existing tasks IsHidden 0 through the default.
                Case 2.23
                    DBM.ExecuteNonQuery("ALTER TABLE Tasks ADD [IsHidden] bit NOT NULL DEFAULT(0)", False, True)

                ' Step 2.22 deletes the ShowAuthorizedJobsOnly row that step 2.03 seeded and adds
                ' IncludeSuperInCosts as True.
                Case 2.22
                    'PAYROLL UPDATES
                    DBM.ExecuteNonQuery("DELETE FROM Config WHERE Name='ShowAuthorizedJobsOnly'", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('IncludeSuperInCosts', 'True')", True, True)

                    ' Existing employees start with IsDeleted 0.
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [IsDeleted] bit NOT NULL DEFAULT(0)", False, True)

                    ' The three new Attendance columns must exist before the copy and compute
                    ' statements below. Rates are copied first, because PaidSuper is computed from
                    ' the copied SuperPercentage.
                    DBM.ExecuteNonQuery("ALTER TABLE Attendance ADD [PaidSuper] float NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Attendance ADD [BonusHourlyRate] float NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Attendance ADD [SuperPercentage] float NOT NULL DEFAULT(0)", True, True)
                    ' Each attendance row takes the employee's current rates. Rows whose employee
                    ' no longer exists keep 0.
                    DBM.ExecuteNonQuery("UPDATE Attendance SET BonusHourlyRate=(E.BonusHourlyRate) FROM Employees [E] WHERE Attendance.EmployeeID=E.ID", True, True)
                    DBM.ExecuteNonQuery("UPDATE Attendance SET SuperPercentage=(E.SuperPercentage) FROM Employees [E] WHERE Attendance.EmployeeID=E.ID", True, True)
                    ' NULLIF turns a 0 percentage into NULL, so the product becomes NULL and
                    ' ISNULL gives 0. For example, a PaidAmount of 1000 at 9.5 percent gives
                    ' 95.00, and any amount at 0 percent gives 0.
                    DBM.ExecuteNonQuery("UPDATE Attendance SET PaidSuper=ROUND(ISNULL(PaidAmount*(NULLIF(SuperPercentage,0)/100),0),2)", True, True)

                    'CRYSTAL REPORT UPDATE
                    DBM.ExecuteNonQuery("ALTER TABLE TaskValues ADD [IsJustUpdated] bit NOT NULL DEFAULT(0)", False, True)

                    DBM("AppVersion") = "2.2"

                ' Step 2.21 recomputes PaidAmount for every attendance row as PaidHours times the
                ' employee's HourlyRate. Step 2.19 only filled rows that were still 0.
                Case 2.21
                    DBM.ExecuteNonQuery("UPDATE Attendance SET PaidAmount=(Attendance.PaidHours*E.HourlyRate) FROM Employees [E] WHERE Attendance.EmployeeID=E.ID", True, True)
                    ' The six client and subscription rows are seeded empty before
                    ' GetSubscriptionDetails runs below.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SubscriptionKey','')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientCode','')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientName','')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientBN','')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientCountry','')", True, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ClientWorkstations','')", True, True)

                    DBM("AppVersion") = "2.193"

                    ' The existing LicenseKey value is passed to GetSubscriptionDetails. An empty
                    ' result leads to the LicenseKey row being deleted. Any other text is shown to
                    ' the user and the row is kept.
                    Dim sResult As String = GetSubscriptionDetails("", DBM("LicenseKey"), True, True)
                    If sResult = "" Then
                        DBM.ExecuteNonQuery("DELETE FROM Config WHERE Name='LicenseKey'", True, True)
                    Else
                        ' A non-empty result does not stop the step: DBVersion is still advanced
                        ' afterwards.
                        Msg(sResult, , MsgIcon.Exclamation)
                    End If

                ' Step 2.2 seeds SMSProvider as GL and adds the nullable Jobs.OriginEMS column,
                ' which step 2.26 later fills.
                Case 2.2
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSProvider','GL')", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [OriginEMS] [varchar](5) NULL", False)
                ' Step 2.19 fills PaidAmount only where it is still 0, recreates the support user,
                ' and adds Users.IsLocked.
                Case 2.19
                    'UPDATE PAID AMOUNT FOR EACH ATTENDANCE
                    DBM.ExecuteNonQuery("UPDATE Attendance SET PaidAmount=(Attendance.PaidHours*E.HourlyRate) FROM Employees [E] WHERE Attendance.EmployeeID=E.ID AND Attendance.PaidAmount=0", True, True)
                    'ADD AN INTERNAL SUPPORT USER THAT CANNOT BE DELETED
                    DBM.ExecuteNonQuery("DELETE FROM Users WHERE Username LIKE 'support'", True, True)
                    ' IsLocked must exist before the INSERT below sets it to 1.
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [IsLocked] bit NOT NULL DEFAULT(0)", False)
                    ' The support user is recreated with type O, every permission column F, and
                    ' IsActive and IsLocked set to 1. Its password is stored through Encrypt with
                    ' the same key that step 2.49 passes to Decrypt.
                    DBM.ExecuteNonQuery("INSERT INTO Users (Username,Password,Class,Users,Management,Planning,Attendance,BudgetCalculator,Reports,Synchronise,Jobs,TimeLog,Messaging,SMS,IsActive,IsLocked) VALUES ('support','" & Encrypt("<SUPPORT_PASSWORD>", "<ENCRYPTION_KEY>") & "','O','F','F','F','F','F','F','F','F','F','F','F',1,1)", True, True)

                ' Step 2.18 gives existing jobs IsJustImported 0.
                Case 2.18
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsJustImported] bit NOT NULL DEFAULT(0)", False)

                ' Step 2.17 adds IsAdministrative before computing LabourTotal. Every department
                ' is still 0 at that point, so all departments count toward labour.
                Case 2.17
                    'ADD THE ISADMINISTRATIVE FIELD FOR DEPARTMENTS
                    DBM.ExecuteNonQuery("ALTER TABLE Departments ADD [IsAdministrative] bit NOT NULL DEFAULT(0)", True, True)

                    'ADD DEFAULT VALUE FOR TASKS
                    DBM.ExecuteNonQuery("ALTER TABLE Tasks ADD [DefaultValue] float NULL", True, True)

                    'ADD PAID LEAVE FLAG
                    DBM.ExecuteNonQuery("ALTER TABLE CompanyLeave ADD [IsPaid] bit NOT NULL DEFAULT(0)", True, True)

                    'UPDATE PAID AMOUNT FOR EACH ATTENDANCE
                    DBM.ExecuteNonQuery("ALTER TABLE Attendance ADD [PaidAmount] float NOT NULL DEFAULT(0)", False)
                    ' PaidAmount is PaidHours times HourlyRate. For example, 7.5 hours at 30 gives
                    ' 225.
                    DBM.ExecuteNonQuery("UPDATE Attendance SET PaidAmount=(Attendance.PaidHours*E.HourlyRate) FROM Employees [E] WHERE Attendance.EmployeeID=E.ID", True, True)

                    'UPDATE TASKDEPTID IN BOARD TABLE (NEED THIS INFO IN BOARD FIELS TO CALC TOTAL LABOUR AND TOTAL SUBLET)
                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [TaskDeptID] int NOT NULL DEFAULT(0)", False)
                    ' Board rows get their task's department ID. Rows whose task or department is
                    ' missing keep the default 0.
                    DBM.ExecuteNonQuery("UPDATE Board SET TaskDeptID=Departments.ID FROM Departments,Tasks WHERE Board.TaskID=Tasks.ID AND Tasks.DeptID=Departments.ID", True, True)

                    'ADD EMPLOYMENT DATE START AND FINISH AS WELL AS NOTES FIELD TO EMPLOYEES
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [DateEmploymentStart] [datetime] NULL", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [DateEmploymentEnd] [datetime] NULL", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [Notes] [ntext] NULL", True, True)

                    'ADD LABOUR, SUBLET AND PARTS DATA AND TOTALS TO JOBS
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [LabourTotal] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [SubletTotal] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [PartsTotal] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [JobTotal] [float] NOT NULL DEFAULT(0)", False)
                    ' LabourTotal sums TaskValues amounts for the job's tasks in
                    ' non-administrative departments. ISNULL turns a job with no values into 0
                    ' instead of NULL.
                    DBM.ExecuteNonQuery("UPDATE Jobs SET LabourTotal=ISNULL((SELECT SUM(Amount) FROM TaskValues [TV],Tasks [T],Departments [D] WHERE TV.JobID=Jobs.ID AND TV.TaskID=T.ID AND T.DeptID=D.ID AND D.IsAdministrative=0),0)", True, True)
                    ' SubletTotal sums amounts for tasks coded SUBLET. PartsTotal and JobTotal
                    ' keep their default of 0 in this step.
                    DBM.ExecuteNonQuery("UPDATE Jobs SET SubletTotal=ISNULL((SELECT SUM(Amount) FROM TaskValues [TV],Tasks [T] WHERE TV.JobID=Jobs.ID AND TV.TaskID=T.ID AND T.Code='SUBLET'),0)", True, True)

                ' Step 2.16 raises TimeLogMinTime to at least 60. For example, 30 becomes 60 and
                ' 90 stays unchanged.
                Case 2.16
                    DBM.ExecuteNonQuery("UPDATE Config SET Data=60 WHERE Name='TimeLogMinTime' AND Data<60", True, True)
                    'IMPROVEMENT IN ONLINE SUPRT
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('QueryTimeout','120')", True, True)

                    'HANDLE BIGGER COMMENTS
                    DBM.ExecuteNonQuery("ALTER TABLE Board ALTER COLUMN [Notes] [ntext] NULL", True, True)

                    'ADD NEW FLAGS AND REARRANGE FLAGS
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsNonDrivable] bit NOT NULL DEFAULT(0)", True, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsFastTrack] bit NOT NULL DEFAULT(0)", True, True)

                    ' The whole flag setup, including the Board flag columns and the denib
                    ' migration, runs only when RecordCount reports zero rows for Flags.
                    If DBM.RecordCount("Flags") = 0 Then
                        ' The table is created fresh with IDENTITY(1,1), so the single flag
                        ' inserted below receives ID 1.
                        DBM.ExecuteNonQuery("CREATE TABLE [Flags]([ID] [int] IDENTITY(1,1) NOT NULL,[Label] [nvarchar](255) NOT NULL,[Color] [nvarchar](255) NULL, [TaskID] [int] NULL, [SubTaskID] [int] NULL, [Pos] [smallint] NULL DEFAULT(0), CONSTRAINT [PK_Flags] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY]", True, True)
                        DBM.ExecuteNonQuery("ALTER TABLE Board ADD [Flag1ID] [int] NULL", True, True)
                        DBM.ExecuteNonQuery("ALTER TABLE Board ADD [Flag1DateTime] [datetime] NULL", True, True)
                        DBM.ExecuteNonQuery("ALTER TABLE Board ADD [Flag2ID] [int] NULL", True, True)
                        DBM.ExecuteNonQuery("ALTER TABLE Board ADD [Flag2DateTime] [datetime] NULL", True, True)
                        ' Reads the subtask chosen in the DenibSubTaskID setting that step 2.08
                        ' seeded, defaulting to 0 when it is not set.
                        iSubTaskID = cConverter.ToLng(DBM("DenibSubTaskID", 0))
                        ' Creates the one Requires Denib flag, tied to task 3. Its ID is 1 because
                        ' the table was just created.
                        DBM.ExecuteNonQuery("INSERT INTO Flags (Label,Color,TaskID) VALUES ('Requires Denib','Black','3')", True, True)
                        ' Board rows of jobs with RequiresDenib get flag slot 2 set to ID 1,
                        ' stamped with the current time. Only the chosen subtask is marked,
                        ' falling back to subtask 5 when the setting is 0.
                        DBM.ExecuteNonQuery("UPDATE Board SET Flag2ID=1,Flag2DateTime='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' FROM Jobs WHERE Board.JobID=Jobs.ID AND Jobs.RequiresDenib=1 AND Board.SubTaskID='" & IIf(iSubTaskID > 0, iSubTaskID, 5) & "'", True, True)
                        ' The setting is removed once its value has been used above.
                        DBM.ExecuteNonQuery("DELETE FROM Config WHERE Name='DenibSubTaskID'", True, True)

                    End If


                ' Step 2.15 creates RoundingRules and adds rounded time columns. The rounded
                ' values are then seeded from the raw ones, so existing time logs read the same as
                ' before rounding existed.
                Case 2.15
                    DBM.ExecuteNonQuery("CREATE TABLE [RoundingRules]([ID] [int] IDENTITY(1,1) NOT NULL,[Label] [nvarchar](50) NOT NULL,[InRoundBuffer] [int] NOT NULL DEFAULT(0),[InRoundMins] [int] NOT NULL DEFAULT(0),[InRoundDown] [int] NOT NULL DEFAULT(0),[OutRoundBuffer] [int] NOT NULL DEFAULT(0),[OutRoundMins] [int] NOT NULL DEFAULT(0),[OutRoundDown] [int] NOT NULL DEFAULT(0)CONSTRAINT [PK_RoundingRules] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Attendance ADD [RosteredOTHours] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [RoundingRuleID] [int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogAttendance ADD [RoundedDateTimeStart] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogAttendance ADD [RoundedDateTimeEnd] [datetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogAttendance ADD [RoundedHours] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogAttendance ADD [RoundedMinutes] [float] NOT NULL DEFAULT(0)", False)

                    'SET ORIGINAL VALUES
                    DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET RoundedDateTimeStart=DateTimeStart", False)
                    ' Start and end copies run as separate statements. Hours and Minutes are
                    ' copied the same way below.
                    DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET RoundedDateTimeEnd=DateTimeEnd", False)

                    DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET RoundedHours=Hours", False)
                    DBM.ExecuteNonQuery("UPDATE TimeLogAttendance SET RoundedMinutes=Minutes", False)

                    ' One overtime column per weekday, each starting at 0 hours.
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [MonOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [TueOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [WedOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [ThuOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [FriOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SatOTHrs] [float] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SunOTHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM("AppVersion") = "2.18"

                ' Step 2.14 creates Translation keyed by its English text through the IDX index.
                ' It then seeds four empty version and translation settings.
                Case 2.14
                    'ALREADY DONE BUT NOT DONE PROPER
                    DBM.ExecuteNonQuery("CREATE TABLE [Translation]([English] [varchar](255) NOT NULL,[Translation] [ntext] NOT NULL) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON Translation (English)", False)

                    'STORE LATEST VERSIONS, IF UPDATE AVAILABLE IMMEDIATELY UPDATE
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('AppLatestVersion','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('DBLatestVersion','')", False)
                    'CHECK IF APP TRANSLATED BEFORE CHECKING IF UPDATE EXISTS
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('TranslationLanguage','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('TranslationUpdated','')", False)

                    ' ImageOrder is a nullable text column, so existing jobs start with no order.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [ImageOrder] [text] NULL", False)
                ' Step 2.13 creates the two leave tables, both without keys. CompanyLeave gets an
                ' identity primary key only in step 2.49.
                Case 2.13
                    DBM.ExecuteNonQuery("CREATE TABLE [CompanyLeave] ([DateEntry] [datetime] NOT NULL,[Reason] [varchar](100) NULL) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE TABLE [EmployeeLeave] ([DateEntry] [datetime] NOT NULL,[EmployeeID] [int] NOT NULL,[PaidHours] [float] NOT NULL DEFAULT(0),[Reason] [varchar](100) NULL) ON [PRIMARY]", False)

                    ' Every employee gets the docking flag plus a start time, end time and hours
                    ' column for each weekday.
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [IsDock] [bit] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [MonStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [MonEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [MonHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [TueStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [TueEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [TueHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [WedStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [WedEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [WedHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [ThuStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [ThuEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [ThuHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [FriStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [FriEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [FriHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SatStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SatEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SatHrs] [float] NOT NULL DEFAULT(0)", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SunStartTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SunEndTime] [smalldatetime] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [SunHrs] [float] NOT NULL DEFAULT(0)", False)

                    ' Weekly paid and required hours are reset to 0 for all employees, alongside
                    ' the new per-day hours columns.
                    DBM.ExecuteNonQuery("UPDATE Employees SET PaidHoursPerWeek=0,ReqHoursPerWeek=0", True, True)

                    DBM("AppVersion") = "2.15"

                ' Step 2.12 adds employee ordering, estimator name and a sync ID on notes.
                Case 2.12
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [Pos] [int] NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [EstimatorName] varchar(255) NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [SyncID] [int] NULL", False)
                    DBM("AppVersion") = "2.14"
                ' Step 2.11 syncs figures across all jobs when sync is enabled.
                Case 2.11
                    SetSyncVariables()
                    If SyncEnabled Then
                        Sync.SyncOpenJobsOnly = False
                        ' If SyncFigures returns False, the function exits with the default False
                        ' result. DBVersion then stays at 2.10 and this step is not recorded.
                        If Not Sync.SyncFigures(0, 0, True) Then Exit Function
                    End If

                ' Step 2.1 narrows the type while the column is still called Comments, then
                ' renames it to Notes. Step 2.16 later widens Notes to ntext.
                Case 2.1
                    DBM.ExecuteNonQuery("ALTER TABLE Board ALTER COLUMN [Comments] [varchar](255) NULL", False)
                    DBM.ExecuteNonQuery("sp_rename 'Board.Comments', 'Notes', 'COLUMN'", False)
                    DBM("AppVersion") = "2.13"

                ' Step 2.09 creates NCTasks with an identity key and makes the TimeLogTasks link
                ' columns nullable, so time can be logged without a job, board or subtask.
                Case 2.09
                    DBM.ExecuteNonQuery("CREATE TABLE [NCTasks]([ID] [int] IDENTITY(1,1) NOT NULL,[Label] [nvarchar](255) NOT NULL,[Color] [nvarchar](255) NULL, CONSTRAINT [PK_NCTasks] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY]", False)

                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ALTER COLUMN [SubTaskID] [int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ALTER COLUMN [JobID] [int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ALTER COLUMN [BoardID] [int] NULL", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ALTER COLUMN [Description] [varchar](100) NULL", False)

                    ' Existing employees default to plannable, value 1.
                    DBM.ExecuteNonQuery("ALTER TABLE Employees ADD [IsPlannable] [bit] NOT NULL DEFAULT(1)", False)

                    DBM("AppVersion") = "2.12"

                ' Step 2.08 seeds the empty DenibSubTaskID setting that step 2.16 reads and then
                ' deletes.
                Case 2.08
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('DenibSubTaskID','')", False)
                    DBM("AppVersion") = "2.11"

                ' Step 2.07 moves settings from stored keys into Config and sets up the SMS and
                ' email module. It then creates and fills EventStatus for open jobs.
                Case 2.07
                    'SET UP ALL CONFIG FIELDS
                    DBM.ExecuteNonQuery("ALTER TABLE Config ADD CONSTRAINT IX_config UNIQUE(Name)", False)
                    ' The unique constraint on Config.Name has just been added, so from here on a
                    ' second INSERT of an existing Name is rejected by the database.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('StatusCheck','')", False, True)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('LastSync','')", False, True)
                    ' Stored boolean settings are written as 1 or 0. Free-text values have their
                    ' single quotes doubled.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('TimeLogEnabled','" & IIf(cConverter.ToBool(ReadReg("TimeLogEnabled")), 1, 0) & "')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ExtractLabour','" & IIf(cConverter.ToBool(ReadReg("ExtractLabour")), 1, 0) & "')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('QuotingSoftware','" & Replace(cConverter.ToStr(ReadReg("QuotingSoftware")), "'", "''") & "')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SyncPath','" & Replace(cConverter.ToStr(ReadReg("AQPath")), "'", "''") & "')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ImagePath','" & Replace(cConverter.ToStr(ReadReg("AQImagePath")), "'", "''") & "')", False)
                    ' The stored keys are deleted only after their values have been inserted
                    ' above. The order keeps the values from being lost.
                    DeleteReg("ExtractLabour")
                    DeleteReg("TimeLogEnabled")
                    DeleteReg("QuotingSoftware")
                    DeleteReg("AQPath")
                    DeleteReg("AQImagePath")

                    'SMS/EMAIL MODULE
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [AssessorName] varchar(255) NULL", False, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [AssessorMobile] varchar(25) NULL", False, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [AssessorPhone] varchar(25) NULL", False, True)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [AssessorEmail] varchar(255) NULL", False, True)
                    ' RequiresDenib is the job flag that step 2.16 converts into a Board flag.
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [RequiresDenib] [bit] NOT NULL DEFAULT (0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Notes ADD [Category] varchar(1) NULL", True, True)

                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSCountry','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSFrom','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSUsername','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSPassword','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SMSMobile','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailServer','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailPort','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailAddress','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailUsername','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('EmailPassword','')", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [Messaging] [varchar](1) NOT NULL DEFAULT('F')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [SMS] [varchar](1) NOT NULL DEFAULT('N')", False)
                    ' SMS permission is F for users whose Class is not U, and N for users whose
                    ' Class is U.
                    DBM.ExecuteNonQuery("UPDATE Users SET SMS=(CASE WHEN Class<>'U' THEN 'F' ELSE 'N' END)", False)

                    ' The rename happens here, so later statements use MessageType.
                    DBM.ExecuteNonQuery("sp_rename 'MessageTemplates.Type', 'MessageType', 'COLUMN'", False)

                    ' CommLog's DateTimeSent and DateSent are renamed in step 2.39. Its Created
                    ' column is backfilled from DateTimeSentReceived in step 2.49.
                    DBM.ExecuteNonQuery("CREATE TABLE [CommLog]([ID] [int] IDENTITY(1,1) NOT NULL,[JobID] [int] NULL,[DateTimeSent] [datetime] NOT NULL,[DateSent] [smalldatetime] NOT NULL,[MessageType] [tinyint] NOT NULL,[Event] [varchar](25) NULL,[Sender] [varchar](255) NOT NULL,[Receiver] [varchar](255) NOT NULL,[Message] [text] NOT NULL, CONSTRAINT [PK_CommLog] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON CommLog (JobID)", False)

                    DBM.ExecuteNonQuery("CREATE TABLE [CommRules]([Event] [varchar](25) NOT NULL,[Message] [text] NOT NULL,[SMSCustomer] [bit] NOT NULL DEFAULT (0),[SMSAssessor] [bit] NOT NULL DEFAULT (0),[EmailCustomer] [bit] NOT NULL DEFAULT (0),[EmailAssessor] [bit] NOT NULL DEFAULT (0),[IsEnabled] [bit] NOT NULL DEFAULT (0)) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON CommRules (Event)", False)

                    ' EventStatus holds sent flags for each phase and job. The plain IDX index is
                    ' dropped in step 2.49 and replaced by a unique index on JobID.
                    DBM.ExecuteNonQuery("CREATE TABLE [dbo].[EventStatus]([JobID] [int] NOT NULL,[Start] [bit] NOT NULL DEFAULT (0),[StartSentSMS] [bit] NOT NULL DEFAULT (0),[StartSentEmail] [bit] NOT NULL DEFAULT (0),[Repair] [bit] NOT NULL DEFAULT (0),[RepairSentSMS] [bit] NOT NULL DEFAULT (0),[RepairSentEmail] [bit] NOT NULL DEFAULT (0),[Refinish] [bit] NOT NULL DEFAULT (0),[RefinishSentSMS] [bit] NOT NULL DEFAULT (0),[RefinishSentEmail] [bit] NOT NULL DEFAULT (0),[Pickup] [bit] NOT NULL DEFAULT (0),[PickupSentSMS] [bit] NOT NULL DEFAULT (0),[PickupSentEmail] [bit] NOT NULL DEFAULT (0)) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON EventStatus (JobID)", False)
                    ' Only jobs with Status O get their event status built here.
                    Dim dtOpenJobs As DataTable = DBM.OpenTable("ID", "Jobs", "Status='O'")
                    For Each dr As DataRow In dtOpenJobs.Rows
                        ' Each open job's status is built through UpdateJobEventStatus with True
                        ' as the second argument.
                        Call UpdateJobEventStatus(cConverter.ToLng(dr(0)), True)
                    Next

                    DBM("AppVersion") = "2.10"

                ' Step 2.06 widens BuildYear to ten characters and seeds two empty settings.
                Case 2.06
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ALTER COLUMN BuildYear varchar(10)", True, True)

                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('InsurerMaterialException','')", False)
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('SyncParameter1','')", False)

                    DBM("AppVersion") = "2.10"

                ' Step 2.05 drops the Mapping table that steps 2.03 and 2.04 filled. Jobs.IsIn
                ' starts at 0.
                Case 2.05
                    DBM.ExecuteNonQuery("DROP TABLE Mapping", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsIn] bit NOT NULL DEFAULT(0)", False)
                    DBM("AppVersion") = "2.09"

                Case 2.04
                    ' The field value is SQL expression text stored as data in Mapping, not run
                    ' here. Its quotes are doubled on the next line, so the INSERT literal keeps
                    ' them.
                    sFieldName = "(CASE WHEN ovd.LoanCarDesp<>'' THEN '1' ELSE '0' END)"
                    DBM.ExecuteNonQuery("INSERT INTO Mapping (AQDB,AQField,PPField) VALUES ('AqQte','" & Replace(sFieldName, "'", "''") & "','LoanCar')", False)
                    DBM("AppVersion") = "2.08"

                ' Step 2.03 gives time log entries the JobID and TaskID of their Board row.
                ' Entries without a matching board row keep 0.
                Case 2.03
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ADD [JobID] int NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE TimeLogTasks ADD [TaskID] int NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("UPDATE TimeLogTasks SET JobID=B.JobID,TaskID=B.TaskID FROM Board [B] WHERE TimeLogTasks.BoardID=B.ID", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [ClaimedHours] float NOT NULL DEFAULT(0)", False)
                    ' ClaimedHours is CompletedHours divided by ExpectedHours, times ChargedHours,
                    ' rounded to two places, or 0 when nothing is completed. For example, 3 of 4
                    ' expected hours with 8 charged gives 6.00.
                    DBM.ExecuteNonQuery("UPDATE Board SET ClaimedHours=ROUND(CASE WHEN CompletedHours>0 THEN (CompletedHours/ExpectedHours)*ChargedHours ELSE 0 END,2)", False)
                    ' Caps the claim at the charged hours. For example, 5 of 4 expected hours with
                    ' 8 charged first gives 10 and ends at 8.
                    DBM.ExecuteNonQuery("UPDATE BOARD SET ClaimedHours=ChargedHours WHERE ClaimedHours>ChargedHours", False)

                    sFieldName = "(CASE WHEN ovd.Est_ass_fg='Y' THEN '1' ELSE '0' END)"
                    ' A second Mapping row, IsAuthorized, is built and quoted the same way as in
                    ' step 2.04.
                    DBM.ExecuteNonQuery("INSERT INTO Mapping (AQDB,AQField,PPField) VALUES ('AqQte','" & Replace(sFieldName, "'", "''") & "','IsAuthorized')", False)

                    ' Seeds ShowAuthorizedJobsOnly as 0. Step 2.22 deletes it again.
                    DBM.ExecuteNonQuery("INSERT INTO Config (Name, Data) VALUES ('ShowAuthorizedJobsOnly','0')", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsAuthorized] bit NOT NULL DEFAULT(0)", False)

                    ' The LoggedOn table from step 2.01 is dropped and recreated with different
                    ' columns, so its rows are not kept.
                    DBM.ExecuteNonQuery("DROP TABLE LoggedOn", False)
                    DBM.ExecuteNonQuery("CREATE TABLE [LoggedOn]([ID] [int] NOT NULL,[DateLoggedOn] [datetime] NOT NULL,[UserID] [int] NULL,[Username] [varchar](50) NULL,[ComputerUsername] [varchar](50) NOT NULL,[ComputerName] [varchar](50) NOT NULL,[Message] [varchar](100) NULL) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON LoggedOn (ID)", False)
                    ' The first Messages table has no identity. Step 2.39 replaces it entirely.
                    DBM.ExecuteNonQuery("CREATE TABLE [Messages]([ID] [int] NOT NULL,[SendDate] [datetime] NOT NULL,[RecipientID] [int] NOT NULL,[SenderID] [int] NOT NULL,[Message] [varchar](250) NOT NULL) ON [PRIMARY]", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON Messages (ID,RecipientID,SenderID)", False)
                    ' MessageTemplates starts with a Type column, renamed to MessageType in step
                    ' 2.07.
                    DBM.ExecuteNonQuery("CREATE TABLE [MessageTemplates]([ID] [int] IDENTITY(1,1) NOT NULL, [Type] [tinyint] NOT NULL,[Message] [varchar](255) NULL, CONSTRAINT [PK_MessageTemplates] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY]", False)

                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [IsRecording] bit NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Board ADD [IsRecorded] bit NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Users ADD [TimeLog] [nvarchar](1) NOT NULL DEFAULT('')", False)
                    ' TimeLog permission starts as a copy of each user's Attendance permission.
                    DBM.ExecuteNonQuery("UPDATE Users SET TimeLog=Attendance", False)
                    ' A Board row counts as recording when any of its time log entries has no
                    ' DateTimeEnd.
                    DBM.ExecuteNonQuery("UPDATE Board SET IsRecording=(CASE WHEN (SELECT COUNT(*) From TimeLogTasks WHERE BoardID=Board.ID AND DateTimeEnd IS NULL)>0 THEN '1' ELSE '0' END)", False)
                    ' A Board row counts as recorded when it has at least one time log entry,
                    ' finished or not.
                    DBM.ExecuteNonQuery("UPDATE Board SET IsRecorded=(CASE WHEN (SELECT COUNT(*) FROM TimeLogTasks WHERE BoardID=Board.ID)>0 THEN '1' ELSE '0' END)", False)

                    DBM("AppVersion") = "2.08"

                ' Step 2.02 locks the seven built-in task codes. Each subtask then copies its
                ' task's IsLocked value.
                Case 2.02
                    DBM.ExecuteNonQuery("ALTER TABLE Jobs ADD [IsReadyForPickup] bit NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("ALTER TABLE Tasks ADD [IsLocked] bit NOT NULL DEFAULT(0)", False)
                    DBM.ExecuteNonQuery("UPDATE Tasks SET IsLocked=1 WHERE [Code] IN ('RR','RI','REF','MEC','MISC','SUBLET','DC')", False)
                    DBM.ExecuteNonQuery("UPDATE SubTasks SET IsLocked=T.IsLocked FROM Tasks T,SubTasks ST WHERE ST.TaskID=T.ID", False)
                    DBM("AppVersion") = "2.07"

                ' Step 2.01 creates the first LoggedOn table and removes the ActiveUsers setting.
                Case 2.01
                    DBM.ExecuteNonQuery("CREATE TABLE [LoggedOn]([UserID] [int] NOT NULL,[Username] [nvarchar](25) NOT NULL,[ComputerName] [nvarchar](100) NOT NULL,[DateLoggedOn] [datetime] NOT NULL,[Message] [text] NULL,[MessageFrom] [nvarchar](125) NULL)", False)
                    DBM.ExecuteNonQuery("CREATE INDEX IDX ON LoggedOn (UserID,Username)", False)

                    DBM.ExecuteNonQuery("DELETE FROM Config WHERE Name='ActiveUsers'", False)
                    DBM("AppVersion") = "2.05"

                ' Any version without a Case, such as one above DBMLatestVersion, returns False
                ' before DBVersion or StatusCheck is written.
                Case Else
                    Return False

            End Select

            'UPDATE DBVERSION NUMBER IN CONFIG TABLE
            DBM("DBVersion") = cConverter.ToCur(dDBVersion + 0.01, True)
            ' Both writes run only after the Case body finished without throwing. DBVersion is
            ' written as dDBVersion + 0.01 through cConverter.ToCur with True.
            DBM("StatusCheck") = ""
            Return True

        Catch ex As Exception
            ' The exception is shown to the user instead of being rethrown, and False reports that
            ' the step did not complete.
            cConverter.ShowException(ex)
            Return False
        End Try

    End Function

    'UPDATE TO UPDATE JOB STATUS EACH OF THE JOBS IN ORDER TO GENERATE ALL THE STATUS DATA
    Private Sub DBUpdate_UpdateJobStatus()

        ' Any failing statement is skipped and execution carries on. A job whose update throws
        ' does not stop the loop, and the closing statements still run.
        On Error Resume Next

        SetDBVariables(True)
        StartMeasuringTime("UpdateDB")

        ' Only open jobs are loaded, with the columns UpdateJobEventStatus reads from the row
        ' passed to it.
        Dim dt As DataTable = DBM.OpenTable("ID,DateIn,DateOut,DateAuthorized,IsReadyForPickup,DatePickupReady", "Jobs", "Status='O'")
        ' With no open jobs, the method returns before the progress form is shown or any form is
        ' disabled.
        If dt.Rows.Count = 0 Then Exit Sub

        'CREATE UPDATE PROGRESS FORM
        fUpdateProgress.ProgressBar.Value = 0
        ' The bar's maximum equals the job count, and each job adds 1. For example, 250 open jobs
        ' fill the bar after 250 increments.
        fUpdateProgress.ProgressBar.Maximum = dt.Rows.Count
        fUpdateProgress.Show()

        'DISABLE ALL FORMS
        For Each frm As Form In Application.OpenForms
            ' Every open form except the progress form is disabled, so the user cannot act while
            ' statuses are rebuilt.
            If frm IsNot fUpdateProgress Then frm.Enabled = False
        Next

        Dim lJobID As Long
        For Each dr As DataRow In dt.Rows

            lJobID = cConverter.ToLng(dr("ID"))
            ' Passing the loaded row together with the ID gives UpdateJobEventStatus the job's
            ' dates and pickup flag without reading them again.
            Call UpdateJobEventStatus(lJobID, False, False, dr)

            'UPDATE PROGRESS VALUE
            fUpdateProgress.ProgressBar.Increment(1)
            ' DoEvents lets the progress form repaint between jobs, because the loop runs on the
            ' UI thread.
            Application.DoEvents()
        Next

        StopMeasuringTime("UpdateDB")

        'CLOSE UPDATE PROGRESS FORM
        fUpdateProgress.Close()

        'RE-ENABLE ALL FORMS
        For Each frm As Form In Application.OpenForms
            ' Every form still open is re-enabled, after the progress form has been closed.
            frm.Enabled = True
        Next

    End Sub

End Module
