Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Crystal Reports cache wrapper for the VehicleInOutDollars report. As a Component it can sit on a
''' form designer and pass its site on to the report it creates.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedVehicleInOutDollars
Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()

    End Sub

    '	This property determines whether or not the report should
    '	be cached.  If true the report is cached otherwise it is not
    Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter discards its value, so this report is always cached whatever a caller
            ' assigns.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '	Indicates that the ImpersonationContext should be
    '	used in creating and refreshing the report document
    '	throught the logon information stored in the Report
    Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' The setter discards its value, so this is always False.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '	Specifies the length of time after creating the cache
    '	instance that the cached Report should expired.  At this time
    '		1. The Report is unloaded from the Cache
    '		2. Calls to IsSet for the Cache Instance returns false
    '	Once the Report has expired it can no longer be retrieved.  Caching
    '	components must maintain a concept of "expireness"
    Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared constant. Assigning it here has no effect, and
            ' changing the constant also changes the hours report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property
    '	This function creates an uninitialized reportdocument
    '	object.  The reportdocument object must be uninitialized
    '	so that the report designer may customize the report
    Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oReportDoc As New BririFen.VehicleInOutDollars
        ' Hands this component's site to the new report so both resolve services through the same
        ' container.
        oReportDoc.Site = Me.Site
        CreateReport = oReportDoc
    End Function

    Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no request-specific part to the cache key.
        Return Nothing
    End Function

End Class
