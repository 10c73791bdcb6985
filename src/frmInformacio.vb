Imports System.IO

Namespace intoradio
''' <summary>
''' Shows a file's name, folder, size and dates, and its length, bit rate, sample rate and channels
''' as read from the file.
''' </summary>
Public Class frmInformacio

    Public Sub New(ByVal path As String)
        InitializeComponent()
        Dim info As New FileInfo(path)
        Sor("Név", info.Name)
        Sor("Mappa", info.DirectoryName)
        ' Divides by 1024 twice: 3,145,728 bytes shows as 3.00 MB.
        Sor("Méret", (info.Length / 1024 / 1024).ToString("0.00") & " MB (" & info.Length.ToString & " bájt)")
        Sor("Létrehozva", info.CreationTime.ToString)
        Sor("Módosítva", info.LastWriteTime.ToString)
        ' The file rows above are already added by this point; if the audio data cannot be read,
        ' one Hiba row is shown instead of the audio rows.
        Try
            Using f As TagLib.File = TagLib.File.Create(path)
                ' MP3FileInfoReader opens the file a second time and gives 0:00 instead of
                ' throwing.
                Sor("Hossz", New MP3FileInfoReader(path).DurationString)
                Sor("Bitráta", f.Properties.AudioBitrate.ToString & " kbps")
                Sor("Mintavételezés", f.Properties.AudioSampleRate.ToString & " Hz")
                Sor("Csatornák", f.Properties.AudioChannels.ToString)
            End Using
        Catch ex As Exception
            Sor("Hiba", ex.Message)
        End Try
    End Sub

    Private Sub Sor(ByVal nev As String, ByVal ertek As String)
        lv_info.Items.Add(New ListViewItem(New String() {nev, ertek}))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
