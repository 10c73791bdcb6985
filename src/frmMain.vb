' The main window of a single-instance media player. Its playlist is kept as two index-aligned
' lists: display names in lbox_zene and paths or URLs in zenelistbox2. Entries play through the
' radiostream player control, and the player's state is mirrored onto frmMini. A second launch
' finds the running window by its title and posts its first command-line argument to it; WndProc
' hands that message to BS, whose StringOK event sets the player URL. The Music_players timer
' polls the player to refresh labels, the position bar and the play button, and moves on near a
' track's end. Playlist-changing handlers call zenemodosit and saving calls mentettezene, so
' radiobezar can compare the two snapshots before exiting.
Imports System.Net
Imports System.ComponentModel
Imports System.Threading
Imports System.IO
Namespace intoradio
Partial Public Class frmMain
    ''' <summary>
    ''' Holds the path or URL for each row of lbox_zene at the same index. Every add or remove must
    ''' touch both lists in the same order, or playback and file actions pick the wrong entry.
    ''' </summary>
    Public Shared zenelistbox2 As New ListBox
    ''' <summary>
    ''' Parallel to list_radioorszagok: the selected index is copied here so that the item at that
    ''' index can be passed to loadradio.
    ''' </summary>
    Public Shared orszagidlistbox As New ListBox
    ''' <summary>
    ''' Loaded from ProgramSettings.RandomMusic in settingsbetolt; it is Shared so code outside this
    ''' form can read it through the class.
    ''' </summary>
    Public Shared veletlenszeru As Boolean = False
    ''' <summary>
    ''' elenged gomb teljesség értéke
    ''' </summary>
    Public Shared btnelenged As Boolean = False
    ''' <summary>
    ''' Youtube pause értéke
    ''' </summary>
    Public Shared ytpause As Boolean = False
    ''' <summary>
    ''' Process name scanned by the timer when ytpause is True; settingsbetolt replaces this default
    ''' with ProgramSettings.YouTubeMelyikPause.
    ''' </summary>
    Public Shared youtubepausemelyik As String = "iexplore"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base parameters and ORs one extra bit into the window class style
            ' before the handle is created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Declared WithEvents so that SB_StringOK can attach to BS.StringOK through a Handles clause.
    ''' </summary>
    Private WithEvents BS As New BuildString
    ''' <summary>
    ''' Text forwarded to the running instance; it falls back to "1" when the process was started
    ''' without arguments.
    ''' </summary>
    Dim cmdargs As String

    ''' <summary>
    ''' Runs only in a second instance, from frmMain_Load, just before that instance ends. It relies
    ''' on the first instance having set its title to "IntoRadio_1" in Load, because FindWindow
    ''' matches on the window name alone.
    ''' </summary>
    Sub argumentumkuldes()
        Try
            ' CommandLineArgs.Item(0) throws when the argument list is empty; the Catch supplies
            ' the fallback.
            cmdargs = My.Application.CommandLineArgs.Item(0).ToString
        Catch ex As Exception
            cmdargs = "1"
        End Try

        Dim objWindow As Int32 = FindWindow(Nothing, "IntoRadio_1")
        ' A zero result means no window with that title exists, so nothing is sent and the second
        ' instance still exits.
        If Not objWindow = 0 Then
            Try
                Threading.Thread.Sleep(100)
                ' Message number 1024 must match the Case in WndProc, which is the only place that
                ' routes it to BS.ProcessMessage.
                BS.PostString(objWindow, 1024, 0, cmdargs)
                Threading.Thread.Sleep(100)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Intercepts message 1024 posted by another instance and does not pass it to the base class;
    ''' every other message goes through MyBase.WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case 1024
                BS.ProcessMessage(m.LParam)
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Structure SENDSTRUCT
        Dim szam As Integer
        Dim szoveg As String
    End Structure

    ''' <summary>
    ''' Last step of the cross-instance path: the string posted by a second launch becomes the
    ''' player URL, so it starts playing in the running window.
    ''' </summary>
    Private Sub SB_StringOK(ByVal Result As String) Handles BS.StringOK
        radiostream.URL = Result
    End Sub

    Private Declare Auto Function FindWindow Lib "user32.dll" Alias "FindWindow" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' Kept in a field for the lifetime of the form so the first instance keeps owning the named
    ''' mutex while it runs.
    ''' </summary>
    Dim objMutex As Mutex
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objMutex = New Mutex(False, "IntoRadio_Mutex")
        ' WaitOne(0) returns at once. False means another process owns "IntoRadio_Mutex", so this
        ' instance forwards its argument and stops with End before any UI is set up.
        If Not (objMutex.WaitOne(0, False)) Then
            objMutex.Close()
            objMutex = Nothing
            Call argumentumkuldes()
            End
        End If
        ' This title is what argumentumkuldes searches for in later launches; changing it breaks
        ' forwarding.
        Me.Text = "IntoRadio_1"
        Me.KeyPreview = True
        ' Both lists are owner-drawn so the DrawItem and MeasureItem handlers below control the
        ' row height and text placement.
        lbox_zene.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
        lbox_kereses.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
        ' Settings are applied first, then mentettezene snapshots the list, so an auto-imported
        ' playlist counts as unchanged and closing does not prompt.
        settingsbetolt()
        mentettezene()
        Dim vol As String = ProgramSettings.Volume
        ' vol is a String here and is converted implicitly to the trackbar's integer Value; the
        ' same value is applied to the player.
        trb_musicvolume.Value = vol
        radiostream.settings.volume = vol
        Try
            ' Throws when there is no command-line argument, which sends control to the Catch.
            ' With an argument, the file or URL plays at once and the window is swapped for
            ' frmMini.
            radiostream.URL = My.Application.CommandLineArgs.Item(0).ToString
            ' Deferred until the form is shown: a form cannot hide itself in its own Load.
            BeginInvoke(New MethodInvoker(Sub()
                                              Hide()
                                              frmMini.Show()
                                          End Sub))
        Catch ex As Exception
            ' Without an argument, frmMini is shown and hidden immediately, which leaves it
            ' created but not visible, and the optional update check runs.
            frmMini.Show()
            frmMini.Hide()
            If ProgramSettings.AutoUpdateCheck Then
                checkupdates(False)
            End If
        End Try

        ' Any update.exe left in the startup folder is deleted on each start.
        If System.IO.File.Exists(Application.StartupPath + "\update.exe") Then
            System.IO.File.Delete(Application.StartupPath + "\update.exe")
        End If

        Ntf_notify.Visible = True
    End Sub

    Private newpoint As System.Drawing.Point
    Private X As Integer
    Private Y As Integer
    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner when the header panel is
    ''' pressed. Example: form at (100,100) and press at (150,110) give X=50, Y=10.
    ''' </summary>
    Private Sub FormsDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_head.MouseDown  'Képernyő mozgatása 1.rész
        X = Control.MousePosition.X - Me.Location.X
        Y = Control.MousePosition.Y - Me.Location.Y
    End Sub

    ''' <summary>
    ''' While the left button is held, moves the form so the recorded offset stays under the cursor.
    ''' Continuing the example, a cursor at (200,130) puts the form at (150,120).
    ''' </summary>
    Private Sub FormsMove_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_head.MouseMove  'Képernyő mozgatása 2.rész
        If e.Button = Windows.Forms.MouseButtons.Left Then
            newpoint = Control.MousePosition
            newpoint.X -= X
            newpoint.Y -= Y
            Me.Location = newpoint
        End If
    End Sub

    ''' <summary>
    ''' WindowState is set to Normal before Visible turns True, so frmMain_VisibleChanged sees
    ''' Normal and hides frmMini.
    ''' </summary>
    Private Sub show_form_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show_form.Click
        frmMini.Hide()
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the volume and current URL; radiobezar stores the same two values before calling
    ''' Application.Exit.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ProgramSettings.Volume = trb_musicvolume.Value
        ProgramSettings.LastMusicLoad = radiostream.URL
    End Sub

    ''' <summary>
    ''' Minimizing hides the window and its taskbar button; the resulting VisibleChanged event then
    ''' shows frmMini.
    ''' </summary>
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.ShowInTaskbar = False
            Me.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every visibility change. In Normal or Maximized state the tray "show" item is
    ''' disabled and the main volume bar is synced from the player. In Minimized state frmMini takes
    ''' over with the same volume.
    ''' </summary>
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
            show_form.Enabled = False
            trb_musicvolume.Value = radiostream.settings.volume
            frmMini.Hide()
        ElseIf Me.WindowState = FormWindowState.Minimized Then
            show_form.Enabled = True
            frmMini.Show()
            frmMini.trb_musicvolume.Value = radiostream.settings.volume
        End If
    End Sub

    ''' <summary>
    ''' Restores the window like show_form_Click, except that frmMini is hidden only through the
    ''' VisibleChanged handler.
    ''' </summary>
    Private Sub Ntf_notify_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ntf_notify.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Aktuális kép megmentése
    ''' </summary>
    ''' <remarks></remarks>
    Dim IMG As Image
    ''' <summary>
    ''' Keeps the current background image and starts the resize timer while the bottom-right grip
    ''' is held.
    ''' </summary>
    Private Sub ResizeBoxBR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResizeBoxBR.MouseDown
        IMG = Me.BackgroundImage
        ResizeBR.Start()
    End Sub

    ''' <summary>
    ''' Stops resizing and puts back the image saved at mouse down; ResizeBR_Tick clears it while
    ''' resizing.
    ''' </summary>
    Private Sub ResizeBoxBR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResizeBoxBR.MouseUp
        ResizeBR.Stop()
        Me.BackgroundImage = IMG
    End Sub

    ''' <summary>
    ''' On each tick the form size becomes the cursor position minus the form's top-left corner, so
    ''' the bottom-right corner follows the mouse.
    ''' </summary>
    Private Sub ResizeBR_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResizeBR.Tick
        Me.BackgroundImage = Nothing
        Dim p As New Point

        p.X = Cursor.Position.X - Me.Left
        p.Y = Cursor.Position.Y - Me.Top
        Me.Size = p
        ' Below either limit, resizing ends and the form snaps to 700×450. Example: a cursor 600
        ' px right of the left edge gives width 600, which is at most 650, so the form becomes
        ' 700×450.
        If Me.Width <= 650 Or Me.Height <= 400 Then
            ResizeBR.Stop()
            Me.Width = 700
            Me.Height = 450
        End If
    End Sub

    Private Sub trb_musicvolume_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trb_musicvolume.MouseMove
        radiostream.settings.volume = trb_musicvolume.Value
    End Sub

    ''' <summary>
    ''' A click seeks to the bar's value and releases btnelenged, so the timer resumes driving the
    ''' bar.
    ''' </summary>
    Private Sub trb_musicposition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles trb_musicposition.Click
        zenehelye()
        btnelenged = False
    End Sub

    ''' <summary>
    ''' Set while the user holds the position bar, so Music_players_Tick stops overwriting its value
    ''' during the drag.
    ''' </summary>
    Private Sub trb_musicposition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trb_musicposition.MouseDown
        btnelenged = True

    End Sub

    ''' <summary>
    ''' Leaving the bar while it is still held commits the seek, the same as a click.
    ''' </summary>
    Private Sub trb_musicposition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles trb_musicposition.MouseLeave
        If btnelenged = True Then
            zenehelye()
            btnelenged = False
        End If
    End Sub

    ''' <summary>
    ''' Maps the position bar, whose value is treated as thousandths of the track, onto a time in
    ''' seconds. A zero duration resets the bar to 0 instead.
    ''' </summary>
    Sub zenehelye()
        Try
            If radiostream.currentMedia.duration <> 0 Then
                Dim hossz As Double
                Dim hosszms As Integer
                Dim arany As Double
                Dim pozicioms As Double
                Dim M As Integer
                ' Example: bar value 250 and duration 200.5 s give arany 0.25, hosszms 200500 and
                ' pozicioms 50125.
                arany = Convert.ToDouble(trb_musicposition.Value) / 1000
                hossz = radiostream.currentMedia.duration
                hosszms = Convert.ToInt32(hossz * 1000)
                pozicioms = (hosszms * arany)
                ' Assigning the Double to an Integer rounds, so 50.125 becomes 50 and seeks land
                ' on whole seconds.
                M = pozicioms / 1000
                radiostream.Ctlcontrols.currentPosition = M
            Else
                trb_musicposition.Value = 0
            End If
        Catch x As Exception
            MessageBox.Show("Hiba: " + x.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn_beallitasok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nctx_settings.Click, btn_beallitasok.Click
        frmSettings.ShowDialog()
    End Sub


    ''' <summary>
    ''' Both the close button and the tray exit item go through radiobezar, which may ask before
    ''' exiting.
    ''' </summary>
    Private Sub btn_bezaras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_bezaras.Click, Exit_form.Click
        radiobezar()
    End Sub

    Private Sub btb_teljesmeret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btb_teljesmeret.Click, pnl_head.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else

            Me.WindowState = FormWindowState.Maximized

        End If
    End Sub

    Private Sub btn_kismeret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kismeret.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Polling loop for the player. Each block has its own Try, so a failure in one, such as no
    ''' current media, does not stop the later ones.
    ''' </summary>
    Private Sub Music_players_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Music_players.Tick
        'Músikok erikezelése

        Try
            lbl_zenecim.Text = radiostream.status
            frmMini.lbl_radiocim.Text = radiostream.status
        Catch ex As Exception

        End Try
        Try
            Dim hosszszoveg As String = ""
            Try
                If radiostream.URL <> "" Then
                    ' Streams report "00:00:00" for their length, so no "/length" suffix is shown
                    ' for them.
                    If radiostream.currentMedia.durationString = "00:00:00" Then
                        hosszszoveg = ""
                    Else
                        hosszszoveg = "/" & radiostream.currentMedia.durationString
                    End If
                End If
            Catch ex As Exception
                hosszszoveg = ""
            End Try
            lbl_musicposition.Text = radiostream.Ctlcontrols.currentPositionString & hosszszoveg
            frmMini.lbl_musicposition.Text = radiostream.Ctlcontrols.currentPositionString & hosszszoveg
            ' End detection uses the bar value set on the previous tick, since the bar is updated
            ' in the next block. With a Maximum of 1000, values 998 to 1000 reset the bar and call
            ' MusicPlayer.kovetkezo.
            If trb_musicposition.Value > trb_musicposition.Maximum - 3 Then
                If trb_musicposition.Value <= trb_musicposition.Maximum Then
                    trb_musicposition.Value = 0
                    MusicPlayer.kovetkezo()
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            If radiostream.URL <> "" Then
                ' Stores the duration string as item info on the current playlist entry under the
                ' media name.
                radiostream.currentPlaylist.setItemInfo(radiostream.currentMedia.name, radiostream.currentMedia.durationString)
                ' Skipped while the user holds the bar, so the drag is not overwritten.
                If btnelenged = False Then
                    ' Example: at 30 s of 120 s the bar becomes 250. A zero duration gives an
                    ' infinite or NaN quotient, Convert.ToInt32 throws, and the empty Catch skips
                    ' the update.
                    trb_musicposition.Value = Convert.ToInt32((radiostream.Ctlcontrols.currentPosition / radiostream.currentMedia.duration) * 1000)
                    frmMini.trb_musicposition.Value = Convert.ToInt32((radiostream.Ctlcontrols.currentPosition / radiostream.currentMedia.duration) * 1000)
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' The button label doubles as state: btn_play_Click reads "Play" to choose between
            ' playing and pausing, so these strings must stay in step with it.
            If radiostream.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                btn_play.Text = "||"
                frmMini.btn_play.Text = "||"
            Else
                btn_play.Text = "Play"
                frmMini.btn_play.Text = "Play"
            End If
        Catch ex As Exception

        End Try

        ' Each tick, any process named youtubepausemelyik with "YouTube" in its main window title
        ' pauses playback.
        If ytpause = True Then
            Dim a As String
            For Each prog As Process In Process.GetProcessesByName(youtubepausemelyik)
                ' InStr returns the 1-based position or 0. Stored in a String and tested with If,
                ' "0" converts to False and any other position to True.
                a = InStr(prog.MainWindowTitle, "YouTube")
                If a Then
                    MusicPlayer.pause()
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Draws the item text in black, centred vertically. Example: a 20 px row and a 15 px font give
    ''' an offset of (20-15)\2 = 2. An empty list passes index -1, Items(-1) throws, and the Catch
    ''' ignores it.
    ''' </summary>
    Private Sub lbox_zene_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbox_zene.DrawItem
        Try
            e.DrawBackground()
            Dim g As Graphics = e.Graphics
            Dim s As String
            Dim drawFont As Font
            Dim drawBrush As Brush

            s = lbox_zene.Items(e.Index).ToString()
            drawFont = lbox_zene.Font
            drawBrush = Brushes.Black
            g.DrawString(s, drawFont, drawBrush, e.Bounds.Left, (e.Bounds.Height - lbox_zene.Font.Height) \ 2 + e.Bounds.Top)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbox_kereses_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbox_kereses.DrawItem
        Try
            e.DrawBackground()
            Dim g As Graphics = e.Graphics
            Dim s As String
            Dim drawFont As Font
            Dim drawBrush As Brush

            s = lbox_kereses.Items(e.Index).ToString()
            drawFont = lbox_kereses.Font
            drawBrush = Brushes.Black
            g.DrawString(s, drawFont, drawBrush, e.Bounds.Left, (e.Bounds.Height - lbox_kereses.Font.Height) \ 2 + e.Bounds.Top)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both owner-drawn lists give every row a fixed height of 20 px.
    ''' </summary>
    Private Sub lbox_zene_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles lbox_kereses.MeasureItem, lbox_zene.MeasureItem
        e.ItemHeight = 20
    End Sub

    ''' <summary>
    ''' A right-click selects the row under the cursor before the context menu acts on it, and
    ''' copies the index to zenelistbox2.
    ''' </summary>
    Private Sub lbox_zene_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbox_zene.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim I As Integer = lbox_zene.IndexFromPoint(New Point(e.X, e.Y))
                If I >= 0 Then
                    lbox_zene.SelectedIndex = I
                    zenelistbox2.SelectedIndex = lbox_zene.SelectedIndex
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same right-click selection for the search results, keeping ZippySearch.ZippyListbox at the
    ''' same index.
    ''' </summary>
    Private Sub lbox_kereses_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbox_kereses.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim I As Integer = lbox_kereses.IndexFromPoint(New Point(e.X, e.Y))
                If I >= 0 Then
                    lbox_kereses.SelectedItem = lbox_kereses.Items(I)
                    ZippySearch.ZippyListbox.SelectedIndex = lbox_kereses.SelectedIndex
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbox_zene_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbox_zene.SelectedIndexChanged
        zenelistbox2.SelectedIndex = lbox_zene.SelectedIndex
    End Sub


    ''' <summary>
    ''' Plays the path or URL stored at the clicked row's index.
    ''' </summary>
    Private Sub lbox_zene_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbox_zene.MouseDoubleClick
        zenelistbox2.SelectedIndex = lbox_zene.SelectedIndex
        radiostream.URL = CStr(zenelistbox2.SelectedItem)
    End Sub

    Private Sub lbox_kereses_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbox_kereses.MouseDoubleClick
        ZippySearch.PlayZippyMusic(lbox_kereses.SelectedIndex)
    End Sub

    Private Sub lbox_kereses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbox_kereses.SelectedIndexChanged
        ZippySearch.ZippyListbox.SelectedIndex = lbox_kereses.SelectedIndex
    End Sub
    ''' <summary>
    ''' Opens a multi-select file dialog and appends each chosen file to both lists in order, with
    ''' its duration from MP3FileInfoReader. Callers run zenemodosit afterwards.
    ''' </summary>
    Public Sub betzene()
        Dim openBox As New OpenFileDialog
        Dim i As Integer

        openBox.Filter = "Audio fájlok (*.mid, *.mp3, *.wav, *.wma, *.m4a, *.m3u, *.pls, *.aac|*.mid;*.mp3;*.wav;*.wma;*.m4a;*.m3u;*.pls;*.aac"
        openBox.Multiselect = True
        openBox.RestoreDirectory = True

        If openBox.ShowDialog() = DialogResult.OK Then
            ' The loop runs from 1 to Length and reads index i - 1, so all files are visited, from
            ' first to last.
            For i = 1 To openBox.FileNames.Length
                zenelistbox2.Items.Add(openBox.FileNames(i - 1))
                Dim w = New MP3FileInfoReader(openBox.FileNames(i - 1))
                Dim s As String = openBox.FileNames(i - 1)
                ' Takes the text after the last path separator. Example: "C:\m\a.mp3" (length 10),
                ' reversed index of "\" is 5, so Substring(5) gives "a.mp3".
                lbox_zene.Items.Add(s.Substring(Len(s) - StrReverse(s).IndexOf(IO.Path.DirectorySeparatorChar)) + "   [" + w.DurationString + "]")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on the STA worker thread started by HozzáadásMappábólToolStripMenuItem_Click. Only the
    ''' top level of the chosen folder is searched, and only "*.mp3" files are taken.
    ''' </summary>
    Public Sub hozzadad()

        Dim MF As New FolderBrowserDialog
        ' Set the help text description for the FolderBrowserDialog.
        MF.Description = "Válaszd ki a mappát, majd kattints az OK gombra!"

        Dim fajlok As String()

        If MF.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' GetFiles returns an empty array for a folder with no mp3 files; UBound is then -1,
            ' so the loop does not run.
            fajlok = Directory.GetFiles(MF.SelectedPath, "*.mp3")
            For i = 0 To UBound(fajlok)
                ' Invoke waits for the lambda to finish, so fajlok(i) is read with the current i;
                ' an asynchronous call could see a later i.
                Me.Invoke(Sub() zenelistbox2.Items.Add(fajlok(i)))
                Dim w = New MP3FileInfoReader(fajlok(i))
                Dim s As String = fajlok(i)
                Dim ss As String = StrReverse(s)
                ' Takes the text after the last directory separator, the same way as in betzene.
                Dim nev = s.Substring(Len(s) - ss.IndexOf(IO.Path.DirectorySeparatorChar))
                ' Like the path, the display name is added through Invoke, so both lists are
                ' changed on the UI thread in the same order.
                Me.Invoke(Sub() lbox_zene.Items.Add(nev + "   [" + w.DurationString + "]"))
            Next
            zenemodosit()
        End If
    End Sub

    ''' <summary>
    ''' Zene hozzáadása drag n drop segítségével. Hozzáadhatunk fájlokat and mappákat is egyaránt.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbox_zene_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbox_zene.DragDrop
        ' Dropped folders add their top-level "*.mp3" files; dropped files of any type are added
        ' as they are.
        Dim files() As String
        files = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each elem As String In files
            If IO.Directory.Exists(elem) Then
                ' Each dropped folder's path is shown in a message box before its files are added.
                MessageBox.Show(elem)
                Dim fajlok As String()
                fajlok = Directory.GetFiles(elem, "*.mp3")
                For i = 0 To UBound(fajlok)

                    ' Invoke runs synchronously; in a drop handler it is already on the UI thread,
                    ' so the lambda simply runs in place.
                    Me.Invoke(Sub() zenelistbox2.Items.Add(fajlok(i)))
                    Dim w = New MP3FileInfoReader(fajlok(i))
                    Dim s As String = fajlok(i)
                    Dim ss As String = StrReverse(s)
                    Dim nev = s.Substring(Len(s) - ss.IndexOf(IO.Path.DirectorySeparatorChar))
                    Me.Invoke(Sub() lbox_zene.Items.Add(nev + "   [" + w.DurationString + "]"))
                Next
            ElseIf IO.File.Exists(elem) Then
                ' A failure while reading a single dropped file is swallowed, and the next dropped
                ' item is still processed.
                Try
                    zenelistbox2.Items.Add(elem)
                    Dim w = New MP3FileInfoReader(elem)
                    Dim s As String = elem
                    lbox_zene.Items.Add(s.Substring(Len(s) - StrReverse(s).IndexOf(IO.Path.DirectorySeparatorChar)) + "   [" + w.DurationString + "]")
                Catch ex As Exception

                End Try
            End If
        Next
        zenemodosit()
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect; other data leaves the effect at None, so DragDrop is
    ''' not raised for it.
    ''' </summary>
    Private Sub lbox_zene_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbox_zene.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    ''' <summary>
    ''' Appends one entry to both lists together, which keeps their indices aligned when a saved
    ''' list is loaded.
    ''' </summary>
    Sub ZeneKezeles(ByVal Nev As String, ByVal URL As String)
        lbox_zene.Items.Add(Nev)
        zenelistbox2.Items.Add(URL)
    End Sub
    ''' <summary>
    ''' Snapshot of the list as last saved or loaded; radiobezar compares it with mostzene.
    ''' </summary>
    Dim eredetizene As String
    Dim mostzene As String
    ''' <summary>
    ''' Builds "name|path" lines for every row and sets both snapshots, marking the current list as
    ''' saved. If the two lists differ in length, indexing throws and the snapshots stay as they
    ''' were.
    ''' </summary>
    Sub mentettezene()
        Try
            Dim X As Integer
            Dim SB As New System.Text.StringBuilder
            For X = 0 To lbox_zene.Items.Count - 1
                SB.AppendLine(lbox_zene.Items(X).ToString & "|" & zenelistbox2.Items(X).ToString)
            Next
            eredetizene = SB.ToString
            mostzene = SB.ToString
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds only the current snapshot in the same format, so any change makes it differ from
    ''' eredetizene until the next save.
    ''' </summary>
    Sub zenemodosit()
        Try
            Dim X As Integer
            Dim SB As New System.Text.StringBuilder

            For X = 0 To lbox_zene.Items.Count - 1
                SB.AppendLine(lbox_zene.Items(X).ToString & "|" & zenelistbox2.Items(X).ToString)
            Next
            mostzene = SB.ToString

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Exits at once when the list matches its saved snapshot; otherwise it exits only if the user
    ''' answers Yes.
    ''' </summary>
    Sub radiobezar()
        ProgramSettings.Volume = trb_musicvolume.Value
        ProgramSettings.LastMusicLoad = radiostream.URL
        If eredetizene = mostzene Then
            Application.Exit()
        Else
            If MessageBox.Show("Zenék listája nincs mentve, biztos bezárod?", "IntoRadio", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Application.Exit()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Applies the start-up settings: window state, optional playlist import, auto-play and the
    ''' shared flags. The three flag assignments come last, so an exception earlier leaves them at
    ''' their defaults.
    ''' </summary>
    Sub settingsbetolt()
        Try
            If ProgramSettings.StartMinimized Then
                WindowState = FormWindowState.Minimized
            End If
            If ProgramSettings.AutoImportMusic Then
                lbox_zene.Items.Clear()
                zenelistbox2.Items.Clear()
                Dim sorr As String
                Try
                    ' zenekhelye is the same file that ListaMentéseToolStripMenuItem1_Click
                    ' writes.
                    r = New System.IO.StreamReader(zenekhelye)
                    Do While r.Peek() > -1
                        sorr = r.ReadLine
                        ' One entry per line as "name|path". A line without "|" throws, and the
                        ' inner Catch stops loading the remaining lines and closes the file. A "|"
                        ' inside the name cuts the path at the next "|".
                        ZeneKezeles(sorr.Split("|")(0), sorr.Split("|")(1))
                    Loop
                    r.Close()
                Catch ex As Exception
                    If r IsNot Nothing Then r.Close()

                End Try
            End If
            If ProgramSettings.AutoPlayLastetMusic Then
                Dim sor As String = ProgramSettings.LastMusicLoad
                Dim melyik As String = FileChecks(sor)
                ' The last URL is played only when FileChecks reports 1 or 2 for it; the result is
                ' a String compared with numbers through implicit conversion.
                If melyik = 1 Or melyik = 2 Then
                    radiostream.URL = sor
                End If
            End If
            veletlenszeru = ProgramSettings.RandomMusic
            ytpause = ProgramSettings.YoutubePause
            youtubepausemelyik = ProgramSettings.YouTubeMelyikPause

        Catch ex As Exception

            MessageBox.Show("Hiba! Mejegyzés: A szoftver olyan mappába lett helyezve, ahol rendszergazdi futtatás szükséges! Helyezd a ProgramData, Asztal, Dokumentumok mappába vagy egy másik meghajtóra!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btn_frissites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_frissites.Click, ttip_frissites.Click
        checkupdates(True)
    End Sub

    Private Sub HozzáadásToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HozzáadásToolStripMenuItem.Click
        betzene()
        zenemodosit()
    End Sub

    Private Sub HozzáadásMappábólToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HozzáadásMappábólToolStripMenuItem.Click
        ' The folder dialog runs on a background thread set to STA, which the dialog requires.
        ' IsBackground lets the process exit even if the dialog is still open.
        Dim szal As Thread = New Thread(AddressOf hozzadad) With {.IsBackground = True}
        szal.SetApartmentState(ApartmentState.STA)
        szal.Start()
    End Sub

    Private Sub EltávolításToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EltávolításToolStripMenuItem.Click
        ' An empty Text means no row is selected.
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Removes from the highest selected index downward so lower indices stay valid.
            ' zenelistbox2 goes first because SelectedIndices changes once lbox_zene loses the
            ' row. Example: with rows 2 and 5 selected, row 5 is removed, then row 2.
            For x As Integer = lbox_zene.SelectedIndices.Count - 1 To 0 Step -1
                zenelistbox2.Items.RemoveAt(lbox_zene.SelectedIndices(x))
                lbox_zene.Items.RemoveAt(lbox_zene.SelectedIndices(x))
            Next
            zenemodosit()
        End If
    End Sub
    
    Private Sub ListaTörléseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaTörléseToolStripMenuItem.Click
        lbox_zene.Items.Clear()
        zenelistbox2.Items.Clear()
        zenemodosit()
    End Sub

    ''' <summary>
    ''' A zenék listájának importálása a config fájlból.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ListaBetöltéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaBetöltéseToolStripMenuItem.Click

        ' Entries are appended to the current list, not replacing it, and each line is split at
        ' "|" into name and path. A bad line ends the import with an error message after earlier
        ' lines were added.
        Try
            Dim sorr As String
            r = New System.IO.StreamReader(zenekhelye)
            Do While r.Peek() > -1
                sorr = r.ReadLine
                ZeneKezeles(sorr.Split("|")(0), sorr.Split("|")(1))
            Loop
            r.Close()
            zenemodosit()
            MessageBox.Show("Az importálás sikeresen megtörtént!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            If r IsNot Nothing Then r.Close()
            MessageBox.Show("Hiba: " + ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ListaMentéseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaMentéseToolStripMenuItem1.Click
        Try
            Dim x As Integer
            ' Writes one "name|path" line per row, the format that settingsbetolt and the import
            ' handler read back. The snapshot is refreshed only after the file is closed.
            w = New System.IO.StreamWriter(zenekhelye)
            For x = 0 To lbox_zene.Items.Count - 1
                w.WriteLine(lbox_zene.Items(x) & "|" & zenelistbox2.Items(x))

            Next
            w.Close()
            mentettezene()
            MessageBox.Show("A zenék listája sikeresen mentve!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Hiba: " + ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub FájltTartalmazóMappaMegnyitásaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Click
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' FileChecks returning "1" is the case where explorer is opened with the file
            ' selected; any other result shows the "radio URL or missing file" message.
            If FileChecks(zenelistbox2.SelectedItem) = "1" Then
                System.Diagnostics.Process.Start("explorer.exe", "/select,""" + zenelistbox2.SelectedItem + """")
            Else
                MessageBox.Show("A kiválasztott sor rádió URL-t tartalmaz vagy a fájl már nem létezik!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub FájlTörléseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájlTörléseToolStripMenuItem.Click
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Only Yes deletes; No and Cancel both leave the file.
            If (MessageBox.Show("Biztos, hogy törlöd az adott zenét a meghajtóról?", "IntoRadio", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) = DialogResult.Yes) Then
                'Törlés
                If radiostream.URL = zenelistbox2.SelectedItem Then
                    radiostream.Ctlcontrols.stop()
                    Thread.Sleep(100)
                End If
                ' If File.Delete throws, the Catch shows the error and the rows stay in both
                ' lists.
                Try
                    System.IO.File.Delete(zenelistbox2.SelectedItem)
                    For x As Integer = lbox_zene.SelectedIndices.Count - 1 To 0 Step -1
                        zenelistbox2.Items.RemoveAt(lbox_zene.SelectedIndices(x))
                        lbox_zene.Items.RemoveAt(lbox_zene.SelectedIndices(x))
                    Next
                    zenemodosit()
                    MessageBox.Show("A fájl sikeresen törölve lett!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show("Hiba:" + ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' The edit dialog runs modally, and the snapshot is refreshed afterwards in case it changed
    ''' the lists.
    ''' </summary>
    Private Sub ZenecímHelySzerkesztéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZenecímHelySzerkesztéseToolStripMenuItem.Click
        frmSzerk.ShowDialog()
        zenemodosit()
    End Sub

    Private Sub CimkékSzerkesztéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CimkékSzerkesztéseToolStripMenuItem.Click
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim fajl As String = zenelistbox2.SelectedItem
            If System.IO.File.Exists(fajl) Then
                Dim info As New System.IO.FileInfo(fajl)
                ' The extension comparison is case-sensitive, so ".MP3" takes the "mp3 only"
                ' branch.
                If info.Extension = ".mp3" Then
                    frmId3.ShowDialog()
                Else
                    MessageBox.Show("Csak mp3 fájloknál támogatott ez a funkció!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("A fájl nem létezik!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub FájinformációToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájinformációToolStripMenuItem.Click
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If System.IO.File.Exists(zenelistbox2.SelectedItem) Then
                Dim informacio As New frmInformacio(zenelistbox2.SelectedItem)
                informacio.Show()
            Else
                MessageBox.Show("A fájl nem létezik!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub


    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.click
        MusicPlayer.kovetkezo()
    End Sub

    Private Sub btn_prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_prev.click
        MusicPlayer.elozo()
    End Sub

    ''' <summary>
    ''' Chooses the action from the label that Music_players_Tick sets from the play state.
    ''' </summary>
    Private Sub btn_play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_play.click
        If btn_play.Text = "Play" Then
            MusicPlayer.playmusic()
        Else
            MusicPlayer.pause()
        End If
    End Sub

    Private Sub KonvertálásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KonvertálásToolStripMenuItem.Click
        If lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét, amit szeretnél konvertálni!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The form is shown before its source box is filled with the selected path.
            frmKonvertalo.Show()
            frmKonvertalo.from.Text = zenelistbox2.SelectedItem
        End If
    End Sub

    Private Sub AlvásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlvásToolStripMenuItem.Click
        frmAlvas.ShowDialog()
    End Sub

    Dim felvfajl As String
    ''' <summary>
    ''' The recording file is named from a folder and a running number. Example: folder "D:\rec" and
    ''' number "3" give "D:\rec\Felvetel3.mp3", and the stored number becomes 4.
    ''' </summary>
    Private Sub RádióFelvételToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RádióFelvételToolStripMenuItem.Click
        Dim a As String = ProgramSettings.RadioSaveFolder
        If Not System.IO.Directory.Exists(a) Then
            System.IO.Directory.CreateDirectory(a)
        End If
        Dim b As String = ProgramSettings.RadioRecordNumber
        felvfajl = a + "\Felvetel" + b + ".mp3"
        ' The stream URL is taken from the fourth column of the first selected station row.
        Dim urlja As String = lv_listorszag.Items(lv_listorszag.SelectedIndices(0)).SubItems(3).Text

        letolto.DownloadFileAsync(New Uri(urlja), felvfajl)

        ' b is a String; with "+" and an Integer operand VB adds numerically, so "3" + 1 is 4. The
        ' counter advances when a recording starts, whatever its outcome.
        ProgramSettings.RadioRecordNumber = b + 1
        btn_stoprecord.Visible = True

    End Sub

    Private Sub btn_stoprecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stoprecord.Click
        ' Cancelling still raises DownloadFileCompleted, which adds whatever was saved to the
        ' list.
        letolto.CancelAsync()
    End Sub

    Public WithEvents letolto As New WebClient
    ''' <summary>
    ''' Raised when the stream ends and also after CancelAsync. A stopped recording is added to the
    ''' list; a failed download (e.Error without e.Cancelled) shows the failure message instead.
    ''' </summary>
    Private Sub letolto_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles letolto.DownloadFileCompleted
        Try
            btn_stoprecord.Visible = False
            If e.Error IsNot Nothing AndAlso Not e.Cancelled Then Throw e.Error
            zenelistbox2.Items.Add(felvfajl)
            ' Display name is the text after the last "\" of the recording path.
            lbox_zene.Items.Add(felvfajl.Substring(Len(felvfajl) - StrReverse(felvfajl).IndexOf("\")))
            zenemodosit()
            MessageBox.Show("A felvétel sikeresen mentésre került, amelyet hozzáadtunk a zenékhez is!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("A felvétel sikertelen volt! A stream szerver nem támogatja a felvételt!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub list_radioregiok_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list_radioregiok.SelectedIndexChanged
        loadorszag(list_radioregiok.SelectedIndex)
    End Sub

    Private Sub list_radioorszagok_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list_radioorszagok.SelectedIndexChanged
        ' Copies the country index to the hidden parallel list so the matching stored item is
        ' passed to loadradio.
        orszagidlistbox.SelectedIndex = list_radioorszagok.SelectedIndex
        loadradio(orszagidlistbox.SelectedItem)
    End Sub

    Private Sub lv_listorszag_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv_listorszag.MouseDoubleClick
        ' The ";*.nsv" suffix is stripped from the station URL before playback; recording and
        ' add-to-list use the column text as is.
        radiostream.URL = lv_listorszag.Items(lv_listorszag.SelectedIndices(0)).SubItems(3).Text.Replace(";*.nsv", "")
    End Sub

    Private Sub URLHozzáadásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLHozzáadásToolStripMenuItem.Click
        frmAddUrl.ShowDialog()
        zenemodosit()
    End Sub

    Private Sub HozzáadásAListáhozToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HozzáadásAListáhozToolStripMenuItem.Click
        ' Adds the station's first column as the name and its fourth column as the URL, keeping
        ' both lists aligned.
        lbox_zene.Items.Add(lv_listorszag.Items(lv_listorszag.SelectedIndices(0)).SubItems(0).Text)
        zenelistbox2.Items.Add(lv_listorszag.Items(lv_listorszag.SelectedIndices(0)).SubItems(3).Text)
        zenemodosit()
    End Sub


    Private Sub btn_kereses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kereses.Click
        ' A new ZippySearch is built for each search with the result list and both buttons. The
        ' second argument of kereses is 0 here and 10 in btn_kerestovabb_Click.
        Dim kereso As New ZippySearch(lbox_kereses, btn_kereses, btn_kerestovabb)
        kereso.kereses(txt_kereses.Text, 0)
    End Sub

    Private Sub txt_kereses_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_kereses.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim kereso As New ZippySearch(lbox_kereses, btn_kereses, btn_kerestovabb)
            kereso.kereses(txt_kereses.Text, 0)
        End If
    End Sub

    Private Sub btn_kerestovabb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kerestovabb.Click
        Dim kereso As New ZippySearch(lbox_kereses, btn_kereses, btn_kerestovabb)
        kereso.kereses(txt_kereses.Text, 10)
    End Sub

    Private Sub tsm_kereses_hozzaadlista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_kereses_hozzaadlista.Click
        lbox_zene.Items.Add(lbox_kereses.SelectedItem)
        ' Rewrites the stored link before adding it. Example: ".../v/abc/file.html" becomes
        ' ".../musicHQ/abc/0/file.mp3".
        zenelistbox2.Items.Add(ZippySearch.ZippyListbox.SelectedItem.ToString.Replace("/v/", "/musicHQ/").Replace("/file.html", "/0/file.mp3"))
        zenemodosit()
    End Sub

    Private Sub tsm_kereses_megnyitasweboldal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_kereses_megnyitasweboldal.Click
        Dim weboldal As Uri = Nothing
        ' Only an absolute http or https URI is opened; anything else is ignored without a
        ' message.
        If Uri.TryCreate(CStr(ZippySearch.ZippyListbox.SelectedItem), UriKind.Absolute, weboldal) AndAlso
            (weboldal.Scheme = Uri.UriSchemeHttp OrElse weboldal.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(weboldal.AbsoluteUri)
        End If
    End Sub

    Private Sub LinkMásolásaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkMásolásaToolStripMenuItem.Click
        Clipboard.SetText(ZippySearch.ZippyListbox.SelectedItem)
    End Sub

    ''' <summary>
    ''' Menu buttons delegate switching the visible section to DesignerFunctions.
    ''' </summary>
    Private Sub btn_menu_lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_menu_lista.Click
        DesignerFunctions.btn_lista()
    End Sub

    Private Sub btn_menu_radiok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_menu_radiok.Click
        DesignerFunctions.btn_radiok()
    End Sub

    Private Sub btn_menu_kereses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_menu_kereses.Click
        DesignerFunctions.btn_kereses()
    End Sub

    Private Sub trb_musicvolume_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trb_musicvolume.MouseMove

    End Sub
End Class
End Namespace
