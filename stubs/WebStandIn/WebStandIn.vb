' STAND-IN web server. This machine reaches no web site, so the program's http:// requests are sent
' here as a proxy (http_proxy=http://127.0.0.1:PORT). It binds 127.0.0.1 only and answers from its
' own folder of files (web/ beside this file, or the folder given):
'   site/<host>/<path>          any http:// address, e.g. the update server's files (update.exe is
'                               the build of stubs/UpdateStandIn) and the thumbnails;
'                               a file under a /live/ path is sent slowly and looped, like a radio
'                               stream, for at most 60 seconds, whatever follows ";" in its path
'   /search?q=…&start=N         a search engine: ten results a page linking (/url?q=…) to the file
'                               host's pages of the media files whose names hold every query word
'   *.zippyshare.com            the file host: /v/<n>/file.html is the page of media file n (its
'                               title and size), /musicHQ/<n>/0/file.mp3 the file itself
'   gdata.youtube.com           the video feed: Atom entries from videos.txt (id|title|published)
'                               whose titles hold every query word, paged by start-index and
'                               max-results (25 when not given)
' Usage: WebStandIn.exe PORT [FOLDER] [SECONDS]; it stops by itself after SECONDS (default 3600).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module WebStandIn
    Private gyoker As String

    Sub Main(ByVal args As String())
        Dim port As Integer = Integer.Parse(args(0))
        gyoker = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "web"))
        Dim elettartam As Integer = If(args.Length > 2, Integer.Parse(args(2)), 3600)
        Dim figyelo As New TcpListener(IPAddress.Loopback, port)
        figyelo.Start()
        Console.WriteLine("WebStandIn: http://127.0.0.1:" & port & "/ from " & gyoker)
        Dim vege As DateTime = DateTime.Now.AddSeconds(elettartam)
        While DateTime.Now < vege
            If figyelo.Pending() Then
                Dim kliens As TcpClient = figyelo.AcceptTcpClient()
                Dim szal As New Threading.Thread(Sub() Kiszolgal(kliens)) With {.IsBackground = True}
                szal.Start()
            Else
                Threading.Thread.Sleep(20)
            End If
        End While
        figyelo.Stop()
    End Sub

    Private Sub Kiszolgal(ByVal kliens As TcpClient)
        Try
            Using folyam As NetworkStream = kliens.GetStream()
                Dim olvaso As New StreamReader(folyam, Encoding.ASCII)
                Dim keres As String() = olvaso.ReadLine().Split(" "c)
                Dim host As String = ""
                Dim sor As String = olvaso.ReadLine()
                While Not String.IsNullOrEmpty(sor)
                    If sor.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = sor.Substring(5).Trim()
                    sor = olvaso.ReadLine()
                End While
                Dim cim As New Uri(If(keres(1).StartsWith("/"), "http://" & host & keres(1), keres(1)))
                Valaszol(folyam, cim)
            End Using
            kliens.Close()
        Catch ex As Exception
            Console.WriteLine("WebStandIn: " & ex.Message)
        End Try
    End Sub

    Private Function Parameter(ByVal cim As Uri, ByVal nev As String) As String
        For Each resz As String In cim.Query.TrimStart("?"c).Split("&"c)
            Dim egyenlo As Integer = resz.IndexOf("="c)
            If egyenlo > 0 AndAlso resz.Substring(0, egyenlo) = nev Then Return Uri.UnescapeDataString(resz.Substring(egyenlo + 1).Replace("+", " "))
        Next
        Return ""
    End Function

    ''' <summary>
    ''' True when the text holds every word of the query, except site: words.
    ''' </summary>
    Private Function Illik(ByVal szoveg As String, ByVal kerdes As String) As Boolean
        Return kerdes.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).
            Where(Function(szo) Not szo.StartsWith("site:")).
            All(Function(szo) szoveg.IndexOf(szo, StringComparison.OrdinalIgnoreCase) >= 0)
    End Function

    Private Function Kodol(ByVal szoveg As String) As String
        Return szoveg.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
    End Function

    Private Function Mediak() As String()
        Dim fajlok As String() = Directory.GetFiles(Path.Combine(gyoker, "media"))
        Array.Sort(fajlok, StringComparer.Ordinal)
        Return fajlok
    End Function

    Private Sub Valaszol(ByVal folyam As Stream, ByVal cim As Uri)
        Dim reszek As String() = cim.AbsolutePath.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim n As Integer
        Dim fajlok As String() = Mediak()
        If cim.AbsolutePath = "/search" Then
            Kuld(folyam, "text/html", Encoding.UTF8.GetBytes(Talalatok(cim)))
        ElseIf cim.Host.EndsWith(".zippyshare.com") AndAlso reszek.Length >= 3 AndAlso Integer.TryParse(reszek(1), n) AndAlso n >= 1 AndAlso n <= fajlok.Length Then
            Dim media As String = fajlok(n - 1)
            If reszek(0) = "v" Then
                Kuld(folyam, "text/html", Encoding.UTF8.GetBytes("<html><head><title>Zippyshare.com - " & Kodol(Path.GetFileName(media)) &
                    "</title></head><body><font style=""font-size: 13px;"">" & Kodol(Path.GetFileName(media)) & "</font><br>" &
                    "<font style=""font-size: 13px;"">" & (New FileInfo(media).Length / 1048576).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & " MB</font></body></html>"))
            ElseIf reszek(0) = "musicHQ" Then
                Kuld(folyam, "audio/mpeg", File.ReadAllBytes(media))
            Else
                Nincs(folyam)
            End If
        ElseIf cim.Host = "gdata.youtube.com" AndAlso cim.AbsolutePath.StartsWith("/feeds/api/videos") Then
            Kuld(folyam, "application/atom+xml", Encoding.UTF8.GetBytes(Feed(cim)))
        Else
            Dim utvonal As String = If(cim.AbsolutePath.Contains("/live/"), cim.AbsolutePath.Split(";"c)(0), cim.AbsolutePath)
            Dim fajl As String = Path.Combine(gyoker, "site", cim.Host, Uri.UnescapeDataString(utvonal.TrimStart("/"c)))
            If Not File.Exists(fajl) Then
                Nincs(folyam)
            ElseIf cim.AbsolutePath.Contains("/live/") Then
                Elo(folyam, File.ReadAllBytes(fajl))
            Else
                Kuld(folyam, "application/octet-stream", File.ReadAllBytes(fajl))
            End If
        End If
    End Sub

    Private Function Talalatok(ByVal cim As Uri) As String
        Dim kerdes As String = Parameter(cim, "q")
        Dim kezdet As Integer
        Integer.TryParse(Parameter(cim, "start"), kezdet)
        Dim fajlok As String() = Mediak()
        Dim talalt As New List(Of Integer)
        For i As Integer = 0 To fajlok.Length - 1
            If Illik(Path.GetFileName(fajlok(i)), kerdes) Then talalt.Add(i + 1)
        Next
        Dim html As New StringBuilder("<html><head><title>" & Kodol(kerdes) & "</title></head><body>")
        For Each n As Integer In talalt.Skip(kezdet).Take(10)
            html.Append("<div><a href=""/url?q=http://www" & (n Mod 50) & ".zippyshare.com/v/" & n & "/file.html&amp;sa=U"">" & Kodol(Path.GetFileName(fajlok(n - 1))) & "</a></div>")
        Next
        If talalt.Count > kezdet + 10 Then
            html.Append("<a href=""/search?q=" & Uri.EscapeDataString(kerdes) & "&amp;start=" & (kezdet + 10) & """>Következő</a>")
        End If
        Return html.Append("</body></html>").ToString
    End Function

    Private Function Feed(ByVal cim As Uri) As String
        Dim kerdes As String = Parameter(cim, "q")
        Dim kezdet As Integer = 1, darab As Integer = 25
        If Parameter(cim, "start-index") <> "" Then kezdet = Integer.Parse(Parameter(cim, "start-index"))
        If Parameter(cim, "max-results") <> "" Then darab = Integer.Parse(Parameter(cim, "max-results"))
        Dim xml As New StringBuilder("<?xml version='1.0' encoding='UTF-8'?><feed xmlns='http://www.w3.org/2005/Atom'><title>" & Kodol(kerdes) & "</title>")
        For Each video As String() In File.ReadAllLines(Path.Combine(gyoker, "videos.txt")).Select(Function(s) s.Split("|"c)).
                Where(Function(v) v.Length = 3 AndAlso Illik(v(1), kerdes)).Skip(Math.Max(0, kezdet - 1)).Take(darab)
            xml.Append("<entry><id>http://gdata.youtube.com/feeds/api/videos/" & video(0) & "</id><published>" & video(2) &
                       "</published><title type='text'>" & Kodol(video(1)) & "</title></entry>")
        Next
        Return xml.Append("</feed>").ToString
    End Function

    Private Sub Fejlec(ByVal folyam As Stream, ByVal allapot As String, ByVal tipus As String, ByVal hossz As Long)
        Dim fej As String = "HTTP/1.0 " & allapot & vbCrLf & "Content-Type: " & tipus & vbCrLf &
            If(hossz >= 0, "Content-Length: " & hossz & vbCrLf, "") & "Connection: close" & vbCrLf & vbCrLf
        folyam.Write(Encoding.ASCII.GetBytes(fej), 0, fej.Length)
    End Sub

    Private Sub Kuld(ByVal folyam As Stream, ByVal tipus As String, ByVal adat As Byte())
        Fejlec(folyam, "200 OK", tipus, adat.Length)
        folyam.Write(adat, 0, adat.Length)
    End Sub

    Private Sub Nincs(ByVal folyam As Stream)
        Dim adat As Byte() = Encoding.ASCII.GetBytes("Not Found")
        Fejlec(folyam, "404 Not Found", "text/plain", adat.Length)
        folyam.Write(adat, 0, adat.Length)
    End Sub

    ''' <summary>
    ''' Sends the file over and over, 4 KB every 100 ms, until the client leaves or 60 s pass.
    ''' </summary>
    Private Sub Elo(ByVal folyam As Stream, ByVal adat As Byte())
        Fejlec(folyam, "200 OK", "audio/mpeg", -1)
        Dim hely As Integer = 0
        Dim ora As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        While ora.Elapsed.TotalSeconds < 60
            Dim db As Integer = Math.Min(4096, adat.Length - hely)
            folyam.Write(adat, hely, db)
            hely = (hely + db) Mod adat.Length
            Threading.Thread.Sleep(100)
        End While
    End Sub
End Module
