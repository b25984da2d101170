''' <summary>
''' Form that beeps as it loads; btnOK_Click sets DialogResult to Ignore, which closes the form when
''' it is shown modally.
''' </summary>
Friend Class AlertForm

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
    End Sub


    Private Sub AlertForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Beep()

    End Sub
End Class
