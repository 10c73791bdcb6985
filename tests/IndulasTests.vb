Namespace Tests
''' <summary>The main window as the program opens it: pages, header, window handling, tray menu.</summary>
<TestFixture>
Public Class IndulasTests
    <Test>
    Public Sub A_fejlec_cimkei_valtjak_a_lapot_es_csak_a_valasztott_vilagit()
        Dim f As frmMain = Foablak()
        CollectionAssert.AreEqual({"Lista", "Rádió", "Keresés"}, f.TabControlClass1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Dim cimkek As Label() = {f.btn_menu_lista, f.btn_menu_radiok, f.btn_menu_kereses}
        ' The order 1, 2, 0 makes every step change the page. Exactly one header label must carry
        ' the highlight colour, and it must be the one just clicked.
        For Each lap As Integer In {1, 2, 0}
            Kattint(cimkek(lap))
            Assert.AreEqual(lap, f.TabControlClass1.SelectedIndex)
            CollectionAssert.AreEqual({cimkek(lap)}, cimkek.Where(Function(c) c.BackColor.ToArgb = Drawing.Color.FromArgb(245, 245, 245).ToArgb))
        Next
    End Sub

    <Test>
    Public Sub A_fejlec_huzasa_mozgatja_a_teljes_meret_valt_a_fogo_meretez_es_visszaugrik()
        Dim f As frmMain = Foablak()
        f.Location = New Drawing.Point(100, 100)
        Cursor.Position = New Drawing.Point(130, 110)
        ' The window moves by the cursor's travel. From a cursor at 130,110 to one at 300,200 the
        ' move is 170 by 90, taking the window from 100,100 to 270,190.
        Egeresemeny(f.pnl_head, "MouseDown", 30, 10)
        Cursor.Position = New Drawing.Point(300, 200)
        Egeresemeny(f.pnl_head, "MouseMove", 200, 100)
        Assert.AreEqual(New Drawing.Point(270, 190), f.Location)


        f.Location = New Drawing.Point(50, 50)
        ' With the window at 50,50, a cursor at 950,550 gives a size of 900 by 500.
        Cursor.Position = New Drawing.Point(50 + 900, 50 + 500)
        Egeresemeny(f.ResizeBoxBR, "MouseDown", 5, 5)
        Assert.IsTrue(Amig(Function() f.Size = New Drawing.Size(900, 500)))
        Cursor.Position = New Drawing.Point(50 + 600, 50 + 380)
        ' The cursor at 650,430 would give 600 by 380, but the window is expected to stop at 700
        ' by 450.
        Assert.IsTrue(Amig(Function() f.Size = New Drawing.Size(700, 450)))
        Egeresemeny(f.ResizeBoxBR, "MouseUp", 5, 5)

        ' Mono reports a maximised borderless window as Normal, so only the first toggle is seen here.
        Kattint(f.btb_teljesmeret)
        ' Switching to full size must cover the primary screen's bounds.
        Assert.IsTrue(Amig(Function() f.Bounds = Screen.PrimaryScreen.Bounds))
    End Sub

    <Test>
    Public Sub A_kis_meret_a_talcara_teszi_a_talca_visszahozza()
        Dim f As frmMain = Foablak()
        ' Minimising hides the window and removes it from the taskbar instead of leaving it
        ' minimised.
        Kattint(f.btn_kismeret)
        Assert.IsTrue(Amig(Function() Not f.Visible AndAlso Not f.ShowInTaskbar))
        ' OnMouseDoubleClick is protected, so it is invoked by reflection to stand for a double
        ' click on the tray icon, which must restore both visibility and the taskbar entry.
        GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Ntf_notify, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        Assert.IsTrue(Amig(Function() f.Visible AndAlso f.ShowInTaskbar), "dupla kattintás")
    End Sub

    <Test>
    Public Sub A_talca_menu_megnyitja_a_beallitasokat_es_az_alvast()
        Dim f As frmMain = Foablak()
        ' Only the ToolStripMenuItem entries are compared, so separators in the menu do not count.
        CollectionAssert.AreEqual({"Megnyitás", "Beállítások", "Frissítés", "Alvás", "Bezárás"}, f.ctx_notif.Items.OfType(Of ToolStripMenuItem).Select(Function(m) m.Text))
        Dim nyitott As New List(Of String)
        For Each menu As ToolStripMenuItem In {f.nctx_settings, f.AlvásToolStripMenuItem}
            ' Each menu item must open its own form. The handler records the form's name and
            ' closes it, so the next click is not blocked.
            Ablak(Sub(a)
                      nyitott.Add(a.Name)
                      a.Close()
                  End Sub)
            Kattint(menu)
        Next
        CollectionAssert.AreEqual({"frmSettings", "frmAlvas"}, nyitott)
    End Sub
End Class
End Namespace
