<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RaceResults
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataSet1 As VelriRel.DataSet1
    Friend WithEvents RaceProgramBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RaceProgramTableAdapter As VelriRel.DataSet1TableAdapters.RaceProgramTableAdapter
    Friend WithEvents TableAdapterManager As VelriRel.DataSet1TableAdapters.TableAdapterManager
    Friend WithEvents RaceNameListBox As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LeagueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CombineRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FedRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ClubRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents UnionRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PlacesToPrintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrganisationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintReportButton As System.Windows.Forms.Button
    Friend WithEvents UnionInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents UnionInfoTableAdapter As VelriRel.DataSet1TableAdapters.UnionInfoTableAdapter
    Friend WithEvents ClubsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ClubsTableAdapter As VelriRel.DataSet1TableAdapters.ClubsTableAdapter
    Friend WithEvents FederationsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FederationsTableAdapter As VelriRel.DataSet1TableAdapters.FederationsTableAdapter
    Friend WithEvents CombinesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CombinesTableAdapter As VelriRel.DataSet1TableAdapters.CombinesTableAdapter
    Friend WithEvents RaceResultsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RaceResultsTableAdapter As VelriRel.DataSet1TableAdapters.RaceResultsTableAdapter
    Friend WithEvents CheckListCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SpNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ClubSpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Sp4RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Sp3RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Sp2RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Sp1RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ParticipantsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParticipantsTableAdapter As VelriRel.DataSet1TableAdapters.ParticipantsTableAdapter
    Friend WithEvents HiddenRaceNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LandscapeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NoBoardLoftsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SanpoDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MembersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MembersTableAdapter As VelriRel.DataSet1TableAdapters.MembersTableAdapter
    Friend WithEvents TruckRaceNameListBox As System.Windows.Forms.ListBox
    Friend WithEvents TruckRaceProgramBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TruckRaceProgramTableAdapter As VelriRel.DataSet1TableAdapters.TruckRaceProgramTableAdapter
    Friend WithEvents SanpoDataTableAdapter As VelriRel.DataSet1TableAdapters.SanpoDataTableAdapter
    Friend WithEvents HiddenTruckRaceNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenTruckCategoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenTruckRace1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenTruckRace2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TempRaceResultsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SchemeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
End Class
