' Stand-in for CrystalDecisions.ReportSource (Crystal Reports): the cached-report contract the
' program's Cached* report wrappers implement.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.ReportSource

    ''' <summary>
    ''' A source that creates a report document and says whether and how long it may be cached.
    ''' </summary>
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Private Sub New()
        End Sub
        ''' <summary>How long a cached report stays valid unless its source says otherwise.</summary>
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = New TimeSpan(6, 0, 0)
    End Class

End Namespace
