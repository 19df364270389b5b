Partial Class RaceResults
    Inherits System.Windows.Forms.Form

    ' The reports the form prints through, one of each.
    Dim RaceResultsRprt As New RaceResultsRprt
    Dim RaceResultsRprtLandscape As New RaceResultsRprtLandscape
    Dim ClubRaceResultRprt As New ClubRaceResultRprt
    Dim ClubRaceResultsRprtLandscape As New ClubRaceResultsRprtLandscape
    Dim ChecklistRprt As New ChecklistRprt

    ' Set by NoBoardLoftsCheckBox_CheckedChanged.
    Dim NoBoardLofts As Boolean

    ' The overnight loft times SetOverNightDetail works out for the checklist.
    Dim Day1CloseTime, Day2OpenTime, Day2DarkHours, Day2CloseTime, Day3OpenTime, Day3DarkHours As Date

    ' The place, clock offset and loft minutes of the dark hours, from the user's settings.
    Dim DarkHoursLocationLat As Decimal = My.Settings.DarkHoursLocationLat
    Dim DarkHoursLocationLong As Decimal = My.Settings.DarkHoursLocationLong
    Dim UTCadjustment As Decimal = My.Settings.UTCadjustment
    Dim MinutesAfterSunset As Integer = My.Settings.MinutesAfterSunset
    Dim MinutesBeforeSunrise As Integer = My.Settings.MinutesBeforeSunrise

End Class
