Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The typed UsersShort report, as the report designer's tooling makes it for UsersShort.rpt.
''' </summary>
Public Class UsersShort
    Inherits ReportClass
End Class
