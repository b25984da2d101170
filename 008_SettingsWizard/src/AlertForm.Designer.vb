Partial Class AlertForm
    Inherits System.Windows.Forms.Form

    Private imgArrow, imgConnection, imgAdmin As GraphicalButton
    Private lblTitle As Label
    Private btnCancel, btnBack, btnNext As GraphicalButton
    Private ImageList1 As System.Windows.Forms.ImageList
    Private pctFlag, pctUS, pctEgypt As PictureBox
    Private imgOK As GraphicalButton
    Private imgCustomText As PictureBox
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.imgOK = New GraphicalButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(268, 40)
        '
        'imgOK
        '
        Me.imgOK.Location = New System.Drawing.Point(205, 60)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(75, 25)
        Me.imgOK.TabIndex = 0
        Me.imgOK.Text = "OK"
        AddHandler Me.imgOK.Click, AddressOf Me.btnOK_Click
        '
        'AlertForm
        '
        Me.AcceptButton = Me.imgOK
        Me.ClientSize = New System.Drawing.Size(292, 97)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.imgOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlertForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
