''' <summary>
''' Report layout: list of outstanding or returned gate passes, on the Crystal stand-in's ReportClass (stubs/).
''' </summary>
Public Class icprntgpsm
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
