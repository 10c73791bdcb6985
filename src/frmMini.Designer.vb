Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMini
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMini))
        Me.lbl_musicposition = New System.Windows.Forms.Label()
        Me.lbl_radiocim = New System.Windows.Forms.Label()
        Me.trb_musicvolume = New intoradio.AresioTrackBar()
        Me.trb_musicposition = New intoradio.AresioTrackBar()
        Me.btn_next = New intoradio.EllipticalButton()
        Me.btn_prev = New intoradio.EllipticalButton()
        Me.btn_play = New intoradio.EllipticalButton()
        Me.SuspendLayout()
        '
        'lbl_musicposition
        '
        Me.lbl_musicposition.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.lbl_musicposition.ForeColor = System.Drawing.Color.White
        Me.lbl_musicposition.Location = New System.Drawing.Point(281, 39)
        Me.lbl_musicposition.Name = "lbl_musicposition"
        Me.lbl_musicposition.Size = New System.Drawing.Size(109, 12)
        Me.lbl_musicposition.TabIndex = 7
        Me.lbl_musicposition.Text = "00:00:00 / 00:00:00"
        Me.lbl_musicposition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_radiocim
        '
        Me.lbl_radiocim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!)
        Me.lbl_radiocim.ForeColor = System.Drawing.Color.White
        Me.lbl_radiocim.Location = New System.Drawing.Point(4, 2)
        Me.lbl_radiocim.Name = "lbl_radiocim"
        Me.lbl_radiocim.Size = New System.Drawing.Size(386, 15)
        Me.lbl_radiocim.TabIndex = 13
        Me.lbl_radiocim.Text = "..."
        '
        'trb_musicvolume
        '
        Me.trb_musicvolume.BackColor = System.Drawing.Color.Transparent
        Me.trb_musicvolume.Location = New System.Drawing.Point(114, 18)
        Me.trb_musicvolume.Maximum = 100
        Me.trb_musicvolume.Name = "trb_musicvolume"
        Me.trb_musicvolume.Size = New System.Drawing.Size(69, 23)
        Me.trb_musicvolume.TabIndex = 12
        Me.trb_musicvolume.Value = 0
        '
        'trb_musicposition
        '
        Me.trb_musicposition.BackColor = System.Drawing.Color.Transparent
        Me.trb_musicposition.Location = New System.Drawing.Point(189, 18)
        Me.trb_musicposition.Maximum = 1000
        Me.trb_musicposition.Name = "trb_musicposition"
        Me.trb_musicposition.Size = New System.Drawing.Size(199, 23)
        Me.trb_musicposition.TabIndex = 11
        Me.trb_musicposition.Value = 0
        '
        'btn_next
        '
        Me.btn_next.FlatStyle = intoradio.Style.Standard
        Me.btn_next.Location = New System.Drawing.Point(70, 22)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(26, 26)
        Me.btn_next.TabIndex = 10
        Me.btn_next.Text = ">"
        '
        'btn_prev
        '
        Me.btn_prev.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btn_prev.FlatStyle = intoradio.Style.Standard
        Me.btn_prev.Location = New System.Drawing.Point(2, 22)
        Me.btn_prev.Name = "btn_prev"
        Me.btn_prev.Size = New System.Drawing.Size(26, 26)
        Me.btn_prev.TabIndex = 9
        Me.btn_prev.Text = "<"
        '
        'btn_play
        '
        Me.btn_play.FlatStyle = intoradio.Style.Standard
        Me.btn_play.Location = New System.Drawing.Point(31, 17)
        Me.btn_play.Name = "btn_play"
        Me.btn_play.Size = New System.Drawing.Size(36, 36)
        Me.btn_play.TabIndex = 8
        Me.btn_play.Text = "Play"
        '
        'frmMini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 54)
        Me.Controls.Add(Me.lbl_radiocim)
        Me.Controls.Add(Me.trb_musicvolume)
        Me.Controls.Add(Me.lbl_musicposition)
        Me.Controls.Add(Me.trb_musicposition)
        Me.Controls.Add(Me.btn_next)
        Me.Controls.Add(Me.btn_prev)
        Me.Controls.Add(Me.btn_play)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "IntoRadio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trb_musicvolume As AresioTrackBar
    Friend WithEvents lbl_musicposition As System.Windows.Forms.Label
    Friend WithEvents trb_musicposition As AresioTrackBar
    Friend WithEvents btn_next As EllipticalButton
    Friend WithEvents btn_prev As EllipticalButton
    Friend WithEvents btn_play As EllipticalButton
    Friend WithEvents lbl_radiocim As System.Windows.Forms.Label
End Class
End Namespace
