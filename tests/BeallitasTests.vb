Imports Microsoft.Win32

Namespace Tests
''' <summary>The settings file, the settings dialog, the settings applied at start, the playlist file and Karbantartás.</summary>
<TestFixture>
Public Class BeallitasTests
    <SetUp>
    Public Sub Elotte()
        UjBeallitasok()
    End Sub

    Private Shared Function RunBejegyzes() As Object
        ' CreateSubKey opens the Run key or creates it, so kulcs is never Nothing. GetValue
        ' returns Nothing when the program has no entry, which the second half of the dialog test
        ' relies on.
        Using kulcs = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            Return kulcs.GetValue("IntoRadio")
        End Using
    End Function

    <Test>
    Public Sub A_parbeszed_kiirja_a_jeloloket_es_a_kovetkezo_megnyitas_visszaolvassa()
        Dim f As frmMain = Foablak()
        Dim mappa As String = Path.Combine(Tmp, "felvetelek")
        Directory.CreateDirectory(mappa)
        ' The browser combo's Enabled state is sampled before and after the boxes are ticked, to
        ' show that ticking the YouTube-pause box enables it.
        Dim verzio As String = "", bongeszoElotte As Boolean, bongeszoUtana As Boolean
        Ablak(Sub(a)
                  Dim b As frmSettings = a
                  verzio = b.lbl_programversion.Text
                  bongeszoElotte = b.cbox_whatbrowserytpause.Enabled
                  For Each c As CheckBox In {b.chk_runwin, b.chk_minimize, b.chk_checkupdate, b.chk_updateinstall, b.chk_futtatzeneimport, b.chk_futtataskorutoljarahallgat, b.chk_veletlenszerulejatszas, b.chk_youtubeszunet}
                      c.Checked = True
                  Next
                  bongeszoUtana = b.cbox_whatbrowserytpause.Enabled
                  b.cbox_whatbrowserytpause.SelectedItem = "Mozilla Firefox"
                  ' Tallozas sets up the folder that the browse button's dialog should return, so
                  ' it must come before the click on btn_felvetelhelyetalloz.
                  Tallozas(mappa)
                  Kattint(b.btn_felvetelhelyetalloz)
                  ' Closing the dialog is what writes the settings; every ini, registry and
                  ' shared-field check below runs after this point.
                  b.Close()
              End Sub)
        Kattint(f.btn_beallitasok)
        Assert.AreEqual("1.0.0.0", verzio)
        Assert.IsFalse(bongeszoElotte)
        Assert.IsTrue(bongeszoUtana)
        ' Each checkbox maps to one key in the Settings section, and every key is stored as the
        ' text True.
        For Each kulcs As String In {"RunWithWin", "Minimized", "AutoUpdateCheck", "AutoUpdateInstall", "AutoImportMusic", "AutoPlayLastetMusic", "RandomMusic", "YoutubePause"}
            Assert.AreEqual("True", ini.ReadValue("Settings", kulcs), kulcs)
        Next
        ' The browser chosen by its display name is stored under a short process-style name, which
        ' is also copied into frmMain.youtubepausemelyik.
        Assert.AreEqual("firefox", ini.ReadValue("Other", "YouTubeMelyikPause"))
        Assert.AreEqual(mappa, ini.ReadValue("Other", "RadioSaveFolder"))
        ' With the run-at-start box ticked, the registry value must contain the program's own
        ' path.
        StringAssert.Contains(Application.ExecutablePath, CStr(RunBejegyzes()))
        Assert.IsTrue(frmMain.veletlenszeru AndAlso frmMain.ytpause)
        Assert.AreEqual("firefox", frmMain.youtubepausemelyik)

        Dim ujra As New List(Of Boolean)
        Ablak(Sub(a)
                  Dim b As frmSettings = a
                  ' The second opening must read back every value the first one stored, including
                  ' the recording folder's text.
                  ujra.AddRange({b.chk_runwin.Checked, b.chk_veletlenszerulejatszas.Checked, b.cbox_whatbrowserytpause.Text = "Mozilla Firefox", b.txt_radiofelvetelmenthely.Text = mappa})
                  b.chk_runwin.Checked = False
                  b.chk_youtubeszunet.Checked = False
                  ' Unticking the YouTube-pause box must disable the browser combo again, which
                  ' gives the last False in the expected list.
                  ujra.Add(b.cbox_whatbrowserytpause.Enabled)
                  b.Close()
              End Sub)
        Kattint(f.nctx_settings)
        CollectionAssert.AreEqual({True, True, True, True, False}, ujra)
        ' Unticking run-at-start removes the registry value, so GetValue returns Nothing, and the
        ' ini records False.
        Assert.IsNull(RunBejegyzes())
        Assert.AreEqual("False", ini.ReadValue("Settings", "RunWithWin"))
    End Sub

    <Test>
    Public Sub Indulaskor_betolti_a_listat_lejatssza_az_utolsot_es_kilepeskor_menti_a_hangerot()
        ' The program is closed before the settings and playlist file are prepared, because they
        ' are applied only at start.
        Bezar()
        Dim dal As String = Hang("utolso.mp3", 5)
        ' Each playlist line is a name and a path joined by a pipe. The third line has no pipe, so
        ' only two entries load, and the URL list keeps the same order as the names.
        File.WriteAllLines(zenekhelye, {"Első|" & dal, "Rádió|http://stream.radio.example/live/wien.mp3", "rossz sor"})
        ProgramSettings.AutoImportMusic = True
        ProgramSettings.AutoPlayLastetMusic = True
        ProgramSettings.LastMusicLoad = dal
        ProgramSettings.RandomMusic = True
        ProgramSettings.YoutubePause = True
        ProgramSettings.YouTubeMelyikPause = "chrome"
        ' Volume is stored as text. The value 30 must reach both the volume bar and the player.
        ProgramSettings.Volume = "30"
        ' The shared fields are cleared so the checks that follow prove the start itself copied
        ' them from the settings.
        frmMain.veletlenszeru = False
        frmMain.ytpause = False
        Dim f As frmMain = Indit()
        CollectionAssert.AreEqual({"Első", "Rádió"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({dal, "http://stream.radio.example/live/wien.mp3"}, frmMain.zenelistbox2.Items)
        Assert.AreEqual(dal, f.radiostream.URL)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, f.radiostream.playState)
        Assert.IsTrue(frmMain.veletlenszeru AndAlso frmMain.ytpause)
        Assert.AreEqual("chrome", frmMain.youtubepausemelyik)
        Assert.AreEqual(30, f.trb_musicvolume.Value)
        Assert.AreEqual(30, f.radiostream.settings.volume)
        ' The line without "|" ends the loading and leaves the file free to be saved over.
        Kattint(f.ListaMentéseToolStripMenuItem1)
        ' Saving writes back only the two valid entries, in the same name and path form.
        Assert.AreEqual({"Első|" & dal, "Rádió|http://stream.radio.example/live/wien.mp3"}, File.ReadAllLines(zenekhelye))

        f.trb_musicvolume.Value = 70
        f.radiostream.URL = "http://stream.radio.example/live/hudson.mp3"
        ' Closing the program stores the current volume bar value and the player's current URL as
        ' text settings.
        Bezar()
        Assert.AreEqual("70", ProgramSettings.Volume)
        Assert.AreEqual("http://stream.radio.example/live/hudson.mp3", ProgramSettings.LastMusicLoad)
    End Sub

    <Test>
    Public Sub A_lista_mentese_es_betoltese_es_a_mentetlen_lista_kerdese()
        Dim f As frmMain = Foablak()
        Ablak(Sub(a)
                  Dim u As frmAddUrl = a
                  u.TextBox1.Text = "Wien"
                  u.TextBox2.Text = "http://stream.radio.example/live/wien.mp3"
                  Kattint(u.Button1)
              End Sub)
        Kattint(f.URLHozzáadásToolStripMenuItem)
        ' A saved list has one name and URL line per entry, and a single confirmation message.
        Kattint(f.ListaMentéseToolStripMenuItem1)
        Assert.AreEqual({"Wien|http://stream.radio.example/live/wien.mp3"}, File.ReadAllLines(zenekhelye))
        CollectionAssert.AreEqual({"A zenék listája sikeresen mentve!"}, Uzenetek)

        ' Loading appends the file's entries to the list already shown, so the name appears twice.
        ' The URL list holds only that one distinct address.
        Kattint(f.ListaBetöltéseToolStripMenuItem)
        CollectionAssert.AreEqual({"Wien", "Wien"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual(frmMain.zenelistbox2.Items.Cast(Of String).Distinct(), {"http://stream.radio.example/live/wien.mp3"})
        File.AppendAllLines(zenekhelye, {"rossz sor"})
        Kattint(f.ListaBetöltéseToolStripMenuItem)
        ' An appended line without a pipe makes loading fail, and the failure is reported as a
        ' message starting with Hiba.
        StringAssert.StartsWith("Hiba: ", Uzenetek.Last)

        Torol()
        ' Torol clears the recorded messages. Valasz answers the next question with No, so the
        ' close is cancelled and the window stays open.
        Valasz(DialogResult.No)
        Kattint(f.btn_bezaras)
        CollectionAssert.AreEqual({"Zenék listája nincs mentve, biztos bezárod?"}, Uzenetek)
        Assert.IsFalse(f.IsDisposed)

        Kattint(f.ListaMentéseToolStripMenuItem1)
        ' The save writes out the list in memory, so the bad line that was only in the file
        ' disappears.
        CollectionAssert.DoesNotContain(File.ReadAllLines(zenekhelye), "rossz sor")
        Torol()
        Kattint(f.btn_bezaras)
        ' After a save, closing asks nothing and the window is disposed.
        CollectionAssert.IsEmpty(Uzenetek)
        Assert.IsTrue(f.IsDisposed)
    End Sub

    <Test>
    Public Sub A_karbantartas_torli_a_kijelolt_fajlokat_es_ujraindit()
        Dim f As frmMain = Foablak()
        File.WriteAllText(zenekhelye, "")
        f.radiostream.URL = "http://stream.radio.example/live/wien.mp3"
        ' Shown without ShowDialog: under Mono, Application.Exit does not end a dialog's loop.
        Dim b As frmSettings = My.MyProject.Forms.frmSettings
        b.Show()
        Kattint(b.btn_felujitas)
        ' Pressing the button with no box ticked only shows a message and deletes nothing.
        CollectionAssert.AreEqual({"Legalább egy törlendő fájlt ki kell jelölnöd!"}, Uzenetek)
        b.chk_felujitbeallitasok.Checked = True
        b.chk_felujitzene.Checked = True
        Valasz(DialogResult.Yes)
        Kattint(b.btn_felujitas)
        ' After the Yes answer, playback stops and the window closes. Both the settings file and
        ' the playlist file are deleted, and a new process is expected within 10 seconds.
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, f.radiostream.playState)
        Assert.IsTrue(f.IsDisposed)
        Assert.IsFalse(File.Exists(beallitasokhelye))
        Assert.IsFalse(File.Exists(zenekhelye))
        Assert.IsTrue(Amig(Function() UjPeldany() > 0, 10000), "újraindítás")
        Leallitja()
    End Sub

    ''' <summary>The restarted program: another process running intoradio.exe.</summary>
    Private Shared Function UjPeldany() As Integer
        ' Each numeric folder under /proc is a process id. Every process but this one is checked
        ' for intoradio.exe in its command line.
        For Each p As String In Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Integer.TryParse(Path.GetFileName(p), pid) AndAlso pid <> Diagnostics.Process.GetCurrentProcess().Id Then
                Try
                    ' A process can exit, or its command line can be unreadable, between the
                    ' listing and the read. Such errors are ignored and the search moves on.
                    If File.ReadAllText(Path.Combine(p, "cmdline")).Contains("intoradio.exe") Then Return pid
                Catch ex As Exception
                End Try
            End If
        Next
        Return 0
    End Function

    Private Shared Sub Leallitja()
        ' Processes are killed one at a time, with a 200 ms pause each time, until the scan finds
        ' none left running the program.
        Dim pid As Integer = UjPeldany()
        While pid > 0
            Diagnostics.Process.GetProcessById(pid).Kill()
            Var(200)
            pid = UjPeldany()
        End While
    End Sub

    <Test>
    Public Sub A_hianyzo_vagy_ervenytelen_beallitas_az_alapertelmezest_kapja()
        ' The text 1 is not a valid Boolean for Minimized. StartMinimized reads it as False and
        ' writes False back into the file.
        ini.WriteValue("Settings", "Minimized", "1")
        Assert.IsFalse(ProgramSettings.StartMinimized)
        Assert.AreEqual("False", ini.ReadValue("Settings", "Minimized"))
        ' Keys missing from a fresh file read as defaults: volume 50, the default browser name,
        ' False, and a save folder ending in YouTubeMusic. YoutubeKliens is also written back as
        ' False.
        Assert.AreEqual("50", ProgramSettings.Volume)
        Assert.AreEqual("iexplore", ProgramSettings.YouTubeMelyikPause)
        Assert.IsFalse(ProgramSettings.YoutubeKliens)
        StringAssert.EndsWith("YouTubeMusic", ProgramSettings.YoutubeSaveFolder)
        Assert.AreEqual("False", ini.ReadValue("Settings", "YoutubeKliens"))
    End Sub

    <Test>
    Public Sub A_FileChecks_helyi_fajlra_webcimre_es_hianyzo_fajlra()
        Dim dal As String = Hang("van.mp3", 1)
        ' FileChecks returns text codes: 1 for an existing local file, 2 for a web address, and 0
        ' for a missing file.
        Assert.AreEqual("1", FileChecks(dal))
        Assert.AreEqual("2", FileChecks("http://stream.radio.example/live/wien.mp3"))
        Assert.AreEqual("0", FileChecks(Path.Combine(Tmp, "nincs.mp3")))
    End Sub
End Class
End Namespace
