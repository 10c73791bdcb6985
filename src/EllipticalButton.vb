' Draws a round, owner-painted push button whose shape, edge shading, caption and optional 16x16
' icon are all produced in OnPaint. The mouse, focus and key handlers only flip the private flags
' mousePressed, MouseOver and MeGotFocus and call Invalidate, so every visual change happens on
' the next paint. The FlatStyle property picks between the two paint branches, and the Style enum
' in the same namespace supplies its values. Clicks, whether from the mouse or from releasing
' Space, are reported through the class's own click event.
Imports System.Resources
Imports System.ComponentModel

Namespace intoradio
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.Button))> _
Public Class EllipticalButton
    Inherits System.Windows.Forms.Control

    ''' <summary>
    ''' Disposed in Dispose only when disposing is True; nothing in the code shown assigns it, so it
    ''' stays Nothing unless the designer adds to it.
    ''' </summary>
    Private components As IContainer
    ''' <summary>
    ''' True between a left mouse down or Space key down and the matching release or OnClick;
    ''' OnPaint uses it to draw the sunken edge and offset the caption.
    ''' </summary>
    Private mousePressed As Boolean = False
    ''' <summary>
    ''' Tracks focus so OnPaint can draw the dotted focus ellipse; it is set by OnGotFocus and
    ''' cleared by OnLostFocus.
    ''' </summary>
    Private MeGotFocus As Boolean = False
    ''' <summary>
    ''' Only the Flat paint branch reads this, so hover changes nothing in Standard style apart from
    ''' a repaint.
    ''' </summary>
    Private MouseOver As Boolean = False
    Private ButtonStyle As Style = Style.Standard
    Private ButtonImage As Image = Nothing

    Public Sub New()
        InitializeComponent()

        ' ResizeRedraw repaints the whole control on resize, which is needed because the ellipse
        ' and text positions all scale with Width and Height.
        SetStyle(ControlStyles.ResizeRedraw, True)
        ' UserPaint lets OnPaint do all drawing, and double buffering avoids flicker from the
        ' frequent Invalidate calls in the input handlers.
        SetStyle(ControlStyles.UserPaint Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.DoubleBuffer, True)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Name = "Elliptical Button"
        Me.Size = New System.Drawing.Size(50, 50)
    End Sub

    ''' <summary>
    ''' Because the default is Nothing, the designer only serializes an image when one is set; while
    ''' Nothing, OnPaint centres the caption alone.
    ''' </summary>
    <Browsable(True), DefaultValue(GetType(Image), Nothing), Category("Appearance")> _
    Public Property Image() As Image
        Get
            Return ButtonImage
        End Get
        Set(ByVal value As Image)
            ButtonImage = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Hides the inherited background image from the property grid and, through this type, exposes
    ''' it read-only, because OnPaint never draws it.
    ''' </summary>
    <Browsable(False)> _
    Public Overloads ReadOnly Property BackgroundImage() As Image
        Get
            Return MyBase.BackgroundImage
        End Get
    End Property

    ''' <summary>
    ''' Overridden so that changing the caption triggers a repaint; the base setter alone would not
    ''' redraw this user-painted control.
    ''' </summary>
    <Description("Gets or sets the text associated with this control.")> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Named like the standard button property but typed as this namespace's Style enum, and
    ''' setting it repaints in the chosen branch.
    ''' </summary>
    <Browsable(True), Description("Gets or sets the flat style appearance of the button control."), Category("Appearance")> _
    Public Overridable Property FlatStyle() As Style
        Get
            Return ButtonStyle
        End Get
        Set(ByVal value As Style)
            ButtonStyle = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Builds an ellipse from the full client rectangle, sets it as the control's Region so
    ''' painting and hit-testing are clipped to the oval, then draws two half-arcs one pixel inside
    ''' it. Angles run clockwise from the right, so a sweep of -180 from 180 traces the lower half
    ''' and +180 the upper half, with pen1 on the bottom and pen2 on the top. The caption is always
    ''' white, and any exception is shown in a message box instead of being thrown.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim ButtonPath As New System.Drawing.Drawing2D.GraphicsPath
            Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.White)
            Dim temp1 As RectangleF = New RectangleF()
            Dim temp2 As RectangleF = New RectangleF()
            Dim pen1 As System.Drawing.Pen
            Dim pen2 As System.Drawing.Pen


            If ButtonStyle = Style.Standard Then
                ' Standard style swaps the two edge colours: unpressed has the darker lower arc
                ' for a raised look, pressed puts it on top for a sunken look.
                If mousePressed Then
                    pen1 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDark)
                    pen2 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDarkDark)
                Else
                    pen1 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDarkDark)
                    pen2 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDark)
                End If

                temp1 = New RectangleF(0, 0, Me.Width, Me.Height)
                temp2 = New RectangleF(1, 1, Me.Width - 2, Me.Height - 2)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                ButtonPath.AddEllipse(temp1)
                Me.Region = New Region(ButtonPath)
                g.DrawArc(pen1, temp2, 180, -180)
                g.DrawArc(pen2, temp2, 180, 180)

                Dim MySize1 As System.Drawing.SizeF = g.MeasureString(Me.Text, Me.Font)

                ' Pressed content moves down and right. With a 50x50 control and a 30x14 caption,
                ' x = (50+3-30)/2 = 11.5 and y = (52-14)/2 = 19, both plus 2 when pressed.
                If mousePressed Then
                    If ButtonImage Is Nothing Then
                        g.DrawString(Me.Text, Me.Font, drawBrush, (Me.Width + 3 - MySize1.Width) / 2 + 2, (Me.Height + 2 - MySize1.Height) / 2 + 2)
                    Else
                        ' The icon sits near the left edge. For width 50, x = CInt(53/12 + 1) =
                        ' CInt(5.42) = 5 and y = CInt((52-16)/2 + 1) = 19; the caption starts 3
                        ' pixels after the icon, at 5+16+3 = 24.
                        Dim Point1 As New System.Drawing.Point(CInt((Me.Width + 3) / 12 + 1), CInt((Me.Height + 2 - 16) / 2 + 1))
                        Dim rec1 As New System.Drawing.Rectangle(Point1, New System.Drawing.Size(16, 16))

                        g.DrawImage(ButtonImage, rec1)
                        g.DrawString(Me.Text, Me.Font, drawBrush, rec1.X + rec1.Width + 3, (Me.Height + 2 - MySize1.Height) / 2 + 2)
                    End If
                Else
                    If ButtonImage Is Nothing Then
                        g.DrawString(Me.Text, Me.Font, drawBrush, (Me.Width + 3 - MySize1.Width) / 2, (Me.Height + 2 - MySize1.Height) / 2)
                    Else
                        ' Unpressed icon position for the 50x50 example: x = CInt(4.42) = 4 and y
                        ' = 18, so the caption begins at x = 23.
                        Dim Point1 As New System.Drawing.Point(CInt((Me.Width + 3) / 12), CInt((Me.Height + 2 - 16) / 2))
                        Dim rec1 As New System.Drawing.Rectangle(Point1, New System.Drawing.Size(16, 16))

                        g.DrawImage(ButtonImage, rec1)
                        g.DrawString(Me.Text, Me.Font, drawBrush, rec1.X + rec1.Width + 3, (Me.Height + 2 - MySize1.Height) / 2)
                    End If
                End If
            Else
                ' Flat style draws both arcs in the lighter colour at width 1.5 while the pointer
                ' is outside. Hovering darkens the lower arc, and pressing while hovering darkens
                ' both.
                If MouseOver Then
                    If mousePressed Then
                        pen1 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDarkDark)
                        pen2 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDarkDark)
                    Else
                        pen1 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDarkDark)
                        pen2 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDark)
                    End If
                Else
                    pen1 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDark, 1.5)
                    pen2 = New System.Drawing.Pen(System.Drawing.SystemColors.ControlDark, 1.5)
                End If

                temp1 = New RectangleF(0, 0, Me.Width, Me.Height)
                temp2 = New RectangleF(1, 1, Me.Width - 2, Me.Height - 2)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                ButtonPath.AddEllipse(temp1)
                Me.Region = New Region(ButtonPath)
                g.DrawArc(pen1, temp2, 180, -180)
                g.DrawArc(pen2, temp2, 180, 180)

                Dim MySize1 As System.Drawing.SizeF = g.MeasureString(Me.Text, Me.Font)

                ' Flat style moves a text-only caption by 1 pixel when pressed, but moves an icon
                ' and its caption by 2 pixels.
                If mousePressed Then
                    If ButtonImage Is Nothing Then
                        g.DrawString(Me.Text, Me.Font, drawBrush, (Me.Width + 3 - MySize1.Width) / 2 + 1, (Me.Height + 2 - MySize1.Height) / 2 + 1)
                    Else
                        Dim Point1 As New System.Drawing.Point(CInt((Me.Width + 3) / 12 + 2), CInt((Me.Height + 2 - 16) / 2 + 2))
                        Dim rec1 As New System.Drawing.Rectangle(Point1, New System.Drawing.Size(16, 16))

                        g.DrawImage(ButtonImage, rec1)
                        g.DrawString(Me.Text, Me.Font, drawBrush, rec1.X + rec1.Width + 3, (Me.Height + 2 - MySize1.Height) / 2 + 2)
                    End If
                Else
                    If ButtonImage Is Nothing Then
                        g.DrawString(Me.Text, Me.Font, drawBrush, (Me.Width + 3 - MySize1.Width) / 2, (Me.Height + 2 - MySize1.Height) / 2)
                    Else
                        Dim Point1 As New System.Drawing.Point(CInt((Me.Width + 3) / 12), CInt((Me.Height + 2 - 16) / 2))
                        Dim rec1 As New System.Drawing.Rectangle(Point1, New System.Drawing.Size(16, 16))

                        g.DrawImage(ButtonImage, rec1)
                        g.DrawString(Me.Text, Me.Font, drawBrush, rec1.X + rec1.Width + 3, (Me.Height + 2 - MySize1.Height) / 2)
                    End If
                End If
            End If

            If MeGotFocus Then
                Dim pen3 As New System.Drawing.Pen(System.Drawing.Color.White, 1.3)
                pen3.DashStyle = Drawing2D.DashStyle.Dot
                pen3.DashCap = Drawing2D.DashCap.Round

                ' The focus ellipse is inset 4 pixels on every side; a 50x50 button gets a 42x42
                ' dotted ring inside the edge arcs.
                Dim drawRect As New System.Drawing.Rectangle(4, 4, Me.Width - 8, Me.Height - 8)

                g.DrawEllipse(pen3, drawRect)
                pen3.Dispose()
            End If

            pen1.Dispose()
            pen2.Dispose()
            drawBrush.Dispose()
            ButtonPath.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Repaints on resize. MyBase.OnResize is not called, so base resize handling and the Resize
    ''' event are not raised from here.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mousePressed = True
            ' Taking focus on press makes the focus ring appear and lets later Space presses reach
            ' OnKeyDown and OnKeyUp.
            Focus()
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mousePressed = False
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MeGotFocus = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MeGotFocus = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Space works like a mouse press: key down shows the pressed look and key up releases it and
    ''' raises click.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            mousePressed = True
            Invalidate()
        End If
    End Sub
    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            mousePressed = False
            Invalidate()
            RaiseEvent click(Me, e)
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MouseOver = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MouseOver = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' VB names are case-insensitive, so this event hides the inherited Click; code holding an
    ''' EllipticalButton reference subscribes to this one.
    ''' </summary>
    Public Event click(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Clears the pressed state and raises this class's click. MyBase.OnClick is not called, so
    ''' handlers on the base Click event are not raised here.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        mousePressed = False
        Invalidate()
        RaiseEvent click(Me, e)
    End Sub 'OnClick

End Class
End Namespace

Namespace intoradio
''' <summary>
''' EllipticalButton.FlatStyle: Standard draws the two-tone ring, Flat the flat ring that lights up
''' on hover.
''' </summary>
Public Enum Style
    Standard
    Flat
End Enum
End Namespace
