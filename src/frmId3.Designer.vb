Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmId3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmId3))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_cim = New System.Windows.Forms.TextBox()
        Me.txt_eloado = New System.Windows.Forms.TextBox()
        Me.txt_album = New System.Windows.Forms.TextBox()
        Me.txt_ev = New System.Windows.Forms.TextBox()
        Me.txt_mufaj = New System.Windows.Forms.TextBox()
        Me.txt_megjegyzes = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cím:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Előadó:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Album:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Év:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Műfaj:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Megjegyzés:"
        '
        'txt_cim
        '
        Me.txt_cim.Location = New System.Drawing.Point(85, 17)
        Me.txt_cim.Name = "txt_cim"
        Me.txt_cim.Size = New System.Drawing.Size(271, 20)
        Me.txt_cim.TabIndex = 6
        '
        'txt_eloado
        '
        Me.txt_eloado.Location = New System.Drawing.Point(85, 43)
        Me.txt_eloado.Name = "txt_eloado"
        Me.txt_eloado.Size = New System.Drawing.Size(271, 20)
        Me.txt_eloado.TabIndex = 7
        '
        'txt_album
        '
        Me.txt_album.Location = New System.Drawing.Point(85, 69)
        Me.txt_album.Name = "txt_album"
        Me.txt_album.Size = New System.Drawing.Size(271, 20)
        Me.txt_album.TabIndex = 8
        '
        'txt_ev
        '
        Me.txt_ev.Location = New System.Drawing.Point(85, 95)
        Me.txt_ev.Name = "txt_ev"
        Me.txt_ev.Size = New System.Drawing.Size(60, 20)
        Me.txt_ev.TabIndex = 9
        '
        'txt_mufaj
        '
        Me.txt_mufaj.Location = New System.Drawing.Point(85, 121)
        Me.txt_mufaj.Name = "txt_mufaj"
        Me.txt_mufaj.Size = New System.Drawing.Size(271, 20)
        Me.txt_mufaj.TabIndex = 10
        '
        'txt_megjegyzes
        '
        Me.txt_megjegyzes.Location = New System.Drawing.Point(85, 147)
        Me.txt_megjegyzes.Name = "txt_megjegyzes"
        Me.txt_megjegyzes.Size = New System.Drawing.Size(271, 20)
        Me.txt_megjegyzes.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(187, 177)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Mentés"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(106, 177)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 30)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Mégse"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmId3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 222)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_cim)
        Me.Controls.Add(Me.txt_eloado)
        Me.Controls.Add(Me.txt_album)
        Me.Controls.Add(Me.txt_ev)
        Me.Controls.Add(Me.txt_mufaj)
        Me.Controls.Add(Me.txt_megjegyzes)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmId3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cimkék szerkesztése"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_cim As System.Windows.Forms.TextBox
    Friend WithEvents txt_eloado As System.Windows.Forms.TextBox
    Friend WithEvents txt_album As System.Windows.Forms.TextBox
    Friend WithEvents txt_ev As System.Windows.Forms.TextBox
    Friend WithEvents txt_mufaj As System.Windows.Forms.TextBox
    Friend WithEvents txt_megjegyzes As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
End Namespace
