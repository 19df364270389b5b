''' <summary>
''' Form whose CrystalReportViewer1 shows the printed report; the tests read that viewer's
''' ReportSource.
''' </summary>
Public Class Reports

End Class
