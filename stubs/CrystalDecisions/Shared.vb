' Stands in for Crystal Reports' shared types (CrystalDecisions.Shared) that the program names.

Namespace CrystalDecisions.Shared

    ''' <summary>A report's export settings; the program names the type only.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request a cached report is asked for.</summary>
    Public Class RequestContext
    End Class

End Namespace
