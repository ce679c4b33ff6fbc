''' <summary>
''' Declares shared enums, value structures and constant-only structures with no behaviour of their
''' own. The numeric enums cover UI choices, message icons, notification and time-log kinds, and
''' error categories. The structures group client settings, work-day data, access levels,
''' subscription features and form info. Constant structures map member names to display text, short
''' codes and web addresses. Assigning a Structure copies its fields, but any Dictionary, menu item
''' or JObject inside remains one reference shared by both copies.
''' </summary>
Public Enum EasingEffect As Integer
	Left
	Right
	Up
	Down
End Enum

Public Structure FormDateTemplate
	''' <summary>
	''' Only a reference to the menu item is held here. Nothing checks that DateFrom is not after
	''' DateTo.
	''' </summary>
	Public DateMenuItem As ToolStripMenuItem
	Public DateFrom As Date
	Public DateTo As Date
End Structure

''' <summary>
''' Backed by Byte with values 0 to 5 in declaration order. Inserting or reordering members changes
''' which tab a stored number means.
''' </summary>
Public Enum JobStartupTab As Byte
	Details
	Notes
	Photos
	Files
	Forms
	Status
End Enum

''' <summary>
''' None is last, at value 5, so an unset MsgIcon of 0 means Chat rather than None.
''' </summary>
Public Enum MsgIcon As Integer
	Chat
	Critical
	Exclamation
	Information
	Question
	None
End Enum

''' <summary>
''' Numbering starts at 1, so an unset value of 0 matches no member.
''' </summary>
Public Enum NotificationTypes As Integer
	Messages = 1
	SMS = 2
End Enum

Public Enum TimeLogTypes As Integer
	None = 0
	Attendance = 1
	Tasks = 2
End Enum

