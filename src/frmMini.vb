' A small player window that mirrors frmMain: its sliders push values into frmMain's sliders and
' stream, and its buttons call playback routines. Dragging lbl_radiocim moves it, and
' double-clicking either label restores frmMain. Seeking shares frmMain.btnelenged: MouseDown sets
' it, and Click or MouseLeave applies the position and clears it.
Namespace intoradio
Public Class frmMini
    Dim newpoint As Point
    Dim X As Integer
    Dim Y As Integer
    Private Sub frmMini_DoubleClick(sender As Object, e As EventArgs) Handles lbl_radiocim.DoubleClick, lbl_musicposition.DoubleClick

        ' Brings frmMain back as a normal taskbar window before this one hides.
        frmMain.WindowState = FormWindowState.Normal
        frmMain.ShowInTaskbar = True
        frmMain.Visible = True
        frmMain.radiostream.Visible = False
        Me.Hide()
    End Sub
    Private Sub kicsiablak_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_radiocim.MouseDown
        ' Stores the cursor's offset from the window corner, e.g. window (100,100) pressed at
        ' (130,110) gives (30,10).
        X = MousePosition.X - Me.Location.X
        Y = MousePosition.Y - Me.Location.Y
    End Sub
    Private Sub kicsiablak_MouseMove(sender As Object, e As MouseEventArgs) Handles lbl_radiocim.MouseMove

        ' Subtracting the stored offset keeps the grabbed point under the cursor: cursor (200,150)
        ' moves the window to (170,140).
        If (e.Button <> Windows.Forms.MouseButtons.Left) Then Exit Sub
        newpoint = MousePosition
        newpoint.X -= X
        newpoint.Y -= Y
        Me.Location = newpoint
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the Win32 CS_DROPSHADOW class style.
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

    Private Sub frmMini_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmMain.radiostream.Visible = False
        Dim ypos, xpos As String
        ' 410 pixels from the right and 120 from the bottom, e.g. (1510,960) on 1920x1080.
        xpos = SystemInformation.PrimaryMonitorSize.Width - 410
        ypos = SystemInformation.PrimaryMonitorSize.Height - 120
        Me.Location = New Point(xpos, ypos)
    End Sub

    Private Sub trb_musicposition_Click(sender As Object, e As EventArgs) Handles trb_musicposition.Click
        frmMain.trb_musicposition.Value = trb_musicposition.Value
        frmMain.zenehelye()
        frmMain.btnelenged = False
    End Sub
    Private Sub trb_musicposition_MouseDown(sender As Object, e As MouseEventArgs) Handles trb_musicposition.MouseDown
        frmMain.btnelenged = True
    End Sub
    Private Sub trb_musicposition_MouseLeave(sender As Object, e As EventArgs) Handles trb_musicposition.MouseLeave
        ' Leaving the slider while still flagged applies the seek as Click does.
        If frmMain.btnelenged = True Then
            frmMain.trb_musicposition.Value = trb_musicposition.Value
            frmMain.zenehelye()
            frmMain.btnelenged = False
        End If
    End Sub
    Private Sub trb_musicvolume_MouseMove(sender As Object, e As EventArgs) Handles trb_musicvolume.MouseMove, trb_musicvolume.Click
        frmMain.radiostream.settings.volume = trb_musicvolume.Value
        frmMain.trb_musicvolume.Value = trb_musicvolume.Value
    End Sub


    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.click
        kovetkezo()
    End Sub

    Private Sub btn_prev_Click(sender As Object, e As EventArgs) Handles btn_prev.click
        elozo()
    End Sub
    Private Sub btn_play_Click(sender As Object, e As EventArgs) Handles btn_play.click
        ' The caption picks the action: "Play" starts, anything else pauses.
        If btn_play.Text = "Play" Then
            playmusic()
        Else
            pause()
        End If
    End Sub

    Private Sub trb_musicvolume_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles trb_musicvolume.MouseMove

    End Sub
End Class
End Namespace
