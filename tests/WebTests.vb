Namespace Tests
''' <summary>The Keresés page against the web stand-in, and the update check.</summary>
<TestFixture>
Public Class WebTests
    Private f As frmMain

    <SetUp>
    Public Sub Elotte()
        ' Deletes the settings and playlist files and resets the search address before the form is
        ' fetched.
        UjBeallitasok()
        f = Foablak()
    End Sub

    Private Sub Keres(ByVal mit As String, ByVal gomb As Button)
        f.txt_kereses.Text = mit
        ' Clicks without letting the forms run, so the next check catches both search buttons
        ' disabled while the search is still in progress.
        Kattint(gomb, False)
        Assert.IsFalse(f.btn_kereses.Enabled OrElse f.btn_kerestovabb.Enabled, "futás közben tiltva")
        ' The search counts as finished once both buttons are enabled again, within 15 s; the 50
        ' ms wait afterwards lets the list finish updating.
        Assert.IsTrue(Amig(Function() f.btn_kereses.Enabled AndAlso f.btn_kerestovabb.Enabled, 15000), "a keresés véget ér")
        Var(50)
    End Sub

    <Test>
    Public Sub A_kereses_listazza_a_talalatokat_a_meg_tobb_hozzaadja_a_kovetkezo_lapot()
        Kattint(f.btn_menu_kereses)
        Keres("tavaszi", f.btn_kereses)
        Assert.AreEqual(10, f.lbox_kereses.Items.Count)
        Assert.AreEqual("Tavaszi altató [0.01 MB]", f.lbox_kereses.Items(0))
        Keres("tavaszi", f.btn_kerestovabb)
        ' Searching further appends the next page: 10 results plus 2 more gives 12, and the hidden
        ' ZippyListbox holds the same count.
        Assert.AreEqual(12, f.lbox_kereses.Items.Count)
        Assert.AreEqual(12, ZippySearch.ZippyListbox.Items.Count)
        CollectionAssert.IsEmpty(Uzenetek)

        f.txt_kereses.Text = "tavaszi dal"
        Esemeny(f.txt_kereses, "KeyDown", New KeyEventArgs(Keys.Enter))
        ' Enter starts a search just as the button does. Waiting for exactly one item tells the
        ' new results apart from the 12 already shown.
        Assert.IsTrue(Amig(Function() f.btn_kereses.Enabled AndAlso f.lbox_kereses.Items.Count = 1, 15000))
        CollectionAssert.AreEqual({"Tavaszi dal [0.01 MB]"}, f.lbox_kereses.Items)
        ' A query containing "#" still returns just the one matching title, with its accented
        ' letters intact.
        Keres("dal #1", f.btn_kereses)
        CollectionAssert.AreEqual({"Űr dal #1 [0.01 MB]"}, f.lbox_kereses.Items)
    End Sub

    <Test>
    Public Sub A_talalat_lejatszasa_leptetese_es_helyi_menuje()
        Kattint(f.btn_menu_kereses)
        Keres("tavaszi", f.btn_kereses)
        f.lbox_kereses.SelectedIndex = 0
        Esemeny(f.lbox_kereses, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        ' Double-clicking plays the direct musicHQ address, unlike the page address that link
        ' copying puts on the clipboard below.
        Assert.AreEqual("http://www2.zippyshare.com/musicHQ/2/0/file.mp3", f.radiostream.URL)
        Kattint(f.btn_next)
        Assert.AreEqual(1, f.lbox_kereses.SelectedIndex)
        Assert.AreEqual("http://www3.zippyshare.com/musicHQ/3/0/file.mp3", f.radiostream.URL)
        ' The mini player's previous button steps back through the same result list.
        Kattint(Mini.btn_prev)
        Assert.AreEqual("http://www2.zippyshare.com/musicHQ/2/0/file.mp3", f.radiostream.URL)

        Kattint(f.tsm_kereses_hozzaadlista)
        ' The selected first result goes into both playlist lists, the title in one and the stream
        ' address in the other.
        CollectionAssert.AreEqual({"Tavaszi altató [0.01 MB]"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({"http://www2.zippyshare.com/musicHQ/2/0/file.mp3"}, frmMain.zenelistbox2.Items)
        Kattint(f.LinkMásolásaToolStripMenuItem)
        Assert.AreEqual("http://www2.zippyshare.com/v/2/file.html", Clipboard.GetText())
    End Sub

    <Test>
    Public Sub Talalat_nelkuli_kereses_ures_listat_ad_hiba_nelkul()
        Keres("xyzsehol", f.btn_kereses)
        Assert.AreEqual(0, f.lbox_kereses.Items.Count)
        CollectionAssert.IsEmpty(Uzenetek)
    End Sub

    Private Sub Verzio(ByVal szoveg As String)
        Dim fajl As String = Path.Combine(Web, "site", "www.vendor.example", "player", "version.txt")
        If szoveg Is Nothing Then File.Delete(fajl) Else File.WriteAllText(fajl, szoveg)
    End Sub

    <Test>
    Public Sub Kezi_frissites_ujabb_verzional_kerdez_es_telepit()
        Verzio("1.1.0.0")
        ' Answering No to the install question leaves the program running.
        Valasz(DialogResult.No)
        Kattint(f.btn_frissites)
        CollectionAssert.AreEqual({"Új verzió érhető el: 1.1.0.0. Letöltöd és telepíted?"}, Uzenetek)
        Assert.IsFalse(f.IsDisposed)
        Valasz(DialogResult.Yes)
        Kattint(f.ttip_frissites)
        Assert.IsTrue(Amig(Function() Naplo().Contains("update.exe")), "az update.exe elindul")
        Assert.IsTrue(File.Exists(Path.Combine(Mappa, "update.exe")))
        Assert.IsTrue(f.IsDisposed, "a program bezárul")
        ' The disposed form is replaced by a new default instance, and its start removes
        ' update.exe.
        Indit()
        Assert.IsFalse(File.Exists(Path.Combine(Mappa, "update.exe")), "az indulás törli")
    End Sub

    <Test>
    Public Sub Automatikus_telepiteskor_kerdes_nelkul_telepit_indulaskor_is()
        Verzio("2.0.0.0")
        ' Closed so that the automatic flags apply on the next start; Torol clears the log so that
        ' update.exe can only come from this start.
        Bezar()
        ProgramSettings.AutoUpdateCheck = True
        ProgramSettings.AutoUpdateInstall = True
        Torol()
        f = Indit()
        Assert.IsTrue(Amig(Function() Naplo().Contains("update.exe")), "az update.exe elindul")
        Assert.IsTrue(Amig(Function() f.IsDisposed), "a program bezárul")
        ' Automatic install asks nothing, so no message box text is captured.
        CollectionAssert.IsEmpty(Uzenetek)
    End Sub

    <Test>
    Public Sub Azonos_verzio_es_elerhetetlen_szerver_csak_kezi_ellenorzeskor_szol()
        Verzio("1.0.0.0")
        Kattint(f.btn_frissites)
        Verzio(Nothing)
        Kattint(f.btn_frissites)
        Try
            Assert.AreEqual("Nincs újabb verzió, a legfrissebbet használod!", Uzenetek(0))
            ' With the version file missing, the manual check reports the error, including the 404
            ' status.
            StringAssert.StartsWith("Hiba: ", Uzenetek(1))
            StringAssert.Contains("404", Uzenetek(1))
            Torol()
            Bezar()
            ProgramSettings.AutoUpdateCheck = True
            f = Indit()
            Verzio("1.0.0.0")
            Bezar()
            f = Indit()
            ' Neither automatic check shows anything: not the 404 from the first start, nor the
            ' same version on the second.
            CollectionAssert.IsEmpty(Uzenetek)
            Assert.IsFalse(f.IsDisposed)
        Finally
            Verzio("1.1.0.0")
        End Try
    End Sub
End Class
End Namespace
