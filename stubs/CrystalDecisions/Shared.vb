' Stand-in for CrystalDecisions.Shared (Crystal Reports): the few shared types the program's
' report wrappers name. No report engine; see Engine.vb for the plain report document.
Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' The export formats the plain stand-in writes: text, comma or tab separated values, HTML.
    ''' </summary>
    Public Enum ExportFormatType
        HTML40 = 7
        Text = 9
        CharacterSeparatedValues = 10
        TabSeperatedText = 11
    End Enum

    ''' <summary>
    ''' Export settings of a report. The program's Cached* wrappers name this type only in their
    ''' ToolboxBitmap attribute; exports go through ReportDocument.ExportToDisk.
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>
    ''' The request a cached report is asked for; passed to ICachedReport.GetCustomizedCacheKey.
    ''' </summary>
    Public Class RequestContext
    End Class

End Namespace
