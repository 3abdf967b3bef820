' Stand-in for Crystal Reports for .NET (CrystalDecisions.CrystalReports.Engine, CrystalDecisions.Shared,
' CrystalDecisions.ReportSource), which is not served for net48 here: only the members the typed report
' classes rptigmCheckList and rptigmCheckList_2 use. It loads no .rpt layout, so a report definition
' has no sections.
Imports System.Collections.Generic

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public ReadOnly Property ReportDefinition As New ReportDefinition
    End Class

    ' Base of a report class compiled with its embedded .rpt; the generated class overrides the names.
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ' The sections of a report, by 0-based position.
    Public Class Sections
        Friend ReadOnly List As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return List(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        ' The stand-in's default lifetime of a cached report.
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace
