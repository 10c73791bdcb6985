Namespace Tests
''' <summary>The YouTube form, opened over the main window as the example does, against the stand-in's video feed.</summary>
<TestFixture>
Public Class YouTubeTests
    ''' <summary>
    ''' The form under test, built fresh by Elotte and closed by Utana, so no test inherits
    ''' another's rows or page number.
    ''' </summary>
    Private y As frmYouTube

    <SetUp>
    Public Sub Elotte()
        Foablak()
        y = New frmYouTube()
        y.Show()
        Var(50)
    End Sub

    <TearDown>
    Public Sub Utana()
        y.Close()
    End Sub

    Private Function Sorok() As String()
        ' Joins each row's text and its first two subitems with "|", so a whole row compares as
        ' one string; every row needs at least three columns, or SubItems(2) throws.
        Return y.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text & "|" & i.SubItems(2).Text).ToArray()
    End Function

    <Test>
    Public Sub A_kereses_listazza_a_videokat_es_lapoz()
        y.TextBox2.Text = "tavaszi"
        Kattint(y.Button2)
        ' For this query the test expects 25 rows on page one and a single row on page two.
        Assert.AreEqual(25, y.ListView1.Items.Count)
        Assert.AreEqual("Tavaszi szél vizet áraszt - élő felvétel|2012-03-15|dQw4a1", Sorok()(0))
        Assert.AreEqual("1. lap", y.Label1.Text)
        Kattint(y.Button3)
        CollectionAssert.AreEqual({"Tavaszi vihar - zenekar|2010-05-30|dQw4c7"}, Sorok())
        Assert.AreEqual("2. lap", y.Label1.Text)
        Kattint(y.Button4)
        Assert.AreEqual("1. lap", y.Label1.Text)
        Kattint(y.Button4)
        ' Only one message is expected, so the earlier page moves must have raised none; only
        ' Button4 on page one warns.
        CollectionAssert.AreEqual({"Nincs kisebb lap!"}, Uzenetek)

        y.TextBox2.Text = "nyári"
        ' Character 13 is Enter, so pressing it in the search box must search just as Button2
        ' does.
        Esemeny(y.TextBox2, "KeyPress", New KeyPressEventArgs(ChrW(13)))
        CollectionAssert.AreEqual({"Nyári éjszaka - jazz|2012-07-07|dQw4b3"}, Sorok())
    End Sub

    <Test>
    Public Sub A_sorra_kattintas_kitolti_a_cimet_es_a_kepet()
        y.TextBox2.Text = "tavaszi"
        Kattint(y.Button2)
        ' Index 1 is the second row, whose id dQw4a2 must appear in both the watch URL and the
        ' thumbnail path.
        y.ListView1.Items(1).Selected = True
        Esemeny(y.ListView1, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 30, 0))
        Assert.AreEqual("https://youtube.com/watch?v=dQw4a2", y.TextBox1.Text)
        Assert.AreEqual("http://i.ytimg.com/vi/dQw4a2/0.jpg", y.PictureBox1.ImageLocation)
        Assert.IsTrue(Amig(Function() y.PictureBox1.Image IsNot Nothing AndAlso y.PictureBox1.Image.Width = 32))
    End Sub

    <Test>
    Public Sub A_sikertelen_konvertalas_uzenettel_visszaallitja_az_urlapot()
        y.TextBox2.Text = "tavaszi"
        Kattint(y.Button2)
        y.ListView1.Items(0).Selected = True
        Esemeny(y.ListView1, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 30, 0))
        ' While a conversion runs, a second double-click must only warn and start nothing.
        Assert.IsFalse(y.Button1.Enabled)
        Assert.IsTrue(y.ProgressBar1.Visible)
        Esemeny(y.ListView1, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 30, 0))
        CollectionAssert.AreEqual({"Fut egy letöltés, kérlek várj amíg végez és ismételd meg a műveletet!"}, Uzenetek)
        ' Once Button1 is enabled again, the form must be idle: the bar is hidden and at zero,
        ' TextBox1 is usable, and the main list is empty.
        Assert.IsTrue(Amig(Function() y.Button1.Enabled, 15000))
        StringAssert.StartsWith("Maximum 8perces zene tölthető le, ellenkező esetben váratlan hiba történt! Oka: ", Uzenetek.Last)
        Assert.IsFalse(y.ProgressBar1.Visible)
        Assert.AreEqual(0, y.ProgressBar1.Value)
        Assert.IsTrue(y.TextBox1.Enabled)
        Assert.AreEqual(0, My.MyProject.Forms.frmMain.lbox_zene.Items.Count)
        ' A failed download of the converted file is shown, and nothing is played or listed.
        y.letolto.DownloadFileAsync(New Uri("http://www.youtube-mp3.org/nincs.mp3"), Path.Combine(Tmp, "nincs.mp3"))
        ' Three messages: the busy warning, the conversion failure and the failed download.
        Assert.IsTrue(Amig(Function() Uzenetek.Count = 3))
        StringAssert.Contains("404", Uzenetek.Last)
        Assert.AreEqual(0, My.MyProject.Forms.frmMain.lbox_zene.Items.Count)
    End Sub
End Class
End Namespace
