' Takes a title and a URL from two text boxes and appends them to the main form's two lists
' together, so matching items share the same index in each list.
Namespace intoradio
Public Class frmAddUrl
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("Üres mező nem adható hozzá!", MsgBoxStyle.Information, "Infó")
        Else
            frmMain.lbox_zene.Items.Add(TextBox1.Text)
            ' A zippyshare /v/ page link is rewritten to its /musicHQ/…/0/file.mp3 form; any other
            ' URL is stored as typed.
            If TextBox2.Text.Contains(".zippyshare.com/v/") Then
                frmMain.zenelistbox2.Items.Add(TextBox2.Text.Replace("/v/", "/musicHQ/").Replace("/file.html", "/0/file.mp3"))
            Else
                frmMain.zenelistbox2.Items.Add(TextBox2.Text)
            End If
            Me.Close()
        End If
    End Sub
End Class
End Namespace
