' Stand-in for the shared types of Crystal Reports (CrystalDecisions.Shared) that src/ names:
' ExportOptions, ExportFormatType and RequestContext.

Namespace CrystalDecisions.Shared

    ''' <summary>Formats ExportToDisk accepts; the stand-in writes plain text for every one.</summary>
    Public Enum ExportFormatType
        NoFormat
        PortableDocFormat
        Text
    End Enum

    ''' <summary>Named by the Cached* report wrappers' toolbox attribute only.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request a cached report is built for.</summary>
    Public Class RequestContext
    End Class

End Namespace
