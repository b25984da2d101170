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
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents SizeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents TypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents CanvasObject As CaldeNo.GHGraphics.GHGraphicalObject
    Friend WithEvents ItemListView As System.Windows.Forms.ListView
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
    Friend WithEvents PortTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HostLabel As System.Windows.Forms.Label
    Friend WithEvents ProtocolComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProtocolLabel As System.Windows.Forms.Label
    Friend WithEvents UserTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UserLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents RetryLabel As System.Windows.Forms.Label
    Friend WithEvents IntervalLabel As System.Windows.Forms.Label
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents SettingsStore As MessageBoxHelper
    Friend WithEvents SettingsListView As System.Windows.Forms.ListView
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
    Friend WithEvents EditButton As System.Windows.Forms.Button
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
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnabledRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ExtraLabel As System.Windows.Forms.Label
    Friend WithEvents SpacerLabel As System.Windows.Forms.Label
    Friend WithEvents InnerPanel As System.Windows.Forms.Panel
    Friend WithEvents DisabledRadioButton As System.Windows.Forms.RadioButton

    Private _currentStep As Byte = 0
    Private _stepCount As Byte = 0
    Public ExitConfirmed As Boolean
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        SettingsStore = New MessageBoxHelper()
        System.Windows.Forms.Application.EnableVisualStyles()
        If Globals.CurrentMode = Globals.Mode.English Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fa-IR")
        End If
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
