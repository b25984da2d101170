Partial Class GameEntryDialog
    Inherits System.Windows.Forms.Form

    Private lblTitle, lblExecutableAddress, lblWorkingDirectory, lblArguments, lblImageAddress As System.Windows.Forms.Label
    Private txtTitle, txtExecutableAddress, txtWorkingDirectory, txtArguments, txtImageAddress As System.Windows.Forms.TextBox
    Private btnOK, btnCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblExecutableAddress = New System.Windows.Forms.Label()
        Me.txtExecutableAddress = New System.Windows.Forms.TextBox()
        Me.lblWorkingDirectory = New System.Windows.Forms.Label()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.lblArguments = New System.Windows.Forms.Label()
        Me.txtArguments = New System.Windows.Forms.TextBox()
        Me.lblImageAddress = New System.Windows.Forms.Label()
        Me.txtImageAddress = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(12, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 16)
        Me.lblTitle.Text = "Title:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(128, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(260, 20)
        Me.txtTitle.TabIndex = 0
        '
        'lblExecutableAddress
        '
        Me.lblExecutableAddress.Location = New System.Drawing.Point(12, 43)
        Me.lblExecutableAddress.Name = "lblExecutableAddress"
        Me.lblExecutableAddress.Size = New System.Drawing.Size(110, 16)
        Me.lblExecutableAddress.Text = "Executable:"
        '
        'txtExecutableAddress
        '
        Me.txtExecutableAddress.Location = New System.Drawing.Point(128, 40)
        Me.txtExecutableAddress.Name = "txtExecutableAddress"
        Me.txtExecutableAddress.Size = New System.Drawing.Size(260, 20)
        Me.txtExecutableAddress.TabIndex = 1
        '
        'lblWorkingDirectory
        '
        Me.lblWorkingDirectory.Location = New System.Drawing.Point(12, 71)
        Me.lblWorkingDirectory.Name = "lblWorkingDirectory"
        Me.lblWorkingDirectory.Size = New System.Drawing.Size(110, 16)
        Me.lblWorkingDirectory.Text = "Working directory:"
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(128, 68)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(260, 20)
        Me.txtWorkingDirectory.TabIndex = 2
        '
        'lblArguments
        '
        Me.lblArguments.Location = New System.Drawing.Point(12, 99)
        Me.lblArguments.Name = "lblArguments"
        Me.lblArguments.Size = New System.Drawing.Size(110, 16)
        Me.lblArguments.Text = "Arguments:"
        '
        'txtArguments
        '
        Me.txtArguments.Location = New System.Drawing.Point(128, 96)
        Me.txtArguments.Name = "txtArguments"
        Me.txtArguments.Size = New System.Drawing.Size(260, 20)
        Me.txtArguments.TabIndex = 3
        '
        'lblImageAddress
        '
        Me.lblImageAddress.Location = New System.Drawing.Point(12, 127)
        Me.lblImageAddress.Name = "lblImageAddress"
        Me.lblImageAddress.Size = New System.Drawing.Size(110, 16)
        Me.lblImageAddress.Text = "Image:"
        '
        'txtImageAddress
        '
        Me.txtImageAddress.Location = New System.Drawing.Point(128, 124)
        Me.txtImageAddress.Name = "txtImageAddress"
        Me.txtImageAddress.Size = New System.Drawing.Size(260, 20)
        Me.txtImageAddress.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(232, 156)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(313, 156)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'GameEntryDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 192)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtTitle, Me.lblExecutableAddress, Me.txtExecutableAddress, Me.lblWorkingDirectory, Me.txtWorkingDirectory, Me.lblArguments, Me.txtArguments, Me.lblImageAddress, Me.txtImageAddress, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GameEntryDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Game"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
