Imports System.IO
Imports System.Reflection

' The wizard's forms, its database connection and the registry are shared by the whole process.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the wizard's controls and handlers as its own events do, gives each test a fresh
''' database made from the shipped schema, and answers the modal dialogs a test opens.
''' </summary>
Public Module Harness
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Private ReadOnly GlobalsModule As Type = GetType(SettingsWizardForm).Assembly.GetType("SettingsWizard.Globals")

    ' the wizard's Globals module is Friend to its assembly
    Public Function Msg(ByVal key As String) As String
        Return GlobalsModule.GetMethod("msg").Invoke(Nothing, New Object() {key})
    End Function

    Public Function Connection() As Object
        Return GlobalsModule.GetField("Connection").GetValue(Nothing)
    End Function

    Public Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim prop As PropertyInfo = target.GetType().GetProperty(name, Flags)
        If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        Dim field As FieldInfo = target.GetType().GetField(name, Flags)
        field.SetValue(target, Convert.ChangeType(value, field.FieldType))
    End Sub

    Public Function CallMethod(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Opens a new database beside a copy of GameHouse.sql, as the wizard opens its own.
    ''' </summary>
    Public Sub FreshDatabase()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gh-wizard-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), "GameHouse.sql"), Path.Combine(folder, "GameHouse.sql"))
        GlobalsModule.GetMethod("Translate").Invoke(Nothing, Nothing)
        GlobalsModule.GetField("Connection").SetValue(Nothing, DatabaseHelper.OpenConnection(Path.Combine(folder, "GameHouse.mdb"), ""))
    End Sub

    ''' <summary>
    ''' A shown wizard over the fresh database, loaded as its Load handler loads its own one.
    ''' </summary>
    Public Function LoadedWizard() As SettingsWizardForm
        Dim wizard As New SettingsWizardForm()
        GetType(Form).GetEvent("Load").RemoveEventHandler(wizard, [Delegate].CreateDelegate(GetType(EventHandler), wizard, "InitializeWizard"))
        Assert.True(CallMethod(wizard, "LoadSettings"))
        CallMethod(wizard, "UpdateStepPanels")
        wizard.Show()
        Return wizard
    End Function

    ''' <summary>
    ''' While action runs, each modal dialog it opens is handed to answer, which fills it and
    ''' returns the result that closes it; returns the texts of the dialogs' labels, in order.
    ''' </summary>
    Public Function Answering(ByVal answer As Func(Of Form, DialogResult), ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New List(Of Form)
        Dim timer As New Timer()
        timer.Interval = 20
        AddHandler timer.Tick, Sub()
                                   answered.RemoveAll(Function(closed) Not closed.Visible)
                                   For Each open As Form In Application.OpenForms
                                       If open.Modal AndAlso open.Visible AndAlso Not answered.Contains(open) Then
                                           answered.Add(open)
                                           For Each ctl As Control In open.Controls
                                               If TypeOf ctl Is Label AndAlso ctl.Text <> String.Empty Then seen.Add(ctl.Text)
                                           Next
                                           open.DialogResult = answer(open)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    Public Function RunWizardFlag() As String
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Talvoza Studio\GameHouseServer")
            Return key.GetValue("RunWizard").ToString()
        End Using
    End Function
End Module
