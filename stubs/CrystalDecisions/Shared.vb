' Stand-in for CrystalDecisions.Shared (Crystal Reports, not served by any registry): the few
' shared types the project names (also written CrystalDecisions.[Shared]).
Namespace CrystalDecisions.Shared

    ' Named only as GetType(ExportOptions) in the wrappers' ToolboxBitmap attribute.
    Public Class ExportOptions
    End Class

    ' Passed to ICachedReport.GetCustomizedCacheKey; the wrappers do not read it.
    Public Class RequestContext
    End Class

    ' A report parameter: its name and the value set with ReportDocument.SetParameterValue.
    Public Interface IParameterField
        ReadOnly Property Name() As String
        ReadOnly Property Value() As Object
    End Interface

    ' Values are the matching System.Drawing.Printing.PaperKind values.
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperA4 = 9
        PaperA5 = 11
    End Enum

End Namespace
