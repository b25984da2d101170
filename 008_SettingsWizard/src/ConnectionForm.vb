''' <summary>
''' Dialog for picking an address from cbxServers, which is filled on load. The constructor wires
''' Load and Closed with AddHandler. Connect sets DialogResult to OK and closes the form.
''' HandleClosed then disposes the form, so each instance can be shown only once.
''' </summary>
Public Class ConnectionForm

    Public Sub New()
        InitializeComponent()
        AddHandler MyBase.Load, AddressOf ConnectionForm_Load
        AddHandler MyBase.Closed, AddressOf HandleClosed
    End Sub

    ' lists this machine's LAN addresses, the first selected
    Private Sub ConnectionForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        cbxServers.Items.Clear()
        cbxServers.Items.AddRange(CaldeNo.GHServer.GHServer.EnumerateLANs())
        If cbxServers.Items.Count > 0 Then cbxServers.SelectedIndex = 0
    End Sub

    Private Sub Connect(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub HandleClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub

End Class
