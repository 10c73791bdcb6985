' STAND-IN for the Windows Media Player ActiveX control (AxWMPLib/WMPLib). ActiveX does not exist
' on this machine, so this plain control plays nothing: it keeps the loaded address, the play
' state, the volume and a position that follows a clock while playing and stops at the end. The
' duration of a local file is read from the file (TagLibSharp); a web address has duration 0.
' Only the members that the program calls are here.

Namespace WMPLib

    ''' <summary>
    ''' Only five of the real WMPPlayState members appear here, with their real values. The real
    ''' control also reports states such as buffering and transitioning, which never occur here.
    ''' </summary>
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsMediaEnded = 8
    End Enum

    Public Class IWMPMedia
        Friend Sub New(ByVal url As String)
            Me.url = url
            name = IO.Path.GetFileNameWithoutExtension(url)
            If IO.File.Exists(url) Then
                Try
                    Using f = TagLib.File.Create(url)
                        duration = f.Properties.Duration.TotalSeconds
                    End Using
                Catch ex As Exception
                    duration = 0
                End Try
            End If
        End Sub

        Friend ReadOnly url As String
        Public ReadOnly Property name As String
        Public ReadOnly Property duration As Double

        Public ReadOnly Property durationString As String
            Get
                Return AxWMPLib.AxWindowsMediaPlayer.ToTimeString(duration)
            End Get
        End Property

        Friend ReadOnly ItemInfo As New Collections.Generic.Dictionary(Of String, String)
    End Class

    Public Class IWMPPlaylist
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        ''' <summary>
        ''' Stores the pair on the current media rather than on the playlist, as the real method
        ''' does, and nothing here reads it back; setting a new URL drops it.
        ''' </summary>
        Public Sub setItemInfo(ByVal bstrName As String, ByVal bstrVal As String)
            player.currentMedia.ItemInfo(bstrName) = bstrVal
        End Sub
    End Class

    Public Class IWMPSettings
        Private vol As Integer = 50
        Public Property volume As Integer
            Get
                Return vol
            End Get
            Set(ByVal value As Integer)
                vol = Math.Max(0, Math.Min(100, value))
            End Set
        End Property
    End Class

    Public Class IWMPControls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            player.SetState(WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            If player.playState = WMPPlayState.wmppsPlaying Then player.SetState(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            player.SetState(WMPPlayState.wmppsStopped)
            player.Seek(0)
        End Sub

        Public Property currentPosition As Double
            Get
                Return player.Position()
            End Get
            Set(ByVal value As Double)
                player.Seek(value)
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                Return AxWMPLib.AxWindowsMediaPlayer.ToTimeString(player.Position())
            End Get
        End Property
    End Class
End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Windows.Forms.Control
        Implements ComponentModel.ISupportInitialize

        Private media As New WMPLib.IWMPMedia("")
        Private state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        ' Position at the last start, pause or seek, and the clock running since a start.
        Private basePosition As Double
        Private ReadOnly clock As New Diagnostics.Stopwatch

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
            currentPlaylist = New WMPLib.IWMPPlaylist(Me)
        End Sub

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
        Public ReadOnly Property currentPlaylist As WMPLib.IWMPPlaylist
        Public ReadOnly Property settings As New WMPLib.IWMPSettings
        ''' <summary>
        ''' Only stored here; the real ActiveX wrapper applies this saved state to the control.
        ''' </summary>
        Public Property OcxState As Windows.Forms.AxHost.State

        ''' <summary>
        ''' Setting an address loads it and starts playing from the start, as the real control does
        ''' by default; an empty address stops.
        ''' </summary>
        Public Property URL As String
            Get
                Return media.url
            End Get
            Set(ByVal value As String)
                media = New WMPLib.IWMPMedia(If(value, ""))
                basePosition = 0
                clock.Reset()
                SetState(If(media.url = "", WMPLib.WMPPlayState.wmppsStopped, WMPLib.WMPPlayState.wmppsPlaying))
            End Set
        End Property

        Public ReadOnly Property currentMedia As WMPLib.IWMPMedia
            Get
                Return media
            End Get
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Position()
                Return state
            End Get
        End Property

        Public ReadOnly Property status As String
            Get
                Select Case playState
                    ' These fixed texts differ from the status text that the real control builds
                    ' itself.
                    Case WMPLib.WMPPlayState.wmppsPlaying : Return "Lejátszás: " & media.name
                    Case WMPLib.WMPPlayState.wmppsPaused : Return "Szüneteltetve"
                    Case WMPLib.WMPPlayState.wmppsMediaEnded : Return "Lejátszás vége"
                    Case WMPLib.WMPPlayState.wmppsStopped : Return "Leállítva"
                    Case Else : Return "Kész"
                End Select
            End Get
        End Property

        Friend Sub SetState(ByVal value As WMPLib.WMPPlayState)
            If media.url = "" AndAlso value = WMPLib.WMPPlayState.wmppsPlaying Then Return
            basePosition = Position()
            If value = WMPLib.WMPPlayState.wmppsPlaying AndAlso state = WMPLib.WMPPlayState.wmppsMediaEnded Then basePosition = 0
            state = value
            If value = WMPLib.WMPPlayState.wmppsPlaying Then clock.Restart() Else clock.Reset()
        End Sub

        Friend Sub Seek(ByVal seconds As Double)
            basePosition = Math.Max(0, seconds)
            If state = WMPLib.WMPPlayState.wmppsPlaying Then clock.Restart()
            Position()
        End Sub

        ''' <summary>
        ''' The position in seconds; a file with a known duration stops at its end.
        ''' </summary>
        Friend Function Position() As Double
            Dim p As Double = basePosition + clock.Elapsed.TotalSeconds
            If media.duration > 0 AndAlso p >= media.duration Then
                p = media.duration
                If state = WMPLib.WMPPlayState.wmppsPlaying Then
                    state = WMPLib.WMPPlayState.wmppsMediaEnded
                    basePosition = p
                    clock.Reset()
                End If
            End If
            Return p
        End Function

        Friend Shared Function ToTimeString(ByVal seconds As Double) As String
            Return TimeSpan.FromSeconds(Math.Floor(seconds)).ToString("hh\:mm\:ss")
        End Function

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
