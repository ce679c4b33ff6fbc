-- A new, empty BririFen database at version 2.00, for the SQLite replacement of SQL Server
-- (stubs/OleDb). The program's own upgrade (mUpdate.UpdateDatabase) takes it from 2.00 to the
-- current version at its first start.
--
--   sqlite3 <folder>/<Database>.db < src/Database/schema.sql
--
-- <folder> is the Address and <Database> the Database of the program's SQL settings (sql.xml).
-- Column types are SQL Server's (SQLite keeps the declared names; the replacement reports them
-- as SQL Server would). Text columns compare without regard to case, as SQL Server's default
-- collation does. Index names carry their table (SQL Server names indexes per table).
-- Login: admin / admin123 (stored as the 2.00 program stored passwords; step 2.49 turns every
-- stored password into its BCrypt hash).

BEGIN;

CREATE TABLE [Config] (
  [Name] varchar(50) NOT NULL COLLATE NOCASE,
  [Data] ntext NULL COLLATE NOCASE
);

CREATE TABLE [Users] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [Username] nvarchar(25) NOT NULL COLLATE NOCASE,
  [Password] nvarchar(100) NOT NULL DEFAULT ('') COLLATE NOCASE,
  [Class] varchar(1) NOT NULL DEFAULT ('U') COLLATE NOCASE,
  [Users] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Management] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Planning] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Attendance] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [BudgetCalculator] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Reports] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Synchronise] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [Jobs] varchar(1) NOT NULL DEFAULT ('N') COLLATE NOCASE,
  [IsActive] bit NOT NULL DEFAULT (1)
);

CREATE TABLE [Departments] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [Label] nvarchar(50) NOT NULL COLLATE NOCASE,
  [LabourRate] float NOT NULL DEFAULT (0),
  [MaterialRate] float NOT NULL DEFAULT (0),
  [TotalRate] float NOT NULL DEFAULT (0)
);

CREATE TABLE [Employees] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [Label] nvarchar(50) NOT NULL COLLATE NOCASE,
  [Initials] nvarchar(5) NULL COLLATE NOCASE,
  [Class] nvarchar(50) NULL COLLATE NOCASE,
  [DeptID] int NOT NULL DEFAULT (0),
  [Employment] nvarchar(1) NULL COLLATE NOCASE,
  [PinCode] nvarchar(4) NULL DEFAULT ('') COLLATE NOCASE,
  [IsActive] bit NOT NULL DEFAULT (1),
  [Weighting] float NOT NULL DEFAULT (1),
  [HourlyRate] float NOT NULL DEFAULT (0),
  [BonusHourlyRate] float NOT NULL DEFAULT (0),
  [SuperPercentage] float NOT NULL DEFAULT (0),
  [OvertimeMultiplier] float NOT NULL DEFAULT (1.5),
  [ReqHoursPerWeek] float NOT NULL DEFAULT (0),
  [PaidHoursPerWeek] float NOT NULL DEFAULT (0),
  [ReqHoursForBonus] float NOT NULL DEFAULT (0),
  [WorkingDays] nvarchar(50) NULL COLLATE NOCASE,
  [BreakHours] float NOT NULL DEFAULT (0),
  [MinHoursForBreak] float NOT NULL DEFAULT (0)
);

CREATE TABLE [Tasks] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [Code] varchar(10) NOT NULL COLLATE NOCASE,
  [Label] nvarchar(50) NOT NULL COLLATE NOCASE,
  [DeptID] int NOT NULL DEFAULT (0),
  [Pos] int NOT NULL DEFAULT (0)
);

CREATE TABLE [SubTasks] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [TaskID] int NOT NULL,
  [Label] nvarchar(50) NOT NULL COLLATE NOCASE,
  [Color] varchar(10) NULL COLLATE NOCASE,
  [Pos] int NOT NULL DEFAULT (0),
  [Ratio] float NOT NULL DEFAULT (1),
  [IsPlannable] bit NOT NULL DEFAULT (1),
  [IsLocked] bit NOT NULL DEFAULT (0)
);
CREATE INDEX [SubTasks_IDX] ON [SubTasks] ([TaskID]);

