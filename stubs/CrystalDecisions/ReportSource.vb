' Stand-in for Crystal Reports, written for the WELTEVIK project: it is not the SAP Crystal Reports
' runtime. This file holds the CrystalDecisions.ReportSource members the program uses (the cache contract
' of the generated Cached* report companions). Nothing is cached here.

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.ReportSource

    ''' <summary>The contract of a cached report companion: it says how to build its report.</summary>
    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Private Sub New()
        End Sub

        ''' <summary>The default time a cached report is kept.</summary>
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace
