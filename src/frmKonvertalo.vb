Namespace intoradio
''' <summary>
''' Converts the file named in from into the chosen audio format with ffmpeg, next to the source
''' file or into the file given in txt_cel.
''' </summary>
Public Class frmKonvertalo

    Private Sub frmKonvertalo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selects the first format, so a format is chosen before the browse filter or the default
        ' target uses it.
        cbox_formatum.SelectedIndex = 0
    End Sub

    Private Sub btn_tallozas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tallozas.Click
        Dim sfd As New SaveFileDialog
        ' The format's text serves as both the label and the extension: mp3 gives the filter "mp3
        ' fájl|*.mp3".
        sfd.Filter = cbox_formatum.Text & " fájl|*." & cbox_formatum.Text
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_cel.Text = sfd.FileName
        End If
    End Sub

    Private Sub btn_konvertalas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_konvertalas.Click
        If from.Text = "" Then
            MessageBox.Show("Válaszd ki a konvertálandó fájlt!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cel As String = txt_cel.Text
        ' With no target given, the output goes beside the source with the extension swapped:
        ' C:\m\a.wav with ogg gives C:\m\a.ogg.
        If cel = "" Then cel = IO.Path.ChangeExtension(from.Text, cbox_formatum.Text)
        Try
            ' -y overwrites an existing target without asking, and -loglevel error limits stderr
            ' to error text, which is shown if ffmpeg fails. ffmpeg chooses the output format from
            ' the target's extension.
            Dim psi As New ProcessStartInfo("ffmpeg", "-y -loglevel error -i """ & from.Text & """ """ & cel & """")
            psi.UseShellExecute = False
            psi.RedirectStandardError = True
            psi.CreateNoWindow = True
            Using ffmpeg As Process = Process.Start(psi)
                ' Stderr is read to its end before waiting, so a full pipe cannot stall ffmpeg.
                ' The click handler blocks the form until the conversion ends.
                Dim hibak As String = ffmpeg.StandardError.ReadToEnd
                ffmpeg.WaitForExit()
                If ffmpeg.ExitCode = 0 Then
                    MessageBox.Show("A konvertálás sikeresen megtörtént!" & vbNewLine & cel, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Hiba: " & hibak.Trim, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            ' Also reached when the ffmpeg program cannot be started, because Process.Start then
            ' throws.
            MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
End Namespace
