Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKonvertalo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKonvertalo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.from = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbox_formatum = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_cel = New System.Windows.Forms.TextBox()
        Me.btn_tallozas = New System.Windows.Forms.Button()
        Me.btn_konvertalas = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Forrás:"
        '
        'from
        '
        Me.from.Location = New System.Drawing.Point(70, 17)
        Me.from.Name = "from"
        Me.from.Size = New System.Drawing.Size(286, 20)
        Me.from.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Formátum:"
        '
        'cbox_formatum
        '
        Me.cbox_formatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_formatum.FormattingEnabled = True
        Me.cbox_formatum.Items.AddRange(New Object() {"mp3", "wav", "wma", "m4a", "aac"})
        Me.cbox_formatum.Location = New System.Drawing.Point(70, 43)
        Me.cbox_formatum.Name = "cbox_formatum"
        Me.cbox_formatum.Size = New System.Drawing.Size(80, 21)
        Me.cbox_formatum.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Cél:"
        '
        'txt_cel
        '
        Me.txt_cel.Location = New System.Drawing.Point(70, 70)
        Me.txt_cel.Name = "txt_cel"
        Me.txt_cel.Size = New System.Drawing.Size(205, 20)
        Me.txt_cel.TabIndex = 5
        '
        'btn_tallozas
        '
        Me.btn_tallozas.Location = New System.Drawing.Point(281, 68)
        Me.btn_tallozas.Name = "btn_tallozas"
        Me.btn_tallozas.Size = New System.Drawing.Size(75, 23)
        Me.btn_tallozas.TabIndex = 6
        Me.btn_tallozas.Text = "Tallóz..."
        Me.btn_tallozas.UseVisualStyleBackColor = True
        '
        'btn_konvertalas
        '
        Me.btn_konvertalas.Location = New System.Drawing.Point(141, 100)
        Me.btn_konvertalas.Name = "btn_konvertalas"
        Me.btn_konvertalas.Size = New System.Drawing.Size(90, 30)
        Me.btn_konvertalas.TabIndex = 7
        Me.btn_konvertalas.Text = "Konvertálás"
        Me.btn_konvertalas.UseVisualStyleBackColor = True
        '
        'frmKonvertalo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 142)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.from)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbox_formatum)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_cel)
        Me.Controls.Add(Me.btn_tallozas)
        Me.Controls.Add(Me.btn_konvertalas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKonvertalo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konvertálás"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents from As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbox_formatum As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_cel As System.Windows.Forms.TextBox
    Friend WithEvents btn_tallozas As System.Windows.Forms.Button
    Friend WithEvents btn_konvertalas As System.Windows.Forms.Button
End Class
End Namespace
