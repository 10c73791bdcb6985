Namespace intoradio
''' <summary>
''' Hands a text to another window. PostString posts it one character at a time as the lParam of
''' Win32 messages and ends with a 0; the receiving window passes each lParam to ProcessMessage,
''' which raises StringOK with the whole text when the 0 arrives.
''' </summary>
Public Class BuildString
    Private Declare Auto Function PostMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean

    Public Event StringOK(ByVal Result As String)
    Private gyujto As New System.Text.StringBuilder

    Public Sub PostString(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal text As String)
        For Each c As Char In text
            PostMessage(New IntPtr(hWnd), msg, New IntPtr(wParam), New IntPtr(AscW(c)))
        Next
        PostMessage(New IntPtr(hWnd), msg, New IntPtr(wParam), IntPtr.Zero)
    End Sub

    Public Sub ProcessMessage(ByVal lParam As IntPtr)
        If lParam = IntPtr.Zero Then
            Dim szoveg As String = gyujto.ToString
            gyujto.Clear()
            RaiseEvent StringOK(szoveg)
        Else
            gyujto.Append(ChrW(lParam.ToInt32))
        End If
    End Sub
End Class
End Namespace
