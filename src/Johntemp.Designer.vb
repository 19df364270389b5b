<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Johntemp
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim MemberNoLabel As System.Windows.Forms.Label
        Dim SurnameLabel As System.Windows.Forms.Label
        Dim FullNamesLabel As System.Windows.Forms.Label
        Dim InitialsLabel As System.Windows.Forms.Label
        Dim LoftZipLabel As System.Windows.Forms.Label
        Dim LoftAddress3Label As System.Windows.Forms.Label
        Dim LoftNameLabel As System.Windows.Forms.Label
        Dim LoftAddress1Label As System.Windows.Forms.Label
        Dim ClubFullNameLabel As System.Windows.Forms.Label
        Dim ClubAbrevLabel As System.Windows.Forms.Label
        Dim OrgFullNameLabel As System.Windows.Forms.Label
        Dim OrgAbrevLabel As System.Windows.Forms.Label
        Dim LeagueLabel As System.Windows.Forms.Label
        Dim CellLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim PositionLabel As System.Windows.Forms.Label
        Dim LatitudeLabel As System.Windows.Forms.Label
        Dim LongitudeLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DeleteMemberButton = New System.Windows.Forms.Button()
        Me.AcceptChangesButton = New System.Windows.Forms.Button()
        Me.CancelUpdateMemberButton = New System.Windows.Forms.Button()
        Me.AddMemberButton = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PrintDistancesButton = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ShowAllMembersButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ClubSearchComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TempMembersDataGridView = New System.Windows.Forms.DataGridView()
        Me.ClubAbrev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ClockUsedComboBox = New System.Windows.Forms.ComboBox()
        Me.BenzingLivePanel = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MemberNoTextBox = New System.Windows.Forms.TextBox()
        Me.SurnameTextBox = New System.Windows.Forms.TextBox()
        Me.FullNamesTextBox = New System.Windows.Forms.TextBox()
        Me.LoftAddress3TextBox = New System.Windows.Forms.TextBox()
        Me.LoftZipTextBox = New System.Windows.Forms.TextBox()
        Me.InitialsTextBox = New System.Windows.Forms.TextBox()
        Me.LoftAddress2TextBox = New System.Windows.Forms.TextBox()
        Me.LoftNameTextBox = New System.Windows.Forms.TextBox()
        Me.LoftAddress1TextBox = New System.Windows.Forms.TextBox()
        Me.ClubFullNameTextBox = New System.Windows.Forms.TextBox()
        Me.OrgFullNameTextBox = New System.Windows.Forms.TextBox()
        Me.OrgAbrevTextBox = New System.Windows.Forms.TextBox()
        Me.CellTextBox = New System.Windows.Forms.TextBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.LatitudeTextBox = New System.Windows.Forms.TextBox()
        Me.LongitudeTextBox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.HiddenUnionAbrevTextBox = New System.Windows.Forms.TextBox()
        Me.HiddenUnionNameTextBox = New System.Windows.Forms.TextBox()
        Label6 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        MemberNoLabel = New System.Windows.Forms.Label()
        SurnameLabel = New System.Windows.Forms.Label()
        FullNamesLabel = New System.Windows.Forms.Label()
        InitialsLabel = New System.Windows.Forms.Label()
        LoftZipLabel = New System.Windows.Forms.Label()
        LoftAddress3Label = New System.Windows.Forms.Label()
        LoftNameLabel = New System.Windows.Forms.Label()
        LoftAddress1Label = New System.Windows.Forms.Label()
        ClubFullNameLabel = New System.Windows.Forms.Label()
        ClubAbrevLabel = New System.Windows.Forms.Label()
        OrgFullNameLabel = New System.Windows.Forms.Label()
        OrgAbrevLabel = New System.Windows.Forms.Label()
        LeagueLabel = New System.Windows.Forms.Label()
        CellLabel = New System.Windows.Forms.Label()
        EmailLabel = New System.Windows.Forms.Label()
        PositionLabel = New System.Windows.Forms.Label()
        LatitudeLabel = New System.Windows.Forms.Label()
        LongitudeLabel = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TempMembersDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.BenzingLivePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Label6.Location = New System.Drawing.Point(338, 333)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(90, 14)
        Label6.TabIndex = 72
        Label6.Text = "2nd Breakpoint"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Label13.Location = New System.Drawing.Point(7, 10)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(124, 14)
        Label13.TabIndex = 58
        Label13.Text = "Breakpoint 2 Latitude"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Label14.Location = New System.Drawing.Point(7, 38)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(135, 14)
        Label14.TabIndex = 60
        Label14.Text = "Breakpoint 2 Longitude"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Label5.Location = New System.Drawing.Point(338, 236)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(87, 14)
        Label5.TabIndex = 70
        Label5.Text = "1st Breakpoint"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Label11.Location = New System.Drawing.Point(7, 11)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(124, 14)
        Label11.TabIndex = 58
        Label11.Text = "Breakpoint 1 Latitude"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Label12.Location = New System.Drawing.Point(7, 39)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(135, 14)
        Label12.TabIndex = 60
        Label12.Text = "Breakpoint 1 Longitude"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Label10.Location = New System.Drawing.Point(14, 103)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(48, 14)
        Label10.TabIndex = 67
        Label10.Text = "Section"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Label9.Location = New System.Drawing.Point(14, 459)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(238, 14)
        Label9.TabIndex = 66
        Label9.Text = "Benzing Live User Info or TOPigeon Token"
        '
        'MemberNoLabel
        '
        MemberNoLabel.AutoSize = True
        MemberNoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MemberNoLabel.ForeColor = System.Drawing.Color.MidnightBlue
        MemberNoLabel.Location = New System.Drawing.Point(14, 31)
        MemberNoLabel.Name = "MemberNoLabel"
        MemberNoLabel.Size = New System.Drawing.Size(71, 14)
        MemberNoLabel.TabIndex = 2
        MemberNoLabel.Text = "Member No"
        '
        'SurnameLabel
        '
        SurnameLabel.AutoSize = True
        SurnameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SurnameLabel.ForeColor = System.Drawing.Color.MidnightBlue
        SurnameLabel.Location = New System.Drawing.Point(14, 150)
        SurnameLabel.Name = "SurnameLabel"
        SurnameLabel.Size = New System.Drawing.Size(57, 14)
        SurnameLabel.TabIndex = 4
        SurnameLabel.Text = "Surname"
        '
        'FullNamesLabel
        '
        FullNamesLabel.AutoSize = True
        FullNamesLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FullNamesLabel.ForeColor = System.Drawing.Color.MidnightBlue
        FullNamesLabel.Location = New System.Drawing.Point(14, 178)
        FullNamesLabel.Name = "FullNamesLabel"
        FullNamesLabel.Size = New System.Drawing.Size(67, 14)
        FullNamesLabel.TabIndex = 6
        FullNamesLabel.Text = "Full Names"
        '
        'InitialsLabel
        '
        InitialsLabel.AutoSize = True
        InitialsLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitialsLabel.ForeColor = System.Drawing.Color.MidnightBlue
        InitialsLabel.Location = New System.Drawing.Point(14, 206)
        InitialsLabel.Name = "InitialsLabel"
        InitialsLabel.Size = New System.Drawing.Size(43, 14)
        InitialsLabel.TabIndex = 8
        InitialsLabel.Text = "Initials"
        '
        'LoftZipLabel
        '
        LoftZipLabel.AutoSize = True
        LoftZipLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LoftZipLabel.ForeColor = System.Drawing.Color.MidnightBlue
        LoftZipLabel.Location = New System.Drawing.Point(14, 333)
        LoftZipLabel.Name = "LoftZipLabel"
        LoftZipLabel.Size = New System.Drawing.Size(24, 14)
        LoftZipLabel.TabIndex = 20
        LoftZipLabel.Text = "Zip"
        '
        'LoftAddress3Label
        '
        LoftAddress3Label.AutoSize = True
        LoftAddress3Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LoftAddress3Label.ForeColor = System.Drawing.Color.MidnightBlue
        LoftAddress3Label.Location = New System.Drawing.Point(14, 305)
        LoftAddress3Label.Name = "LoftAddress3Label"
        LoftAddress3Label.Size = New System.Drawing.Size(37, 14)
        LoftAddress3Label.TabIndex = 18
        LoftAddress3Label.Text = "Town"
        '
        'LoftNameLabel
        '
        LoftNameLabel.AutoSize = True
        LoftNameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LoftNameLabel.ForeColor = System.Drawing.Color.MidnightBlue
        LoftNameLabel.Location = New System.Drawing.Point(338, 150)
        LoftNameLabel.Name = "LoftNameLabel"
        LoftNameLabel.Size = New System.Drawing.Size(63, 14)
        LoftNameLabel.TabIndex = 12
        LoftNameLabel.Text = "Loft Name"
        '
        'LoftAddress1Label
        '
        LoftAddress1Label.AutoSize = True
        LoftAddress1Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LoftAddress1Label.ForeColor = System.Drawing.Color.MidnightBlue
        LoftAddress1Label.Location = New System.Drawing.Point(14, 249)
        LoftAddress1Label.Name = "LoftAddress1Label"
        LoftAddress1Label.Size = New System.Drawing.Size(80, 14)
        LoftAddress1Label.TabIndex = 14
        LoftAddress1Label.Text = "Loft Address"
        '
        'ClubFullNameLabel
        '
        ClubFullNameLabel.AutoSize = True
        ClubFullNameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ClubFullNameLabel.ForeColor = System.Drawing.Color.MidnightBlue
        ClubFullNameLabel.Location = New System.Drawing.Point(338, 440)
        ClubFullNameLabel.Name = "ClubFullNameLabel"
        ClubFullNameLabel.Size = New System.Drawing.Size(88, 14)
        ClubFullNameLabel.TabIndex = 32
        ClubFullNameLabel.Text = "Club Full Name"
        '
        'ClubAbrevLabel
        '
        ClubAbrevLabel.AutoSize = True
        ClubAbrevLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ClubAbrevLabel.ForeColor = System.Drawing.Color.MidnightBlue
        ClubAbrevLabel.Location = New System.Drawing.Point(14, 74)
        ClubAbrevLabel.Name = "ClubAbrevLabel"
        ClubAbrevLabel.Size = New System.Drawing.Size(32, 14)
        ClubAbrevLabel.TabIndex = 34
        ClubAbrevLabel.Text = "Club"
        '
        'OrgFullNameLabel
        '
        OrgFullNameLabel.AutoSize = True
        OrgFullNameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OrgFullNameLabel.ForeColor = System.Drawing.Color.MidnightBlue
        OrgFullNameLabel.Location = New System.Drawing.Point(338, 496)
        OrgFullNameLabel.Name = "OrgFullNameLabel"
        OrgFullNameLabel.Size = New System.Drawing.Size(83, 14)
        OrgFullNameLabel.TabIndex = 36
        OrgFullNameLabel.Text = "Org Full Name"
        '
        'OrgAbrevLabel
        '
        OrgAbrevLabel.AutoSize = True
        OrgAbrevLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OrgAbrevLabel.ForeColor = System.Drawing.Color.MidnightBlue
        OrgAbrevLabel.Location = New System.Drawing.Point(338, 524)
        OrgAbrevLabel.Name = "OrgAbrevLabel"
        OrgAbrevLabel.Size = New System.Drawing.Size(63, 14)
        OrgAbrevLabel.TabIndex = 38
        OrgAbrevLabel.Text = "Org Abrev"
        '
        'LeagueLabel
        '
        LeagueLabel.AutoSize = True
        LeagueLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LeagueLabel.ForeColor = System.Drawing.Color.MidnightBlue
        LeagueLabel.Location = New System.Drawing.Point(338, 74)
        LeagueLabel.Name = "LeagueLabel"
        LeagueLabel.Size = New System.Drawing.Size(93, 14)
        LeagueLabel.TabIndex = 40
        LeagueLabel.Text = "Scheme/JUNIOR"
        '
        'CellLabel
        '
        CellLabel.AutoSize = True
        CellLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellLabel.ForeColor = System.Drawing.Color.MidnightBlue
        CellLabel.Location = New System.Drawing.Point(14, 370)
        CellLabel.Name = "CellLabel"
        CellLabel.Size = New System.Drawing.Size(28, 14)
        CellLabel.TabIndex = 46
        CellLabel.Text = "Cell"
        '
        'EmailLabel
        '
        EmailLabel.AutoSize = True
        EmailLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EmailLabel.ForeColor = System.Drawing.Color.MidnightBlue
        EmailLabel.Location = New System.Drawing.Point(14, 411)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(36, 14)
        EmailLabel.TabIndex = 50
        EmailLabel.Text = "Email"
        '
        'PositionLabel
        '
        PositionLabel.AutoSize = True
        PositionLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PositionLabel.ForeColor = System.Drawing.Color.MidnightBlue
        PositionLabel.Location = New System.Drawing.Point(338, 468)
        PositionLabel.Name = "PositionLabel"
        PositionLabel.Size = New System.Drawing.Size(93, 14)
        PositionLabel.TabIndex = 52
        PositionLabel.Text = "Position in Club"
        '
        'LatitudeLabel
        '
        LatitudeLabel.AutoSize = True
        LatitudeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LatitudeLabel.ForeColor = System.Drawing.Color.MidnightBlue
        LatitudeLabel.Location = New System.Drawing.Point(338, 178)
        LatitudeLabel.Name = "LatitudeLabel"
        LatitudeLabel.Size = New System.Drawing.Size(52, 14)
        LatitudeLabel.TabIndex = 54
        LatitudeLabel.Text = "Latitude"
        '
        'LongitudeLabel
        '
        LongitudeLabel.AutoSize = True
        LongitudeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LongitudeLabel.ForeColor = System.Drawing.Color.MidnightBlue
        LongitudeLabel.Location = New System.Drawing.Point(338, 206)
        LongitudeLabel.Name = "LongitudeLabel"
        LongitudeLabel.Size = New System.Drawing.Size(63, 14)
        LongitudeLabel.TabIndex = 56
        LongitudeLabel.Text = "Longitude"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DeleteMemberButton)
        Me.GroupBox3.Controls.Add(Me.AcceptChangesButton)
        Me.GroupBox3.Controls.Add(Me.CancelUpdateMemberButton)
        Me.GroupBox3.Controls.Add(Me.AddMemberButton)
        Me.GroupBox3.Location = New System.Drawing.Point(373, 615)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(670, 54)
        Me.GroupBox3.TabIndex = 72
        Me.GroupBox3.TabStop = False
        '
        'DeleteMemberButton
        '
        Me.DeleteMemberButton.BackColor = System.Drawing.Color.IndianRed
        Me.DeleteMemberButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteMemberButton.Location = New System.Drawing.Point(478, 17)
        Me.DeleteMemberButton.Name = "DeleteMemberButton"
        Me.DeleteMemberButton.Size = New System.Drawing.Size(93, 28)
        Me.DeleteMemberButton.TabIndex = 63
        Me.DeleteMemberButton.Text = "Delete"
        Me.DeleteMemberButton.UseVisualStyleBackColor = False
        '
        'AcceptChangesButton
        '
        Me.AcceptChangesButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.AcceptChangesButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcceptChangesButton.Location = New System.Drawing.Point(214, 17)
        Me.AcceptChangesButton.Name = "AcceptChangesButton"
        Me.AcceptChangesButton.Size = New System.Drawing.Size(93, 28)
        Me.AcceptChangesButton.TabIndex = 62
        Me.AcceptChangesButton.Text = "Accept"
        Me.AcceptChangesButton.UseVisualStyleBackColor = False
        '
        'CancelUpdateMemberButton
        '
        Me.CancelUpdateMemberButton.BackColor = System.Drawing.Color.Coral
        Me.CancelUpdateMemberButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelUpdateMemberButton.Location = New System.Drawing.Point(346, 17)
        Me.CancelUpdateMemberButton.Name = "CancelUpdateMemberButton"
        Me.CancelUpdateMemberButton.Size = New System.Drawing.Size(93, 28)
        Me.CancelUpdateMemberButton.TabIndex = 61
        Me.CancelUpdateMemberButton.Text = "Cancel"
        Me.CancelUpdateMemberButton.UseVisualStyleBackColor = False
        '
        'AddMemberButton
        '
        Me.AddMemberButton.BackColor = System.Drawing.Color.CornflowerBlue
        Me.AddMemberButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddMemberButton.Location = New System.Drawing.Point(82, 17)
        Me.AddMemberButton.Name = "AddMemberButton"
        Me.AddMemberButton.Size = New System.Drawing.Size(93, 28)
        Me.AddMemberButton.TabIndex = 60
        Me.AddMemberButton.Text = "New Member"
        Me.AddMemberButton.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.PrintDistancesButton)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.ShowAllMembersButton)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ClubSearchComboBox)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.TempMembersDataGridView)
        Me.GroupBox2.Location = New System.Drawing.Point(45, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(322, 630)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(11, 592)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(164, 28)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "Members Without Co-ordinates"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(181, 561)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(130, 28)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Print Member Numbers"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(11, 561)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(164, 28)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Print Union Member Register"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PrintDistancesButton
        '
        Me.PrintDistancesButton.Enabled = False
        Me.PrintDistancesButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintDistancesButton.Location = New System.Drawing.Point(181, 592)
        Me.PrintDistancesButton.Name = "PrintDistancesButton"
        Me.PrintDistancesButton.Size = New System.Drawing.Size(130, 28)
        Me.PrintDistancesButton.TabIndex = 10
        Me.PrintDistancesButton.Text = "Print Distance Table"
        Me.PrintDistancesButton.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(11, 561)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 28)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Print Club Member Register"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ShowAllMembersButton
        '
        Me.ShowAllMembersButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowAllMembersButton.Location = New System.Drawing.Point(253, 26)
        Me.ShowAllMembersButton.Name = "ShowAllMembersButton"
        Me.ShowAllMembersButton.Size = New System.Drawing.Size(58, 23)
        Me.ShowAllMembersButton.TabIndex = 8
        Me.ShowAllMembersButton.Text = "Show All"
        Me.ShowAllMembersButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(15, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Club"
        '
        'ClubSearchComboBox
        '
        Me.ClubSearchComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClubSearchComboBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClubSearchComboBox.FormattingEnabled = True
        Me.ClubSearchComboBox.Location = New System.Drawing.Point(49, 60)
        Me.ClubSearchComboBox.Name = "ClubSearchComboBox"
        Me.ClubSearchComboBox.Size = New System.Drawing.Size(126, 23)
        Me.ClubSearchComboBox.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(193, 524)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Members"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox2.Location = New System.Drawing.Point(260, 520)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(51, 22)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(15, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Find"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox1.Location = New System.Drawing.Point(49, 27)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(126, 21)
        Me.TextBox1.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.FindHS
        Me.Button2.Location = New System.Drawing.Point(181, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TempMembersDataGridView
        '
        Me.TempMembersDataGridView.AllowUserToAddRows = False
        Me.TempMembersDataGridView.AllowUserToDeleteRows = False
        Me.TempMembersDataGridView.AllowUserToResizeColumns = False
        Me.TempMembersDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TempMembersDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.TempMembersDataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.TempMembersDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TempMembersDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClubAbrev})
        Me.TempMembersDataGridView.Location = New System.Drawing.Point(11, 98)
        Me.TempMembersDataGridView.MultiSelect = False
        Me.TempMembersDataGridView.Name = "TempMembersDataGridView"
        Me.TempMembersDataGridView.ReadOnly = True
        Me.TempMembersDataGridView.RowHeadersVisible = False
        Me.TempMembersDataGridView.RowHeadersWidth = 25
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkBlue
        Me.TempMembersDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.TempMembersDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TempMembersDataGridView.Size = New System.Drawing.Size(300, 419)
        Me.TempMembersDataGridView.TabIndex = 0
        '
        'ClubAbrev
        '
        Me.ClubAbrev.DataPropertyName = "ClubAbrev"
        Me.ClubAbrev.HeaderText = "Club"
        Me.ClubAbrev.Name = "ClubAbrev"
        Me.ClubAbrev.ReadOnly = True
        Me.ClubAbrev.Width = 83
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(50, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 19)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "MEMBERS"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Label6)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.ClockUsedComboBox)
        Me.GroupBox1.Controls.Add(Label10)
        Me.GroupBox1.Controls.Add(Label9)
        Me.GroupBox1.Controls.Add(Me.BenzingLivePanel)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(MemberNoLabel)
        Me.GroupBox1.Controls.Add(Me.MemberNoTextBox)
        Me.GroupBox1.Controls.Add(SurnameLabel)
        Me.GroupBox1.Controls.Add(Me.SurnameTextBox)
        Me.GroupBox1.Controls.Add(FullNamesLabel)
        Me.GroupBox1.Controls.Add(Me.FullNamesTextBox)
        Me.GroupBox1.Controls.Add(Me.LoftAddress3TextBox)
        Me.GroupBox1.Controls.Add(Me.LoftZipTextBox)
        Me.GroupBox1.Controls.Add(InitialsLabel)
        Me.GroupBox1.Controls.Add(LoftZipLabel)
        Me.GroupBox1.Controls.Add(Me.InitialsTextBox)
        Me.GroupBox1.Controls.Add(LoftAddress3Label)
        Me.GroupBox1.Controls.Add(Me.LoftAddress2TextBox)
        Me.GroupBox1.Controls.Add(LoftNameLabel)
        Me.GroupBox1.Controls.Add(LoftAddress1Label)
        Me.GroupBox1.Controls.Add(Me.LoftNameTextBox)
        Me.GroupBox1.Controls.Add(Me.LoftAddress1TextBox)
        Me.GroupBox1.Controls.Add(ClubFullNameLabel)
        Me.GroupBox1.Controls.Add(Me.ClubFullNameTextBox)
        Me.GroupBox1.Controls.Add(ClubAbrevLabel)
        Me.GroupBox1.Controls.Add(OrgFullNameLabel)
        Me.GroupBox1.Controls.Add(Me.OrgFullNameTextBox)
        Me.GroupBox1.Controls.Add(OrgAbrevLabel)
        Me.GroupBox1.Controls.Add(Me.OrgAbrevTextBox)
        Me.GroupBox1.Controls.Add(LeagueLabel)
        Me.GroupBox1.Controls.Add(CellLabel)
        Me.GroupBox1.Controls.Add(Me.CellTextBox)
        Me.GroupBox1.Controls.Add(EmailLabel)
        Me.GroupBox1.Controls.Add(Me.EmailTextBox)
        Me.GroupBox1.Controls.Add(PositionLabel)
        Me.GroupBox1.Controls.Add(LatitudeLabel)
        Me.GroupBox1.Controls.Add(Me.LatitudeTextBox)
        Me.GroupBox1.Controls.Add(LongitudeLabel)
        Me.GroupBox1.Controls.Add(Me.LongitudeTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(379, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(670, 570)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(353, 28)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 20)
        Me.TextBox9.TabIndex = 73
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Label13)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Label14)
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Location = New System.Drawing.Point(341, 350)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(304, 66)
        Me.Panel2.TabIndex = 71
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox7.Location = New System.Drawing.Point(179, 7)
        Me.TextBox7.MaxLength = 15
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(94, 21)
        Me.TextBox7.TabIndex = 59
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox8.Location = New System.Drawing.Point(179, 35)
        Me.TextBox8.MaxLength = 15
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(94, 21)
        Me.TextBox8.TabIndex = 61
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Label11)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Label12)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Location = New System.Drawing.Point(341, 253)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 66)
        Me.Panel1.TabIndex = 69
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox5.Location = New System.Drawing.Point(179, 8)
        Me.TextBox5.MaxLength = 15
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(94, 21)
        Me.TextBox5.TabIndex = 59
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox6.Location = New System.Drawing.Point(179, 36)
        Me.TextBox6.MaxLength = 15
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(94, 21)
        Me.TextBox6.TabIndex = 61
        '
        'ClockUsedComboBox
        '
        Me.ClockUsedComboBox.DisplayMember = "CombineName"
        Me.ClockUsedComboBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClockUsedComboBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.ClockUsedComboBox.FormattingEnabled = True
        Me.ClockUsedComboBox.Location = New System.Drawing.Point(95, 103)
        Me.ClockUsedComboBox.Name = "ClockUsedComboBox"
        Me.ClockUsedComboBox.Size = New System.Drawing.Size(217, 23)
        Me.ClockUsedComboBox.TabIndex = 68
        '
        'BenzingLivePanel
        '
        Me.BenzingLivePanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BenzingLivePanel.Controls.Add(Me.Label8)
        Me.BenzingLivePanel.Controls.Add(Me.Label7)
        Me.BenzingLivePanel.Controls.Add(Me.TextBox4)
        Me.BenzingLivePanel.Controls.Add(Me.TextBox3)
        Me.BenzingLivePanel.Location = New System.Drawing.Point(17, 476)
        Me.BenzingLivePanel.Name = "BenzingLivePanel"
        Me.BenzingLivePanel.Size = New System.Drawing.Size(304, 70)
        Me.BenzingLivePanel.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "User Token"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 14)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "User ID"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox4.Location = New System.Drawing.Point(76, 38)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(217, 21)
        Me.TextBox4.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.DarkBlue
        Me.TextBox3.Location = New System.Drawing.Point(76, 6)
        Me.TextBox3.MaxLength = 35
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(217, 21)
        Me.TextBox3.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(216, 71)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 23)
        Me.Button4.TabIndex = 61
        Me.Button4.Text = "Set To XMember"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.Color.DarkBlue
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"", "Member", "Chairman", "Vice Chairman", "Secretary", "Treasurer", "Race Secretary", "Secretary & Race Secretary"})
        Me.ComboBox3.Location = New System.Drawing.Point(434, 464)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(217, 23)
        Me.ComboBox3.TabIndex = 60
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"", "5 Bird Sc", "10 Bird Sc", "15 Bird Sc", "20 Bird Sc", "JUNIORS"})
        Me.ComboBox2.Location = New System.Drawing.Point(434, 70)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(106, 23)
        Me.ComboBox2.TabIndex = 59
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "ClubName"
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(95, 70)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 23)
        Me.ComboBox1.TabIndex = 58
        '
        'MemberNoTextBox
        '
        Me.MemberNoTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.MemberNoTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MemberNoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.MemberNoTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemberNoTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.MemberNoTextBox.Location = New System.Drawing.Point(95, 28)
        Me.MemberNoTextBox.MaxLength = 5
        Me.MemberNoTextBox.Name = "MemberNoTextBox"
        Me.MemberNoTextBox.ReadOnly = True
        Me.MemberNoTextBox.Size = New System.Drawing.Size(78, 21)
        Me.MemberNoTextBox.TabIndex = 3
        '
        'SurnameTextBox
        '
        Me.SurnameTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.SurnameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SurnameTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SurnameTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.SurnameTextBox.Location = New System.Drawing.Point(95, 146)
        Me.SurnameTextBox.MaxLength = 30
        Me.SurnameTextBox.Name = "SurnameTextBox"
        Me.SurnameTextBox.Size = New System.Drawing.Size(217, 21)
        Me.SurnameTextBox.TabIndex = 5
        '
        'FullNamesTextBox
        '
        Me.FullNamesTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.FullNamesTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FullNamesTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FullNamesTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.FullNamesTextBox.Location = New System.Drawing.Point(95, 174)
        Me.FullNamesTextBox.MaxLength = 50
        Me.FullNamesTextBox.Name = "FullNamesTextBox"
        Me.FullNamesTextBox.Size = New System.Drawing.Size(217, 21)
        Me.FullNamesTextBox.TabIndex = 7
        '
        'LoftAddress3TextBox
        '
        Me.LoftAddress3TextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LoftAddress3TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoftAddress3TextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoftAddress3TextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LoftAddress3TextBox.Location = New System.Drawing.Point(95, 301)
        Me.LoftAddress3TextBox.MaxLength = 100
        Me.LoftAddress3TextBox.Name = "LoftAddress3TextBox"
        Me.LoftAddress3TextBox.Size = New System.Drawing.Size(217, 21)
        Me.LoftAddress3TextBox.TabIndex = 19
        '
        'LoftZipTextBox
        '
        Me.LoftZipTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LoftZipTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoftZipTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoftZipTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LoftZipTextBox.Location = New System.Drawing.Point(95, 329)
        Me.LoftZipTextBox.MaxLength = 10
        Me.LoftZipTextBox.Name = "LoftZipTextBox"
        Me.LoftZipTextBox.Size = New System.Drawing.Size(61, 21)
        Me.LoftZipTextBox.TabIndex = 21
        '
        'InitialsTextBox
        '
        Me.InitialsTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.InitialsTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InitialsTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitialsTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.InitialsTextBox.Location = New System.Drawing.Point(95, 202)
        Me.InitialsTextBox.MaxLength = 10
        Me.InitialsTextBox.Name = "InitialsTextBox"
        Me.InitialsTextBox.Size = New System.Drawing.Size(61, 21)
        Me.InitialsTextBox.TabIndex = 9
        '
        'LoftAddress2TextBox
        '
        Me.LoftAddress2TextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LoftAddress2TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoftAddress2TextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoftAddress2TextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LoftAddress2TextBox.Location = New System.Drawing.Point(95, 273)
        Me.LoftAddress2TextBox.MaxLength = 100
        Me.LoftAddress2TextBox.Name = "LoftAddress2TextBox"
        Me.LoftAddress2TextBox.Size = New System.Drawing.Size(217, 21)
        Me.LoftAddress2TextBox.TabIndex = 17
        '
        'LoftNameTextBox
        '
        Me.LoftNameTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LoftNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoftNameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.LoftNameTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoftNameTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LoftNameTextBox.Location = New System.Drawing.Point(434, 146)
        Me.LoftNameTextBox.MaxLength = 50
        Me.LoftNameTextBox.Name = "LoftNameTextBox"
        Me.LoftNameTextBox.Size = New System.Drawing.Size(211, 21)
        Me.LoftNameTextBox.TabIndex = 13
        '
        'LoftAddress1TextBox
        '
        Me.LoftAddress1TextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LoftAddress1TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoftAddress1TextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoftAddress1TextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LoftAddress1TextBox.Location = New System.Drawing.Point(95, 245)
        Me.LoftAddress1TextBox.MaxLength = 100
        Me.LoftAddress1TextBox.Name = "LoftAddress1TextBox"
        Me.LoftAddress1TextBox.Size = New System.Drawing.Size(217, 21)
        Me.LoftAddress1TextBox.TabIndex = 15
        '
        'ClubFullNameTextBox
        '
        Me.ClubFullNameTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.ClubFullNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClubFullNameTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClubFullNameTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.ClubFullNameTextBox.Location = New System.Drawing.Point(434, 436)
        Me.ClubFullNameTextBox.Name = "ClubFullNameTextBox"
        Me.ClubFullNameTextBox.ReadOnly = True
        Me.ClubFullNameTextBox.Size = New System.Drawing.Size(217, 21)
        Me.ClubFullNameTextBox.TabIndex = 33
        '
        'OrgFullNameTextBox
        '
        Me.OrgFullNameTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.OrgFullNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrgFullNameTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrgFullNameTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.OrgFullNameTextBox.Location = New System.Drawing.Point(434, 492)
        Me.OrgFullNameTextBox.Name = "OrgFullNameTextBox"
        Me.OrgFullNameTextBox.ReadOnly = True
        Me.OrgFullNameTextBox.Size = New System.Drawing.Size(217, 21)
        Me.OrgFullNameTextBox.TabIndex = 37
        '
        'OrgAbrevTextBox
        '
        Me.OrgAbrevTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.OrgAbrevTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrgAbrevTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrgAbrevTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.OrgAbrevTextBox.Location = New System.Drawing.Point(434, 520)
        Me.OrgAbrevTextBox.Name = "OrgAbrevTextBox"
        Me.OrgAbrevTextBox.ReadOnly = True
        Me.OrgAbrevTextBox.Size = New System.Drawing.Size(106, 21)
        Me.OrgAbrevTextBox.TabIndex = 39
        '
        'CellTextBox
        '
        Me.CellTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.CellTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CellTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.CellTextBox.Location = New System.Drawing.Point(95, 367)
        Me.CellTextBox.MaxLength = 15
        Me.CellTextBox.Name = "CellTextBox"
        Me.CellTextBox.Size = New System.Drawing.Size(84, 21)
        Me.CellTextBox.TabIndex = 47
        '
        'EmailTextBox
        '
        Me.EmailTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.EmailTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EmailTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.EmailTextBox.Location = New System.Drawing.Point(95, 407)
        Me.EmailTextBox.MaxLength = 100
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(217, 21)
        Me.EmailTextBox.TabIndex = 51
        '
        'LatitudeTextBox
        '
        Me.LatitudeTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LatitudeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LatitudeTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LatitudeTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LatitudeTextBox.Location = New System.Drawing.Point(434, 174)
        Me.LatitudeTextBox.MaxLength = 15
        Me.LatitudeTextBox.Name = "LatitudeTextBox"
        Me.LatitudeTextBox.Size = New System.Drawing.Size(94, 21)
        Me.LatitudeTextBox.TabIndex = 55
        '
        'LongitudeTextBox
        '
        Me.LongitudeTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.LongitudeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LongitudeTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LongitudeTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.LongitudeTextBox.Location = New System.Drawing.Point(434, 202)
        Me.LongitudeTextBox.MaxLength = 15
        Me.LongitudeTextBox.Name = "LongitudeTextBox"
        Me.LongitudeTextBox.Size = New System.Drawing.Size(94, 21)
        Me.LongitudeTextBox.TabIndex = 57
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SeaGreen
        Me.Button1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(987, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 26)
        Me.Button1.TabIndex = 66
        Me.Button1.Text = "Menu"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'HiddenUnionAbrevTextBox
        '
        Me.HiddenUnionAbrevTextBox.Location = New System.Drawing.Point(960, 58)
        Me.HiddenUnionAbrevTextBox.Name = "HiddenUnionAbrevTextBox"
        Me.HiddenUnionAbrevTextBox.Size = New System.Drawing.Size(60, 20)
        Me.HiddenUnionAbrevTextBox.TabIndex = 70
        '
        'HiddenUnionNameTextBox
        '
        Me.HiddenUnionNameTextBox.Location = New System.Drawing.Point(946, 74)
        Me.HiddenUnionNameTextBox.Name = "HiddenUnionNameTextBox"
        Me.HiddenUnionNameTextBox.Size = New System.Drawing.Size(84, 20)
        Me.HiddenUnionNameTextBox.TabIndex = 69
        '
        'Johntemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 679)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.HiddenUnionAbrevTextBox)
        Me.Controls.Add(Me.HiddenUnionNameTextBox)
        Me.Name = "Johntemp"
        Me.Text = "Johntemp"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TempMembersDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.BenzingLivePanel.ResumeLayout(False)
        Me.BenzingLivePanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DeleteMemberButton As System.Windows.Forms.Button
    Friend WithEvents AcceptChangesButton As System.Windows.Forms.Button
    Friend WithEvents CancelUpdateMemberButton As System.Windows.Forms.Button
    Friend WithEvents AddMemberButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PrintDistancesButton As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ShowAllMembersButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClubSearchComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TempMembersDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ClubAbrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ClockUsedComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BenzingLivePanel As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents MemberNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SurnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FullNamesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoftAddress3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoftZipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InitialsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoftAddress2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoftNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoftAddress1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClubFullNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrgFullNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrgAbrevTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CellTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LatitudeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LongitudeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents HiddenUnionAbrevTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenUnionNameTextBox As System.Windows.Forms.TextBox
End Class
