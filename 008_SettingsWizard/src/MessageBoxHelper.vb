Imports CaldeNo.GHGraphics
Imports mmb = System.Windows.Forms
Public Class MessageBoxHelper
    Inherits System.ComponentModel.Component
    Implements IGHGraphicalControl

    Private Shared mstrOK As String
    Private Shared mstrYes As String
    Private Shared mstrNo As String
    Private Shared mstrCancel As String
    Private Shared mstrAbort As String
    Private Shared mstrRetry As String
    Private Shared mstrIgnore As String
    Private Shared mintOffsetX As Integer
    Private Shared mintOffsetY As Integer
    Private Shared mrtl As RightToLeft
    Private Shared mboShowRTL As Boolean
    Private Shared mobj As GHGraphicalObject
    Private Shared mFont As Font
    Private Shared mclrForeColor As Color
    Private Const mintKeySpacingX As Integer = 15
    Private Const mintKeySpacingY As Integer = 10
    Shared Sub New()
        mintOffsetX = CInt(Screen.PrimaryScreen.Bounds.Width / 2)

        mstrOK = "OK"
        mstrYes = "Yes"
        mstrNo = "No"
        mstrAbort = "Abort"
        mstrRetry = "Retry"
        mstrIgnore = "Ignore"
        mstrCancel = "Cancel"
        mobj = New GHGraphicalObject

    End Sub


    Public Property Font() As Font Implements IGHGraphicalControl.Font
        Get
            Return mFont
        End Get
        Set(ByVal Value As Font)
            mFont = Value
        End Set
    End Property

    Public Property GraphicalObject() As GHGraphicalObject Implements IGHGraphicalControl.GraphicalObject
        Get
            Return mobj
        End Get
        Set(ByVal Value As GHGraphicalObject)
            mobj = Value
        End Set
    End Property



End Class
