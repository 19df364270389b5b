''' <summary>
''' Stands for the report definition ChecklistRprt.rpt, which this code does not hold: a club's
''' checklist with the overnight loft times. It names the formula fields and report objects that
''' definition holds; the Reports form shows them.
''' </summary>
Public Class ChecklistRprt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New({"OrgName", "RaceName", "Day1CloseTime", "Day2DarkHours", "Day2OpenTime", "Day2CloseTime", "Day3DarkHours", "Day3OpenTime"}, {})
    End Sub
End Class
