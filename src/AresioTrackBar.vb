Namespace intoradio
''' <summary>
''' Flat track bar painted in the program's colours. A press or a drag with the left button moves
''' Value to the cursor before the mouse events are raised, so their handlers read the new value.
''' </summary>
Public Class AresioTrackBar
    Inherits Control

    ''' <summary>
    ''' The current value. It stays within 0..maxertek because the Value setter clamps it and the
    ''' Maximum setter pulls it down.
    ''' </summary>
    Private ertek As Integer = 0
    Private maxertek As Integer = 100

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or _
                 ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Maximum() As Integer
        Get
            Return maxertek
        End Get
        Set(ByVal value As Integer)
            ' A maximum below 1 becomes 1, so the divisions by maxertek in ErtekEgerbol and
            ' OnPaint never divide by zero. A value above the new maximum is lowered to it.
            maxertek = Math.Max(1, value)
            If ertek > maxertek Then ertek = maxertek
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Kept between 0 and Maximum.
    ''' </summary>
    Public Property Value() As Integer
        Get
            Return ertek
        End Get
        Set(ByVal value As Integer)
            ertek = Math.Max(0, Math.Min(maxertek, value))
            Invalidate()
        End Set
    End Property

    Private Sub ErtekEgerbol(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left AndAlso Width > 0 Then
            ' Maps the cursor's x in a straight line: with Width 200 and Maximum 100, x 50 gives
            ' 25. A drag past either edge gives a value out of range (x -20 gives -10), which the
            ' Value setter clamps to 0 or Maximum.
            Value = CInt(e.X * maxertek / Width)
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ErtekEgerbol(e)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        ' MouseMove also fires with no button pressed; ErtekEgerbol then does nothing, so only a
        ' left-button drag moves the value.
        ErtekEgerbol(e)
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim savY As Integer = Height \ 2 - 2
        ' kesz is the filled width in pixels: with Width 201 and a value of 25 out of 100, it is
        ' 50.
        Dim kesz As Integer = CInt((Width - 1) * ertek / maxertek)
        g.FillPath(DesignFunctions.ToBrush(90, 90, 90), DesignFunctions.RoundRect(0, savY, Width - 1, 4, 2))
        If kesz > 0 Then g.FillPath(DesignFunctions.ToBrush(23, 102, 177), DesignFunctions.RoundRect(0, savY, kesz, 4, 2))
        ' Centres the 10 px knob on the end of the fill but keeps it within 0..Width-11, so it is
        ' not cut off at either edge; on a control narrower than 11 px it sits at 0.
        Dim gomb As Integer = Math.Max(0, Math.Min(Width - 11, kesz - 5))
        g.FillEllipse(DesignFunctions.ToBrush(245, 245, 245), gomb, Height \ 2 - 5, 10, 10)
        MyBase.OnPaint(e)
    End Sub

End Class
End Namespace
