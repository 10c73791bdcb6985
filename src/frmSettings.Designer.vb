Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_updateinstall = New System.Windows.Forms.CheckBox()
        Me.chk_checkupdate = New System.Windows.Forms.CheckBox()
        Me.chk_minimize = New System.Windows.Forms.CheckBox()
        Me.chk_runwin = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbox_whatbrowserytpause = New System.Windows.Forms.ComboBox()
        Me.chk_youtubeszunet = New System.Windows.Forms.CheckBox()
        Me.chk_veletlenszerulejatszas = New System.Windows.Forms.CheckBox()
        Me.chk_futtataskorutoljarahallgat = New System.Windows.Forms.CheckBox()
        Me.chk_futtatzeneimport = New System.Windows.Forms.CheckBox()
        Me.btn_felvetelhelyetalloz = New System.Windows.Forms.Button()
        Me.txt_radiofelvetelmenthely = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_felujitas = New System.Windows.Forms.Button()
        Me.chk_felujitzene = New System.Windows.Forms.CheckBox()
        Me.chk_felujitbeallitasok = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lbl_programversion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_updateinstall)
        Me.GroupBox1.Controls.Add(Me.chk_checkupdate)
        Me.GroupBox1.Controls.Add(Me.chk_minimize)
        Me.GroupBox1.Controls.Add(Me.chk_runwin)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Általános"
        '
        'chk_updateinstall
        '
        Me.chk_updateinstall.AutoSize = True
        Me.chk_updateinstall.Location = New System.Drawing.Point(32, 92)
        Me.chk_updateinstall.Name = "chk_updateinstall"
        Me.chk_updateinstall.Size = New System.Drawing.Size(177, 17)
        Me.chk_updateinstall.TabIndex = 11
        Me.chk_updateinstall.Tag = ""
        Me.chk_updateinstall.Text = "Letöltés és telepítés ha elérhető"
        Me.chk_updateinstall.UseVisualStyleBackColor = True
        '
        'chk_checkupdate
        '
        Me.chk_checkupdate.AutoSize = True
        Me.chk_checkupdate.Location = New System.Drawing.Point(13, 69)
        Me.chk_checkupdate.Name = "chk_checkupdate"
        Me.chk_checkupdate.Size = New System.Drawing.Size(171, 17)
        Me.chk_checkupdate.TabIndex = 10
        Me.chk_checkupdate.Tag = ""
        Me.chk_checkupdate.Text = "Frissítés automatikus keresése"
        Me.chk_checkupdate.UseVisualStyleBackColor = True
        '
        'chk_minimize
        '
        Me.chk_minimize.AutoSize = True
        Me.chk_minimize.Location = New System.Drawing.Point(13, 46)
        Me.chk_minimize.Name = "chk_minimize"
        Me.chk_minimize.Size = New System.Drawing.Size(124, 17)
        Me.chk_minimize.TabIndex = 9
        Me.chk_minimize.Text = "Futtatáskor kis méret"
        Me.chk_minimize.UseVisualStyleBackColor = True
        '
        'chk_runwin
        '
        Me.chk_runwin.AutoSize = True
        Me.chk_runwin.Location = New System.Drawing.Point(13, 23)
        Me.chk_runwin.Name = "chk_runwin"
        Me.chk_runwin.Size = New System.Drawing.Size(136, 17)
        Me.chk_runwin.TabIndex = 8
        Me.chk_runwin.Text = "Indítás a Windows-szal"
        Me.chk_runwin.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbox_whatbrowserytpause)
        Me.GroupBox2.Controls.Add(Me.chk_youtubeszunet)
        Me.GroupBox2.Controls.Add(Me.chk_veletlenszerulejatszas)
        Me.GroupBox2.Controls.Add(Me.chk_futtataskorutoljarahallgat)
        Me.GroupBox2.Controls.Add(Me.chk_futtatzeneimport)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 121)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Szolgáltatások"
        '
        'cbox_whatbrowserytpause
        '
        Me.cbox_whatbrowserytpause.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_whatbrowserytpause.FormattingEnabled = True
        Me.cbox_whatbrowserytpause.Items.AddRange(New Object() {"Internet Explorer", "Google Chrome", "Mozilla Firefox"})
        Me.cbox_whatbrowserytpause.Location = New System.Drawing.Point(218, 89)
        Me.cbox_whatbrowserytpause.Name = "cbox_whatbrowserytpause"
        Me.cbox_whatbrowserytpause.Size = New System.Drawing.Size(138, 21)
        Me.cbox_whatbrowserytpause.TabIndex = 16
        '
        'chk_youtubeszunet
        '
        Me.chk_youtubeszunet.AutoSize = True
        Me.chk_youtubeszunet.Location = New System.Drawing.Point(13, 91)
        Me.chk_youtubeszunet.Name = "chk_youtubeszunet"
        Me.chk_youtubeszunet.Size = New System.Drawing.Size(205, 17)
        Me.chk_youtubeszunet.TabIndex = 15
        Me.chk_youtubeszunet.Tag = ""
        Me.chk_youtubeszunet.Text = "YouTube közben zene szüneteltetése"
        Me.chk_youtubeszunet.UseVisualStyleBackColor = True
        '
        'chk_veletlenszerulejatszas
        '
        Me.chk_veletlenszerulejatszas.AutoSize = True
        Me.chk_veletlenszerulejatszas.Location = New System.Drawing.Point(13, 68)
        Me.chk_veletlenszerulejatszas.Name = "chk_veletlenszerulejatszas"
        Me.chk_veletlenszerulejatszas.Size = New System.Drawing.Size(132, 17)
        Me.chk_veletlenszerulejatszas.TabIndex = 14
        Me.chk_veletlenszerulejatszas.Tag = ""
        Me.chk_veletlenszerulejatszas.Text = "Véletlenszerű lejátszás"
        Me.chk_veletlenszerulejatszas.UseVisualStyleBackColor = True
        '
        'chk_futtataskorutoljarahallgat
        '
        Me.chk_futtataskorutoljarahallgat.AutoSize = True
        Me.chk_futtataskorutoljarahallgat.Location = New System.Drawing.Point(13, 45)
        Me.chk_futtataskorutoljarahallgat.Name = "chk_futtataskorutoljarahallgat"
        Me.chk_futtataskorutoljarahallgat.Size = New System.Drawing.Size(229, 17)
        Me.chk_futtataskorutoljarahallgat.TabIndex = 13
        Me.chk_futtataskorutoljarahallgat.Tag = ""
        Me.chk_futtataskorutoljarahallgat.Text = "Futtatáskor utoljára hallgatott zene indítása"
        Me.chk_futtataskorutoljarahallgat.UseVisualStyleBackColor = True
        '
        'chk_futtatzeneimport
        '
        Me.chk_futtatzeneimport.AutoSize = True
        Me.chk_futtatzeneimport.Location = New System.Drawing.Point(13, 22)
        Me.chk_futtatzeneimport.Name = "chk_futtatzeneimport"
        Me.chk_futtatzeneimport.Size = New System.Drawing.Size(167, 17)
        Me.chk_futtatzeneimport.TabIndex = 12
        Me.chk_futtatzeneimport.Tag = ""
        Me.chk_futtatzeneimport.Text = "Futtatáskor zenék importálása"
        Me.chk_futtatzeneimport.UseVisualStyleBackColor = True
        '
        'btn_felvetelhelyetalloz
        '
        Me.btn_felvetelhelyetalloz.Location = New System.Drawing.Point(245, 135)
        Me.btn_felvetelhelyetalloz.Name = "btn_felvetelhelyetalloz"
        Me.btn_felvetelhelyetalloz.Size = New System.Drawing.Size(75, 23)
        Me.btn_felvetelhelyetalloz.TabIndex = 6
        Me.btn_felvetelhelyetalloz.Text = "Tallóz..."
        Me.btn_felvetelhelyetalloz.UseVisualStyleBackColor = True
        '
        'txt_radiofelvetelmenthely
        '
        Me.txt_radiofelvetelmenthely.Location = New System.Drawing.Point(40, 109)
        Me.txt_radiofelvetelmenthely.Name = "txt_radiofelvetelmenthely"
        Me.txt_radiofelvetelmenthely.Size = New System.Drawing.Size(280, 20)
        Me.txt_radiofelvetelmenthely.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(37, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(171, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Rádió felvétel (MP3) mentés helye:"
        '
        'btn_felujitas
        '
        Me.btn_felujitas.Location = New System.Drawing.Point(139, 157)
        Me.btn_felujitas.Name = "btn_felujitas"
        Me.btn_felujitas.Size = New System.Drawing.Size(89, 33)
        Me.btn_felujitas.TabIndex = 7
        Me.btn_felujitas.Text = "Felújítás"
        Me.btn_felujitas.UseVisualStyleBackColor = True
        '
        'chk_felujitzene
        '
        Me.chk_felujitzene.AutoSize = True
        Me.chk_felujitzene.Location = New System.Drawing.Point(139, 99)
        Me.chk_felujitzene.Name = "chk_felujitzene"
        Me.chk_felujitzene.Size = New System.Drawing.Size(86, 17)
        Me.chk_felujitzene.TabIndex = 5
        Me.chk_felujitzene.Text = "Zenék listája"
        Me.chk_felujitzene.UseVisualStyleBackColor = True
        '
        'chk_felujitbeallitasok
        '
        Me.chk_felujitbeallitasok.AutoSize = True
        Me.chk_felujitbeallitasok.Location = New System.Drawing.Point(139, 76)
        Me.chk_felujitbeallitasok.Name = "chk_felujitbeallitasok"
        Me.chk_felujitbeallitasok.Size = New System.Drawing.Size(79, 17)
        Me.chk_felujitbeallitasok.TabIndex = 4
        Me.chk_felujitbeallitasok.Text = "Beállítások"
        Me.chk_felujitbeallitasok.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(373, 116)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(135, 101)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(115, 13)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.vendor.example/player"
        '
        'lbl_programversion
        '
        Me.lbl_programversion.AutoSize = True
        Me.lbl_programversion.Location = New System.Drawing.Point(135, 48)
        Me.lbl_programversion.Name = "lbl_programversion"
        Me.lbl_programversion.Size = New System.Drawing.Size(40, 13)
        Me.lbl_programversion.TabIndex = 2
        Me.lbl_programversion.Text = "0.0.0.0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!)
        Me.Label1.Location = New System.Drawing.Point(132, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "IntoRadio"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(385, 285)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(377, 259)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Általános"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btn_felvetelhelyetalloz)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.txt_radiofelvetelmenthely)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(377, 259)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Felvétel"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_felujitas)
        Me.TabPage1.Controls.Add(Me.chk_felujitbeallitasok)
        Me.TabPage1.Controls.Add(Me.chk_felujitzene)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(377, 259)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Karbantartás"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label2)
        Me.TabPage7.Controls.Add(Me.PictureBox1)
        Me.TabPage7.Controls.Add(Me.LinkLabel1)
        Me.TabPage7.Controls.Add(Me.Label1)
        Me.TabPage7.Controls.Add(Me.lbl_programversion)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(377, 259)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Névjegy"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(385, 285)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Beállítások"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_radiofelvetelmenthely As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chk_felujitzene As System.Windows.Forms.CheckBox
    Friend WithEvents chk_felujitbeallitasok As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chk_minimize As System.Windows.Forms.CheckBox
    Friend WithEvents chk_runwin As System.Windows.Forms.CheckBox
    Friend WithEvents chk_checkupdate As System.Windows.Forms.CheckBox
    Friend WithEvents chk_updateinstall As System.Windows.Forms.CheckBox
    Friend WithEvents chk_veletlenszerulejatszas As System.Windows.Forms.CheckBox
    Friend WithEvents chk_futtataskorutoljarahallgat As System.Windows.Forms.CheckBox
    Friend WithEvents chk_futtatzeneimport As System.Windows.Forms.CheckBox
    Friend WithEvents chk_youtubeszunet As System.Windows.Forms.CheckBox
    Friend WithEvents btn_felvetelhelyetalloz As System.Windows.Forms.Button
    Friend WithEvents btn_felujitas As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_programversion As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbox_whatbrowserytpause As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
End Class
End Namespace
