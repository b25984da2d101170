Imports System.Data.OleDb
Module Globals

    ''' <summary>
    ''' It starts as Mode.English, the zero value, until assigned.
    ''' </summary>
    Public CurrentMode As Mode
    Public Connection As OleDbConnection
    Private resources As System.Resources.ResourceManager

    ''' <summary>
    ''' The wizard's text for key, in the current mode.
    ''' </summary>
    Public Function msg(ByVal key As String) As String
        Return resources.GetString(key)
    End Function

    ''' <summary>
    ''' Sets the wizard's texts for the current mode; every mode reads the one English table.
    ''' </summary>
    Public Sub Translate()
        resources = New System.Resources.ResourceManager("SettingsWizard.WizardTexts", GetType(Globals).Assembly)
    End Sub

    ''' <summary>
    ''' Records the built-in user as an administrator, once.
    ''' </summary>
    Public Sub AddLocalUserToAdmin(ByVal userName As String)
        Dim encodedName As String = New StringCipher().ScramblePlusBase64Encode(userName.ToLower)
        Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM Admins WHERE UserName = ?", Connection)
        cmd.Parameters.AddWithValue("UserName", encodedName)
        Dim count As Integer = cmd.ExecuteScalar()
        cmd.Dispose()
        If count > 0 Then Exit Sub
        cmd = New OleDbCommand("INSERT INTO Admins (UserName) VALUES (?)", Connection)
        cmd.Parameters.AddWithValue("UserName", encodedName)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    Public Enum Mode As Integer
        English = 0
        Persian = 1
    End Enum

End Module
