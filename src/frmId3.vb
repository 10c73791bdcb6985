Namespace intoradio
''' <summary>
''' Shows and saves the tags of the playlist's selected mp3 file.
''' </summary>
Public Class frmId3
    ''' <summary>
    ''' Path taken once at load, so saving writes to the file that was read even if the playlist
    ''' selection changes meanwhile.
    ''' </summary>
    Private fajl As String

    Private Sub frmId3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fajl = frmMain.zenelistbox2.SelectedItem
        Try
            Using f As TagLib.File = TagLib.File.Create(fajl)
                txt_cim.Text = f.Tag.Title
                txt_eloado.Text = f.Tag.FirstPerformer
                txt_album.Text = f.Tag.Album
                ' A tag with no year holds 0; it is shown as an empty box rather than as 0.
                txt_ev.Text = If(f.Tag.Year = 0, "", f.Tag.Year.ToString)
                txt_mufaj.Text = f.Tag.FirstGenre
                txt_megjegyzes.Text = f.Tag.Comment
            End Using
        Catch ex As Exception
            MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Using f As TagLib.File = TagLib.File.Create(fajl)
                f.Tag.Title = txt_cim.Text
                ' An empty box clears the performers instead of storing one empty name; the genres
                ' below follow the same rule.
                f.Tag.Performers = If(txt_eloado.Text = "", New String() {}, New String() {txt_eloado.Text})
                f.Tag.Album = txt_album.Text
                ' Val reads the leading number and gives 0 for empty or non-numeric text, which
                ' clears the year. A negative number makes CUInt throw, and the Catch below
                ' reports it.
                f.Tag.Year = CUInt(Val(txt_ev.Text))
                f.Tag.Genres = If(txt_mufaj.Text = "", New String() {}, New String() {txt_mufaj.Text})
                f.Tag.Comment = txt_megjegyzes.Text
                f.Save()
            End Using
            ' Reached only if Save returns without throwing; on an error the form stays open and
            ' keeps the edits.
            MessageBox.Show("A cimkék sikeresen mentve!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
End Namespace
