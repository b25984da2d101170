''' <summary>
''' A time limit: from, to and its fee.
''' </summary>
Public Class TimeLimitDialog

    Public Property FromTime() As Date
        Get
            Return dtpFrom.Value
        End Get
        Set(ByVal Value As Date)
            dtpFrom.Value = Value
        End Set
    End Property

    Public Property ToTime() As Date
        Get
            Return dtpTo.Value
        End Get
        Set(ByVal Value As Date)
            dtpTo.Value = Value
        End Set
    End Property

    Public Property Fee() As String
        Get
            Return txtFee.Text
        End Get
        Set(ByVal Value As String)
            txtFee.Text = Value
        End Set
    End Property

End Class
