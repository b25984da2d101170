Imports System.ComponentModel

Public Class WizardTests

    Public Sub New()
        Harness.FreshDatabase()
    End Sub

    Private Shared Function Text(ByVal wizard As SettingsWizardForm, ByVal name As String) As Control
        Return Harness.Member(wizard, name)
    End Function

    <Fact>
    Public Sub StartShowsTheFirstStepOverANewDatabase()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()

        Assert.True(Harness.Member(wizard, "pnlStep0").Visible)
        Assert.False(Harness.Member(wizard, "pnlStep1").Visible)
        Assert.False(Harness.Member(wizard, "btnBack").Enabled)
        Assert.Equal("2302", Text(wizard, "txtPort").Text)
        Assert.Equal(String.Empty, Text(wizard, "txtAdminName").Text)
        Assert.True(Harness.Member(wizard, "rdbGregorian").Checked)
    End Sub

    <Fact>
    Public Sub FinishSavesEverythingAndTheNextStartShowsIt()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
        Text(wizard, "txtMonetaryUnitSign").Text = "$"
        Harness.Member(wizard, "rdbHijri").Checked = True
        Text(wizard, "txtAdminName").Text = "Boss"
        Text(wizard, "cbxServerIPs").Text = "127.0.0.1"
        Text(wizard, "txtPort").Text = "4040"
        Text(wizard, "txtCustomText").Text = "Welcome"
        Dim games As ListView = Harness.Member(wizard, "lvwGames")
        games.Items.Add(New ListViewItem(New String() {"Chess", "C:\Games\chess.exe", "C:\Games", "-full", "chess.png"}))
        Dim limits As ListView = Harness.Member(wizard, "lvwTimeLimits")
        limits.Items.Add(New ListViewItem(New String() {"08:00", "12:30", "5"}))
        Harness.SetField(wizard, "_currentStep", 7)

        Harness.CallMethod(wizard, "FinishSetup", wizard, EventArgs.Empty)

        Assert.True(wizard.IsDisposed)
        Assert.Equal("0", Harness.RunWizardFlag())
        Dim again As SettingsWizardForm = Harness.LoadedWizard()
        Assert.Equal("$", Text(again, "txtMonetaryUnitSign").Text)
        Assert.True(Harness.Member(again, "rdbHijri").Checked)
        Assert.Equal("boss", Text(again, "txtAdminName").Text)
        Assert.Equal("127.0.0.1", Text(again, "cbxServerIPs").Text)
        Assert.Equal("4040", Text(again, "txtPort").Text)
        Assert.Equal("Welcome", Text(again, "txtCustomText").Text)
        Dim game As ListViewItem = CType(Harness.Member(again, "lvwGames"), ListView).Items(0)
        Assert.Equal(New String() {"Chess", "C:\Games\chess.exe", "C:\Games", "-full", "chess.png"}, (From s As ListViewItem.ListViewSubItem In game.SubItems Select s.Text).ToArray())
        Dim limit As ListViewItem = CType(Harness.Member(again, "lvwTimeLimits"), ListView).Items(0)
        Assert.Equal(New String() {"08:00", "12:30", "5"}, (From s As ListViewItem.ListViewSubItem In limit.SubItems Select s.Text).ToArray())

        Dim admins As New DatabaseHelper(Harness.Connection())
        admins.RunAdapter("SELECT * FROM Admins", "Admins")
        Assert.Equal(New StringCipher().ScramblePlusBase64Encode("boss"), admins.QueryResult.Tables(0).Rows(0)("UserName"))
        Harness.CallMethod(again, "SaveSettings")
        admins.RunAdapter("SELECT * FROM Admins", "Admins")
        Assert.Equal(1, admins.QueryResult.Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub EachStepCheckSaysWhatIsWrongAndStays()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
        Dim users As New DatabaseHelper(Harness.Connection())
        users.RunAdapter("SELECT * FROM ServerUsers", "ServerUsers")
        Dim other As DataRow = users.QueryResult.Tables(0).NewRow()
        other("UserName") = New StringCipher().ScramblePlusBase64Encode("taken")
        other("BuiltIn") = False
        users.QueryResult.Tables(0).Rows.Add(other)
        users.RunUpdate()
        Dim nextStep As Action = Sub() Harness.CallMethod(wizard, "GoToNextStep", wizard, EventArgs.Empty)
        Dim stepNow As Func(Of Integer) = Function() Harness.Member(wizard, "_currentStep")

        Harness.SetField(wizard, "_currentStep", 2)
        Assert.Equal(New String() {Harness.Msg("Monetary")}, Harness.Answering(Function(f) DialogResult.OK, nextStep))
        Assert.Equal(2, stepNow())
        Text(wizard, "txtMonetaryUnitSign").Text = "$"
        nextStep()
        Assert.Equal(3, stepNow())

        Text(wizard, "txtAdminName").Text = "Taken"
        Assert.Equal(New String() {Harness.Msg("UserExists")}, Harness.Answering(Function(f) DialogResult.OK, nextStep))
        Text(wizard, "txtAdminName").Text = "boss"
        Text(wizard, "txtAdminPassword").Text = "one"
        Text(wizard, "txtAdminPasswordConfirm").Text = "two"
        Assert.Equal(New String() {Harness.Msg("PasswordNotConfirmed")}, Harness.Answering(Function(f) DialogResult.OK, nextStep))
        Text(wizard, "txtAdminPassword").Text = ""
        Text(wizard, "txtAdminPasswordConfirm").Text = ""
        Assert.Equal(New String() {Harness.Msg("EmptyPassword")}, Harness.Answering(Function(f) DialogResult.No, nextStep))
        Assert.Equal(3, stepNow())
        Harness.Answering(Function(f) DialogResult.Yes, nextStep)
        Assert.Equal(4, stepNow())

        Text(wizard, "cbxServerIPs").Text = ""
        Assert.Equal(New String() {Harness.Msg("NoIPSelected")}, Harness.Answering(Function(f) DialogResult.OK, nextStep))
        Text(wizard, "cbxServerIPs").Text = "127.0.0.1"
        Text(wizard, "txtPort").Text = "port"
        Assert.Equal(New String() {Harness.Msg("NoPortEntered")}, Harness.Answering(Function(f) DialogResult.OK, nextStep))
        Assert.Equal(4, stepNow())

        Harness.CallMethod(wizard, "GoToPreviousStep", wizard, EventArgs.Empty)
        Assert.Equal(3, stepNow())
        Assert.True(Harness.Member(wizard, "pnlStep3").Visible)
    End Sub

    <Fact>
    Public Sub RefreshListsThisMachinesLANAddresses()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
        Harness.CallMethod(wizard, "RefreshServerList", wizard, EventArgs.Empty)
        Dim addresses As ComboBox = Harness.Member(wizard, "cbxServerIPs")
        Assert.Equal(CaldeNo.GHServer.GHServer.EnumerateLANs(), (From a As Object In addresses.Items Select CStr(a)).ToArray())
    End Sub

    <Fact>
    Public Sub GamesAreAddedEditedAndRemovedThroughTheirDialog()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
        Harness.SetField(wizard, "_currentStep", 5)
        Harness.CallMethod(wizard, "UpdateStepPanels")
        Dim games As ListView = Harness.Member(wizard, "lvwGames")
        Dim edit As Button = Harness.Member(wizard, "btnEditGame")
        Dim fill As Func(Of Form, DialogResult) = Function(dialog)
                                                       Dim entry As GameEntryDialog = dialog
                                                       entry.Title = IIf(entry.Text = "Edit Game", "Chess 2", "Chess")
                                                       entry.ExecutableAddress = "chess.exe"
                                                       Return DialogResult.OK
                                                   End Function
        Harness.Answering(fill, Sub() Harness.CallMethod(wizard, "AddGame", wizard, EventArgs.Empty))
        Harness.Answering(fill, Sub() Harness.CallMethod(wizard, "AddGame", wizard, EventArgs.Empty))
        Assert.Equal(2, games.Items.Count)
        Assert.Equal("chess.exe", games.Items(0).SubItems(1).Text)
        Assert.False(edit.Enabled)

        games.Items(1).Selected = True
        Harness.CallMethod(wizard, "UpdateGameButtons", games, EventArgs.Empty)
        Assert.True(edit.Enabled)
        Harness.Answering(fill, Sub() Harness.CallMethod(wizard, "EditGame", wizard, EventArgs.Empty))
        Assert.Equal("Chess 2", games.Items(1).Text)

        Harness.CallMethod(wizard, "RemoveSelectedGame", wizard, EventArgs.Empty)
        Assert.Equal(1, games.Items.Count)
        Assert.True(games.Items(0).Selected)
        Harness.Answering(Function(f) DialogResult.Cancel, Sub() Harness.CallMethod(wizard, "AddGame", wizard, EventArgs.Empty))
        Assert.Equal(1, games.Items.Count)
    End Sub

    <Fact>
    Public Sub TimeLimitsAreAddedEditedAndRemovedThroughTheirDialog()
        Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
        Harness.SetField(wizard, "_currentStep", 6)
        Harness.CallMethod(wizard, "UpdateStepPanels")
        Dim limits As ListView = Harness.Member(wizard, "lvwTimeLimits")
        Dim fee As String = "5"
        Dim fill As Func(Of Form, DialogResult) = Function(dialog)
                                                       Dim limit As TimeLimitDialog = dialog
                                                       limit.FromTime = New Date(2026, 1, 1, 8, 0, 0)
                                                       limit.ToTime = New Date(2026, 1, 1, 9, 15, 0)
                                                       limit.Fee = fee
                                                       Return DialogResult.OK
                                                   End Function
        Harness.Answering(fill, Sub() Harness.CallMethod(wizard, "AddTimeLimit", wizard, EventArgs.Empty))
        Assert.Equal(New String() {"08:00", "09:15", "5"}, (From s As ListViewItem.ListViewSubItem In limits.Items(0).SubItems Select s.Text).ToArray())
        Assert.False(Harness.Member(wizard, "btnRemoveTimeLimit").Enabled)

        limits.Items(0).Selected = True
        Harness.CallMethod(wizard, "UpdateTimeLimitButtons", limits, EventArgs.Empty)
        Assert.True(Harness.Member(wizard, "btnRemoveTimeLimit").Enabled)
        fee = "7"
        Harness.Answering(fill, Sub() Harness.CallMethod(wizard, "EditTimeLimit", wizard, EventArgs.Empty))
        Assert.Equal("7", limits.Items(0).SubItems(2).Text)
        Harness.CallMethod(wizard, "RemoveSelectedTimeLimit", wizard, EventArgs.Empty)
        Assert.Equal(0, limits.Items.Count)
    End Sub

    <Fact>
    Public Sub CancelAsksWhetherToRunAgainAndCancelStays()
        For Each answer As DialogResult In New DialogResult() {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Dim wizard As SettingsWizardForm = Harness.LoadedWizard()
            Dim closing As New CancelEventArgs()
            Dim seen As List(Of String) = Harness.Answering(Function(f) answer, Sub() Harness.CallMethod(wizard, "HandleFormClosing", wizard, closing))

            Assert.Equal(New String() {Harness.Msg("ConfirmExit")}, seen)
            Assert.Equal(answer = DialogResult.Cancel, closing.Cancel)
            If answer <> DialogResult.Cancel Then Assert.Equal(IIf(answer = DialogResult.Yes, "1", "0"), Harness.RunWizardFlag())
            If answer <> DialogResult.Cancel Then Harness.FreshDatabase()
        Next
    End Sub

    <Fact>
    Public Sub TheAdministratorsPasswordIsAskedUntilRightOrCancelled()
        Dim users As New DatabaseHelper(Harness.Connection())
        users.RunAdapter("SELECT * FROM ServerUsers WHERE BuiltIn = TRUE", "ServerUsers")
        users.QueryResult.Tables(0).Rows(0)("UserName") = New StringCipher().ScramblePlusBase64Encode("boss")
        users.QueryResult.Tables(0).Rows(0)("AccountPassword") = New StringCipher().ScramblePlusBase64Encode("secret")
        users.RunUpdate()
        Dim typed As New Queue(Of String)(New String() {"wrong", "secret"})
        Dim answer As Func(Of Form, DialogResult) = Function(dialog)
                                                         If TypeOf dialog Is PasswordPromptDialog Then
                                                             CType(Harness.Member(dialog, "txtPassword"), TextBox).Text = typed.Dequeue()
                                                         End If
                                                         Return DialogResult.OK
                                                     End Function

        Dim seen As List(Of String) = Harness.Answering(answer, Sub() Assert.True(Harness.CallMethod(New SettingsWizardForm(), "LoadSettings")))
        Assert.Equal(New String() {"Password of boss:", Harness.Msg("WrongPassword"), "Password of boss:"}, seen)

        Harness.Answering(Function(f) DialogResult.Cancel, Sub() Assert.False(Harness.CallMethod(New SettingsWizardForm(), "LoadSettings")))
    End Sub

    <Fact>
    Public Sub StringCipherScramblesReversiblyAndKeepsEmptyEmpty()
        Dim cipher As New StringCipher()
        Dim encoded As String = cipher.ScramblePlusBase64Encode("boss")
        Assert.NotEqual(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes("boss")), encoded)
        Assert.Equal("boss", cipher.ScramblePlusBase64Decode(encoded))
        Assert.Equal(String.Empty, cipher.ScramblePlusBase64Encode(String.Empty))
        Assert.Equal(String.Empty, cipher.ScramblePlusBase64Decode(String.Empty))
    End Sub

    <Fact>
    Public Sub DatabaseHelperQueriesSortsAndWritesBack()
        Dim games As New DatabaseHelper(Harness.Connection())
        games.RunAdapter("SELECT * FROM Games", "Games")
        For Each title As String In New String() {"Racing", "Chess"}
            Dim row As DataRow = games.QueryResult.Tables(0).NewRow()
            row("GameTitle") = title
            games.QueryResult.Tables(0).Rows.Add(row)
        Next
        games.RunUpdate()

        Dim path As String = Harness.Connection().GetType().GetField("mstrPath", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Harness.Connection())
        Dim sorted As New DatabaseHelper("SELECT * FROM Games", "Data Source=" & path, "Games", "GameTitle")
        Assert.Equal("Chess", sorted.QueryResult.Tables("Games").DefaultView(0)("GameTitle"))
        Assert.Equal(2, sorted.QueryResult.Tables("Games").Rows.Count)
    End Sub

End Class
