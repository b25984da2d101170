Imports System.Data.OleDb
Imports GHServer = CaldeNo.GHServer.GHServer
Partial Public Class SettingsWizardForm

    Inherits WizardBaseForm

    ''' <summary>
    ''' Without ExitConfirmed the user is asked Yes/No/Cancel. Yes writes RunWizard as 1 and No
    ''' writes 0, and both close the database before the form goes. Cancel sets e.Cancel, so the
    ''' form stays open. A confirmed exit, after a finished setup or a failed start, writes 0
    ''' without asking.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not ExitConfirmed Then
            Select Case MessageBoxHelper.ShowMessage(Globals.msg("ConfirmExit"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, Globals.msg("ConfirmExitCaption"))
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes

                    SetRunWizardFlag(1)
                    CloseDatabase()
                Case Windows.Forms.DialogResult.No
                    SetRunWizardFlag(0)
                    CloseDatabase()
            End Select

        Else
            SetRunWizardFlag(0)
        End If
    End Sub
    Private Sub SetRunWizardFlag(ByVal val As Byte)
        ' Opens the key under HKEY_LOCAL_MACHINE for writing and creates it when missing. Writing
        ' there needs rights to change machine-wide settings, or an exception results.
        Dim rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Talvoza Studio\GameHouseServer\", True)
        If rk Is Nothing Then
            rk = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Talvoza Studio\GameHouseServer\")
        End If
        rk.SetValue("RunWizard", val)
        rk.Close()
    End Sub
    Private Sub InitializeWizard(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translation runs first, so the failure messages below already use the translated texts
        ' from Globals.msg.
        Globals.Translate()
        ' The database must be open before LoadSettings, which reads through Globals.Connection.
        ' On either failure, ExitConfirmed is set first so that the Closing handler skips its
        ' prompt before the application exits.
        If Not ConnectDatabase() Then
            ExitConfirmed = True
            Me.Close()
            Application.Exit()
            Exit Sub
        End If
        If Not LoadSettings() Then
            ExitConfirmed = True
            Me.Close()
            Application.Exit()
            Exit Sub

        End If
        UpdateStepPanels()

    End Sub

    ''' <summary>
    ''' Recounts the step panels on every call. Any Panel whose name contains pnlStep counts, and
    ''' only the one whose Tag equals _currentStep is shown. The Tag comparison is late-bound, so a
    ''' Tag of "2" matches step 2.
    ''' </summary>
    Private Sub UpdateStepPanels()
        Dim i As Integer
        Dim ctl As Control
        _stepCount = 0
        For i = 0 To Me.Controls.Count - 1
            ctl = Me.Controls(i)
            If TypeOf ctl Is Panel AndAlso ctl.Name.IndexOf("pnlStep") > -1 Then
                If ctl.Tag = _currentStep Then
                    ctl.Visible = True
                Else
                    ctl.Visible = False
                End If
                _stepCount += 1
            End If
        Next
        ' Example with five step panels tagged 0 to 4: step 0 disables Back, and step 4
        ' (_stepCount - 1) disables Next and relabels btnCancel with the Finish text.
        If _currentStep = 0 Then
            btnBack.Enabled = False
        Else
            btnBack.Enabled = True
        End If
        If _currentStep = _stepCount - 1 Then
            btnNext.Enabled = False
            btnCancel.Text = Globals.msg("Finish")
        Else
            btnNext.Enabled = True
            btnCancel.Text = Globals.msg("Cancel")
        End If
    End Sub
    ''' <summary>
    ''' Errors from the enumeration are swallowed. The list is still cleared, and when no address
    ''' comes back it stays empty. Otherwise the first address is selected.
    ''' </summary>
    Private Sub LoadServerAddresses()
        Dim strLANs() As String
        Try
            strLANs = GHServer.EnumerateLANs()
        Catch
        End Try

        cbxServerIPs.Items.Clear()
        If Not strLANs Is Nothing AndAlso strLANs.Length > 0 Then
            Dim str As String
            For Each str In strLANs
                cbxServerIPs.Items.Add(str)

            Next
            cbxServerIPs.SelectedIndex = 0
            Exit Sub
        End If

    End Sub
    Private Function ConnectDatabase() As Boolean
        Try
            Dim strConString As String
            ' Makes sure exactly one backslash comes before the file name. For example, a startup
            ' path of C:\App gives C:\App\GameHouse.mdb. The database is opened with an empty
            ' password.
            strConString = IIf(Application.StartupPath.EndsWith("\"), Application.StartupPath, Application.StartupPath & "\") & "GameHouse.mdb"
            Globals.Connection = DatabaseHelper.OpenConnection(strConString, "")
        Catch
            MessageBoxHelper.ShowMessage(Globals.msg("DBConnectionFailed"), MessageBoxButtons.OK, MessageBoxIcon.Error, Globals.msg("DBConnectionFailedCaption"))
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Closes and disposes the shared connection but leaves Globals.Connection pointing at the
    ''' disposed object.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not Globals.Connection Is Nothing Then
            Globals.Connection.Close()
            Globals.Connection.Dispose()
        End If
    End Sub

#Region "Retrieving Settings"
    Private Function UserNameExists() As Boolean
        Dim query As DatabaseHelper
        query = New DatabaseHelper(Globals.Connection)

        ' Encodes the lowercased name the same way SaveSettings stores it and doubles any quote so
        ' it fits in the SQL literal. It then looks only at users that are not built in, so the
        ' built-in account's own name never counts as taken.
        query.RunAdapter("SELECT * FROM ServerUsers WHERE UserName = '" & New StringCipher().ScramblePlusBase64Encode(txtAdminName.Text.ToLower).Replace("'", "''") & "' AND BuiltIn = FALSE", "ServerUsers")
        If query.QueryResult.Tables(0).Rows.Count > 0 Then
            query.Dispose()
            Return True
        Else
            query.Dispose()
            Return False
        End If
    End Function

    Private Function LoadSettings() As Boolean
        Dim query As DatabaseHelper
        Dim passwordPrompt As PasswordPromptDialog
        query = New DatabaseHelper(Globals.Connection)
        'General Settings
        query.RunAdapter("SELECT * FROM GeneralSettings", "GeneralSettings")
        Dim i As Integer
        ' Only the stored ServerIP goes into the list here. RefreshServerList replaces it with the
        ' addresses found on the machine.
        cbxServerIPs.Items.Add(query.QueryResult.Tables(0).Rows(0)("ServerIP"))
        cbxServerIPs.SelectedIndex = 0

        ' The code reads Rows(0) of GeneralSettings, so it expects that table to hold at least one
        ' row.
        txtPort.Text = query.QueryResult.Tables(0).Rows(0)("ServerPort")
        txtMonetaryUnitSign.Text = query.QueryResult.Tables(0).Rows(0)("MonetaryUnitSign")

        ' Late-bound comparison: any stored value other than Gregorian checks the Hijri option.
        If query.QueryResult.Tables(0).Rows(0)("CalendarType") = CalendarType.Gregorian Then
            rdbGregorian.Checked = True
        Else
            rdbHijri.Checked = True
        End If
        query.RunAdapter("SELECT * FROM ClientSkin", "ClientSkin")
        ' ClientSkin may be empty, in which case the custom text box keeps whatever it had.
        ' SaveSettings inserts a row in that case.
        If query.QueryResult.Tables(0).Rows.Count > 0 Then
            txtCustomText.Text = query.QueryResult.Tables(0).Rows(0)("CustomText")
        End If

        'Local User
        query.RunAdapter("SELECT * FROM ServerUsers WHERE BuiltIn = TRUE", "ServerUsers")
        ' Reads the first built-in user and decodes its name and password with the same cipher
        ' that SaveSettings uses to encode them.
        txtAdminName.Text = New StringCipher().ScramblePlusBase64Decode(query.QueryResult.Tables(0).Rows(0)("UserName"))
        txtAdminPassword.Text = New StringCipher().ScramblePlusBase64Decode(query.QueryResult.Tables(0).Rows(0)("AccountPassword"))
        ' Filling the confirm box too means that step 3's equality check passes when the user
        ' changes nothing.
        txtAdminPasswordConfirm.Text = txtAdminPassword.Text
        passwordPrompt = New PasswordPromptDialog
        ' The login prompt appears only when a password is stored. Cancelling it returns False,
        ' and InitializeWizard then closes the application.
        If Not txtAdminPassword.Text = String.Empty Then
            If passwordPrompt.Login(txtAdminName.Text, txtAdminPassword.Text) = Windows.Forms.DialogResult.Cancel Then
                query.Dispose()
                passwordPrompt.Dispose()
                Return False
            End If
        End If
        passwordPrompt.Dispose()

        'Games
        query.RunAdapter("SELECT * FROM Games", "Games")
        For i = 0 To query.QueryResult.Tables(0).Rows.Count - 1
            ' Column order is title, executable, working directory, arguments, image. SaveSettings
            ' and EditGame read SubItems 1 to 4 in this same order.
            Dim lvi As New ListViewItem(CStr(query.QueryResult.Tables(0).Rows(i)("GameTitle")))
            lvi.SubItems.Add(query.QueryResult.Tables(0).Rows(i)("ExecutableAddress"))
            lvi.SubItems.Add(query.QueryResult.Tables(0).Rows(i)("WorkingDirectory"))
            lvi.SubItems.Add(query.QueryResult.Tables(0).Rows(i)("Arguments"))
            lvi.SubItems.Add(query.QueryResult.Tables(0).Rows(i)("ImageAddress"))
            lvwGames.Items.Add(lvi)

        Next

        'Time Limits
        query.RunAdapter("SELECT * FROM TimeLimits", "TimeLimits")

        Dim dtmFromTime, dtmToTime As Date
        For i = 0 To query.QueryResult.Tables(0).Rows.Count - 1
            dtmFromTime = query.QueryResult.Tables(0).Rows(i)("FromTime")
            dtmToTime = query.QueryResult.Tables(0).Rows(i)("ToTime")
            ' Times are shown as two-digit hour:minute; a From time of 9:05 becomes 09:05.
            ' SaveSettings parses this text back into a time.
            Dim lvi As New ListViewItem(Format(dtmFromTime.Hour, "00") & ":" & Format(dtmFromTime.Minute, "00"))
            lvi.SubItems.Add(Format(dtmToTime.Hour, "00") & ":" & Format(dtmToTime.Minute, "00"))
            lvi.SubItems.Add(query.QueryResult.Tables(0).Rows(i)("Fee"))
            lvwTimeLimits.Items.Add(lvi)
        Next
        query.Dispose()
        Return True

    End Function
#End Region

#Region "Saving Settings"
    Public Sub SaveSettings()

        Dim query As DatabaseHelper
        query = New DatabaseHelper(Globals.Connection)

        ' Each block below ends with RunUpdate before the next RunAdapter call, because RunAdapter
        ' disposes the previous adapter and DataSet along with their pending changes.
        query.RunAdapter("SELECT * FROM GeneralSettings", "GeneralSettings")
        query.QueryResult.Tables(0).Rows(0)("ServerIP") = cbxServerIPs.Text
        query.QueryResult.Tables(0).Rows(0)("ServerPort") = txtPort.Text
        query.QueryResult.Tables(0).Rows(0)("MonetaryUnitSign") = txtMonetaryUnitSign.Text
        ' Mirrors LoadSettings: the Hijri option stores Hijri and anything else stores Gregorian.
        If rdbHijri.Checked Then
            query.QueryResult.Tables(0).Rows(0)("CalendarType") = CalendarType.Hijri
        Else
            query.QueryResult.Tables(0).Rows(0)("CalendarType") = CalendarType.Gregorian
        End If
        query.RunUpdate()

        'Save the custom skin text
        query.RunAdapter("SELECT * FROM ClientSkin", "ClientSkin")
        ' Updates the one existing skin row, or inserts one when the table is empty, so the table
        ' holds the custom text after this block.
        If query.QueryResult.Tables(0).Rows.Count > 0 Then
            'Update the row
            query.QueryResult.Tables(0).Rows(0)("CustomText") = txtCustomText.Text
        Else
            'Insert a row
            Dim obrNewRow As DataRow
            obrNewRow = query.QueryResult.Tables(0).NewRow()
            obrNewRow("CustomText") = txtCustomText.Text
            query.QueryResult.Tables(0).Rows.Add(obrNewRow)
        End If
        query.RunUpdate()

        'Local User
        query.RunAdapter("SELECT * FROM ServerUsers WHERE BuiltIn = TRUE", "ServerUsers")
        ' The name is stored lowercased, matching the lowercased lookup in UserNameExists. The
        ' password keeps its case.
        query.QueryResult.Tables(0).Rows(0)("UserName") = New StringCipher().ScramblePlusBase64Encode(txtAdminName.Text.ToLower)
        query.QueryResult.Tables(0).Rows(0)("AccountPassword") = New StringCipher().ScramblePlusBase64Encode(txtAdminPassword.Text)
        query.RunUpdate()

        Dim strUserName As String = txtAdminName.Text

        Dim cmd As OleDbCommand

        Globals.AddLocalUserToAdmin(strUserName)


        'Games
        cmd = New OleDbCommand("DELETE * FROM Games", Globals.Connection)
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        query.RunAdapter("SELECT * FROM Games", "Games")
        Dim i As Integer
        For i = 0 To lvwGames.Items.Count - 1
            Dim Obr As DataRow
            Obr = query.QueryResult.Tables(0).NewRow
            With lvwGames.Items(i)
                Obr("GameTitle") = .Text
                Obr("ExecutableAddress") = .SubItems(1).Text
                Obr("WorkingDirectory") = .SubItems(2).Text
                Obr("Arguments") = .SubItems(3).Text
                Obr("ImageAddress") = .SubItems(4).Text

            End With
            query.QueryResult.Tables(0).Rows.Add(Obr)
        Next
        query.RunUpdate()

        'Time Limits
        cmd = New OleDbCommand("DELETE * FROM TimeLimits", Globals.Connection)
        cmd.ExecuteNonQuery()

        query.RunAdapter("SELECT * FROM TimeLimits", "TimeLimits")
        Dim dtmFromTime, dtmToTime As Date
        For i = 0 To lvwTimeLimits.Items.Count - 1
            With lvwTimeLimits.Items(i)
                ' Parsing text such as 09:05 gives today's date at 09:05, so only the hour and
                ' minute carry the setting.
                dtmFromTime = DateTime.Parse(.Text)
                dtmToTime = DateTime.Parse(.SubItems(1).Text)
            End With
            Dim Obr As DataRow
            Obr = query.QueryResult.Tables(0).NewRow
            Obr("FromTime") = dtmFromTime
            Obr("ToTime") = dtmToTime
            Obr("Fee") = lvwTimeLimits.Items(i).SubItems(2).Text

            query.QueryResult.Tables(0).Rows.Add(Obr)
        Next
        query.RunUpdate()
        query.Dispose()
        ' The second delete command is disposed here, after the last update.
        cmd.Dispose()


    End Sub
#End Region

    Private Sub OpenGamesInfoHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The help page lies beside the executable and is opened with the system's default handler
        ' for .htm files. A missing file does nothing, and start errors are ignored.
        Dim strGamesInfoFile As String = IIf(Application.StartupPath.EndsWith("\"), Application.StartupPath, Application.StartupPath & "\") & "GamesInfoFA.htm"
        Try
            If IO.File.Exists(strGamesInfoFile) Then
                Process.Start(strGamesInfoFile)
            End If
        Catch
        End Try
    End Sub

    Private Sub OpenTimeLimitsInfoHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Same pattern as the games help, for the time-limits page.
        Dim strTimeLimitsInfoFile As String = IIf(Application.StartupPath.EndsWith("\"), Application.StartupPath, Application.StartupPath & "\") & "TimeLimitsInfoFA.htm"
        Try
            If IO.File.Exists(strTimeLimitsInfoFile) Then
                Process.Start(strTimeLimitsInfoFile)
            End If
        Catch
        End Try
    End Sub

    Private Sub RemoveSelectedTimeLimit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Needs a selected item; UpdateTimeLimitButtons enables the remove button only then.
        Dim num As Integer = lvwTimeLimits.SelectedItems.Item(0).Index

        lvwTimeLimits.Items.Remove(lvwTimeLimits.SelectedItems(0))
        If lvwTimeLimits.Items.Count = 0 Then Exit Sub
        ' Keeps the selection at the same position. For example, removing index 2 of 3 items
        ' leaves 2 items, and since 2 is past the last index, index 1 is selected.
        If num > lvwTimeLimits.Items.Count - 1 Then
            lvwTimeLimits.Items.Item(lvwTimeLimits.Items.Count - 1).Selected = True
        Else
            lvwTimeLimits.Items.Item(num).Selected = True
        End If
    End Sub

    Private Sub RemoveSelectedGame(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Needs a selected item; UpdateGameButtons enables the remove button only then. The
        ' reselection rule is the same as for time limits.
        Dim num As Integer = lvwGames.SelectedItems.Item(0).Index
        lvwGames.Items.Remove(lvwGames.SelectedItems(0))
        If lvwGames.Items.Count = 0 Then Exit Sub
        If num > lvwGames.Items.Count - 1 Then
            lvwGames.Items.Item(lvwGames.Items.Count - 1).Selected = True
        Else
            lvwGames.Items.Item(num).Selected = True
        End If
    End Sub

    Private Sub GoToNextStep(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Checks the current step before moving on. Any failure shows a message, focuses the field
        ' and stays on the step. Steps 2, 3 and 4 have checks; every other step advances straight
        ' away.
        Select Case _currentStep
            Case 2
                If txtMonetaryUnitSign.Text.Trim = String.Empty Then
                    MessageBoxHelper.ShowMessage(Globals.msg("Monetary"), MessageBoxButtons.OK, MessageBoxIcon.Information, Globals.msg("MonetaryCaption"))
                    txtMonetaryUnitSign.Focus()
                    Exit Sub
                End If
            Case 3
                ' Blocks an admin name already used by a user that is not built in.
                If UserNameExists() Then
                    MessageBoxHelper.ShowMessage(Globals.msg("UserExists"), MessageBoxButtons.OK, MessageBoxIcon.Warning, Globals.msg("UserExistsCaption"))
                    txtAdminName.SelectAll()
                    txtAdminName.Focus()
                    Exit Sub
                End If
                ' The passwords must match. An empty matching password is allowed only if the user
                ' answers Yes to the warning.
                If txtAdminPassword.Text = txtAdminPasswordConfirm.Text Then
                    If txtAdminPassword.Text = String.Empty Then
                        If MessageBoxHelper.ShowMessage(Globals.msg("EmptyPassword"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, Globals.msg("EmptyPasswordCaption")) = Windows.Forms.DialogResult.No Then
                            txtAdminPassword.Focus()
                            Exit Sub
                        End If
                    End If

                Else
                    MessageBoxHelper.ShowMessage(Globals.msg("PasswordNotConfirmed"), MessageBoxButtons.OK, MessageBoxIcon.Warning, Globals.msg("PasswordNotConfirmedCaption"))
                    txtAdminPassword.SelectAll()
                    txtAdminPassword.Focus()
                    Exit Sub
                End If


            Case 4
                If cbxServerIPs.Text = String.Empty Then
                    MessageBoxHelper.ShowMessage(Globals.msg("NoIPSelected"), MessageBoxButtons.OK, MessageBoxIcon.Warning, Globals.msg("NoIPSelectedCaption"))
                    cbxServerIPs.Focus()
                    Exit Sub
                End If
                ' The port must be non-blank text that IsNumeric accepts, such as 8080.
                If txtPort.Text.Trim = String.Empty Or Not IsNumeric(txtPort.Text) Then
                    MessageBoxHelper.ShowMessage(Globals.msg("NoPortEntered"), MessageBoxButtons.OK, MessageBoxIcon.Warning, Globals.msg("NoPortEnteredCaption"))
                    txtPort.Focus()
                    Exit Sub
                End If

        End Select

        _currentStep += 1

        UpdateStepPanels()

    End Sub

    Private Sub GoToPreviousStep(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' No lower bound is checked here; UpdateStepPanels disables Back on step 0, so this is not
        ' reached there.
        _currentStep -= 1
        UpdateStepPanels()
    End Sub

    Private Sub FinishSetup(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Saves only on the last step and marks the exit as confirmed, so the Closing handler
        ' writes RunWizard 0 without asking. From any other step, Close goes through the exit
        ' prompt.
        If _currentStep = _stepCount - 1 Then
            SaveSettings()
            ExitConfirmed = True
        End If
        Me.Close()
    End Sub

    Private Sub RefreshServerList(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadServerAddresses()
    End Sub

    Private Sub OpenDateTimeSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the Windows Date and Time control panel item from the system directory.
        Process.Start(Environment.SystemDirectory & "\timedate.cpl")
    End Sub

    Private Sub AddTimeLimit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TLF As TimeLimitDialog

        TLF = New TimeLimitDialog()
        If TLF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The new row uses the same hour:minute format as LoadSettings, so SaveSettings and
            ' EditTimeLimit can parse it back.
            Dim lvi As New ListViewItem(Format(TLF.FromTime.Hour, "00") & ":" & Format(TLF.FromTime.Minute, "00"))
            With lvi.SubItems
                .Add(Format(TLF.ToTime.Hour, "00") & ":" & Format(TLF.ToTime.Minute, "00"))
                .Add(TLF.Fee)

            End With
            lvwTimeLimits.Items.Add(lvi)
        End If


    End Sub

    Private Sub AddGame(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim GF As GameEntryDialog
        GF = New GameEntryDialog
        If GF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Subitems are added in the column order that SaveSettings and EditGame expect.
            Dim lvi As New ListViewItem(GF.Title)
            With lvi.SubItems
                .Add(GF.ExecutableAddress)
                .Add(GF.WorkingDirectory)
                .Add(GF.Arguments)
                .Add(GF.ImageAddress)
            End With
            lvwGames.Items.Add(lvi)

        End If
    End Sub

    Private Sub EditTimeLimit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TLF As TimeLimitDialog
        TLF = New TimeLimitDialog()
        Dim lvi As ListViewItem
        lvi = lvwTimeLimits.SelectedItems.Item(0)
        With TLF
            ' Pre-fills the dialog by parsing the row's hour:minute text. The row is rewritten
            ' only if the dialog returns OK.
            .FromTime = DateTime.Parse(lvi.Text)
            .ToTime = DateTime.Parse(lvi.SubItems(1).Text)
            .Fee = lvi.SubItems(2).Text
        End With

        If TLF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            With TLF
                lvi.Text = Format(.FromTime.Hour, "00") & ":" & Format(.FromTime.Minute, "00")
                lvi.SubItems(1).Text = Format(.ToTime.Hour, "00") & ":" & Format(.ToTime.Minute, "00")
                lvi.SubItems(2).Text = .Fee

            End With

        End If

    End Sub

    Private Sub EditGame(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim GF As GameEntryDialog
        GF = New GameEntryDialog
        Dim lvi As ListViewItem
        lvi = lvwGames.SelectedItems.Item(0)
        With GF
            .Title = lvi.Text
            .ExecutableAddress = lvi.SubItems(1).Text
            .WorkingDirectory = lvi.SubItems(2).Text
            .Arguments = lvi.SubItems(3).Text
            .ImageAddress = lvi.SubItems(4).Text
            ' Opens the dialog in edit mode with the selected row's values. OK writes all five
            ' columns back into that same item.
            .EditMode = True
        End With
        If GF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            With GF
                lvi.Text = .Title
                lvi.SubItems(1).Text = .ExecutableAddress
                lvi.SubItems(2).Text = .WorkingDirectory
                lvi.SubItems(3).Text = .Arguments
                lvi.SubItems(4).Text = .ImageAddress
            End With


        End If
    End Sub

    Private Sub UpdateGameButtons(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Remove and Edit are enabled only while a game is selected. RemoveSelectedGame and
        ' EditGame read SelectedItems(0) and need that selection.
        If lvwGames.SelectedItems.Count = 0 Then
            btnRemoveGame.Enabled = False
            btnEditGame.Enabled = False
        Else
            btnRemoveGame.Enabled = True
            btnEditGame.Enabled = True
        End If
    End Sub

    Private Sub UpdateTimeLimitButtons(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Likewise for time limits, which protects RemoveSelectedTimeLimit and EditTimeLimit.
        If lvwTimeLimits.SelectedItems.Count = 0 Then
            btnEditTimeLimit.Enabled = False
            btnRemoveTimeLimit.Enabled = False
        Else
            btnEditTimeLimit.Enabled = True
            btnRemoveTimeLimit.Enabled = True
        End If
    End Sub

End Class
