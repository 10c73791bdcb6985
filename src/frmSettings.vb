' Shows the shared settings in a dialog and writes each change back to them as soon as a control
' changes. Random play, YouTube pause and the chosen browser are also copied to fields on frmMain,
' so the running player gets them without reloading. The browser combo and its
' text-to-process-name mapping appear twice, once for loading and once for saving, and the two
' must stay inverse. A reset button deletes the chosen data files, closes the forms and starts the
' executable again.
Imports System.Threading
Imports System.IO
Imports System.Environment
Namespace intoradio
Public Class frmSettings


    ''' <summary>
    ''' Setting Checked here raises CheckedChanged whenever the value differs from the designer
    ''' default, so checks writes the same value straight back. The browser combo stays unselected
    ''' unless the stored name is one of the three handled below.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_programversion.Text = Application.ProductVersion
        chk_runwin.Checked = RunWithWinEnabled
        chk_minimize.Checked = StartMinimized
        chk_checkupdate.Checked = AutoUpdateCheck
        chk_updateinstall.Checked = AutoUpdateInstall
        chk_futtatzeneimport.Checked = AutoImportMusic
        chk_futtataskorutoljarahallgat.Checked = AutoPlayLastetMusic
        chk_veletlenszerulejatszas.Checked = RandomMusic
        chk_youtubeszunet.Checked = YoutubePause
        txt_radiofelvetelmenthely.Text = RadioSaveFolder
        ' Maps a stored process name to its display text. Assigning SelectedItem also fires
        ' whatbrowser_SelectedIndexChanged, which stores the same name again.
        If YouTubeMelyikPause = "iexplore" Then
            cbox_whatbrowserytpause.SelectedItem = "Internet Explorer"
        ElseIf YouTubeMelyikPause = "chrome" Then
            cbox_whatbrowserytpause.SelectedItem = "Google Chrome"
        ElseIf YouTubeMelyikPause = "firefox" Then
            cbox_whatbrowserytpause.SelectedItem = "Mozilla Firefox"
        End If
        If YoutubePause = True Then
            cbox_whatbrowserytpause.Enabled = True
        Else
            cbox_whatbrowserytpause.Enabled = False
        End If
    End Sub

    Public Event CheckedChanged(ByVal sender As Object)
    ''' <summary>
    ''' One handler serves all eight check boxes and picks the setting by the control's Name string.
    ''' Renaming a box in the designer without changing this text means its setting is no longer
    ''' saved.
    ''' </summary>
    Private Sub checks(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chk_runwin.CheckedChanged, chk_updateinstall.CheckedChanged, chk_minimize.CheckedChanged, chk_checkupdate.CheckedChanged, chk_futtatzeneimport.CheckedChanged, chk_futtataskorutoljarahallgat.CheckedChanged, chk_veletlenszerulejatszas.CheckedChanged, chk_youtubeszunet.CheckedChanged
        Dim chk As CheckBox = sender
        If chk.Name = "chk_runwin" Then
            RunWithWinEnabled = chk_runwin.Checked
        ElseIf chk.Name = "chk_minimize" Then
            StartMinimized = chk_minimize.Checked
        ElseIf chk.Name = "chk_checkupdate" Then
            AutoUpdateCheck = chk_checkupdate.Checked
        ElseIf chk.Name = "chk_updateinstall" Then
            AutoUpdateInstall = chk_updateinstall.Checked
        ElseIf chk.Name = "chk_futtatzeneimport" Then
            AutoImportMusic = chk_futtatzeneimport.Checked
        ElseIf chk.Name = "chk_futtataskorutoljarahallgat" Then
            AutoPlayLastetMusic = chk_futtataskorutoljarahallgat.Checked
        ElseIf chk.Name = "chk_veletlenszerulejatszas" Then
            RandomMusic = chk_veletlenszerulejatszas.Checked
            ' Also set on frmMain so playback already running follows the new value.
            frmMain.veletlenszeru = chk_veletlenszerulejatszas.Checked
        ElseIf chk.Name = "chk_youtubeszunet" Then
            YoutubePause = chk_youtubeszunet.Checked
            frmMain.ytpause = chk_youtubeszunet.Checked
            ' Same enable rule as in Load: the browser choice matters only while YouTube pause is
            ' on.
            If chk_youtubeszunet.Checked = True Then
                cbox_whatbrowserytpause.Enabled = True
            Else
                cbox_whatbrowserytpause.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' The setting changes only when the dialog returns OK. Cancelling keeps the current folder.
    ''' </summary>
    Private Sub btn_felvetelhelyetalloz_Click(sender As System.Object, e As System.EventArgs) Handles btn_felvetelhelyetalloz.Click
        Dim fbd As New FolderBrowserDialog
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_radiofelvetelmenthely.Text = fbd.SelectedPath
            RadioSaveFolder = fbd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' At least one reset box must be ticked. After the Yes confirmation, playback stops, the main
    ''' and mini forms close, the chosen files are deleted and intoradio.exe is started again from
    ''' the startup folder.
    ''' </summary>
    Private Sub btn_felujitas_Click(sender As System.Object, e As System.EventArgs) Handles btn_felujitas.Click
        If chk_felujitbeallitasok.Checked = False And chk_felujitzene.Checked = False Then
            MessageBox.Show("Legalább egy törlendő fájlt ki kell jelölnöd!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If MessageBox.Show("A kiválasztott elemeket biztos, hogy felújítod? (Figyelem! Felújításkor az összes mentett rádió és zene elvész!)", "IntoRadio", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                frmMain.radiostream.Ctlcontrols.stop()
                frmMain.Close()
                frmMini.Close()
                ' A file is deleted only if it exists and its box is ticked, so a missing file is
                ' simply skipped.
                If File.Exists(beallitasokhelye) And chk_felujitbeallitasok.Checked = True Then File.Delete(beallitasokhelye)
                If File.Exists(zenekhelye) And chk_felujitzene.Checked = True Then File.Delete(zenekhelye)
                Thread.Sleep(1000)
                Application.Exit()
                Application.Exit()
                Process.Start(Application.StartupPath + "\" + "intoradio.exe")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any exception from starting the browser is shown as an error message rather than propagated.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("http://www.vendor.example/player")
        Catch ex As Exception
            MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub



    ''' <summary>
    ''' This is the inverse of the mapping in Load. If the text matches none of the three entries,
    ''' both the setting and frmMain keep their previous value.
    ''' </summary>
    Private Sub whatbrowser_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbox_whatbrowserytpause.SelectedIndexChanged
        If cbox_whatbrowserytpause.Text = "Internet Explorer" Then
            YouTubeMelyikPause = "iexplore"
            frmMain.youtubepausemelyik = "iexplore"
        ElseIf cbox_whatbrowserytpause.Text = "Google Chrome" Then
            YouTubeMelyikPause = "chrome"
            frmMain.youtubepausemelyik = "chrome"
        ElseIf cbox_whatbrowserytpause.Text = "Mozilla Firefox" Then
            YouTubeMelyikPause = "firefox"
            frmMain.youtubepausemelyik = "firefox"
        End If

    End Sub
End Class
End Namespace
