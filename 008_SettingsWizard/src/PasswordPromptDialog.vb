''' <summary>
''' Asks for the administrator's password before the wizard shows the saved settings.
''' </summary>
Public Class PasswordPromptDialog

    ''' <summary>
    ''' OK once the password typed matches; a wrong one is said and asked again. Cancel gives Cancel.
    ''' </summary>
    Public Function Login(ByVal userName As String, ByVal password As String) As DialogResult
        lblPassword.Text = "Password of " & userName & ":"
        Do
            txtPassword.Text = String.Empty
            If Me.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return Windows.Forms.DialogResult.Cancel
            If txtPassword.Text = password Then Return Windows.Forms.DialogResult.OK
            MessageBoxHelper.ShowMessage(Globals.msg("WrongPassword"), MessageBoxButtons.OK, MessageBoxIcon.Warning, Globals.msg("WrongPasswordCaption"))
        Loop
    End Function

End Class
