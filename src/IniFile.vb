Imports System.IO

Namespace intoradio
''' <summary>
''' An INI file ([section] lines, then key=value lines) read and written in managed code. Every
''' call reads the file anew, so a change made elsewhere is seen at once.
''' </summary>
Public Class IniFile
    Private ReadOnly fajl As String

    Public Sub New(ByVal path As String)
        fajl = path
    End Sub

    Private Function Beolvas() As List(Of String)
        If File.Exists(fajl) Then Return New List(Of String)(File.ReadAllLines(fajl))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' The line index of key in section, or -1; szakaszVege is the index after the section's last
    ''' line, or -1 when there is no such section.
    ''' </summary>
    Private Shared Function Keres(ByVal sorok As List(Of String), ByVal section As String, ByVal key As String, ByRef szakaszVege As Integer) As Integer
        Dim bent As Boolean = False
        szakaszVege = -1
        For i As Integer = 0 To sorok.Count - 1
            Dim sor As String = sorok(i).Trim
            If sor.StartsWith("[") AndAlso sor.EndsWith("]") Then
                If bent Then Return -1
                bent = String.Equals(sor.Substring(1, sor.Length - 2).Trim, section, StringComparison.OrdinalIgnoreCase)
                If bent Then szakaszVege = i + 1
            ElseIf bent Then
                If sor <> "" Then szakaszVege = i + 1
                Dim egyenlo As Integer = sor.IndexOf("="c)
                If egyenlo > 0 AndAlso String.Equals(sor.Substring(0, egyenlo).Trim, key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The value of key in section; empty text when either is absent.
    ''' </summary>
    Public Function ReadValue(ByVal section As String, ByVal key As String) As String
        Dim sorok As List(Of String) = Beolvas()
        Dim i As Integer = Keres(sorok, section, key, Nothing)
        If i < 0 Then Return ""
        Return sorok(i).Substring(sorok(i).IndexOf("="c) + 1).Trim
    End Function

    Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim sorok As List(Of String) = Beolvas()
        Dim szakaszVege As Integer
        Dim i As Integer = Keres(sorok, section, key, szakaszVege)
        If i >= 0 Then
            sorok(i) = key & "=" & value
        ElseIf szakaszVege >= 0 Then
            sorok.Insert(szakaszVege, key & "=" & value)
        Else
            sorok.Add("[" & section & "]")
            sorok.Add(key & "=" & value)
        End If
        File.WriteAllLines(fajl, sorok)
    End Sub
End Class
End Namespace
