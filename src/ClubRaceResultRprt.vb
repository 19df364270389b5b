''' <summary>
''' Stands for the report definition ClubRaceResultRprt.rpt, which this code does not hold: the
''' portrait results of a club. It names the formula fields and report objects that definition
''' holds; the Reports form shows them.
''' </summary>
Public Class ClubRaceResultRprt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New({"OrgName", "RaceName", "BestVelocity", "ClockMayVar", "Members", "Birds"}, {})
    End Sub
End Class
