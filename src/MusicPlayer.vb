' Playback commands for the main form's player control, chosen by which tab of TabControlClass1 is
' open. On tab 0, the local library, lbox_zene and zenelistbox2 are kept at the same selected
' index so that a visible row maps to its path. On tab 2, the code steps through lbox_kereses and
' hands the new index to ZippySearch.PlayZippyMusic. Play, pause and stop act directly on
' radiostream. Next and previous move the selection, load the new URL, and call themselves again
' to skip entries whose FileChecks result is not "1" or "2".
Namespace intoradio
Public Class MusicPlayer


    Public Shared Sub playmusic()

        ' On the library tab, an empty URL loads the selected path, and a URL that matches the
        ' selection just resumes. A different nonempty selection replaces the URL, and with no
        ' selection the current URL resumes. Any other tab only resumes.
        If frmMain.TabControlClass1.SelectedIndex = 0 Then
            If frmMain.radiostream.URL = "" Then
                If frmMain.zenelistbox2.Text <> "" Then
                    frmMain.radiostream.URL = frmMain.zenelistbox2.SelectedItem

                End If
            ElseIf frmMain.radiostream.URL = frmMain.zenelistbox2.SelectedItem Then
                frmMain.radiostream.Ctlcontrols.play()
            Else
                If frmMain.zenelistbox2.Text <> "" Then
                    frmMain.radiostream.URL = frmMain.zenelistbox2.SelectedItem
                Else
                    frmMain.radiostream.Ctlcontrols.play()
                End If
            End If
        Else
            frmMain.radiostream.Ctlcontrols.play()
        End If


    End Sub

    Public Shared Sub pause()
        frmMain.radiostream.Ctlcontrols.pause()

    End Sub

    Public Shared Sub stopmusic()
        frmMain.radiostream.Ctlcontrols.stop()
    End Sub

    Public Shared Sub kovetkezo()

        Try

            If frmMain.TabControlClass1.SelectedIndex = 0 Then


                If frmMain.veletlenszeru = True Then ' véletlenszerű lejátszásnál véletlen dal jön.

                    Dim generate As New Random 'rnd generálo
                    Dim maxIndex As Integer = frmMain.lbox_zene.Items.Count 'rndgen max ertek
                    ' Next(maxIndex) yields 0 to Count-1, for example 0 to 4 for five songs, and
                    ' this branch does not call FileChecks. With an empty list Next(0) gives 0,
                    ' setting SelectedIndex then throws, and the Catch below shows the message.
                    Dim index As Integer = generate.Next(maxIndex)
                    frmMain.lbox_zene.SelectedIndex = index 'lbox_zene = a látható nevek
                    frmMain.zenelistbox2.SelectedIndex = index 'zenelistbox2 = az útvonalak
                    frmMain.radiostream.URL = frmMain.zenelistbox2.SelectedItem

                Else

                    ' Advancing stops at the last row, so at the end nothing changes and playback
                    ' is left as it is. With no selection (-1), the step lands on row 0.
                    If frmMain.lbox_zene.SelectedIndex <> (frmMain.lbox_zene.Items.Count - 1) Then

                        frmMain.lbox_zene.SelectedIndex += 1
                        frmMain.zenelistbox2.SelectedIndex = frmMain.lbox_zene.SelectedIndex
                        Dim path As String = frmMain.zenelistbox2.SelectedItem
                        Dim filecheck As String = FileChecks(path)

                        If filecheck = "1" Or filecheck = "2" Then
                            frmMain.radiostream.URL = path
                        Else
                            ' The recursive call advances again, so failing entries are skipped
                            ' one by one until a passing file or the end of the list.
                            kovetkezo()
                        End If

                    End If

                End If

            ElseIf frmMain.TabControlClass1.SelectedIndex = 2 Then

                If frmMain.lbox_kereses.SelectedIndex <> (frmMain.lbox_kereses.Items.Count - 1) Then

                    frmMain.lbox_kereses.SelectedIndex += 1
                    ZippySearch.PlayZippyMusic(frmMain.lbox_kereses.SelectedIndex)
                    Exit Sub
                End If

            Else
                MessageBox.Show("Váratlan hiba történt...", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Public Shared sub elozo()
        Try
            If frmMain.TabControlClass1.SelectedIndex = 0 Then

                ' Mirrors kovetkezo in reverse but ignores veletlenszeru, and it stops at row 0. A
                ' failing file makes elozo call itself to try the row before.
                If frmMain.lbox_zene.SelectedIndex > 0 Then
                    frmMain.lbox_zene.SelectedIndex -= 1
                    frmMain.zenelistbox2.SelectedIndex = frmMain.lbox_zene.SelectedIndex
                    Dim path As String = frmMain.zenelistbox2.SelectedItem
                    Dim filecheck As String = FileChecks(path)

                    If filecheck = "1" Or filecheck = "2" Then
                        frmMain.radiostream.URL = path
                    Else
                        elozo()
                    End If

                End If

            ElseIf frmMain.TabControlClass1.SelectedIndex = 2 Then 'kereső
                If frmMain.lbox_kereses.SelectedIndex > 0 Then
                    frmMain.lbox_kereses.SelectedIndex -= 1
                    ZippySearch.PlayZippyMusic(frmMain.lbox_kereses.SelectedIndex)
                    Exit Sub
                End If

            Else

                MessageBox.Show("Váratlan hiba történt...", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            MessageBox.Show("Hiba: " & ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
End Namespace
