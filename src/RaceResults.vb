' Loads the race-related tables into one shared dataset when the form opens and then shows or
' hides option panels as the user picks radio buttons. The load step hides every choice-dependent
' control, and the radio-button handlers reveal them. The organisation buttons refill
' OrganisationComboBox from the matching dataset table, so they rely on the load having filled
' those tables first. The club handler reads RadioButton2's state when it runs, so whether the
' check-list box shows depends on which button was chosen first.
Partial Public Class RaceResults
    Inherits System.Windows.Forms.Form

    Private Sub RaceResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each table is filled here before any handler can run. The union, club and combine
        ' handlers enumerate UnionInfo, Clubs and Combines from this dataset, so an unfilled table
        ' would leave the organisation list empty.
        Me.MembersTableAdapter.Fill(Me.DataSet1.Members)
        Me.ParticipantsTableAdapter.Fill(Me.DataSet1.Participants)
        Me.RaceResultsTableAdapter.Fill(Me.DataSet1.RaceResults)
        Me.CombinesTableAdapter.Fill(Me.DataSet1.Combines)
        Me.FederationsTableAdapter.Fill(Me.DataSet1.Federations)
        Me.ClubsTableAdapter.Fill(Me.DataSet1.Clubs)
        Me.UnionInfoTableAdapter.Fill(Me.DataSet1.UnionInfo)
        Me.RaceProgramTableAdapter.Fill(Me.DataSet1.RaceProgram)
        Me.TruckRaceProgramTableAdapter.Fill(Me.DataSet1.TruckRaceProgram)
        Me.SanpoDataTableAdapter.Fill(Me.DataSet1.SanpoData)
        ' The form is borderless and placed at the top-left corner (0, 0).
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Location = New Point(0, 0)

        ' Controls that depend on a choice start hidden, and the CheckedChanged handlers below
        ' reveal them.
        Label7.Visible = False
        SpNameTextBox.Visible = False
        NoBoardLoftsCheckBox.Visible = False

        GroupBox1.Visible = False
        GroupBox6.Visible = False
        GroupBox4.Visible = False

        GroupBox2.Visible = False
        GroupBox5.Visible = False
        GroupBox7.Visible = False

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked. Acting only on True means the
        ' other button's uncheck event cannot undo this layout. GroupBox1 and GroupBox6 swap
        ' between the two buttons, and the other four boxes are shown by either one.
        If Me.RadioButton1.Checked = True Then
            Me.GroupBox1.Visible = True
            Me.GroupBox6.Visible = False
            Me.GroupBox4.Visible = True
            Me.GroupBox2.Visible = True
            Me.GroupBox5.Visible = True
            Me.GroupBox7.Visible = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' This mirrors RadioButton1, except that GroupBox6 takes the place of GroupBox1.
        If Me.RadioButton2.Checked = True Then
            Me.GroupBox6.Visible = True
            Me.GroupBox1.Visible = False
            Me.GroupBox4.Visible = True
            Me.GroupBox2.Visible = True
            Me.GroupBox5.Visible = True
            Me.GroupBox7.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' "Do'nt Use Schemes" empties the scheme list, so no scheme chosen earlier goes into the
    ''' report heading.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If Me.RadioButton3.Checked = True Then
            Me.SchemeComboBox.Items.Clear()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub UnionRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnionRadioButton.CheckedChanged
        ' Union mode shows the no-board-lofts option and hides the check-list option.
        If Me.UnionRadioButton.Checked = True Then
            Me.NoBoardLoftsCheckBox.Visible = True
            Me.CheckListCheckBox.Visible = False
            Dim drSelectUnionRows As EnumerableRowCollection(Of DataSet1.UnionInfoRow) = From row As DataSet1.UnionInfoRow In Me.DataSet1.UnionInfo
            Me.OrganisationComboBox.Items.Clear()
            Dim unionRow As DataSet1.UnionInfoRow
            For Each unionRow In drSelectUnionRows
                Me.OrganisationComboBox.Items.Add(unionRow.UnionName)
                ' Text is set on every pass, so the box ends up showing the last union row's name.
                ' With one union, that union is preselected. With no rows, Text is not set here.
                Me.OrganisationComboBox.Text = unionRow.UnionName
            Next unionRow
            Me.Label7.Visible = False
            Me.SpNameTextBox.Clear()
            Me.SpNameTextBox.Visible = False
        End If
        ' Leaving union mode clears the places-to-print box and unticks and hides the
        ' no-board-lofts option, so those settings are not carried into another organisation type.
        If Me.UnionRadioButton.Checked = False Then
            Me.PlacesToPrintTextBox.Clear()
            Me.NoBoardLoftsCheckBox.Checked = False
            Me.NoBoardLoftsCheckBox.Visible = False
        End If
    End Sub

    Private Sub ClubRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClubRadioButton.CheckedChanged
        ' Unlike union mode, no club is preselected, so the user must pick one.
        If Me.ClubRadioButton.Checked = True Then
            Dim drSelectClubRows As EnumerableRowCollection(Of DataSet1.ClubsRow) = From row As DataSet1.ClubsRow In Me.DataSet1.Clubs
            Me.OrganisationComboBox.Items.Clear()
            Dim clubRow As DataSet1.ClubsRow
            For Each clubRow In drSelectClubRows
                Me.OrganisationComboBox.Items.Add(clubRow.ClubName)
            Next clubRow
            Me.CheckListCheckBox.Visible = True
            Me.Label7.Visible = False
            Me.SpNameTextBox.Clear()
            Me.SpNameTextBox.Visible = False
            ' This overrides the Visible = True set just above. The check list is hidden when
            ' RadioButton2 is already checked at the moment clubs are chosen. Changing
            ' RadioButton2 afterwards does not run this check again.
            If Me.RadioButton2.Checked = True Then
                Me.CheckListCheckBox.Visible = False
            Else
                Me.CheckListCheckBox.Visible = True
            End If
        End If

    End Sub

    Private Sub CombineRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombineRadioButton.CheckedChanged
        ' Combine mode leaves CheckListCheckBox in whatever state the previous mode left it.
        If Me.CombineRadioButton.Checked = True Then
            Dim drSelectCombineRows As EnumerableRowCollection(Of DataSet1.CombinesRow) = From row As DataSet1.CombinesRow In Me.DataSet1.Combines
            Me.OrganisationComboBox.Items.Clear()
            Dim combineRow As DataSet1.CombinesRow
            For Each combineRow In drSelectCombineRows
                Me.OrganisationComboBox.Items.Add(combineRow.CombineName)
            Next combineRow
            Me.Label7.Visible = False
            Me.SpNameTextBox.Clear()
            Me.SpNameTextBox.Visible = False
        End If


    End Sub

    Private Sub LeagueRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeagueRadioButton.CheckedChanged
        If Me.LeagueRadioButton.Checked = True Then
            ' The list is cleared before the fixed scheme names are added, so choosing League
            ' again does not duplicate entries.
            Me.SchemeComboBox.Items.Clear()
            Me.SchemeComboBox.Items.Add("5 Bird Sc")
            Me.SchemeComboBox.Items.Add("10 Bird Sc")
            Me.SchemeComboBox.Items.Add("15 Bird Sc")
            Me.SchemeComboBox.Items.Add("20 Bird Sc")

            Me.SchemeComboBox.Items.Add("JUNIORS")

            Me.Label7.Visible = False
            Me.SpNameTextBox.Clear()
            Me.SpNameTextBox.Visible = False
        End If
    End Sub

End Class
