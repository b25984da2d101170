' A Windows Forms button that draws its face, text, border and an optional icon from a
' GHGraphicalObject instead of the standard button look. Mouse, focus and resize handlers only
' update three pieces of state, then invalidate: the face rectangle, the normal/hover/down state
' and the focus flag. OnPaint reads that state together with the graphical object's flat style to
' choose a fill brush, text brush and border pen. The face rectangle is set only in UpdateButton,
' so it stays empty until the first Resize or MouseUp. Property changes on the graphical object
' repaint the button through its PropertyChanged event.
Imports CaldeNo.GHGraphics
Partial Public Class GraphicalButton
    Inherits Windows.Forms.Button
    Implements IGHGraphicalControl
#Region "Fields"
    ' graphical object for this control
    Private WithEvents m_graphicalObject As GHGraphicalObject
    ' the button rectangle
    Private m_buttonRectangle As Rectangle
    ' the button state
    Private m_CurrentState As GHButtonStateEnum
    ' is this control focused
    Private m_isFocused As Boolean
    ' The Flat Style
    Private m_flatStyle As GHFlatStyleEnum
    ' ghborderstyle
    Private m_borderStyle As GHBorderStyleEnum
    ' icon
    Private m_buttonIcon As Icon
    ' components
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Methods"
    ' initialize the control
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' create object
        GraphicalObject = New GHGraphicalObject
        ' MouseEnter and MouseDown share RefreshButton, which picks hover or down from the live
        ' mouse buttons. MouseUp and Resize share UpdateButton, which also recomputes the face
        ' rectangle.
        AddHandler MyBase.MouseLeave, AddressOf ButtonMouseLeave
        AddHandler MyBase.LostFocus, AddressOf ButtonLostFocus
        AddHandler MyBase.GotFocus, AddressOf ButtonGotFocus
        AddHandler MyBase.Click, AddressOf ButtonClick
        AddHandler MyBase.MouseEnter, AddressOf RefreshButton
        AddHandler MyBase.MouseDown, AddressOf RefreshButton
        AddHandler MyBase.MouseUp, AddressOf UpdateButton
        AddHandler MyBase.Resize, AddressOf UpdateButton
    End Sub  'New 
    ' dispose components
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, not from finalization,
        ' and the base class always gets to release the window handle afterwards.
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ' back to the normal state when the pointer leaves
    Private Sub ButtonMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Leaving always resets the state, so a press dragged off the button stops painting as
        ' down.
        m_CurrentState = GHButtonStateEnum.NormalState
        Me.Invalidate()
    End Sub

    Private Sub ButtonGotFocus(ByVal sender As Object, ByVal e As EventArgs)
        m_isFocused = True
        Me.Invalidate()
    End Sub

    Private Sub ButtonLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        m_isFocused = False
        Me.Invalidate()
    End Sub

    Private Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicking takes focus, which raises GotFocus, so the focus border pen is used on the next
        ' paint.
        Me.Focus()
    End Sub

    ' hover, or down while the left button is pressed
    Private Sub RefreshButton(ByVal sender As Object, ByVal e As EventArgs)
        ' Control.MouseButtons is read at the moment of the event, so entering the button with the
        ' left button already held paints the down state, just as pressing inside it does.
        If Control.MouseButtons = MouseButtons.Left Then
            m_CurrentState = GHButtonStateEnum.DownState
        Else
            m_CurrentState = GHButtonStateEnum.HoverState
        End If
        Me.Invalidate()
    End Sub

    ' the face follows the size; the pointer is over the button
    Private Sub UpdateButton(ByVal sender As Object, ByVal e As EventArgs)
        ' One pixel is taken off each size because DrawRectangle strokes one pixel past the given
        ' width and height; for a 100x30 button the border spans x 0 to 99 and y 0 to 29 and stays
        ' inside the client area.
        m_buttonRectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        ' After a release, or after a resize, the pointer is taken to be over the button, so the
        ' hover face is shown until MouseLeave resets it.
        m_CurrentState = GHButtonStateEnum.HoverState
        Me.Invalidate()
    End Sub

    ' a change to the shared look repaints
    Private Sub GraphicalObjectChanged(ByVal sender As Object) Handles m_graphicalObject.PropertyChanged
        Me.Invalidate()
    End Sub
#End Region

#Region "Graphical Properties"
    ' the graphical object which contains graphical resources
    Public Overridable Property GraphicalObject() As GHGraphicalObject Implements IGHGraphicalControl.GraphicalObject
        Get
            Return Me.m_graphicalObject
        End Get
        Set(ByVal Value As GHGraphicalObject)
            ' Assigning the WithEvents field moves the PropertyChanged handler from the old object
            ' to the new one.
            Me.m_graphicalObject = Value
            Me.Invalidate()
        End Set
    End Property


    ' set font
    Public Overrides Property Font() As Font Implements IGHGraphicalControl.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            MyBase.Font = Value
            Me.Invalidate()
        End Set
    End Property
