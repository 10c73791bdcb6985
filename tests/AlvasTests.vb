Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.ApplicationServices

Namespace Tests
''' <summary>The sleep timer, the start with an argument and the second instance's handoff.</summary>
<TestFixture>
Public Class AlvasTests
    ''' <summary>
    ''' UjBeallitasok runs before every test, so a test never sees a countdown setting or action
    ''' left by the previous test.
    ''' </summary>
    <SetUp>
    Public Sub Elotte()
        UjBeallitasok()
    End Sub

    ''' <summary>Opens Alvás from the tray menu, sets the time and the action and presses OK.</summary>
    Private Function Alvas(ByVal ora As Integer, ByVal perc As Integer, ByVal muvelet As Integer, ByVal elrejt As Boolean) As frmAlvas
        ' The handler goes to Ablak before the tray click because that click opens the dialog, and
        ' the test can only fill the dialog in from inside the handler. The dialog is captured in
        ' a so the caller can inspect it after it is hidden.
        Dim f As frmMain = Foablak()
        Dim a As frmAlvas = Nothing
        Ablak(Sub(w)
                  a = w
                  a.kikora.Value = ora
                  a.kikperc.Value = perc
                  ' muvelet is the combo index. Index 0 closes the program, and indexes 1 to 4 map
                  ' to the four shutdown command lines checked in the second test.
                  a.ComboBox1.SelectedIndex = muvelet
                  ' Button3 starts the countdown. Button1, pressed only when elrejt is set, hides
                  ' the dialog while the countdown keeps running.
                  Kattint(a.Button3)
                  If elrejt Then Kattint(a.Button1)
              End Sub)
        Kattint(f.AlvásToolStripMenuItem)
        Return a
    End Function

    <Test>
    Public Sub A_visszaszamlalas_orat_es_percet_kolcsonoz_rejtve_is_fut_es_megszakithato()
        Dim f As frmMain = My.MyProject.Forms.frmMain
        Dim a As frmAlvas = Alvas(1, 0, 0, True)
        Assert.IsFalse(a.Visible)
        ' One hour and zero minutes read 00:59:59 after the first tick, so the label shows the set
        ' time less one elapsed second. Amig polls for up to 3000 ms.
        Assert.IsTrue(Amig(Function() f.lbl_alvasido.Text = "Alvás: 00:59:59", 3000), f.lbl_alvasido.Text)
        Assert.IsTrue(f.lbl_alvasido.Visible)
        Assert.AreEqual("Program bezárása ekkor: 00:59:59", a.Label12.Text)
        ' A second, later value proves the countdown keeps ticking while its dialog is hidden.
        Assert.IsTrue(Amig(Function() f.lbl_alvasido.Text = "Alvás: 00:59:58", 3000), f.lbl_alvasido.Text)

        ' Reopening the dialog and pressing Button3 again stops the countdown. The button text
        ' returns to OK and the main window's label is hidden.
        Ablak(Sub(w)
                  Kattint(CType(w, frmAlvas).Button3)
                  w.Close()
              End Sub)
        Kattint(f.AlvásToolStripMenuItem)
        Assert.IsFalse(f.lbl_alvasido.Visible)
        Assert.AreEqual("OK", a.Button3.Text)
        Dim leallt As String = f.lbl_alvasido.Text
        ' An unchanged label after 1.5 seconds shows the timer has really stopped, not merely been
        ' hidden.
        Var(1500)
        Assert.AreEqual(leallt, f.lbl_alvasido.Text)
        a.Close()

        ' Zero hours and two minutes give 00:01:59, proving the minute box is read. The countdown
        ' is then stopped the same way so it cannot fire later.
        Alvas(0, 2, 0, True)
        Assert.IsTrue(Amig(Function() f.lbl_alvasido.Text = "Alvás: 00:01:59", 3000), f.lbl_alvasido.Text)
        Ablak(Sub(w)
                  Kattint(CType(w, frmAlvas).Button3)
                  w.Close()
              End Sub)
        Kattint(f.AlvásToolStripMenuItem)
    End Sub

    <Test>
    Public Sub Nullanal_a_valasztott_muveletet_vegzi_a_shutdown_standinnel()
        For Each eset As KeyValuePair(Of Integer, String) In {New KeyValuePair(Of Integer, String)(1, "shutdown -l"), New KeyValuePair(Of Integer, String)(2, "shutdown -s -t 00"), New KeyValuePair(Of Integer, String)(3, "shutdown -r -t 00"), New KeyValuePair(Of Integer, String)(4, "shutdown /h")}
            ' Hidden: under Mono, Application.Exit from inside a dialog's own loop does not end the program.
            Alvas(0, 0, eset.Key, True)
            Dim f As frmMain = My.MyProject.Forms.frmMain
            ' Zero hours and zero minutes end the countdown at once. Naplo must hold exactly the
            ' paired command, and the main window must be disposed; the next round starts with the
            ' main window returned by My.MyProject.Forms.
            Assert.IsTrue(Amig(Function() Naplo().Trim = eset.Value), eset.Value & ": " & Naplo())
            Assert.IsTrue(Amig(Function() f.IsDisposed), "a program bezárul")
        Next
        ' Index 0 only closes the program and runs no command, so Naplo must stay empty.
        Alvas(0, 0, 0, True)
        Dim utolso As frmMain = My.MyProject.Forms.frmMain
        Assert.IsTrue(Amig(Function() utolso.IsDisposed), "Program bezárása")
        Assert.AreEqual("", Naplo(), "Program bezárása")
    End Sub

    <Test>
    Public Sub Argumentummal_inditva_lejatssza_es_a_mini_lejatszot_mutatja()
        Dim dal As String = Hang("arg.mp3", 10)
        ' The running program is closed first because the argument is read only when the program
        ' starts.
        Bezar()
        ' InternalCommandLine is a non-public property of ConsoleApplicationBase. Setting it by
        ' reflection makes the next start behave as if the file were the only command-line
        ' argument.
        Dim beallitas As Reflection.PropertyInfo = GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        beallitas.SetValue(My.MyProject.Application, New ReadOnlyCollection(Of String)({dal}))
        Try
            Dim f As frmMain = Indit()
            Assert.AreEqual(dal, f.radiostream.URL)
            Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, f.radiostream.playState)
            Assert.IsTrue(Amig(Function() Mini.Visible AndAlso Not f.Visible), Mini.Visible & " " & f.Visible)
        Finally
            ' The empty argument list is restored even when an assertion fails, so starts in later
            ' tests see no argument.
            beallitas.SetValue(My.MyProject.Application, New ReadOnlyCollection(Of String)(New String() {}))
            Bezar()
        End Try
    End Sub

    <Test>
    Public Sub A_masodik_peldany_uzenetebol_osszerakott_cimet_jatssza()
        Dim f As frmMain = Foablak()
        ' WndProc is protected, so it is called by reflection to feed in messages the way a second
        ' instance would send them.
        Dim wndproc As Reflection.MethodInfo = GetType(frmMain).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each cim As String In {"http://stream.radio.example/live/wien.mp3", "http://stream.radio.example/live/hudson.mp3"}
            ' Each character code travels as the LParam of message 1024, and a trailing 0 ends the
            ' string. The address is expected as the player's URL only after the 0.
            For Each kod As Integer In cim.Select(Function(c) AscW(c)).Concat({0})
                wndproc.Invoke(f, {Message.Create(f.Handle, 1024, IntPtr.Zero, New IntPtr(kod))})
            Next
            ' The second address must come out whole, which shows the collected characters start
            ' over after each terminating 0.
            Assert.AreEqual(cim, f.radiostream.URL)
        Next
    End Sub
End Class
End Namespace
