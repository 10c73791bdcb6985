Namespace intoradio
''' <summary>
''' Reads an audio file's length from the file itself, to the nearest second. A file that cannot be read gets 0:00, so the
''' caller can go on adding the rest.
''' </summary>
Public Class MP3FileInfoReader
    Private ReadOnly hossz As TimeSpan

    Public Sub New(ByVal path As String)
        Try
            Using f As TagLib.File = TagLib.File.Create(path)
                hossz = TimeSpan.FromSeconds(Math.Round(f.Properties.Duration.TotalSeconds))
            End Using
        Catch ex As Exception
            hossz = TimeSpan.Zero
        End Try
    End Sub

    ''' <summary>
    ''' Minutes and seconds, e.g. 3:07.
    ''' </summary>
    Public ReadOnly Property DurationString As String
        Get
            Return Math.Floor(hossz.TotalMinutes).ToString & ":" & hossz.Seconds.ToString("00")
        End Get
    End Property
End Class
End Namespace
