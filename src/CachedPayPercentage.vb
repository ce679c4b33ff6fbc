Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' Cache source for PayPercentage that hands each new report this component's site.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPayPercentage
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The setter discards its value, so this source is always cacheable.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)

        End Set
    End Property


    '''  If multiple users view the same report of the same parameter value, you can share the DatabaseLogonInfo
    '''  of the first user when the second accesses the ReportDocument from cache. 
    '''  You can share logon info among the reports with the share same logon on, unless you enable
    '''  individual table logon information in the DatabaseLogonInfo.
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, so a report taken from cache never reuses another user's database
            ' logon.
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' If CacheTimeOut returns TimeSpan.Zero, the report is never cached 
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Assignments are discarded, and the timeout always comes from the shared default
            ' constant.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim report As New PayPercentage
        ' Gives the new report this component's site, so it sits in the same container.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        Dim key As String = Nothing
        ' key is null mean using default 

        Return key
    End Function

End Class
