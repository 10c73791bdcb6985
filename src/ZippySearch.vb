' Searches the web for shared MP3 pages that match a query and fills a list box with their titles
' and sizes, then streams a chosen entry. kereses resets or advances the shared result offset and
' starts a background thread running GoogleMotor. GoogleMotor pulls result links from the search
' page and passes each to ZippyMotor, which scrapes that page and adds hits to two lists in step.
' The shared ZippyListbox holds page URLs at the same index as the visible entries, which
' PlayZippyMusic relies on.
Imports System.Text.RegularExpressions

Namespace intoradio
Public Class ZippySearch
    Dim ListBoxToInvoke As ListBox
    Dim Btn1ToInvoke As Button
    Dim Btn2ToInvoke As Button
    ''' <summary>
    ''' These shared fields carry the query and offset from kereses to the worker thread and keep
    ''' results for the static PlayZippyMusic.
    ''' </summary>
    Public Shared GoogleSearch As String = ProgramSettings.GoogleSearch
    Public Shared GoogleStart As Integer = 0
    Public Shared ZippyListbox As New ListBox
    Public Shared keresem As String = ""

    Public Sub New(ByRef listbox As ListBox, ByRef Btn1 As Button, ByRef Btn2 As Button)
        ListBoxToInvoke = listbox
        Btn1ToInvoke = Btn1
        Btn2ToInvoke = Btn2
    End Sub

    Public Sub kereses(ByVal keres As String, ByVal mennyi As Integer)
        ' A mennyi of 0 starts a fresh search by clearing both lists and the offset; any other
        ' value is added to the offset to fetch the next result page.
        If mennyi = 0 Then frmMain.lbox_kereses.Items.Clear() : ZippyListbox.Items.Clear() : GoogleStart = 0
        frmMain.btn_kereses.Enabled = False
        frmMain.btn_kerestovabb.Enabled = False
        GoogleStart += mennyi
        keresem = keres
        Dim szal As New Threading.Thread(AddressOf GoogleMotor)
        szal.IsBackground = True
        szal.Start()
    End Sub

    Private Sub GoogleMotor()
        Try
            ' Builds the query from the search base URL, the escaped text, a site filter and the
            ' start offset, then fetches it.
            Dim Kod As String = Functions.WebReq(GoogleSearch & Uri.EscapeDataString(keresem) & " site:zippyshare.com&filter=0&start=" & GoogleStart)
            Dim Minta As New Regex("<a href=" & Chr(34) & "(.*?)" & Chr(34) & ">")
            Dim Matches As MatchCollection = Minta.Matches(Kod)

            For Each Match As Match In Matches
                If Match.Groups(1).Value.Contains(".zippyshare.com/") = True Then
                    ' Keeps only the part before the first "&" and strips the "/url?q=" prefix, so
                    ' "/url?q=X&sa=..." becomes X.
                    Dim link As String = Match.Groups(1).Value.Split("&"c)(0).Replace("/url?q=", "")
                    ZippyMotor(link)
                End If
            Next

            ' Buttons are re-enabled on both success and failure so another search can start.
            EnabledBtn()
        Catch ex As Exception
            MessageBox.Show("Váratlan hiba történt a lekérés során!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EnabledBtn()
        End Try
    End Sub

    Private Sub ZippyMotor(ByVal keres As String)
        Dim Kod As String = Functions.WebReq(keres)
        Dim Minta As New Regex("<title>(.*?)</title>")
        Dim Matches As MatchCollection = Minta.Matches(Kod)
        Dim Minta2 As New Regex("" & Chr(34) & ">(.*?)</font>")
        Dim Matches2 As MatchCollection = Minta2.Matches(Kod)

        For Each Match As Match In Matches
            ' Only titles naming the host and containing ".mp3" count; the prefix is removed and
            ' titles that are empty or a single space are skipped.
            If Match.Groups(1).Value.Contains("Zippyshare") And Match.Groups(1).Value.Contains(".mp3") Then
                Dim cim As String = Match.Groups(1).Value.Replace("Zippyshare.com - ", "")
                If cim <> "" And cim <> " " Then
                    Dim MB As String = ""
                    ' If several font-tag texts contain " MB", the last one wins; if none do, the
                    ' brackets are shown empty.
                    For Each Match2 As Match In Matches2
                        If Match2.Groups(1).Value.Contains(" MB") Then
                            MB = Match2.Groups(1).Value
                        End If
                    Next
                    ' The URL is appended at the same moment as its display line, so indices in
                    ' both lists match; the visible list is changed through Invoke because this
                    ' runs on the worker thread.
                    ZippyListbox.Items.Add(keres)
                    ListBoxToInvoke.Invoke(New MethodInvoker(Sub() ListBoxToInvoke.Items.Add(Match.Groups(1).Value.Replace("Zippyshare.com - ", "").Replace("&amp;", "&").Replace(".mp3", "") & " [" & MB & "]")))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' keres is a list index given as text. It selects the stored page URL and rewrites "/v/" and
    ''' "/file.html" into a stream path for the player. A non-numeric or out-of-range value throws.
    ''' </summary>
    Public Shared Sub PlayZippyMusic(ByVal keres As String)
        ZippyListbox.SelectedIndex = CInt(keres)
        Dim ZippySong As String = ZippyListbox.SelectedItem.ToString.Replace("/v/", "/musicHQ/").Replace("/file.html", "/0/file.mp3")
        frmMain.radiostream.URL = ZippySong
    End Sub

    ''' <summary>
    ''' Invoke marshals the changes to the UI thread, so the worker thread can call this safely.
    ''' </summary>
    Public Sub EnabledBtn()
        Btn1ToInvoke.Invoke(New MethodInvoker(Sub() Btn1ToInvoke.Enabled = True))
        Btn2ToInvoke.Invoke(New MethodInvoker(Sub() Btn2ToInvoke.Enabled = True))
    End Sub
End Class
End Namespace
