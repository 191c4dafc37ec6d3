''' <summary>
''' The theme controls that Form1 is built from. Each one inherits the standard control that fits
''' and paints only what that control can't show.
''' </summary>
Public Class NSTheme
    Inherits ContainerControl

    Private Const TitleHeight As Integer = 32
    Private dragFrom As Point?

    Public Property AccentOffset As Integer
    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property Image As Image
    Public Property Movable As Boolean
    Public Property NoRounding As Boolean
    Public Property Sizable As Boolean
    Public Property SmartBounds As Boolean
    Public Property Transparent As Boolean
    Public Property BorderStyle As FormBorderStyle
    Public Property StartPosition As FormStartPosition
    Public Property TransparencyKey As Color

    ''' <summary>
    ''' The designer sets every property before the theme is added to its form, so the form takes
    ''' them here.
    ''' </summary>
    Protected Overrides Sub OnParentChanged(e As EventArgs)
        MyBase.OnParentChanged(e)
        Dim frm As Form = FindForm()
        If frm IsNot Nothing Then
            frm.FormBorderStyle = BorderStyle
            frm.StartPosition = StartPosition
            frm.TransparencyKey = TransparencyKey
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim x As Integer = 8
        If Image IsNot Nothing Then
            e.Graphics.DrawImage(Image, x, (TitleHeight - 16) \ 2, 16, 16)
            x += 20
        End If
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(x, 0, Width - x, TitleHeight), Color.White,
                              TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If Movable AndAlso e.Button = MouseButtons.Left AndAlso e.Y < TitleHeight Then dragFrom = e.Location
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If dragFrom.HasValue Then FindForm().Location += New Size(e.X - dragFrom.Value.X, e.Y - dragFrom.Value.Y)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        dragFrom = Nothing
    End Sub
End Class

''' <summary>
''' An entry of NSTheme.Colors.
''' </summary>
Public Class Bloom
End Class

''' <summary>
''' Draws its caption itself, so that it shows on the designer's 18-pixel buttons too.
''' </summary>
Public Class NSButton
    Inherits Button

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ButtonRenderer.DrawButton(e.Graphics, ClientRectangle,
                                  If(Not Enabled, VisualStyles.PushButtonState.Disabled,
                                  If(Capture, VisualStyles.PushButtonState.Pressed, VisualStyles.PushButtonState.Normal)))
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoClipping)
    End Sub
End Class

Public Class NSTextBox
    Inherits TextBox
End Class

''' <summary>
''' Keeps the designer's height; TrackBar's AutoSize would make it 45 high, over the boxes below it.
''' </summary>
Public Class NSTrackBar
    Inherits TrackBar

    Public Sub New()
        AutoSize = False
    End Sub
End Class

''' <summary>
''' Shows Title, not Text, over its frame. Painted here, so the Paint event that the LEDs draw in
''' comes after the frame.
''' </summary>
Public Class NSGroupBox
    Inherits Panel

    Private _title As String

    Public Property SubTitle As String
    Public Property DrawSeperator As Boolean

    Public Property Title As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim top As Integer = Font.Height \ 2
        e.Graphics.DrawRectangle(Pens.Gray, 0, top, Width - 1, Height - top - 1)
        TextRenderer.DrawText(e.Graphics, " " & Title & " ", Font, New Point(8, 0), Color.White, BackColor)
        MyBase.OnPaint(e)
    End Sub
End Class

''' <summary>
''' Raises CheckedChanged(sender) on every change of Checked, and carries the change into its
''' data bindings at once.
''' </summary>
Public Class NSCheckBox
    Inherits CheckBox

    Public Shadows Event CheckedChanged(sender As Object)

    Public Sub New()
        ForeColor = Color.White
    End Sub

    Protected Overrides Sub OnCheckedChanged(e As EventArgs)
        MyBase.OnCheckedChanged(e)
        For Each b As Binding In DataBindings
            b.WriteValue()
        Next
        RaiseEvent CheckedChanged(Me)
    End Sub
End Class

''' <summary>
''' A switch that shows ON or OFF.
''' </summary>
Public Class NSOnOffBox
    Inherits NSCheckBox

    Public Sub New()
        Appearance = Appearance.Button
        TextAlign = ContentAlignment.MiddleCenter
    End Sub

    Public Overrides Property Text As String
        Get
            Return If(Checked, "ON", "OFF")
        End Get
        Set(value As String)
        End Set
    End Property
End Class

''' <summary>
''' Radio buttons in one container exclude each other, as standard ones do.
''' </summary>
Public Class NSRadioButton
    Inherits RadioButton

    Public Shadows Event CheckedChanged(sender As Object)

    Public Sub New()
        ForeColor = Color.White
    End Sub

    Protected Overrides Sub OnCheckedChanged(e As EventArgs)
        MyBase.OnCheckedChanged(e)
        RaiseEvent CheckedChanged(Me)
    End Sub
End Class

''' <summary>
''' Owner-drawn, right-aligned tabs: draws each tab's caption.
''' </summary>
Public Class NSTabControl
    Inherits TabControl

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        e.Graphics.FillRectangle(If(e.Index = SelectedIndex, Brushes.DimGray, Brushes.Black), e.Bounds)
        TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, Color.White,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class

''' <summary>
''' The title bar's minimize and close buttons. Close only raises Click: its form's handler
''' decides how the program ends.
''' </summary>
Public Class NSControlButton
    Inherits Control

    Public Enum Button
        Minimize
        Close
    End Enum

    Private state As MouseState

    Public Property ControlButton As Button

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        If ControlButton = Button.Minimize Then FindForm().WindowState = FormWindowState.Minimized
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        SetState(MouseState.Over)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        SetState(MouseState.None)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        SetState(MouseState.Down)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        SetState(MouseState.Over)
    End Sub

    Private Sub SetState(value As MouseState)
        state = value
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If state <> MouseState.None Then e.Graphics.Clear(If(state = MouseState.Down, Color.Gray, Color.DimGray))
        Dim r As New Rectangle(5, 6, Width - 11, Width - 11)
        If ControlButton = Button.Close Then
            e.Graphics.DrawLine(Pens.White, r.Left, r.Top, r.Right, r.Bottom)
            e.Graphics.DrawLine(Pens.White, r.Left, r.Bottom, r.Right, r.Top)
        Else
            e.Graphics.DrawLine(Pens.White, r.Left, r.Bottom, r.Right, r.Bottom)
        End If
    End Sub
End Class
