Partial Public Class ConnectionForm
    Inherits WizardBaseForm

    Private cbxServers As System.Windows.Forms.ComboBox
    Private btnConnect As System.Windows.Forms.Button
    Private lblServer As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
