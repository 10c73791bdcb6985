Namespace Tests
''' <summary>The Lista page, the play buttons of the main window and the mini player, the playlist's menu.</summary>
<TestFixture>
Public Class ListaTests
    Private f As frmMain

    <SetUp>
    Public Sub Elotte()
        f = Foablak()
    End Sub

    Private Sub Lista(ByVal ParamArray fajlok As String())
        For Each fajl As String In fajlok
            f.ZeneKezeles(Path.GetFileName(fajl), fajl)
        Next
        ' zenemodosit runs once after all entries have been added.
        f.zenemodosit()
    End Sub

    Private Sub Kijelol(ByVal index As Integer)
        f.lbox_zene.SelectedIndex = index
        ' The short wait after changing the selection gives the selection-change handling time to
        ' run before the next action.
        Var(20)
    End Sub

    ''' <summary>Right-clicks the entry at the index, as before opening the playlist's menu.</summary>
    Private Sub Jobbklikk(ByVal index As Integer)
        Dim sor As Drawing.Rectangle = f.lbox_zene.GetItemRectangle(index)
        ' The right button is pressed 5 pixels inside the row at its vertical middle, so the row
        ' under the point is the one the menu acts on.
        Egeresemeny(f.lbox_zene, "MouseDown", sor.X + 5, sor.Y + sor.Height \ 2, MouseButtons.Right)
    End Sub

    <Test>
    Public Sub Fajlok_mappa_es_behuzas_hozzaadasa_a_hosszukkal()
        Dim a As String = Hang("a.mp3", 2), b As String = Hang("b.mp3", 3)
        Tallozas(a, b)
        Kattint(f.HozzáadásToolStripMenuItem)
        ' Each shown entry is the file name, three spaces and the duration in minutes and seconds,
        ' while the parallel URL list holds the full paths.
        CollectionAssert.AreEqual({"a.mp3   [0:02]", "b.mp3   [0:03]"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({a, b}, frmMain.zenelistbox2.Items)

        Dim mappa As String = Path.Combine(Tmp, "mappa")
        Directory.CreateDirectory(mappa)
        File.Copy(a, Path.Combine(mappa, "c.mp3"), True)
        File.WriteAllText(Path.Combine(mappa, "rossz.mp3"), "nem hang")
        Tallozas(mappa)
        Kattint(f.HozzáadásMappábólToolStripMenuItem)
        ' Adding a folder finishes asynchronously, so the count is polled. A file that is not
        ' audio gets a 0:00 length, and AreEquivalent allows the two folder files in either order.
        Assert.IsTrue(Amig(Function() f.lbox_zene.Items.Count = 4))
        CollectionAssert.AreEquivalent({"c.mp3   [0:02]", "rossz.mp3   [0:00]"}, f.lbox_zene.Items.Cast(Of String).Skip(2))

        Dim d As String = Hang("d.mp3", 1)
        f.mentettezene()
        ' Dropping a file and a folder adds the file first, at index 4, then the folder's two
        ' files, for seven entries. The first word of every shown name must match the file name of
        ' the path at the same index.
        Esemeny(f.lbox_zene, "DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {d, mappa}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.AreEqual(7, f.lbox_zene.Items.Count)
        Assert.AreEqual("d.mp3   [0:01]", f.lbox_zene.Items(4))
        CollectionAssert.AreEqual(f.lbox_zene.Items.Cast(Of String).Select(Function(x) x.Split(" "c)(0)), frmMain.zenelistbox2.Items.Cast(Of String).Select(Function(x) Path.GetFileName(x)))
        ' mentettezene runs before the drop, so the drop is the change that
        ' Mentetlen_listat_kerdez is checked against.
        Mentetlen_listat_kerdez(f)
    End Sub

    <Test>
    Public Sub URL_hozzaadasa_nevvel_ures_mezo_es_fajlmegoszto_link()
        For Each adat As String() In {New String() {"", "http://stream.radio.example/live/wien.mp3"}, New String() {"Wien", "http://stream.radio.example/live/wien.mp3"}, New String() {"Zippy", "http://www12.zippyshare.com/v/Dv/file.html"}}
            Ablak(Sub(a)
                      Dim u As frmAddUrl = a
                      u.TextBox1.Text = adat(0)
                      u.TextBox2.Text = adat(1)
                      Kattint(u.Button1)
                      ' A refused entry leaves the dialog open, so it is closed here to let the
                      ' loop open the next one.
                      If u.Visible Then u.Close()
                  End Sub)
            Kattint(f.URLHozzáadásToolStripMenuItem)
        Next
        CollectionAssert.AreEqual({"Üres mező nem adható hozzá!"}, Uzenetek)
        CollectionAssert.AreEqual({"Wien", "Zippy"}, f.lbox_zene.Items)
        ' An empty name is refused with a message and nothing is added. A file-sharing page link
        ' is stored rewritten to its direct mp3 address.
        CollectionAssert.AreEqual({"http://stream.radio.example/live/wien.mp3", "http://www12.zippyshare.com/musicHQ/Dv/0/file.mp3"}, frmMain.zenelistbox2.Items)
    End Sub

    <Test>
    Public Sub Szerkesztes_eltavolitas_es_lista_torlese()
        Kattint(f.ZenecímHelySzerkesztéseToolStripMenuItem)
        CollectionAssert.AreEqual({"Jelölj ki egy zenét!"}, Uzenetek)

        Lista("/z/a.mp3", "/z/b.mp3", "/z/c.mp3")
        Kijelol(1)
        Ablak(Sub(a)
                  Dim sz As frmSzerk = a
                  sz.TextBox1.Text = ""
                  ' An empty name is refused and the dialog stays open, so the second Button1
                  ' click saves the corrected name and path for row 1 only.
                  Kattint(sz.Button1)
                  sz.TextBox1.Text = "Bé"
                  sz.TextBox2.Text = "/z/be.mp3"
                  Kattint(sz.Button1)
              End Sub)
        Kattint(f.ZenecímHelySzerkesztéseToolStripMenuItem)
        CollectionAssert.AreEqual({"a.mp3", "Bé", "c.mp3"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({"/z/a.mp3", "/z/be.mp3", "/z/c.mp3"}, frmMain.zenelistbox2.Items)
        Assert.AreEqual("Üres mező nem menthető!", Uzenetek.Last)

        Kijelol(0)
        ' Removing row 0 drops the name and its path together, keeping the two lists aligned.
        Kattint(f.EltávolításToolStripMenuItem)
        CollectionAssert.AreEqual({"Bé", "c.mp3"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({"/z/be.mp3", "/z/c.mp3"}, frmMain.zenelistbox2.Items)
        Kattint(f.ListaTörléseToolStripMenuItem)
        Assert.AreEqual(0, f.lbox_zene.Items.Count + frmMain.zenelistbox2.Items.Count)
    End Sub

    <Test>
    Public Sub Lejatszas_szunet_kovetkezo_elozo_a_foablakbol_es_a_mini_lejatszobol()
        Dim a As String = Hang("a.mp3", 30), b As String = Hang("b.mp3", 30)
        Lista(a, b)
        Kijelol(0)
        Kattint(f.btn_play)
        Assert.AreEqual(a, f.radiostream.URL)
        Var(150)
        ' The play button of both the main window and the mini player shows two bars while playing
        ' and Play while paused. The 150 ms waits let the player's state change reach them.
        Assert.AreEqual("||", f.btn_play.Text)
        Assert.AreEqual("||", Mini.btn_play.Text)
        Kattint(f.btn_play)
        Var(150)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPaused, f.radiostream.playState)
        Assert.AreEqual("Play", f.btn_play.Text)
        Kattint(Mini.btn_play)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, f.radiostream.playState)
        ' Next and previous behave the same from either window, so a mix of the two must still
        ' step between a and b.
        Kattint(Mini.btn_next)
        Assert.AreEqual(b, f.radiostream.URL)
        Kattint(f.btn_prev)
        Assert.AreEqual(a, f.radiostream.URL)
        Kattint(f.btn_next)
        Kattint(Mini.btn_prev)
        Assert.AreEqual(a, f.radiostream.URL)

        ' With the URL cleared, a double click plays the selected row. The same point clicked
        ' after selecting row 1 plays b, so the selection decides, not the point.
        f.radiostream.URL = ""
        Esemeny(f.lbox_zene, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 25, 0))
        Kijelol(1)
        Esemeny(f.lbox_zene, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 25, 0))
        Assert.AreEqual(b, f.radiostream.URL)
    End Sub

    <Test>
    Public Sub Kovetkezo_es_elozo_a_lista_vegein_megall_es_atlepi_a_hianyzo_fajlt()
        Dim a As String = Hang("a.mp3", 30), c As String = Hang("c.mp3", 30)
        ' The missing file in the middle is skipped in both directions without any message.
        Lista(a, Path.Combine(Tmp, "nincs.mp3"), c)
        Kijelol(0)
        Kattint(f.btn_next)
        Assert.AreEqual(c, f.radiostream.URL)
        Assert.AreEqual(2, f.lbox_zene.SelectedIndex)
        ' At the last row, next leaves the selection and the playing file unchanged. At the first
        ' row, previous does the same.
        Kattint(f.btn_next)
        Assert.AreEqual(2, f.lbox_zene.SelectedIndex)
        Assert.AreEqual(c, f.radiostream.URL)
        Kattint(f.btn_prev)
        Assert.AreEqual(a, f.radiostream.URL)
        Assert.AreEqual(0, f.lbox_zene.SelectedIndex)
        Kattint(f.btn_prev)
        Assert.AreEqual(0, f.lbox_zene.SelectedIndex)
        CollectionAssert.IsEmpty(Uzenetek)
    End Sub

    <Test>
    Public Sub Veletlenszeru_sorrendben_a_lista_vegen_is_tovabblep()
        Dim a As String = Hang("a.mp3", 30), b As String = Hang("b.mp3", 30)
        Lista(a, b)
        Kijelol(1)
        f.radiostream.URL = ""
        ' In random order, next keeps playing even from the last row. The selected row must match
        ' the URL played.
        frmMain.veletlenszeru = True
        Kattint(f.btn_next)
        CollectionAssert.Contains({a, b}, f.radiostream.URL)
        Assert.AreEqual(frmMain.zenelistbox2.Items(f.lbox_zene.SelectedIndex), f.radiostream.URL)
    End Sub

    <Test>
    Public Sub A_pozicio_es_hangero_savok_az_ido_es_a_szam_vegen_a_kovetkezo()
        Dim a As String = Hang("a.mp3", 20), b As String = Hang("b.mp3", 2)
        Lista(a, b)
        Kijelol(0)
        Kattint(f.btn_play)
        Dim sav As AresioTrackBar = f.trb_musicposition
        ' Pressing at half the bar's width seeks to 10 of the 20 seconds. After 300 ms the label
        ' shows 10 or 11 seconds, the mini player copies it, and the bar sits near 500.
        Egeresemeny(sav, "MouseDown", sav.Width \ 2, 5)
        Kattint(sav)
        Assert.AreEqual(10, f.radiostream.Ctlcontrols.currentPosition, 0.5)
        Var(300)
        StringAssert.IsMatch("^00:00:1[01]/00:00:20$", f.lbl_musicposition.Text)
        Assert.AreEqual(f.lbl_musicposition.Text, Mini.lbl_musicposition.Text)
        Assert.AreEqual(500, sav.Value, 20)

        ' A mouse move alone sets the volume from the pointer's share of the width, so a quarter
        ' gives 25 and three quarters gives 75 on either bar, and the main bar follows the mini
        ' one.
        Egeresemeny(f.trb_musicvolume, "MouseMove", f.trb_musicvolume.Width \ 4, 5)
        Assert.AreEqual(25, f.radiostream.settings.volume, 1)
        Egeresemeny(Mini.trb_musicvolume, "MouseMove", Mini.trb_musicvolume.Width * 3 \ 4, 5)
        Assert.AreEqual(75, f.radiostream.settings.volume, 1)
        Assert.AreEqual(f.radiostream.settings.volume, f.trb_musicvolume.Value)

        ' Seeking to the last pixel of the 20-second track ends it, and the next entry b must
        ' start within 3 seconds.
        Egeresemeny(Mini.trb_musicposition, "MouseDown", Mini.trb_musicposition.Width - 1, 5)
        Kattint(Mini.trb_musicposition)
        Assert.IsTrue(Amig(Function() f.radiostream.URL = b, 3000), "a szám végén a következő")
    End Sub

    <Test>
    Public Sub Fajl_torlese_es_a_tartalmazo_mappa_megnyitasa()
        ' Two entries of the same name from two folders: the right-click picks the second.
        Dim a As String = Hang("torlendo.mp3", 30)
        Dim elso As String = Path.Combine(Tmp, "elso", "torlendo.mp3")
        Directory.CreateDirectory(Path.GetDirectoryName(elso))
        File.Copy(a, elso, True)
        Lista(elso, a, "http://stream.radio.example/live/wien.mp3")
        f.mentettezene()
        ' The right click selects row 1, so the folder opening command must name a, the second of
        ' the two same-named files.
        Jobbklikk(1)
        Kattint(f.FájltTartalmazóMappaMegnyitásaToolStripMenuItem)
        Assert.IsTrue(Amig(Function() Naplo().Contains("explorer.exe /select," & a)), Naplo())
        Kijelol(2)
        Kattint(f.FájltTartalmazóMappaMegnyitásaToolStripMenuItem)
        ' Row 2 holds a web address, so opening its folder is refused with a message.
        CollectionAssert.AreEqual({"A kiválasztott sor rádió URL-t tartalmaz vagy a fájl már nem létezik!"}, Uzenetek)

        Jobbklikk(1)
        Kattint(f.btn_play)
        Valasz(DialogResult.Yes)
        Kattint(f.FájlTörléseToolStripMenuItem)
        Assert.IsFalse(File.Exists(a))
        Assert.IsTrue(File.Exists(elso))
        ' Deleting the file that is playing stops playback and removes only that entry's name and
        ' path. The file in the other folder is left on disk.
        Assert.AreNotEqual(WMPLib.WMPPlayState.wmppsPlaying, f.radiostream.playState)
        CollectionAssert.AreEqual({elso, "http://stream.radio.example/live/wien.mp3"}, frmMain.zenelistbox2.Items)
        Assert.AreEqual("A fájl sikeresen törölve lett!", Uzenetek.Last)
        Mentetlen_listat_kerdez(f)
    End Sub

    <Test>
    Public Sub A_mini_lejatszo_huzhato_es_dupla_kattintasra_visszahozza_a_foablakot()
        Dim m As frmMini = Mini()
        f.Hide()
        m.Show()
        m.Location = New Drawing.Point(400, 300)
        Cursor.Position = New Drawing.Point(420, 305)
        Egeresemeny(m.lbl_radiocim, "MouseDown", 16, 3)
        Cursor.Position = New Drawing.Point(520, 405)
        Egeresemeny(m.lbl_radiocim, "MouseMove", 116, 103)
        ' The mini player also moves by the cursor's travel. The cursor goes from 420,305 to
        ' 520,405, so the window moves from 400,300 to 500,400.
        Assert.AreEqual(New Drawing.Point(500, 400), m.Location)
        ' Double-clicking the title shows the main window again and hides the mini player.
        Esemeny(m.lbl_radiocim, "DoubleClick", EventArgs.Empty)
        Assert.IsTrue(Amig(Function() f.Visible AndAlso Not m.Visible))
    End Sub
End Class
End Namespace
