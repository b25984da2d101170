Public Class ConnectionForm

    Public Sub New()
        InitializeComponent()
        AddHandler MyBase.Load, AddressOf ConnectionForm_Load
        AddHandler MyBase.Closed, AddressOf HandleClosed
    End Sub

End Class
