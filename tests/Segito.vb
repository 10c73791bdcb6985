Imports System.Diagnostics
Imports System.Reflection

Namespace Tests
''' <summary>
''' Test helpers: the environment the program runs in here (the web stand-in as proxy, the stand-in
''' scripts first on PATH, a fresh settings file), the program's start, and a watcher that answers
''' the modal windows (message boxes, file and folder dialogs, the program's dialogs) that a job
''' opens, with the handlers that a test queued.
''' </summary>
Public Module Segito
    Public ReadOnly Mappa As String = Application.StartupPath
    Public ReadOnly Tmp As String = Path.Combine(Path.GetTempPath(), "intoradio-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Naplofajl As String = Path.Combine(Tmp, "standin.log")
    Public Web As String
    Private webSzerver As Process

    ''' <summary>The texts of the message boxes shown since the last Torol.</summary>
    Public ReadOnly Uzenetek As New List(Of String)
    Private ReadOnly kezelok As New Queue(Of Action(Of Form))
    Private WithEvents figyelo As New Timer With {.Interval = 40}
    Private ReadOnly kezelt As New HashSet(Of Form)

    Public Sub Kornyezet()
        Directory.CreateDirectory(Tmp)
        Web = Path.Combine(Tmp, "web")
        Masol(Path.Combine(Mappa, "web"), Web)
        Dim port As Integer = SzabadPort()
        webSzerver = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Mappa, "WebStandIn.exe") & """ " & port & " """ & Web & """ 1800") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        webSzerver.StandardOutput.ReadLine()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        ' A no_proxy from the caller's environment would send the requests past the stand-in.
        Environment.SetEnvironmentVariable("no_proxy", Nothing)
        Environment.SetEnvironmentVariable("NO_PROXY", Nothing)
        Dim gyoker As String = Mappa
        While Not Directory.Exists(Path.Combine(gyoker, "stubs", "bin"))
            gyoker = Path.GetDirectoryName(gyoker)
        End While
        Environment.SetEnvironmentVariable("PATH", Path.Combine(gyoker, "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("INTORADIO_STANDIN_LOG", Naplofajl)
        UjBeallitasok()
        figyelo.Start()
    End Sub

    ''' <summary>A fresh settings file that points the search at the web stand-in, and no playlist file.</summary>
    Public Sub UjBeallitasok()
        File.Delete(beallitasokhelye)
        File.Delete(zenekhelye)
        ProgramSettings.GoogleSearch = "http://www.google.hu/search?q="
    End Sub

    ''' <summary>Closes the main form as the user would (its FormClosing runs), so the next Foablak starts it anew.</summary>
    Public Sub Bezar()
        Dim f As frmMain = My.MyProject.Forms.frmMain
        f.Close()
        My.MyProject.Forms.frmMain = Nothing
        Var(50)
    End Sub

    Public Sub Leallit()
        figyelo.Stop()
        If webSzerver IsNot Nothing AndAlso Not webSzerver.HasExited Then webSzerver.Kill()
        Try
            Directory.Delete(Tmp, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Masol(ByVal honnan As String, ByVal hova As String)
        Directory.CreateDirectory(hova)
        For Each f As String In Directory.GetFiles(honnan)
            File.Copy(f, Path.Combine(hova, Path.GetFileName(f)), True)
        Next
        For Each d As String In Directory.GetDirectories(honnan)
            Masol(d, Path.Combine(hova, Path.GetFileName(d)))
        Next
    End Sub

    Private Function SzabadPort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>
    ''' The program's main form as the program starts it (My.Forms' default instance, shown), with
    ''' an empty playlist, the player stopped and the Lista page open.
    ''' </summary>
    Public Function Foablak() As frmMain
        Dim f As frmMain = Indit()
        f.lbox_zene.Items.Clear()
        frmMain.zenelistbox2.Items.Clear()
        f.radiostream.URL = ""
        frmMain.veletlenszeru = False
        frmMain.ytpause = False
        f.zenemodosit()
        DesignerFunctions.btn_lista()
        Var(50)
        Torol()
        Return f
    End Function

    ''' <summary>Closing with X asks about the unsaved list; the answer No keeps the program open.</summary>
    Public Sub Mentetlen_listat_kerdez(ByVal f As frmMain)
        Valasz(DialogResult.No)
        Kattint(f.btn_bezaras)
        Assert.AreEqual("Zenék listája nincs mentve, biztos bezárod?", Uzenetek.LastOrDefault)
        Assert.IsFalse(f.IsDisposed)
    End Sub

    ''' <summary>The mini player as the program uses it (My.Forms' default instance).</summary>
    Public Function Mini() As frmMini
        Return My.MyProject.Forms.frmMini
    End Function

    ''' <summary>The main form shown as the program starts it (its Load runs on the first show).</summary>
    Public Function Indit() As frmMain
        Dim f As frmMain = My.MyProject.Forms.frmMain
        If Not f.Visible Then
            f.WindowState = FormWindowState.Normal
            f.Show()
        End If
        Var(50)
        Return f
    End Function

    ''' <summary>Lets the forms and their timers run for ms milliseconds.</summary>
    Public Sub Var(ByVal ms As Integer)
        Dim ora As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While ora.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>Waits up to ms milliseconds for the condition, letting the forms run.</summary>
    Public Function Amig(ByVal feltetel As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim ora As Stopwatch = Stopwatch.StartNew()
        While Not feltetel()
            If ora.ElapsedMilliseconds > ms Then Return False
            Var(20)
        End While
        Return True
    End Function

    Public Sub Torol()
        Uzenetek.Clear()
        kezelok.Clear()
        File.Delete(Naplofajl)
    End Sub

    ''' <summary>What the stand-in scripts (shutdown, explorer.exe, xdg-open) were called with.</summary>
    Public Function Naplo() As String
        Return If(File.Exists(Naplofajl), File.ReadAllText(Naplofajl), "")
    End Function

    ''' <summary>Queues a handler for the next modal window that opens.</summary>
    Public Sub Ablak(ByVal kezelo As Action(Of Form))
        kezelok.Enqueue(kezelo)
    End Sub

    ''' <summary>Queues the answer for the next message box.</summary>
    Public Sub Valasz(ByVal gomb As DialogResult)
        Ablak(Sub(f) f.DialogResult = gomb)
    End Sub

    ''' <summary>Queues the file names (or the folder) that the next file or folder dialog returns.</summary>
    Public Sub Tallozas(ByVal ParamArray fajlok As String())
        Ablak(Sub(f)
                  Dim dialog As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                  If TypeOf dialog Is FolderBrowserDialog Then
                      CType(dialog, FolderBrowserDialog).SelectedPath = fajlok(0)
                      f.DialogResult = DialogResult.OK
                  Else
                      Dim t As Type = GetType(FileDialog)
                      CType(t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text =
                          If(fajlok.Length = 1, fajlok(0), String.Join(" ", fajlok.Select(Function(x) """" & x & """")))
                      t.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, New Object() {Nothing, EventArgs.Empty})
                  End If
              End Sub)
    End Sub

    Private Sub figyelo_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles figyelo.Tick
        ' A dialog is hidden, not disposed, when it closes; shown again, it is a new window to answer.
        kezelt.RemoveWhere(Function(x) x.IsDisposed OrElse Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse kezelt.Contains(f) Then Continue For
            kezelt.Add(f)
            Dim szoveg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If szoveg IsNot Nothing Then Uzenetek.Add(CStr(szoveg.GetValue(f)))
            If kezelok.Count > 0 Then
                ' Posted, not run inside this tick, so a window that the handler opens is answered too.
                Dim kezelo As Action(Of Form) = kezelok.Dequeue()
                f.BeginInvoke(Sub() kezelo(f))
            ElseIf szoveg IsNot Nothing Then
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>A short sine tone of the given length as an audio file made by ffmpeg.</summary>
    Public Function Hang(ByVal nev As String, ByVal masodperc As Integer) As String
        Dim fajl As String = Path.Combine(Tmp, nev)
        Using p As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-loglevel error -y -f lavfi -i sine=duration=" & masodperc & " -ac 1 -ar 22050 -b:a 32k -write_xing 0 """ & fajl & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Return fajl
    End Function
End Module

<SetUpFixture>
Public Class Kornyezet
    <OneTimeSetUp>
    Public Sub Indul()
        Segito.Kornyezet()
    End Sub

    <OneTimeTearDown>
    Public Sub Vege()
        Segito.Leallit()
    End Sub
End Class
End Namespace

Namespace Tests
Public Module Kattintas
    ''' <summary>Clicks a control or a menu item as the mouse would (its OnClick).</summary>
    Public Sub Kattint(ByVal elem As Object, Optional ByVal futtat As Boolean = True)
        If TypeOf elem Is ToolStripItem Then
            CType(elem, ToolStripItem).PerformClick()
        Else
            elem.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(elem, {EventArgs.Empty})
        End If
        If futtat Then Var(30)
    End Sub
End Module
End Namespace

Namespace Tests
Public Module Eger
    ''' <summary>Raises a control's event through its On… method with the given arguments.</summary>
    Public Sub Esemeny(ByVal elem As Control, ByVal nev As String, ByVal e As EventArgs)
        elem.GetType().GetMethod("On" & nev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(elem, {e})
        Var(30)
    End Sub

    ''' <summary>Raises a control's mouse event (OnMouseDown, OnMouseMove, …) with the left button.</summary>
    Public Sub Egeresemeny(ByVal elem As Control, ByVal nev As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal gomb As MouseButtons = MouseButtons.Left)
        Esemeny(elem, nev, New MouseEventArgs(gomb, 1, x, y, 0))
    End Sub
End Module
End Namespace
