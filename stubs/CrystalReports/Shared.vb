' Stands in for Crystal Reports' CrystalDecisions.Shared; it is not Crystal Reports.
' The program names these types only (an attribute's type, a parameter's type); it uses no member.
Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace
