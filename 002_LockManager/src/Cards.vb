Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The typed Cards report, as the report designer's tooling makes it for Cards.rpt.
''' </summary>
Public Class Cards
    Inherits ReportClass
End Class
