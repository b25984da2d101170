Partial Public Class ConnectionForm
    Inherits WizardBaseForm

    Private cbxServers As System.Windows.Forms.ComboBox
    Private btnConnect As System.Windows.Forms.Button
    Private lblServer As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.cbxServers = New System.Windows.Forms.ComboBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblServer
        '
        Me.lblServer.Location = New System.Drawing.Point(12, 15)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(60, 16)
        Me.lblServer.Text = "Server:"
        '
        'cbxServers
        '
        Me.cbxServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxServers.Location = New System.Drawing.Point(76, 12)
        Me.cbxServers.Name = "cbxServers"
        Me.cbxServers.Size = New System.Drawing.Size(160, 21)
        Me.cbxServers.TabIndex = 0
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(161, 44)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 1
        Me.btnConnect.Text = "Connect"
        AddHandler Me.btnConnect.Click, AddressOf Me.Connect
        '
        'ConnectionForm
        '
        Me.AcceptButton = Me.btnConnect
        Me.ClientSize = New System.Drawing.Size(248, 79)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.cbxServers)
        Me.Controls.Add(Me.btnConnect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConnectionForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connect to Server"
        Me.ResumeLayout(False)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
