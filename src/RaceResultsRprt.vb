''' <summary>
''' Stands for the report definition RaceResultsRprt.rpt, which this code does not hold: the
''' portrait results of a union, division, section, scheme or special. It names the formula fields
''' and report objects that definition holds; the Reports form shows them.
''' </summary>
Public Class RaceResultsRprt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New({"OrgName", "RaceName", "ExclClubs", "BestVelocity", "ClockMayVar", "Members", "Birds"}, {})
    End Sub
End Class
