''' <summary>
''' A game: its title, executable, working directory, arguments and image.
''' </summary>
Public Class GameEntryDialog

    Public Property Title() As String
        Get
            Return txtTitle.Text
        End Get
        Set(ByVal Value As String)
            txtTitle.Text = Value
        End Set
    End Property

    Public Property ExecutableAddress() As String
        Get
            Return txtExecutableAddress.Text
        End Get
        Set(ByVal Value As String)
            txtExecutableAddress.Text = Value
        End Set
    End Property

    Public Property WorkingDirectory() As String
        Get
            Return txtWorkingDirectory.Text
        End Get
        Set(ByVal Value As String)
            txtWorkingDirectory.Text = Value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return txtArguments.Text
        End Get
        Set(ByVal Value As String)
            txtArguments.Text = Value
        End Set
    End Property

    Public Property ImageAddress() As String
        Get
            Return txtImageAddress.Text
        End Get
        Set(ByVal Value As String)
            txtImageAddress.Text = Value
        End Set
    End Property

    ' editing a game only changes the caption
    Public WriteOnly Property EditMode() As Boolean
        Set(ByVal Value As Boolean)
            Me.Text = IIf(Value, "Edit Game", "Add Game")
        End Set
    End Property

End Class