CREATE TABLE [Jobs] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [JobNum] nvarchar(20) NULL COLLATE NOCASE,
  [EstNum] nvarchar(20) NULL COLLATE NOCASE,
  [Status] varchar(1) NOT NULL DEFAULT ('O') COLLATE NOCASE,
  [JobType] nvarchar(25) NULL COLLATE NOCASE,
  [DateIn] datetime NULL,
  [DateOut] datetime NULL,
  [Customer] nvarchar(100) NULL COLLATE NOCASE,
  [Address1] nvarchar(100) NULL COLLATE NOCASE,
  [Address2] nvarchar(100) NULL COLLATE NOCASE,
  [City] nvarchar(50) NULL COLLATE NOCASE,
  [State] nvarchar(20) NULL COLLATE NOCASE,
  [PostCode] nvarchar(10) NULL COLLATE NOCASE,
  [PhoneHome] nvarchar(25) NULL COLLATE NOCASE,
  [PhoneWork] nvarchar(25) NULL COLLATE NOCASE,
  [Fax] nvarchar(25) NULL COLLATE NOCASE,
  [Mobile] nvarchar(25) NULL COLLATE NOCASE,
  [Email] nvarchar(100) NULL COLLATE NOCASE,
  [Insurer] nvarchar(100) NULL COLLATE NOCASE,
  [ClaimNum] nvarchar(50) NULL COLLATE NOCASE,
  [Vehicle] nvarchar(100) NULL COLLATE NOCASE,
  [Model] nvarchar(100) NULL COLLATE NOCASE,
  [Badge] nvarchar(50) NULL COLLATE NOCASE,
  [BuildYear] varchar(4) NULL COLLATE NOCASE,
  [Transmission] nvarchar(20) NULL COLLATE NOCASE,
  [Rego] nvarchar(15) NULL COLLATE NOCASE,
  [VIN] nvarchar(25) NULL COLLATE NOCASE,
  [Colour] nvarchar(30) NULL COLLATE NOCASE,
  [LoanCar] bit NOT NULL DEFAULT (0),
  [SUP9] bit NOT NULL DEFAULT (0),
  [PartsOrdered] int NOT NULL DEFAULT (0),
  [PartsReceived] int NOT NULL DEFAULT (0),
  [IsLocked] bit NOT NULL DEFAULT (0)
);
CREATE INDEX [Jobs_IDX] ON [Jobs] ([JobNum], [EstNum], [Status]);

CREATE TABLE [Notes] (
  [JobID] int NOT NULL DEFAULT (0),
  [EstNum] nvarchar(20) NULL COLLATE NOCASE,
  [Created] datetime NULL,
  [Details] ntext NULL COLLATE NOCASE,
  [IsLocked] bit NOT NULL DEFAULT (0)
);
CREATE INDEX [Notes_IDX] ON [Notes] ([JobID]);

CREATE TABLE [TaskValues] (
  [JobID] int NULL,
  [TaskID] int NULL,
  [TaskCode] varchar(10) NULL COLLATE NOCASE,
  [Amount] float NOT NULL DEFAULT (0),
  [Hours] float NOT NULL DEFAULT (0)
);
CREATE INDEX [TaskValues_IDX] ON [TaskValues] ([JobID], [TaskID]);

CREATE TABLE [Board] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [JobID] int NOT NULL DEFAULT (0),
  [TaskID] int NOT NULL DEFAULT (0),
  [SubTaskID] int NOT NULL DEFAULT (0),
  [EmployeeID] int NOT NULL DEFAULT (0),
  [DeptID] int NOT NULL DEFAULT (0),
  [DateEntry] datetime NOT NULL,
  [Pos] float NOT NULL DEFAULT (0),
  [ChargedHours] float NOT NULL DEFAULT (0),
  [ExpectedHours] float NOT NULL DEFAULT (0),
  [CompletedHours] float NOT NULL DEFAULT (0),
  [ClaimableHours] float NOT NULL DEFAULT (0),
  [EntitledHours] float NOT NULL DEFAULT (0),
  [DeptRate] float NOT NULL DEFAULT (0),
  [IsCompleted] bit NOT NULL DEFAULT (0),
  [DateCompleted] datetime NULL,
  [IsHidden] bit NOT NULL DEFAULT (0),
  [IsAdjusted] bit NOT NULL DEFAULT (0),
  [Comments] varchar(100) NULL COLLATE NOCASE
);
CREATE INDEX [Board_IDX] ON [Board] ([JobID], [EmployeeID], [DateEntry]);