#End Region

    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
        ' The base OnPaint is never called, so with no graphical object nothing is drawn at all,
        ' and otherwise every pixel comes from this method.
        If m_graphicalObject Is Nothing Then Exit Sub

        ' declare varible to store icon position
        Dim iconPoint As PointF

        ' declare string format
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        ' Show underlines the character marked with an ampersand instead of printing the
        ' ampersand.
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
        Dim location As PointF
        ' The measured size is the text box used for every DrawString below, so text is laid out
        ' only in that box and not across the whole face.
        Dim buttonTextSize As SizeF = pevent.Graphics.MeasureString(MyBase.Text, MyBase.Font)
        ' set text render
        pevent.Graphics.TextRenderingHint = m_graphicalObject.TextRenderingHint
        ' refresh brushes
        m_graphicalObject.RefreshBrushes(m_buttonRectangle)
        ' set right to left
        If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
            ' Only the reading direction changes; Center alignment keeps the text centered in its
            ' box either way.
            sf.FormatFlags = StringFormatFlags.DirectionRightToLeft
        End If
        ' get text location        
        If m_buttonIcon Is Nothing Then
            ' Text alone is centered in the face; for a 99x29 face and 40x14 text the box starts
            ' at (29.5, 7.5).
            location = New PointF((CSng(m_buttonRectangle.Width / 2.0 - buttonTextSize.Width / 2.0)), (CSng(m_buttonRectangle.Height / 2.0 - buttonTextSize.Height / 2.0)))
        Else
            ' With an icon, icon and text are stacked and centered as one block, vertically
            ' against the control height. For height 60, icon height 32 and text height 14, the
            ' icon top is 30 - 23 = 7 and the text starts at 7 + 32 = 39.
            location = New PointF((CSng((m_buttonRectangle.Width / 2.0) - (m_buttonIcon.Width / 2.0))), CSng((Me.Height / 2.0) - ((m_buttonIcon.Height + buttonTextSize.Height) / 2.0)))
            iconPoint = location
            location = New PointF((CSng((m_buttonRectangle.Width / 2.0) - (buttonTextSize.Width / 2.0))), iconPoint.Y + m_buttonIcon.Height)
        End If


        ' draw state
        If m_graphicalObject.GHFlatStyle = GHFlatStyleEnum.Flat Then
            ' draw flat base state
            If (m_CurrentState = GHButtonStateEnum.NormalState) Then
                ' Flat style uses the flat brushes for the fill; a state other than normal, hover
                ' or down draws no fill and no text.
                pevent.Graphics.FillRectangle(m_graphicalObject.FlatBaseBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.BaseTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.DisabledTextBrush, New RectangleF(location, buttonTextSize), sf)
                End If
                ' draw flat hover state
            ElseIf (m_CurrentState = GHButtonStateEnum.HoverState) Then
                pevent.Graphics.FillRectangle(m_graphicalObject.FlatHoverBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.HoverTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.DisabledTextBrush, New RectangleF(location, buttonTextSize), sf)
                End If
                ' draw flat down state
            ElseIf (m_CurrentState = GHButtonStateEnum.DownState) Then
                ' A pressed flat button keeps the hover text brush, so only the fill marks the
                ' pressed look.
                pevent.Graphics.FillRectangle(m_graphicalObject.FlatDownBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.HoverTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.DisabledTextBrush, New RectangleF(location, buttonTextSize), sf)
                End If
            End If
        ElseIf m_graphicalObject.GHFlatStyle = GHFlatStyleEnum.ThreeDimensional Then
            ' draw base state
            If (m_CurrentState = GHButtonStateEnum.NormalState) Then
                pevent.Graphics.FillRectangle(m_graphicalObject.BaseBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.BaseTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.DisabledTextBrush, New RectangleF(location, buttonTextSize), sf)
                End If
                ' draw hover state
            ElseIf (m_CurrentState = GHButtonStateEnum.HoverState) Then
                pevent.Graphics.FillRectangle(m_graphicalObject.HoverBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.HoverTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, SystemBrushes.GrayText, New RectangleF(location, buttonTextSize), sf)
                End If
                ' draw down state
            ElseIf (m_CurrentState = GHButtonStateEnum.DownState) Then
                pevent.Graphics.FillRectangle(m_graphicalObject.HoverDownBrush, m_buttonRectangle)
                ' draw text
                If Me.Enabled Then
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.HoverTextBrush, New RectangleF(location, buttonTextSize), sf)
                Else
                    pevent.Graphics.DrawString(MyBase.Text, MyBase.Font, m_graphicalObject.DisabledTextBrush, New RectangleF(location, buttonTextSize), sf)
                End If
            End If
        End If
        ' draw border
        If Me.Enabled Then
            ' Border choice ignores the state: disabled wins over focus, and focus wins over the
            ' base pen.
            If m_isFocused Then
                pevent.Graphics.DrawRectangle(m_graphicalObject.FocusBorderPen, m_buttonRectangle)
            Else
                pevent.Graphics.DrawRectangle(m_graphicalObject.BaseBorderPen, m_buttonRectangle)
            End If
        Else
            pevent.Graphics.DrawRectangle(m_graphicalObject.DisabledBorderPen, m_buttonRectangle)
        End If
        If Not (m_buttonIcon Is Nothing) Then
            ' The icon is drawn after fill and border so it sits on top, with its position rounded
            ' to whole pixels.
            pevent.Graphics.DrawIcon(m_buttonIcon, CInt(iconPoint.X), CInt(iconPoint.Y))
        End If
        ' The StringFormat is created on every paint, so it is released here once drawing is done.
        sf.Dispose()
    End Sub


End Class
