' Restyles a TabControl by painting all of it in OnPaint: a blue strip holds the tab headers, a
' light rounded panel forms the page area, and the selected tab is drawn as a light tab joined to
' that panel. CreateHandle fixes every header to the same size, so GetTabRect returns uniform
' 100x32 rectangles for the drawing code. Headers are painted in two passes so the selected one
' lands on top of the panel.
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Namespace intoradio
Public Class TabControlClass
    Inherits TabControl

#Region " TabControlRenderer Constructors and Overloaders "

    Public Sub New()

        ' UserPaint with AllPaintingInWmPaint hands all drawing to OnPaint, and ResizeRedraw
        ' repaints the whole control when its size changes.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)

    End Sub

    Protected Overrides Sub CreateHandle()

        ' The base handle is created first, then the size settings are applied, so every tab
        ' header is 100 by 32 pixels regardless of its text.
        MyBase.CreateHandle()
        MyBase.SizeMode = TabSizeMode.Fixed
        MyBase.ItemSize = New Size(100, 32)

    End Sub

#End Region

#Region " Paint States "

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim G As Graphics = e.Graphics

        Dim tabRect As Rectangle
        Dim brush As New SolidBrush(Color.Empty)
        Dim stringFormat As StringFormat

        ' Clears the whole surface to the strip colour; unselected headers have no own background
        ' and show this colour behind white text.
        G.Clear(Color.FromArgb(23, 102, 177))

        ' The first pass draws only unselected captions, centred in their tab rectangles in a font
        ' 4 points larger than the control's. The empty Catch drops any drawing failure for that
        ' tab.
        For i = 0 To Me.TabCount - 1
            tabRect = Me.GetTabRect(i)

            If (Not (i = Me.SelectedIndex)) Then

                'Draw Text.
                stringFormat = New StringFormat()
                stringFormat.Alignment = StringAlignment.Center
                stringFormat.LineAlignment = StringAlignment.Center

                brush.Color = Color.FromArgb(255, 255, 255)

                Try
                    G.DrawString(Me.TabPages.Item(i).Text, New Font(Me.Font.Name, Me.Font.Size + 4), brush, New Rectangle(GetTabRect(i).Location, GetTabRect(i).Size), stringFormat)
                Catch : End Try
            End If
        Next

        ' The page panel starts at ItemSize.Height - 1, which is y = 31 with the fixed 32-pixel
        ' headers, so it meets the header strip exactly.
        G.FillPath(DesignFunctions.ToBrush(245, 245, 245), DesignFunctions.RoundRect(0, ItemSize.Height - 1, Me.Width - 1, Me.Height - ItemSize.Height - 1, 2))
        G.DrawPath(DesignFunctions.ToPen(245, 245, 245), DesignFunctions.RoundRect(0, ItemSize.Height - 1, Me.Width - 1, Me.Height - ItemSize.Height - 1, 2))

        ' The second pass runs after the panel is drawn so that the selected header overlaps it.
        For i = 0 To Me.TabCount - 1

            tabRect = Me.GetTabRect(i)
            If (i = Me.SelectedIndex) Then


                G.FillPath(DesignFunctions.ToBrush(236, 237, 239), DesignFunctions.RoundRect(New Rectangle(New Point(tabRect.X - 2, tabRect.Y), New Size(tabRect.Width + 3, tabRect.Height - 2)), 2))
                G.DrawPath(DesignFunctions.ToPen(150, 151, 153), DesignFunctions.RoundRect(New Rectangle(New Point(tabRect.X - 2, tabRect.Y), New Size(tabRect.Width + 2, tabRect.Height - 2)), 2))
                ' The plain fill starts 1 pixel inside the outline and runs 3 pixels below it,
                ' covering the outline's bottom edge so the selected tab merges with the page
                ' panel.
                G.FillRectangle(DesignFunctions.ToBrush(245, 245, 245), New Rectangle(New Point(tabRect.X - 1, tabRect.Y + 1), New Size(tabRect.Width + 1, tabRect.Height)))

                'Draw Text.
                stringFormat = New StringFormat()
                stringFormat.Alignment = StringAlignment.Center
                stringFormat.LineAlignment = StringAlignment.Center

                brush.Color = Color.FromArgb(23, 102, 177)

                Try
                    G.DrawString(Me.TabPages.Item(i).Text, New Font(Me.Font.Name, Me.Font.Size + 4), brush, New Rectangle(GetTabRect(i).Location, GetTabRect(i).Size), stringFormat)
                Catch : End Try

            End If

        Next

    End Sub

#End Region


End Class
End Namespace
