''' <summary>
''' Stands for the report definition ClubRaceResultsRprtLandscape.rpt, which this code does not
''' hold: the landscape form of ClubRaceResultRprt, with the specials' headings. It names the
''' formula fields and report objects that definition holds; the Reports form shows them.
''' </summary>
Public Class ClubRaceResultsRprtLandscape
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New({"OrgName", "RaceName", "BestVelocity", "ClockMayVar", "Members", "Birds", "SP1", "SP2", "SP3", "SP4"}, {})
    End Sub
End Class
