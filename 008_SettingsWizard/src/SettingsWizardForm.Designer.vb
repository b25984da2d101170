Partial Class SettingsWizardForm
    Inherits WizardBaseForm

    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ValueColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents SizeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents TypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveGame As System.Windows.Forms.Button
    Friend WithEvents CanvasObject As CaldeNo.GHGraphics.GHGraphicalObject
    Friend WithEvents lvwGames As System.Windows.Forms.ListView
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents MoreLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents HostLabel As System.Windows.Forms.Label
    Friend WithEvents cbxServerIPs As System.Windows.Forms.ComboBox
    Friend WithEvents ProtocolLabel As System.Windows.Forms.Label
    Friend WithEvents txtAdminName As System.Windows.Forms.TextBox
    Friend WithEvents UserLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents RetryLabel As System.Windows.Forms.Label
    Friend WithEvents IntervalLabel As System.Windows.Forms.Label
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents MessageBoxSettings As MessageBoxHelper
    Friend WithEvents lvwTimeLimits As System.Windows.Forms.ListView
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents OptionLabel As System.Windows.Forms.Label
    Friend WithEvents OptionValueLabel As System.Windows.Forms.Label
    Friend WithEvents OptionNoteLabel As System.Windows.Forms.Label
    Friend WithEvents CheckLabel As System.Windows.Forms.Label
    Friend WithEvents CheckNoteLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents TokenLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents KeyColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnEditGame As System.Windows.Forms.Button
    Friend WithEvents ValueHeaderColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FlagColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents ActionPanel As System.Windows.Forms.Panel
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RadioPanel As System.Windows.Forms.Panel
    Friend WithEvents RadioLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel As System.Windows.Forms.Label
    Friend WithEvents TertiaryLabel As System.Windows.Forms.Label
    Friend WithEvents FootnoteLabel As System.Windows.Forms.Label
    Friend WithEvents txtMonetaryUnitSign As System.Windows.Forms.TextBox
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents rdbHijri As System.Windows.Forms.RadioButton
    Friend WithEvents ExtraLabel As System.Windows.Forms.Label
    Friend WithEvents SpacerLabel As System.Windows.Forms.Label
    Friend WithEvents InnerPanel As System.Windows.Forms.Panel
    Friend WithEvents rdbGregorian As System.Windows.Forms.RadioButton
    Friend WithEvents pnlStep0, pnlStep1, pnlStep2, pnlStep3, pnlStep4, pnlStep5, pnlStep6, pnlStep7 As System.Windows.Forms.Panel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnEditTimeLimit As System.Windows.Forms.Button
    Friend WithEvents btnRemoveTimeLimit As System.Windows.Forms.Button
    Friend WithEvents btnAddTimeLimit As System.Windows.Forms.Button
    Friend WithEvents txtAdminPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtAdminPasswordConfirm As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomText As System.Windows.Forms.TextBox

    Private _currentStep As Byte = 0
    Private _stepCount As Byte = 0
    Public ExitConfirmed As Boolean
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        MessageBoxSettings = New MessageBoxHelper()
        System.Windows.Forms.Application.EnableVisualStyles()
        If Globals.CurrentMode = Globals.Mode.English Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fa-IR")
        End If
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.CaptionLabel = New System.Windows.Forms.Label()
        Me.pnlStep0 = New System.Windows.Forms.Panel()
        Me.pnlStep1 = New System.Windows.Forms.Panel()
        Me.pnlStep2 = New System.Windows.Forms.Panel()
        Me.pnlStep3 = New System.Windows.Forms.Panel()
        Me.pnlStep4 = New System.Windows.Forms.Panel()
        Me.pnlStep5 = New System.Windows.Forms.Panel()
        Me.pnlStep6 = New System.Windows.Forms.Panel()
        Me.pnlStep7 = New System.Windows.Forms.Panel()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.txtMonetaryUnitSign = New System.Windows.Forms.TextBox()
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.rdbGregorian = New System.Windows.Forms.RadioButton()
        Me.rdbHijri = New System.Windows.Forms.RadioButton()
        Me.UserLabel = New System.Windows.Forms.Label()
        Me.txtAdminName = New System.Windows.Forms.TextBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.txtAdminPassword = New System.Windows.Forms.TextBox()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.txtAdminPasswordConfirm = New System.Windows.Forms.TextBox()
        Me.HostLabel = New System.Windows.Forms.Label()
        Me.cbxServerIPs = New System.Windows.Forms.ComboBox()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lvwGames = New System.Windows.Forms.ListView()
        Me.NameColumn = New System.Windows.Forms.ColumnHeader()
        Me.ValueColumn = New System.Windows.Forms.ColumnHeader()
        Me.SizeColumn = New System.Windows.Forms.ColumnHeader()
        Me.TypeColumn = New System.Windows.Forms.ColumnHeader()
        Me.StatusColumn = New System.Windows.Forms.ColumnHeader()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.btnEditGame = New System.Windows.Forms.Button()
        Me.btnRemoveGame = New System.Windows.Forms.Button()
        Me.HelpLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.lvwTimeLimits = New System.Windows.Forms.ListView()
        Me.KeyColumn = New System.Windows.Forms.ColumnHeader()
        Me.ValueHeaderColumn = New System.Windows.Forms.ColumnHeader()
        Me.FlagColumn = New System.Windows.Forms.ColumnHeader()
        Me.btnAddTimeLimit = New System.Windows.Forms.Button()
        Me.btnEditTimeLimit = New System.Windows.Forms.Button()
        Me.btnRemoveTimeLimit = New System.Windows.Forms.Button()
        Me.MoreLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.TokenLabel = New System.Windows.Forms.Label()
        Me.txtCustomText = New System.Windows.Forms.TextBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.CaptionLabel)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(520, 56)
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CaptionLabel.Location = New System.Drawing.Point(16, 16)
        Me.CaptionLabel.Name = "CaptionLabel"
        Me.CaptionLabel.Size = New System.Drawing.Size(480, 24)
        Me.CaptionLabel.Text = "GameHouse Server Settings Wizard"
        '
        'pnlStep0
        '
        Me.pnlStep0.Controls.Add(Me.InfoLabel)
        Me.pnlStep0.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep0.Name = "pnlStep0"
        Me.pnlStep0.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep0.Tag = 0
        '
        'pnlStep1
        '
        Me.pnlStep1.Controls.Add(Me.SummaryLabel)
        Me.pnlStep1.Controls.Add(Me.ApplyButton)
        Me.pnlStep1.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep1.Tag = 1
        '
        'pnlStep2
        '
        Me.pnlStep2.Controls.Add(Me.FirstLabel)
        Me.pnlStep2.Controls.Add(Me.txtMonetaryUnitSign)
        Me.pnlStep2.Controls.Add(Me.OptionsGroupBox)
        Me.pnlStep2.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep2.Tag = 2
        '
        'pnlStep3
        '
        Me.pnlStep3.Controls.Add(Me.UserLabel)
        Me.pnlStep3.Controls.Add(Me.txtAdminName)
        Me.pnlStep3.Controls.Add(Me.PasswordLabel)
        Me.pnlStep3.Controls.Add(Me.txtAdminPassword)
        Me.pnlStep3.Controls.Add(Me.SecondLabel)
        Me.pnlStep3.Controls.Add(Me.txtAdminPasswordConfirm)
        Me.pnlStep3.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep3.Tag = 3
        '
        'pnlStep4
        '
        Me.pnlStep4.Controls.Add(Me.HostLabel)
        Me.pnlStep4.Controls.Add(Me.cbxServerIPs)
        Me.pnlStep4.Controls.Add(Me.RefreshButton)
        Me.pnlStep4.Controls.Add(Me.ThirdLabel)
        Me.pnlStep4.Controls.Add(Me.txtPort)
        Me.pnlStep4.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep4.Name = "pnlStep4"
        Me.pnlStep4.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep4.Tag = 4
        '
        'pnlStep5
        '
        Me.pnlStep5.Controls.Add(Me.lvwGames)
        Me.pnlStep5.Controls.Add(Me.AddButton)
        Me.pnlStep5.Controls.Add(Me.btnEditGame)
        Me.pnlStep5.Controls.Add(Me.btnRemoveGame)
        Me.pnlStep5.Controls.Add(Me.HelpLinkLabel)
        Me.pnlStep5.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep5.Name = "pnlStep5"
        Me.pnlStep5.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep5.Tag = 5
        '
        'pnlStep6
        '
        Me.pnlStep6.Controls.Add(Me.lvwTimeLimits)
        Me.pnlStep6.Controls.Add(Me.btnAddTimeLimit)
        Me.pnlStep6.Controls.Add(Me.btnEditTimeLimit)
        Me.pnlStep6.Controls.Add(Me.btnRemoveTimeLimit)
        Me.pnlStep6.Controls.Add(Me.MoreLinkLabel)
        Me.pnlStep6.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep6.Name = "pnlStep6"
        Me.pnlStep6.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep6.Tag = 6
        '
        'pnlStep7
        '
        Me.pnlStep7.Controls.Add(Me.TokenLabel)
        Me.pnlStep7.Controls.Add(Me.txtCustomText)
        Me.pnlStep7.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep7.Name = "pnlStep7"
        Me.pnlStep7.Size = New System.Drawing.Size(520, 290)
        Me.pnlStep7.Tag = 7
        '
        'InfoLabel
        '
        Me.InfoLabel.Location = New System.Drawing.Point(24, 24)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(470, 120)
        Me.InfoLabel.Text = "Welcome to the GameHouse server's settings wizard. It sets up the server's general settings, its administrator, its address and port, the games, the time limits and the text the clients show. Click Next to begin."
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Location = New System.Drawing.Point(24, 24)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(470, 48)
        Me.SummaryLabel.Text = "Check this computer's date and time: the server counts the clients' time by them."
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(24, 80)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(140, 25)
        Me.ApplyButton.Text = "Date and Time..."
        AddHandler Me.ApplyButton.Click, AddressOf Me.OpenDateTimeSettings
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(24, 27)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(140, 16)
        Me.FirstLabel.Text = "Monetary unit sign:"
        '
        'txtMonetaryUnitSign
        '
        Me.txtMonetaryUnitSign.Location = New System.Drawing.Point(170, 24)
        Me.txtMonetaryUnitSign.Name = "txtMonetaryUnitSign"
        Me.txtMonetaryUnitSign.Size = New System.Drawing.Size(120, 20)
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.Controls.Add(Me.rdbGregorian)
        Me.OptionsGroupBox.Controls.Add(Me.rdbHijri)
        Me.OptionsGroupBox.Location = New System.Drawing.Point(24, 64)
        Me.OptionsGroupBox.Name = "OptionsGroupBox"
        Me.OptionsGroupBox.Size = New System.Drawing.Size(266, 80)
        Me.OptionsGroupBox.Text = "Calendar"
        '
        'rdbGregorian
        '
        Me.rdbGregorian.Location = New System.Drawing.Point(16, 22)
        Me.rdbGregorian.Name = "rdbGregorian"
        Me.rdbGregorian.Size = New System.Drawing.Size(200, 20)
        Me.rdbGregorian.Text = "Gregorian"
        '
        'rdbHijri
        '
        Me.rdbHijri.Location = New System.Drawing.Point(16, 48)
        Me.rdbHijri.Name = "rdbHijri"
        Me.rdbHijri.Size = New System.Drawing.Size(200, 20)
        Me.rdbHijri.Text = "Hijri"
        '
        'UserLabel
        '
        Me.UserLabel.Location = New System.Drawing.Point(24, 27)
        Me.UserLabel.Name = "UserLabel"
        Me.UserLabel.Size = New System.Drawing.Size(160, 16)
        Me.UserLabel.Text = "Administrator's user name:"
        '
        'txtAdminName
        '
        Me.txtAdminName.Location = New System.Drawing.Point(190, 24)
        Me.txtAdminName.Name = "txtAdminName"
        Me.txtAdminName.Size = New System.Drawing.Size(180, 20)
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(24, 57)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(160, 16)
        Me.PasswordLabel.Text = "Password:"
        '
        'txtAdminPassword
        '
        Me.txtAdminPassword.Location = New System.Drawing.Point(190, 54)
        Me.txtAdminPassword.Name = "txtAdminPassword"
        Me.txtAdminPassword.PasswordChar = "*"c
        Me.txtAdminPassword.Size = New System.Drawing.Size(180, 20)
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(24, 87)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(160, 16)
        Me.SecondLabel.Text = "Confirm password:"
        '
        'txtAdminPasswordConfirm
        '
        Me.txtAdminPasswordConfirm.Location = New System.Drawing.Point(190, 84)
        Me.txtAdminPasswordConfirm.Name = "txtAdminPasswordConfirm"
        Me.txtAdminPasswordConfirm.PasswordChar = "*"c
        Me.txtAdminPasswordConfirm.Size = New System.Drawing.Size(180, 20)
        '
        'HostLabel
        '
        Me.HostLabel.Location = New System.Drawing.Point(24, 27)
        Me.HostLabel.Name = "HostLabel"
        Me.HostLabel.Size = New System.Drawing.Size(120, 16)
        Me.HostLabel.Text = "Server address:"
        '
        'cbxServerIPs
        '
        Me.cbxServerIPs.Location = New System.Drawing.Point(150, 24)
        Me.cbxServerIPs.Name = "cbxServerIPs"
        Me.cbxServerIPs.Size = New System.Drawing.Size(180, 21)
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(340, 23)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(80, 23)
        Me.RefreshButton.Text = "Refresh"
        AddHandler Me.RefreshButton.Click, AddressOf Me.RefreshServerList
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(24, 57)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(120, 16)
        Me.ThirdLabel.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(150, 54)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(80, 20)
        '
        'lvwGames
        '
        Me.lvwGames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.ValueColumn, Me.SizeColumn, Me.TypeColumn, Me.StatusColumn})
        Me.lvwGames.FullRowSelect = True
        Me.lvwGames.HideSelection = False
        Me.lvwGames.Location = New System.Drawing.Point(24, 16)
        Me.lvwGames.MultiSelect = False
        Me.lvwGames.Name = "lvwGames"
        Me.lvwGames.Size = New System.Drawing.Size(380, 230)
        Me.lvwGames.View = System.Windows.Forms.View.Details
        AddHandler Me.lvwGames.SelectedIndexChanged, AddressOf Me.UpdateGameButtons
        '
        'NameColumn
        '
        Me.NameColumn.Text = "Title"
        Me.NameColumn.Width = 100
        '
        'ValueColumn
        '
        Me.ValueColumn.Text = "Executable"
        Me.ValueColumn.Width = 100
        '
        'SizeColumn
        '
        Me.SizeColumn.Text = "Working directory"
        Me.SizeColumn.Width = 70
        '
        'TypeColumn
        '
        Me.TypeColumn.Text = "Arguments"
        Me.TypeColumn.Width = 50
        '
        'StatusColumn
        '
        Me.StatusColumn.Text = "Image"
        Me.StatusColumn.Width = 56
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(414, 16)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(80, 23)
        Me.AddButton.Text = "Add..."
        AddHandler Me.AddButton.Click, AddressOf Me.AddGame
        '
        'btnEditGame
        '
        Me.btnEditGame.Enabled = False
        Me.btnEditGame.Location = New System.Drawing.Point(414, 45)
        Me.btnEditGame.Name = "btnEditGame"
        Me.btnEditGame.Size = New System.Drawing.Size(80, 23)
        Me.btnEditGame.Text = "Edit..."
        AddHandler Me.btnEditGame.Click, AddressOf Me.EditGame
        '
        'btnRemoveGame
        '
        Me.btnRemoveGame.Enabled = False
        Me.btnRemoveGame.Location = New System.Drawing.Point(414, 74)
        Me.btnRemoveGame.Name = "btnRemoveGame"
        Me.btnRemoveGame.Size = New System.Drawing.Size(80, 23)
        Me.btnRemoveGame.Text = "Remove"
        AddHandler Me.btnRemoveGame.Click, AddressOf Me.RemoveSelectedGame
        '
        'HelpLinkLabel
        '
        Me.HelpLinkLabel.Location = New System.Drawing.Point(24, 258)
        Me.HelpLinkLabel.Name = "HelpLinkLabel"
        Me.HelpLinkLabel.Size = New System.Drawing.Size(200, 16)
        Me.HelpLinkLabel.Text = "About games"
        AddHandler Me.HelpLinkLabel.LinkClicked, AddressOf Me.OpenGamesInfoHelp
        '
        'lvwTimeLimits
        '
        Me.lvwTimeLimits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KeyColumn, Me.ValueHeaderColumn, Me.FlagColumn})
        Me.lvwTimeLimits.FullRowSelect = True
        Me.lvwTimeLimits.HideSelection = False
        Me.lvwTimeLimits.Location = New System.Drawing.Point(24, 16)
        Me.lvwTimeLimits.MultiSelect = False
        Me.lvwTimeLimits.Name = "lvwTimeLimits"
        Me.lvwTimeLimits.Size = New System.Drawing.Size(380, 230)
        Me.lvwTimeLimits.View = System.Windows.Forms.View.Details
        AddHandler Me.lvwTimeLimits.SelectedIndexChanged, AddressOf Me.UpdateTimeLimitButtons
        '
        'KeyColumn
        '
        Me.KeyColumn.Text = "From"
        Me.KeyColumn.Width = 120
        '
        'ValueHeaderColumn
        '
        Me.ValueHeaderColumn.Text = "To"
        Me.ValueHeaderColumn.Width = 120
        '
        'FlagColumn
        '
        Me.FlagColumn.Text = "Fee"
        Me.FlagColumn.Width = 136
        '
        'btnAddTimeLimit
        '
        Me.btnAddTimeLimit.Location = New System.Drawing.Point(414, 16)
        Me.btnAddTimeLimit.Name = "btnAddTimeLimit"
        Me.btnAddTimeLimit.Size = New System.Drawing.Size(80, 23)
        Me.btnAddTimeLimit.Text = "Add..."
        AddHandler Me.btnAddTimeLimit.Click, AddressOf Me.AddTimeLimit
        '
        'btnEditTimeLimit
        '
        Me.btnEditTimeLimit.Enabled = False
        Me.btnEditTimeLimit.Location = New System.Drawing.Point(414, 45)
        Me.btnEditTimeLimit.Name = "btnEditTimeLimit"
        Me.btnEditTimeLimit.Size = New System.Drawing.Size(80, 23)
        Me.btnEditTimeLimit.Text = "Edit..."
        AddHandler Me.btnEditTimeLimit.Click, AddressOf Me.EditTimeLimit
        '
        'btnRemoveTimeLimit
        '
        Me.btnRemoveTimeLimit.Enabled = False
        Me.btnRemoveTimeLimit.Location = New System.Drawing.Point(414, 74)
        Me.btnRemoveTimeLimit.Name = "btnRemoveTimeLimit"
        Me.btnRemoveTimeLimit.Size = New System.Drawing.Size(80, 23)
        Me.btnRemoveTimeLimit.Text = "Remove"
        AddHandler Me.btnRemoveTimeLimit.Click, AddressOf Me.RemoveSelectedTimeLimit
        '
        'MoreLinkLabel
        '
        Me.MoreLinkLabel.Location = New System.Drawing.Point(24, 258)
        Me.MoreLinkLabel.Name = "MoreLinkLabel"
        Me.MoreLinkLabel.Size = New System.Drawing.Size(200, 16)
        Me.MoreLinkLabel.Text = "About time limits"
        AddHandler Me.MoreLinkLabel.LinkClicked, AddressOf Me.OpenTimeLimitsInfoHelp
        '
        'TokenLabel
        '
        Me.TokenLabel.Location = New System.Drawing.Point(24, 24)
        Me.TokenLabel.Name = "TokenLabel"
        Me.TokenLabel.Size = New System.Drawing.Size(470, 16)
        Me.TokenLabel.Text = "The text the clients show:"
        '
        'txtCustomText
        '
        Me.txtCustomText.Location = New System.Drawing.Point(24, 44)
        Me.txtCustomText.Multiline = True
        Me.txtCustomText.Name = "txtCustomText"
        Me.txtCustomText.Size = New System.Drawing.Size(470, 120)
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(262, 360)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 25)
        Me.btnBack.Text = "< Back"
        AddHandler Me.btnBack.Click, AddressOf Me.GoToPreviousStep
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(343, 360)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 25)
        Me.btnNext.Text = "Next >"
        AddHandler Me.btnNext.Click, AddressOf Me.GoToNextStep
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(433, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        AddHandler Me.btnCancel.Click, AddressOf Me.FinishSetup
        '
        'SettingsWizardForm
        '
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.pnlStep0)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.pnlStep3)
        Me.Controls.Add(Me.pnlStep4)
        Me.Controls.Add(Me.pnlStep5)
        Me.Controls.Add(Me.pnlStep6)
        Me.Controls.Add(Me.pnlStep7)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "SettingsWizardForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GameHouse Server Settings"
        Me.ResumeLayout(False)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
