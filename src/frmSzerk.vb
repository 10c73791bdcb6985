Namespace intoradio
''' <summary>
''' Edits the selected playlist entry's name (lbox_zene) and path (zenelistbox2, same index)
''' together.
''' </summary>
Public Class frmSzerk
    ''' <summary>
    ''' Index read at load. Both lists are written back at this index, since lbox_zene and
    ''' zenelistbox2 hold each entry's name and path at the same position.
    ''' </summary>
    Private index As Integer

    Private Sub frmSzerk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        index = frmMain.lbox_zene.SelectedIndex
        ' The text is empty when nothing is selected, and the form then closes at once.
        If frmMain.lbox_zene.Text = "" Then
            MessageBox.Show("Jelölj ki egy zenét!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            TextBox1.Text = frmMain.lbox_zene.Items(index)
            TextBox2.Text = frmMain.zenelistbox2.Items(index)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both boxes must be filled. Saving writes the name and the path together, so the two
        ' lists stay in step.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("Üres mező nem menthető!", MsgBoxStyle.Information, "Infó")
        Else
            frmMain.lbox_zene.Items(index) = TextBox1.Text
            frmMain.zenelistbox2.Items(index) = TextBox2.Text
            Me.Close()
        End If
    End Sub
End Class
End Namespace
