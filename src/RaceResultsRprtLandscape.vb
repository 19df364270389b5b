''' <summary>
''' Stands for the report definition RaceResultsRprtLandscape.rpt, which this code does not hold:
''' the landscape form of RaceResultsRprt, with the specials' headings and the division pools. It
''' names the formula fields and report objects that definition holds; the Reports form shows them.
''' </summary>
Public Class RaceResultsRprtLandscape
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New({"OrgName", "RaceName", "ExclClubs", "BestVelocity", "ClockMayVar", "Members", "Birds", "SP1", "SP2", "SP3", "SP4"}, {"FedPools1", "Text4"})
    End Sub
End Class