CREATE TABLE [Attendance] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [EmployeeID] int NOT NULL,
  [DeptID] int NOT NULL DEFAULT (0),
  [DateEntry] datetime NOT NULL,
  [RosteredHours] float NOT NULL DEFAULT (0),
  [RequiredHours] float NOT NULL DEFAULT (0),
  [RegularHours] float NOT NULL DEFAULT (0),
  [OvertimeHours] float NOT NULL DEFAULT (0),
  [UnpaidHours] float NOT NULL DEFAULT (0),
  [BreakHours] float NOT NULL DEFAULT (0),
  [PaidHours] float NOT NULL DEFAULT (0),
  [OvertimeMultiplier] float NOT NULL DEFAULT (0),
  [Weighting] float NOT NULL DEFAULT (0),
  [HourlyRate] float NOT NULL DEFAULT (0),
  [AbsentReason] nvarchar(100) NULL COLLATE NOCASE
);
CREATE INDEX [Attendance_IDX] ON [Attendance] ([EmployeeID], [DateEntry]);

CREATE TABLE [TimeLogAttendance] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [EmployeeID] int NOT NULL,
  [DateStart] datetime NULL,
  [DateEnd] datetime NULL,
  [DateTimeStart] datetime NULL,
  [DateTimeEnd] datetime NULL,
  [Hours] float NOT NULL DEFAULT (0),
  [Minutes] float NOT NULL DEFAULT (0),
  [IsImported] bit NOT NULL DEFAULT (0)
);
CREATE INDEX [TimeLogAttendance_IDX] ON [TimeLogAttendance] ([EmployeeID], [DateStart]);

CREATE TABLE [TimeLogTasks] (
  [ID] INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  [EmployeeID] int NOT NULL,
  [BoardID] int NOT NULL,
  [SubTaskID] int NOT NULL,
  [Description] varchar(50) NOT NULL DEFAULT ('') COLLATE NOCASE,
  [DateStart] datetime NULL,
  [DateEnd] datetime NULL,
  [DateTimeStart] datetime NULL,
  [DateTimeEnd] datetime NULL,
  [Hours] float NOT NULL DEFAULT (0),
  [Minutes] float NOT NULL DEFAULT (0)
);
CREATE INDEX [TimeLogTasks_IDX] ON [TimeLogTasks] ([EmployeeID], [BoardID]);

CREATE TABLE [Mapping] (
  [AQDB] varchar(50) NOT NULL COLLATE NOCASE,
  [AQField] varchar(255) NOT NULL COLLATE NOCASE,
  [PPField] varchar(50) NOT NULL COLLATE NOCASE
);

-- Settings the program reads at its start with no default, and those it only ever updates.
INSERT INTO [Config] ([Name], [Data]) VALUES
  ('DBVersion', '2.00'),
  ('AppVersion', '2.00'),
  ('BusinessAddress', ''),
  ('BusinessEmail', ''),
  ('PayPeriodStart', '2024-01-01 00:00:00'),
  ('PayPeriodLength', '14'),
  ('TargetHoursPerVehicle', '4'),
  ('TimeLogMinTime', '60'),
  ('WorkDays', 'Mon=True,Tue=True,Wed=True,Thu=True,Fri=True,Sat=False,Sun=False'),
  ('WorkFrom', 'Mon=08:00,Tue=08:00,Wed=08:00,Thu=08:00,Fri=08:00,Sat=08:00,Sun=08:00'),
  ('WorkTo', 'Mon=16:30,Tue=16:30,Wed=16:30,Thu=16:30,Fri=16:30,Sat=12:00,Sun=12:00'),
  ('AutoSizeTask', 'False'),
  ('JobDisplayLimit', '20'),
  ('Message', ''),
  ('StatusCheck', ''),
  ('LicenseKey', '');

-- The first user, an owner with full access (Encrypt("admin123") as the 2.00 program stored it).
INSERT INTO [Users] ([Username], [Password], [Class], [Users], [Management], [Planning], [Attendance], [BudgetCalculator], [Reports], [Synchronise], [Jobs], [IsActive])
VALUES ('admin', 'TQd5IkvxA33qqGYeeGkTSw==', 'O', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 1);

COMMIT;
