Imports CaldeNo.GHGraphics
''' <summary>
''' Keeps its look in Shared fields. The Font and GraphicalObject properties are instance members
''' but write those fields, so setting them on any instance changes every later ShowMessage call.
''' </summary>
Public Class MessageBoxHelper
    Inherits System.ComponentModel.Component
    Implements IGHGraphicalControl

    ''' <summary>
    ''' These button captions are set once in the shared constructor and picked by ShowMessage
    ''' according to the requested MessageBoxButtons.
    ''' </summary>
    Private Shared mstrOK As String
    Private Shared mstrYes As String
    Private Shared mstrNo As String
    Private Shared mstrCancel As String
    Private Shared mstrAbort As String
    Private Shared mstrRetry As String
    Private Shared mstrIgnore As String
    Private Shared mintOffsetX As Integer
    Private Shared mintOffsetY As Integer
    ''' <summary>
    ''' Copied onto each dialog. RightToLeftLayout is switched on only when this is RightToLeft.Yes,
    ''' which mirrors the layout.
    ''' </summary>
    Private Shared mrtl As RightToLeft
    Private Shared mboShowRTL As Boolean
    Private Shared mobj As GHGraphicalObject
    Private Shared mFont As Font
    Private Shared mclrForeColor As Color
    ''' <summary>
    ''' Pixel spacing used for every margin and gap in the ShowMessage layout.
    ''' </summary>
    Private Const mintKeySpacingX As Integer = 15
    Private Const mintKeySpacingY As Integer = 10
    ''' <summary>
    ''' Runs once, before the first use of any shared member, so the captions and the shared
    ''' GraphicalObject exist before ShowMessage builds its buttons.
    ''' </summary>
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


    ''' <summary>
    ''' The project's own message box: the icon and text, then one GraphicalButton per button drawn
    ''' with the shared look; returns the pressed button's result.
    ''' </summary>
    Public Shared Function ShowMessage(ByVal text As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal caption As String) As DialogResult
        Dim labels() As String
        Dim results() As DialogResult
        ' Labels and results are parallel arrays: button i shows labels(i) and closes the dialog
        ' with results(i). OK, and any value not listed, falls to a single OK button.
        Select Case buttons
            Case MessageBoxButtons.OKCancel
                labels = New String() {mstrOK, mstrCancel}
                results = New DialogResult() {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo
                labels = New String() {mstrYes, mstrNo}
                results = New DialogResult() {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.YesNoCancel
                labels = New String() {mstrYes, mstrNo, mstrCancel}
                results = New DialogResult() {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.RetryCancel
                labels = New String() {mstrRetry, mstrCancel}
                results = New DialogResult() {DialogResult.Retry, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore
                labels = New String() {mstrAbort, mstrRetry, mstrIgnore}
                results = New DialogResult() {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
            Case Else
                labels = New String() {mstrOK}
                results = New DialogResult() {DialogResult.OK}
        End Select

        ' A new form is built on every call and disposed once ShowDialog returns.
        Dim frm As New Form
        frm.Text = caption
        frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.MinimizeBox = False
        frm.MaximizeBox = False
        frm.ShowInTaskbar = False
        frm.RightToLeft = mrtl
        frm.RightToLeftLayout = (mrtl = RightToLeft.Yes)
        If Not mFont Is Nothing Then frm.Font = mFont

        Dim pic As New PictureBox
        pic.Size = New Size(32, 32)
        pic.Location = New Point(mintKeySpacingX, mintKeySpacingY)
        ' Icon values not listed leave the picture box without an image, but it still takes its 32
        ' by 32 space, so the text position does not change.
        Select Case icon
            Case MessageBoxIcon.Error
                pic.Image = SystemIcons.Error.ToBitmap()
            Case MessageBoxIcon.Warning
                pic.Image = SystemIcons.Warning.ToBitmap()
            Case MessageBoxIcon.Question
                pic.Image = SystemIcons.Question.ToBitmap()
            Case MessageBoxIcon.Information
                pic.Image = SystemIcons.Information.ToBitmap()
        End Select
        frm.Controls.Add(pic)

        Dim lbl As New Label
        lbl.Text = text
        lbl.Size = lbl.GetPreferredSize(New Size(360, 0))
        ' The text starts one gap to the right of the icon: 15 + 32 + 15 = 62 pixels from the left
        ' edge.
        lbl.Location = New Point(pic.Right + mintKeySpacingX, mintKeySpacingY)
        frm.Controls.Add(lbl)

        Dim buttonSize As New Size(80, 26)
        ' Total width of the button row. For YesNoCancel it is 3 * (80 + 15) - 15 = 270.
        Dim rowWidth As Integer = labels.Length * (buttonSize.Width + mintKeySpacingX) - mintKeySpacingX
        ' The dialog is wide enough for the wider of the text and the button row. For a label
        ' ending at 262 and the 270 row, width = max(262, 270) + 15 = 285.
        Dim width As Integer = Math.Max(lbl.Right, rowWidth) + mintKeySpacingX
        ' Buttons sit two gaps below whichever is lower, the icon or the text.
        Dim top As Integer = Math.Max(pic.Bottom, lbl.Bottom) + mintKeySpacingY * 2
        Dim i As Integer
        For i = 0 To labels.Length - 1
            Dim btn As New GraphicalButton
            btn.GraphicalObject = mobj
            btn.Text = labels(i)
            btn.DialogResult = results(i)
            btn.Size = buttonSize
            ' The row is aligned right so that its last button ends at width. With width 285 and
            ' rowWidth 270, the left edges are 15, 110 and 205, and the last button ends at 285.
            btn.Location = New Point(width - rowWidth + i * (buttonSize.Width + mintKeySpacingX), top)
            frm.Controls.Add(btn)
            ' Enter presses the first button. Esc maps to the button whose result is Cancel; for
            ' YesNo, AbortRetryIgnore and OK there is none.
            If i = 0 Then frm.AcceptButton = btn
            If results(i) = DialogResult.Cancel Then frm.CancelButton = btn
        Next
        ' Adds one more gap past width on the right and one below the buttons at the bottom, so
        ' the margins match those on the left and top.
        frm.ClientSize = New Size(width + mintKeySpacingX, top + buttonSize.Height + mintKeySpacingY)

        ' The result is stored in the function name before Dispose, so it survives the form's
        ' disposal.
        ShowMessage = frm.ShowDialog()
        frm.Dispose()
    End Function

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
