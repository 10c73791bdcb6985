Namespace Tests
''' <summary>The main window as the program opens it: pages, header, tray menu.</summary>
<TestFixture>
Public Class IndulasTests
    <Test>
    Public Sub A_fejlec_cimkei_valtjak_a_lapot_es_csak_a_valasztott_vilagit()
        Dim f As frmMain = Foablak()
        CollectionAssert.AreEqual({"Lista", "Rádió", "Keresés"}, f.TabControlClass1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Dim cimkek As Label() = {f.btn_menu_lista, f.btn_menu_radiok, f.btn_menu_kereses}
        For Each lap As Integer In {1, 2, 0}
            Kattint(cimkek(lap))
            Assert.AreEqual(lap, f.TabControlClass1.SelectedIndex)
            CollectionAssert.AreEqual({cimkek(lap)}, cimkek.Where(Function(c) c.BackColor.ToArgb = Drawing.Color.FromArgb(245, 245, 245).ToArgb))
        Next
    End Sub
End Class
End Namespace
