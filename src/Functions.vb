Imports System.IO
Imports System.Net

Namespace intoradio
''' <summary>
''' Shared helpers of the program: the settings file, the playlist file, web requests, file checks,
''' the Windows start entry, the update check and the radio directory.
''' </summary>
Public Module Functions

    ''' <summary>
    ''' The settings file and the playlist file, both in the startup folder.
    ''' </summary>
    Public beallitasokhelye As String = Path.Combine(Application.StartupPath, "beallitasok.ini")
    Public zenekhelye As String = Path.Combine(Application.StartupPath, "zenek.txt")
    Public ini As New IniFile(beallitasokhelye)

    ''' <summary>
    ''' Reader and writer of the playlist file, opened by frmMain's list load, save and import.
    ''' </summary>
    Public r As StreamReader
    Public w As StreamWriter

    ''' <summary>
    ''' The program's web address; the update check reads version.txt and update.exe under it.
    ''' </summary>
    Public Const frissiteshelye As String = "http://www.vendor.example/player/"

    Public Function WebReq(ByVal url As String) As String
        Using wc As New WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            Return wc.DownloadString(url)
        End Using
    End Function

    ''' <summary>
    ''' "1" for an existing local file, "2" for a web address, "0" otherwise.
    ''' </summary>
    Public Function FileChecks(ByVal path As String) As String
        If path <> "" AndAlso File.Exists(path) Then Return "1"
        Dim cim As Uri = Nothing
        If Uri.TryCreate(path, UriKind.Absolute, cim) AndAlso (cim.Scheme = Uri.UriSchemeHttp OrElse cim.Scheme = Uri.UriSchemeHttps OrElse cim.Scheme = "mms") Then Return "2"
        Return "0"
    End Function

    ''' <summary>
    ''' Adds or removes name under the current user's Run key; "0" on success, else the error.
    ''' </summary>
    Public Function AddDelStartup(ByVal name As String, ByVal path As String, ByVal add As Boolean) As String
        Try
            Using kulcs = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                If add Then
                    kulcs.SetValue(name, """" & path & """")
                Else
                    kulcs.DeleteValue(name, False)
                End If
            End Using
            Return "0"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Compares the newest version on the update server with the program's. A newer one is
    ''' downloaded and saved as update.exe in the startup folder, started, and the program closes: at
    ''' once when automatic install is on, else when the user agrees. The download finishes after
    ''' the caller returns, so the start's removal of an old update.exe comes first. Only a manual
    ''' check (kezi) says that there is nothing newer or that the check failed.
    ''' </summary>
    Public Sub checkupdates(ByVal kezi As Boolean)
        Try
            Dim legujabb As New Version(WebReq(frissiteshelye & "version.txt").Trim)
            If legujabb > New Version(Application.ProductVersion) Then
                If ProgramSettings.AutoUpdateInstall OrElse MessageBox.Show("Új verzió érhető el: " & legujabb.ToString & ". Letöltöd és telepíted?", "IntoRadio", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Dim wc As New WebClient
                    AddHandler wc.DownloadDataCompleted, Sub(sender As Object, e As DownloadDataCompletedEventArgs)
                                                             Try
                                                                 If e.Error IsNot Nothing Then Throw e.Error
                                                                 Dim hely As String = Path.Combine(Application.StartupPath, "update.exe")
                                                                 File.WriteAllBytes(hely, e.Result)
                                                                 Process.Start(hely)
                                                                 Application.Exit()
                                                             Catch ex As Exception
                                                                 If kezi Then MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                             End Try
                                                         End Sub
                    wc.DownloadDataAsync(New Uri(frissiteshelye & "update.exe"))
                End If
            ElseIf kezi Then
                MessageBox.Show("Nincs újabb verzió, a legfrissebbet használod!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            If kezi Then MessageBox.Show("Hiba: " & ex.Message, "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The '|'-separated lines of a data file beside the program that have exactly mezok fields;
    ''' any other line is passed over.
    ''' </summary>
    Private Function Adatsorok(ByVal fajl As String, ByVal mezok As Integer) As List(Of String())
        Dim sorok As New List(Of String())
        For Each sor As String In File.ReadAllLines(Path.Combine(Application.StartupPath, fajl))
            Dim reszek As String() = sor.Split("|"c)
            If reszek.Length = mezok Then sorok.Add(reszek)
        Next
        Return sorok
    End Function

    ''' <summary>
    ''' Lists the countries of a region (orszagok.txt: region index|id|name); the ids go to
    ''' orszagidlistbox at the same indices.
    ''' </summary>
    Public Sub loadorszag(ByVal regio As Integer)
        frmMain.list_radioorszagok.Items.Clear()
        frmMain.orszagidlistbox.Items.Clear()
        For Each orszag As String() In Adatsorok("orszagok.txt", 3)
            If orszag(0) = regio.ToString Then
                frmMain.list_radioorszagok.Items.Add(orszag(2))
                frmMain.orszagidlistbox.Items.Add(orszag(1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the stations of a country (radiok.txt: country id|name|genre|kbps|stream address); the
    ''' address is in the hidden fourth column.
    ''' </summary>
    Public Sub loadradio(ByVal orszagid As String)
        frmMain.lv_listorszag.Items.Clear()
        For Each radio As String() In Adatsorok("radiok.txt", 5)
            If radio(0) = orszagid Then
                frmMain.lv_listorszag.Items.Add(New ListViewItem(New String() {radio(1), radio(2), radio(3), radio(4)}))
            End If
        Next
    End Sub

End Module
End Namespace
