''' <summary>
''' Class with a single Button6 click handler, wired through a Handles clause.
''' </summary>
Public Class Johntemp

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click

    End Sub
End Class
