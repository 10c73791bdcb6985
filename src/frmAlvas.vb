' Runs a sleep countdown from the chosen hours and minutes and shows it here and on the main
' form's label. When it reaches zero, it performs the action picked in the combo box. Button3
' starts or cancels the countdown, and Timer1 ticks decrement the shared hours, mins and seconds
' fields. Button1 only hides the form, so the countdown keeps running.
Namespace intoradio
Public Class frmAlvas
    Dim hours As Integer
    Dim mins As Integer
    Dim seconds As Integer
    Dim mennyi As String
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If hours > 0 Or mins > 0 Or seconds > 0 Then
            ' When minutes and seconds are both zero, an hour is turned into 60 minutes, and the
            ' next check turns a minute into 60 seconds, so 01:00:00 becomes 00:59:59 in one tick.
            If mins = 0 AndAlso seconds = 0 AndAlso hours > 0 Then
                mins = 60
                hours -= 1
            End If
            If seconds = 0 AndAlso mins > 0 Then
                seconds = 60
                mins -= 1
            End If
            seconds -= 1
        End If
        mennyi = formatTo2Digits(hours) & ":" & formatTo2Digits(mins) & ":" & formatTo2Digits(seconds)
        Label12.Text = ComboBox1.Text & " ekkor: " & mennyi
        frmMain.lbl_alvasido.Text = "Alvás: " & mennyi
        ' Starting with 0 hours and 0 minutes lands here on the first tick.
        If hours = 0 AndAlso mins = 0 AndAlso seconds = 0 Then
            Me.Show()
            Timer1.Stop()
            ' Index 0 only exits the application, while 1 to 4 call shutdown to log off, power
            ' off, restart or hibernate, then exit.
            Select Case ComboBox1.SelectedIndex
                Case 0
                    Me.Close()
                    Application.Exit()
                Case 1
                    Me.Close()
                    Process.Start("shutdown", "-l")
                    Application.Exit()
                Case 2
                    Me.Close()
                    Process.Start("shutdown", "-s -t 00")
                    Application.Exit()
                Case 3
                    Me.Close()
                    Process.Start("shutdown", "-r -t 00")
                    Application.Exit()
                Case 4
                    Me.Close()
                    Process.Start("shutdown", "/h")
                    Application.Exit()
            End Select
        End If
    End Sub

    Private Function formatTo2Digits(ByVal Val As Integer) As String
        ' Pads a one-character value with a leading zero, so 5 gives "05" and 12 stays "12".
        If Val.ToString.Length = 1 Then
            Return "0" & Val.ToString
        End If
        Return Val.ToString
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Button3.Text = "OK" Then
            If kikora.Text >= 0 AndAlso kikperc.Text >= 0 Then
                ' Seconds are not set here and are zero at this point, so the countdown starts
                ' from whole minutes.
                hours = kikora.Value
                mins = kikperc.Value
                Button3.Text = "Mégse"
                kikora.Enabled = False
                kikperc.Enabled = False
                ComboBox1.Enabled = False
                Label12.Visible = True
                frmMain.lbl_alvasido.Visible = True
                Timer1.Start()
            Else
                MsgBox("Nincs kitöltve mező", MsgBoxStyle.Information, "Info")
            End If
        Else
            If Button3.Text = "Mégse" Then
                Button3.Text = "OK"
                kikora.Enabled = True
                kikperc.Enabled = True
                ComboBox1.Enabled = True
                Label12.Visible = False
                frmMain.lbl_alvasido.Visible = False
                Timer1.Stop()
                hours = 0
                mins = 0
                seconds = 0
            Else
                MsgBox("Hiba történt...", MsgBoxStyle.Critical, "ERROR")
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

End Class
End Namespace
