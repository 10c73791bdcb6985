' Makes three buttons on frmMain act as tabs. Each button routine first resets all three buttons
' to the idle blue-with-white-text look. It then switches TabControlClass1 to its page and gives
' its own button the selected light-grey-with-blue-text style.
Namespace intoradio
Public Class DesignerFunctions

#Region "Menüsor"

    ''' <summary>
    ''' Runs before every highlight; without it the previously selected button would keep its
    ''' selected colors.
    ''' </summary>
    Public Shared Sub MenuAlaphelyzet()
        frmMain.btn_menu_kereses.BackColor = Color.FromArgb(23, 102, 177)
        frmMain.btn_menu_lista.BackColor = Color.FromArgb(23, 102, 177)
        frmMain.btn_menu_radiok.BackColor = Color.FromArgb(23, 102, 177)

        frmMain.btn_menu_kereses.ForeColor = Color.FromArgb(255, 255, 255)
        frmMain.btn_menu_lista.ForeColor = Color.FromArgb(255, 255, 255)
        frmMain.btn_menu_radiok.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Public Shared Sub btn_lista()
        MenuAlaphelyzet()
        ' The routines map pages 0, 1 and 2 to their buttons by fixed index.
        frmMain.TabControlClass1.SelectedIndex = 0
        frmMain.btn_menu_lista.ForeColor = Color.FromArgb(23, 102, 177)
        frmMain.btn_menu_lista.BackColor = Color.FromArgb(245, 245, 245)
    End Sub
    Public Shared Sub btn_radiok()
        MenuAlaphelyzet()
        frmMain.TabControlClass1.SelectedIndex = 1
        frmMain.btn_menu_radiok.ForeColor = Color.FromArgb(23, 102, 177)
        frmMain.btn_menu_radiok.BackColor = Color.FromArgb(245, 245, 245)
    End Sub
    ''' <summary>
    ''' Reordering the tab pages would make any of these routines show the wrong page while still
    ''' highlighting its button.
    ''' </summary>
    Public Shared Sub btn_kereses()
        MenuAlaphelyzet()
        frmMain.TabControlClass1.SelectedIndex = 2
        frmMain.btn_menu_kereses.ForeColor = Color.FromArgb(23, 102, 177)
        frmMain.btn_menu_kereses.BackColor = Color.FromArgb(245, 245, 245)
    End Sub

#End Region

End Class
End Namespace
