' Stand-in for Crystal Reports' report classes. The .rpt layouts can't be had: a report keeps the data it is given,
' and the viewer (CrystalReportViewer.vb) shows them plainly.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private ReadOnly definition As New ReportDefinition()

        ''' <summary>The report's data: the DataSet handed to SetDataSource.</summary>
        Friend Data As DataSet

        Public Overridable Property ResourceName() As String

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return definition
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Data = dataSet
        End Sub
    End Class

    ''' <summary>The base of the classes generated for embedded reports.</summary>
    Public Class ReportClass
        Inherits ReportDocument
    End Class

    ''' <summary>The report's layout: only its sections (report and page header, details, report and page footer).</summary>
    Public Class ReportDefinition
        Private ReadOnly list As New Sections()

        Public Sub New()
            For Each name As String In {"ReportHeaderSection1", "PageHeaderSection1", "DetailSection1", "ReportFooterSection1", "PageFooterSection1"}
                list.Add(New Section(name))
            Next
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return list
            End Get
        End Property
    End Class

    Public Class Sections
        Inherits System.Collections.ObjectModel.Collection(Of Section)
    End Class

    Public Class Section
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    ''' <summary>What a report is requested with (a cache key may depend on it).</summary>
    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>A report source that hands out report instances and says how long they may be cached.</summary>
    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace
