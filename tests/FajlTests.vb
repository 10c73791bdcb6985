Namespace Tests
''' <summary>The tag editor, the file information window and the converter, opened from the playlist's menu.</summary>
<TestFixture>
Public Class FajlTests
    Private f As frmMain

    <SetUp>
    Public Sub Elotte()
        f = Foablak()
    End Sub

    Private Sub Kijelolt(ByVal fajl As String)
        ' ZeneKezeles adds the entry to the end of the list. Selecting the last index therefore
        ' selects the entry just added, even when the same name is already in the list.
        f.ZeneKezeles(Path.GetFileName(fajl), fajl)
        f.lbox_zene.SelectedIndex = f.lbox_zene.Items.Count - 1
    End Sub

    <Test>
    Public Sub A_cimkeszerkeszto_elmenti_a_cimkeket_a_fajlba()
        Dim dal As String = Hang("cimkes.mp3", 2)
        Kijelolt(dal)
        Ablak(Sub(a)
                  Dim c As frmId3 = a
                  c.txt_cim.Text = "Tavaszi szél"
                  c.txt_eloado.Text = "Népdal"
                  c.txt_album.Text = "Gyűjtés"
                  c.txt_ev.Text = "1998"
                  c.txt_mufaj.Text = "Folk"
                  c.txt_megjegyzes.Text = "próba"
                  ' Button1 saves the six fields into the mp3 file itself, which TagLib reads back
                  ' below.
                  Kattint(c.Button1)
              End Sub)
        Kattint(f.CimkékSzerkesztéseToolStripMenuItem)
        Assert.AreEqual("A cimkék sikeresen mentve!", Uzenetek.Last)
        Using t As TagLib.File = TagLib.File.Create(dal)
            CollectionAssert.AreEqual({"Tavaszi szél", "Népdal", "Gyűjtés", "1998", "Folk", "próba"}, {t.Tag.Title, t.Tag.FirstPerformer, t.Tag.Album, t.Tag.Year.ToString, t.Tag.FirstGenre, t.Tag.Comment})
        End Using
        Dim ujra As String = ""
        Ablak(Sub(a)
                  ' Reopening the editor must fill its fields from the file, so the saved
                  ' performer reappears.
                  ujra = CType(a, frmId3).txt_eloado.Text
                  a.Close()
              End Sub)
        Kattint(f.CimkékSzerkesztéseToolStripMenuItem)
        Assert.AreEqual("Népdal", ujra)

        ' A wav entry is refused as not mp3, and an entry whose file is missing is refused as not
        ' existing. Skip(1) drops the earlier save confirmation.
        Kijelolt(Hang("nem.wav", 1))
        Kattint(f.CimkékSzerkesztéseToolStripMenuItem)
        Kijelolt(Path.Combine(Tmp, "nincs.mp3"))
        Kattint(f.CimkékSzerkesztéseToolStripMenuItem)
        CollectionAssert.AreEqual({"Csak mp3 fájloknál támogatott ez a funkció!", "A fájl nem létezik!"}, Uzenetek.Skip(1))
    End Sub

    <Test>
    Public Sub A_fajl_informacio_a_fajlbol_olvasott_hosszt_es_bitratat_mutatja()
        ' Hang creates a three-second file. Length, bitrate, sample rate and channel count are
        ' expected as read from that file's header, not computed from its size.
        Dim dal As String = Hang("info.mp3", 3)
        Kijelolt(dal)
        Kattint(f.FájinformációToolStripMenuItem)
        ' The window is looked up among the open forms and closed after its rows are read into a
        ' dictionary keyed by the first column.
        Dim info As frmInformacio = Application.OpenForms.OfType(Of frmInformacio).Single()
        Dim sorok As Dictionary(Of String, String) = info.lv_info.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
        info.Close()
        Assert.AreEqual("info.mp3", sorok("Név"))
        Assert.AreEqual(Tmp, sorok("Mappa"))
        Assert.AreEqual("0:03", sorok("Hossz"))
        Assert.AreEqual("32 kbps", sorok("Bitráta"))
        Assert.AreEqual("22050 Hz", sorok("Mintavételezés"))
        Assert.AreEqual("1", sorok("Csatornák"))
        ' The size row must contain the exact byte count from the file system.
        StringAssert.Contains(New FileInfo(dal).Length & " bájt", sorok("Méret"))

        Kijelolt(Path.Combine(Tmp, "nincs.mp3"))
        Kattint(f.FájinformációToolStripMenuItem)
        ' A missing file opens no window and leaves exactly one message.
        CollectionAssert.AreEqual({"A fájl nem létezik!"}, Uzenetek)
    End Sub

    <Test>
    Public Sub A_konvertalo_wavra_alakitja_az_mp3at()
        ' The first click, with nothing selected, produces only a message and does not open the
        ' converter, which gives the first expected entry below.
        Kattint(f.KonvertálásToolStripMenuItem)
        Dim dal As String = Hang("konvert.mp3", 3)
        Kijelolt(dal)
        Kattint(f.KonvertálásToolStripMenuItem)
        Dim k As frmKonvertalo = My.MyProject.Forms.frmKonvertalo
        ' The converter's source field is filled with the selected entry's path.
        Assert.AreEqual(dal, k.from.Text)
        k.cbox_formatum.SelectedItem = "wav"
        Kattint(k.btn_konvertalas)
        ' The output is written next to the source with the new extension.
        Dim wav As String = Path.ChangeExtension(dal, "wav")
        CollectionAssert.AreEqual({"Jelölj ki egy zenét, amit szeretnél konvertálni!", "A konvertálás sikeresen megtörtént!" & vbNewLine & wav}, Uzenetek)
        Using t As TagLib.File = TagLib.File.Create(wav)
            ' The converted file must still last about three seconds, within a 0.2-second
            ' tolerance, and contain audio.
            Assert.AreEqual(3.0, t.Properties.Duration.TotalSeconds, 0.2)
            Assert.AreEqual(TagLib.MediaTypes.Audio, t.Properties.MediaTypes)
        End Using
        k.Close()
    End Sub

    <Test>
    Public Sub A_konvertalo_ures_mezore_es_ffmpeg_hibara_szol()
        Dim k As frmKonvertalo = My.MyProject.Forms.frmKonvertalo
        k.Show()
        ' An empty source field is refused with a message before any conversion starts.
        Kattint(k.btn_konvertalas)
        k.from.Text = Path.Combine(Tmp, "nincs.mp3")
        ' A missing source file reaches the conversion step. Its error output, including the
        ' operating system's No such file or directory text, is shown after the Hiba prefix.
        Kattint(k.btn_konvertalas)
        k.Close()
        Assert.AreEqual("Válaszd ki a konvertálandó fájlt!", Uzenetek(0))
        StringAssert.StartsWith("Hiba: ", Uzenetek(1))
        StringAssert.Contains("No such file or directory", Uzenetek(1))
    End Sub
End Class
End Namespace
