Namespace Tests
''' <summary>The Rádiók page: the station directory, playing, adding to the playlist and recording.</summary>
<TestFixture>
Public Class RadioTests
    Private f As frmMain

    <SetUp>
    Public Sub Elotte()
        f = Foablak()
        Kattint(f.btn_menu_radiok)
        ' Clearing the region first makes each test's region choice a change from no selection, so
        ' the country list is filled even when the same region was picked before.
        f.list_radioregiok.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Turns each station row into its subitem texts joined by "|", in list order, so a whole row
    ''' compares as one string, e.g. "Budapest Rádió|Pop|128|" followed by the address.
    ''' </summary>
    Private Function Allomasok() As String()
        Return f.lv_listorszag.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>
    ''' The country is chosen by its text, so it must be among the countries that the region at
    ''' index 3 lists; the station row is then picked by position.
    ''' </summary>
    Private Sub Allomas(ByVal orszag As String, ByVal index As Integer)
        f.list_radioregiok.SelectedIndex = 3
        f.list_radioorszagok.SelectedItem = orszag
        f.lv_listorszag.Items(index).Selected = True
        Var(30)
    End Sub

    <Test>
    Public Sub Regio_majd_orszag_valasztasa_listazza_az_orszagokat_es_az_allomasokat()
        ' Choosing a region fills two lists in the same order: the country names and the hidden
        ' orszagidlistbox with their codes, so index 0 pairs "Magyarország" with "hu".
        f.list_radioregiok.SelectedItem = "Európa"
        CollectionAssert.AreEqual({"Magyarország", "Ausztria"}, f.list_radioorszagok.Items)
        CollectionAssert.AreEqual({"hu", "at"}, frmMain.orszagidlistbox.Items)
        f.list_radioorszagok.SelectedIndex = 0
        CollectionAssert.AreEqual({"Budapest Rádió|Pop|128|http://stream.radio.example/live/budapest.mp3", "Duna Jazz|Jazz|64|http://stream.radio.example/live/dunajazz.mp3;*.nsv"}, Allomasok())
        ' A region with no countries empties both lists instead of leaving the previous region's
        ' entries.
        f.list_radioregiok.SelectedItem = "Afrika"
        CollectionAssert.IsEmpty(f.list_radioorszagok.Items)
        CollectionAssert.IsEmpty(frmMain.orszagidlistbox.Items)
    End Sub

    <Test>
    Public Sub A_hibas_adatsort_atlepi()
        Dim fajl As String = Path.Combine(Mappa, "orszagok.txt")
        Dim eredeti As String() = File.ReadAllLines(fajl)
        Try
            ' The line "3|xx" has one field too few, while "3|pl|Lengyelország" is complete; the
            ' list must gain only the complete one, after the existing two.
            File.WriteAllLines(fajl, eredeti.Concat({"3|xx", "3|pl|Lengyelország"}))
            f.list_radioregiok.SelectedItem = "Európa"
            CollectionAssert.AreEqual({"Magyarország", "Ausztria", "Lengyelország"}, f.list_radioorszagok.Items)
        Finally
            ' Restores the data file even when the assertion fails, so later tests see the
            ' original countries.
            File.WriteAllLines(fajl, eredeti)
        End Try
    End Sub

    <Test>
    Public Sub Dupla_kattintasra_szol_az_allomas_es_a_listahoz_adhato()
        Allomas("Magyarország", 1)
        Esemeny(f.lv_listorszag, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
        ' The player gets the address without the ";*.nsv" suffix, while the playlist below keeps
        ' the full address from the station row.
        Assert.AreEqual("http://stream.radio.example/live/dunajazz.mp3", f.radiostream.URL)
        Kattint(f.HozzáadásAListáhozToolStripMenuItem)
        ' Adding puts the station name in the visible list and its address in the hidden
        ' zenelistbox2 at the same index.
        CollectionAssert.AreEqual({"Duna Jazz"}, f.lbox_zene.Items)
        CollectionAssert.AreEqual({"http://stream.radio.example/live/dunajazz.mp3;*.nsv"}, frmMain.zenelistbox2.Items)
    End Sub

    <Test>
    Public Sub A_felvetel_menti_a_streamet_es_a_leallitas_utan_a_listahoz_adja()
        Dim mappa As String = Path.Combine(Tmp, "felvetel")
        ProgramSettings.RadioSaveFolder = mappa
        ' The counter is kept as text. Starting from "4", the two recordings are Felvetel4.mp3 and
        ' Felvetel5.mp3, and afterwards it reads "6".
        ProgramSettings.RadioRecordNumber = "4"
        f.mentettezene()
        ' Duna Jazz's address ends in ";*.nsv", which a stream server passes over.
        For Each adat As Object() In {New Object() {"Ausztria", 0, "Felvetel4.mp3"}, New Object() {"Magyarország", 1, "Felvetel5.mp3"}}
            ' Clears captured messages and queued handlers so that each round sees only the
            ' message from its own stop.
            Torol()
            Allomas(CStr(adat(0)), CInt(adat(1)))
            Kattint(f.RádióFelvételToolStripMenuItem)
            Assert.IsTrue(f.btn_stoprecord.Visible)
            Dim fajl As String = Path.Combine(mappa, CStr(adat(2)))
            Assert.IsTrue(Amig(Function() File.Exists(fajl) AndAlso New FileInfo(fajl).Length > 8192), "a stream a fájlba kerül: " & fajl)
            Kattint(f.btn_stoprecord)
            ' No handler is queued, so the watcher answers the closing message box with Cancel
            ' after recording its text.
            Assert.IsTrue(Amig(Function() Not f.btn_stoprecord.Visible AndAlso Uzenetek.Count > 0))
            Dim utolso As Integer = f.lbox_zene.Items.Count - 1
            Assert.AreEqual(adat(2), f.lbox_zene.Items(utolso))
            ' The stored path may use backslashes; swapping them and taking the full path makes it
            ' comparable with the path built here.
            Assert.AreEqual(fajl, Path.GetFullPath(CStr(frmMain.zenelistbox2.Items(utolso)).Replace("\", "/")))
            CollectionAssert.AreEqual({"A felvétel sikeresen mentésre került, amelyet hozzáadtunk a zenékhez is!"}, Uzenetek)
        Next
        Assert.AreEqual("6", ProgramSettings.RadioRecordNumber)
        ' A stream that is not served: the failure is shown and nothing is added.
        Dim elo As String = Path.Combine(Web, "site", "stream.radio.example", "live", "wien.mp3")
        File.Move(elo, elo & ".ki")
        Try
            Torol()
            Allomas("Ausztria", 0)
            Kattint(f.RádióFelvételToolStripMenuItem)
            Assert.IsTrue(Amig(Function() Not f.btn_stoprecord.Visible AndAlso Uzenetek.Count > 0))
            CollectionAssert.AreEqual({"A felvétel sikertelen volt! A stream szerver nem támogatja a felvételt!"}, Uzenetek)
            ' Only the two recordings from the loop remain in the list, because Foablak started
            ' the test with an empty playlist.
            Assert.AreEqual(2, f.lbox_zene.Items.Count)
        Finally
            File.Move(elo & ".ki", elo)
        End Try
        ' The recordings left the playlist changed, so closing with X must ask first.
        Mentetlen_listat_kerdez(f)
    End Sub
End Class
End Namespace
