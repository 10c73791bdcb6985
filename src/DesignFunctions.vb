Imports System.Drawing.Drawing2D

Namespace intoradio
''' <summary>
''' Brushes, pens and rounded rectangles in the program's colours for the painted controls.
''' </summary>
Public Class DesignFunctions

    Public Shared Function ToBrush(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As SolidBrush
        Return New SolidBrush(Color.FromArgb(r, g, b))
    End Function

    Public Shared Function ToPen(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As Pen
        Return New Pen(Color.FromArgb(r, g, b))
    End Function

    ''' <summary>
    ''' A rectangle whose corners are arcs of slope px radius.
    ''' </summary>
    Public Shared Function RoundRect(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal slope As Integer) As GraphicsPath
        Dim path As New GraphicsPath
        Dim d As Integer = Math.Max(1, slope * 2)
        path.AddArc(x, y, d, d, 180, 90)
        path.AddArc(x + w - d, y, d, d, 270, 90)
        path.AddArc(x + w - d, y + h - d, d, d, 0, 90)
        path.AddArc(x, y + h - d, d, d, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    Public Shared Function RoundRect(ByVal rect As Rectangle, ByVal slope As Integer) As GraphicsPath
        Return RoundRect(rect.X, rect.Y, rect.Width, rect.Height, slope)
    End Function

End Class
End Namespace
