''' <summary>
''' Report layout: list of all gate passes, on the Crystal stand-in's ReportClass (stubs/).
''' </summary>
Public Class icprntgpdt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
