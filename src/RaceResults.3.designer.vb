Partial Class RaceResults
    Inherits System.Windows.Forms.Form

End Class
