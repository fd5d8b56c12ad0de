' Stand-in for Crystal Reports (CrystalDecisions.Shared), a report renderer that can't be had here.
' Own code written from the program's callers; only the members the program uses.

Namespace CrystalDecisions.[Shared]

    ''' <summary>Named only by the generated report classes' ToolboxBitmap attribute.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>Handed to ICachedReport.GetCustomizedCacheKey; carries nothing here.</summary>
    Public Class RequestContext
    End Class

    ''' <summary>Paper sizes, numbered as the Windows paper kinds (the program may set any printer's paper kind number).</summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperEnvelopeC4 = 30
    End Enum

End Namespace