Module mStructures
	''' <summary>
	''' Dictionary fields stay Nothing in a new ClientVariables until assigned, so reading them
	''' before setup throws NullReferenceException. Their keys use the default case-sensitive
	''' comparer.
	''' </summary>
	Public Structure ClientVariables
		Public Code As String
		Public Hash As String
		Public Name As String
		Public BN As String
		Public Country As String
		Public SubscriptionKey As String
		Public SubscriptionPlan As String
		Public SubscriptionStatus As String
		Public Workstations As Integer
		Public Features As SubscriptionFeatures
		Public BusinessAddress As String
		Public BusinessEmail As String

		Public PayPeriodStart As Date
		Public PayPeriodLength As Integer

		''' <summary>
		''' Per-day values are kept in four separate dictionaries. Reading one with a key another
		''' holds but it lacks throws KeyNotFoundException.
		''' </summary>
		Public WorkDays As Dictionary(Of String, Boolean)
		Public WorkFrom As Dictionary(Of String, String)
		Public WorkTo As Dictionary(Of String, String)
		Public WorkHours As Dictionary(Of String, Double)
		''' <summary>
		''' These totals are stored fields, not computed from the dictionaries, so they do not
		''' change when the dictionaries do.
		''' </summary>
		Public WorkingDays As Integer
		Public WorkingHours As Decimal

		Public OfficeWorkDays As Dictionary(Of String, Boolean)
		Public OfficeWorkFrom As Dictionary(Of String, String)
		Public OfficeWorkTo As Dictionary(Of String, String)
		Public OfficeWorkHours As Dictionary(Of String, Double)
		Public OfficeWorkingDays As Integer
		Public OfficeWorkingHours As Decimal
	End Structure
	Public Structure ClientWorkDay
		Public DayKey As String
		Public DayKeyLocale As String
		Public Hours As Decimal
		Public StartTime As Date
		Public EndTime As Date
		Public WorkingDay As Boolean
	End Structure

	''' <summary>
	''' ETNone is 0, the value of any unset ErrorTypes.
	''' </summary>
	Public Enum ErrorTypes As Byte
		ETNone
		ETVariables
		ETConnection
		ETVersion
		ETDBVariables
		ETLicense
		ETStatus
	End Enum
	''' <summary>
	''' Each member letter maps to display text; for example, N gives "On Hold" and X gives
	''' "Terminated".
	''' </summary>
	Public Structure JobStatusCodes
		Public Const O As String = "Open"
		Public Const N As String = "On Hold"
		Public Const C As String = "Completed"
		Public Const X As String = "Terminated"
	End Structure

	''' <summary>
	''' Audatex_CCC_Mitchell is one combined display entry, while QSCodes keeps Audatex, CCC and
	''' Mitchell as three codes, so the two structures do not pair one to one.
	''' </summary>
	Public Structure QS
		Public Const Audatex_CCC_Mitchell As String = "Audatex, CCC, Mitchell"
		Public Const Autoline As String = "Autoline"
		Public Const AutoQuote As String = "AutoQuote"
		Public Const CarQuote As String = "CarQuote"
		Public Const JaldeVik As String = "JaldeVik"
		Public Const FlexiQuote As String = "FlexiQuote"
		Public Const FoxQuote As String = "FoxQuote"
		Public Const iBodyshop As String = "iBodyshop"
		Public Const PNP As String = "PanelNPaint"
		Public Const PPG As String = "PPG"
		Public Const PanelQuote As String = "PanelQuote"
		Public Const QCQ As String = "QCQ"
		Public Const QuotePlus As String = "QuotePlus"
		Public Const Quotimation As String = "Quotimation"
		Public Const UNIQ As String = "UNIQ"
		Public Const ALLALIO As String = "ALLALIO"
	End Structure
	''' <summary>
	''' Codes do not always follow the member name; for example, JaldeVik is "CZ", and PanelNPaint
	''' here pairs with the PNP member of QS.
	''' </summary>
	Public Structure QSCodes
		Public Const Audatex As String = "ADX"
		Public Const Autoline As String = "AL"
		Public Const AutoQuote As String = "AQ"
		Public Const CarQuote As String = "CQ"
		Public Const CCC As String = "CCC"
		Public Const JaldeVik As String = "CZ"
		Public Const FlexiQuote As String = "FQ"
		Public Const FoxQuote As String = "FOX"
		Public Const iBodyshop As String = "IBS"
		Public Const Mitchell As String = "MIT"
		Public Const PanelNPaint As String = "PNP"
		Public Const PPG As String = "PPG"
		Public Const PanelQuote As String = "PQ"
		Public Const QCQ As String = "QCQ"
		Public Const QuotePlus As String = "QP"
		Public Const Quotimation As String = "QM"
		Public Const UNIQ As String = "UNQ"
		Public Const ALLALIO As String = "ALLALIO"
	End Structure

	''' <summary>
	''' RawJson sits beside the individual flags, and nothing here keeps the two in step when either
	''' changes.
	''' </summary>
	Public Structure SubscriptionFeatures
		Public RawJson As String
		Public eForms As Boolean
		Public SMSReplies As Boolean
		Public TrackMyCar As Boolean
		Public TrackMyCarURL As String
		Public TrackPlus As Boolean
	End Structure

	''' <summary>
	''' Several endpoints share one base address and differ only in the request query value.
	''' The forms data, update check and translation calls take that base address from the setting
	''' OnlineServiceURL (default the maker's https://api.scheduler.example/), not from these constants.
	''' </summary>
	Public Structure URL
		''' <summary>
		''' These are Const values, so each address is copied into the referencing code at compile
		''' time and a change needs a rebuild.
		''' </summary>
		Public Const BannerContent As String = "https://api.scheduler.example/?request=getBannerContent"
		Public Const ChangeLog As String = "https://www.scheduler.example/v2/changelog.php"
		Public Const PurchaseSMS As String = "https://www.scheduler.example/v2/buysms.php"
		Public Const UpdatePage As String = "https://www.scheduler.example/v2/updates.php"
		Public Const VideoTutorials As String = "https://www.scheduler.example/video-tutorials.html"
		Public Const TrackPlus As String = "https://tracking.example"
		Public Const StatusCheck As String = "https://api.scheduler.example/?request=checkSubscriptionStatus"
		Public Const UpdateCheck As String = "https://api.scheduler.example/?request=updateCheck"
		Public Const SMS As String = "https://api.scheduler.example/?request=SMS"
		Public Const Translation As String = "https://api.scheduler.example/?request=getTranslation"

		Public Const FormsApi As String = "https://api.scheduler.example/?request=getFormsData"
		Public Const FormsManage As String = "https://forms.scheduler.example/views/manage.php"
		Public Const FormsDashboard As String = "https://forms.scheduler.example/views/dashboard.php"
		Public Const FormsJob As String = "https://forms.scheduler.example/views/job_view.php"
		Public Const FormsJobPanel As String = "https://forms.scheduler.example/views/job_panel.php"
	End Structure

	''' <summary>
	''' Every access level is plain text, so any check against it depends on exact string
	''' comparison.
	''' </summary>
	Public Structure UserAccess
		Public Attendance As String
		Public BudgetCalculator As String
		Public Forms As String
		Public Jobs As String
		Public LoanCars As String
		Public Management As String
		Public Messaging As String
		Public Planning As String
		Public Reports As String
		Public Settings As String
		Public SMS As String
		Public Synchronise As String
		Public TimeLog As String
		Public Users As String
	End Structure

	''' <summary>
	''' JsonData is a JObject reference, so copies of an eFormInfo share and can change the same
	''' JSON tree.
	''' </summary>
	Public Structure eFormInfo
		Public Name As String
		Public Status As String
		Public JsonData As Newtonsoft.Json.Linq.JObject
	End Structure
End Module
