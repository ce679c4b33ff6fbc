Option Strict On

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDailyAttendanceReport
Inherits System.ComponentModel.Component
Implements CrystalDecisions.ReportSource.ICachedReport

Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
  Dim rpt As New BririFen.DailyAttendanceReport()
  rpt.Site = Site
  Return rpt
End Function
#Region "ICache Members"

Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
  ' will implement the default functionality by 
  ' returning null
  Return Nothing
End Function

Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
  Get
    Return True
  End Get
  Set(ByVal Value As Boolean)
  End Set
End Property

Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
  Get
    Return False
  End Get
  Set(ByVal Value As Boolean)
  End Set
End Property

Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
  Get
    Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
  End Get
  Set(ByVal Value As TimeSpan)
  End Set
End Property

#End Region
End Class
