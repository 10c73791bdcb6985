Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ResizeBoxBR = New System.Windows.Forms.PictureBox()
        Me.lbl_musicposition = New System.Windows.Forms.Label()
        Me.pnl_head = New System.Windows.Forms.Panel()
        Me.btn_menu_kereses = New System.Windows.Forms.Label()
        Me.btn_menu_radiok = New System.Windows.Forms.Label()
        Me.btn_menu_lista = New System.Windows.Forms.Label()
        Me.btn_kismeret = New System.Windows.Forms.Label()
        Me.btn_bezaras = New System.Windows.Forms.Label()
        Me.btb_teljesmeret = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btn_stoprecord = New System.Windows.Forms.Button()
        Me.lbl_alvasido = New System.Windows.Forms.Label()
        Me.radiostream = New AxWMPLib.AxWindowsMediaPlayer()
        Me.btn_frissites = New System.Windows.Forms.Label()
        Me.btn_beallitasok = New System.Windows.Forms.Label()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_zenecim = New System.Windows.Forms.Label()
        Me.Music_players = New System.Windows.Forms.Timer(Me.components)
        Me.Ntf_notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctx_notif = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.show_form = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.nctx_settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttip_frissites = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlvásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Exit_form = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctx_zene = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HozzáadásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HozzáadásMappábólToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.URLHozzáadásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZenecímHelySzerkesztéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EltávolításToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaBetöltéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaMentéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KonvertálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CimkékSzerkesztéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FájlTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FájinformációToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctx_radio = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HozzáadásAListáhozToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RádióFelvételToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResizeBR = New System.Windows.Forms.Timer(Me.components)
        Me.ctx_kereses = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_kereses_hozzaadlista = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsm_kereses_megnyitasweboldal = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkMásolásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControlClass1 = New TabControlClass()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbox_zene = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lv_listorszag = New System.Windows.Forms.ListView()
        Me.ch_nev = New System.Windows.Forms.ColumnHeader()
        Me.ch_mufaj = New System.Windows.Forms.ColumnHeader()
        Me.ch_kbps = New System.Windows.Forms.ColumnHeader()
        Me.ch_url = New System.Windows.Forms.ColumnHeader()
        Me.list_radioregiok = New System.Windows.Forms.ComboBox()
        Me.list_radioorszagok = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_kerestovabb = New System.Windows.Forms.Button()
        Me.txt_kereses = New System.Windows.Forms.TextBox()
        Me.btn_kereses = New System.Windows.Forms.Button()
        Me.lbox_kereses = New System.Windows.Forms.ListBox()
        Me.trb_musicvolume = New AresioTrackBar()
        Me.trb_musicposition = New AresioTrackBar()
        Me.btn_next = New EllipticalButton()
        Me.btn_prev = New EllipticalButton()
        Me.btn_play = New EllipticalButton()
        Me.Panel1.SuspendLayout()
        CType(Me.ResizeBoxBR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_head.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radiostream, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctx_notif.SuspendLayout()
        Me.ctx_zene.SuspendLayout()
        Me.ctx_radio.SuspendLayout()
        Me.ctx_kereses.SuspendLayout()
        Me.TabControlClass1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ResizeBoxBR)
        Me.Panel1.Controls.Add(Me.trb_musicvolume)
        Me.Panel1.Controls.Add(Me.lbl_musicposition)
        Me.Panel1.Controls.Add(Me.trb_musicposition)
        Me.Panel1.Controls.Add(Me.btn_next)
        Me.Panel1.Controls.Add(Me.btn_prev)
        Me.Panel1.Controls.Add(Me.btn_play)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 396)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 44)
        Me.Panel1.TabIndex = 0
        '
        'ResizeBoxBR
        '
        Me.ResizeBoxBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResizeBoxBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ResizeBoxBR.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.ResizeBoxBR.Location = New System.Drawing.Point(690, 34)
        Me.ResizeBoxBR.Name = "ResizeBoxBR"
        Me.ResizeBoxBR.Size = New System.Drawing.Size(10, 10)
        Me.ResizeBoxBR.TabIndex = 224
        Me.ResizeBoxBR.TabStop = False
        '
        'lbl_musicposition
        '
        Me.lbl_musicposition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_musicposition.ForeColor = System.Drawing.Color.White
        Me.lbl_musicposition.Location = New System.Drawing.Point(583, 10)
        Me.lbl_musicposition.Name = "lbl_musicposition"
        Me.lbl_musicposition.Size = New System.Drawing.Size(105, 24)
        Me.lbl_musicposition.TabIndex = 1
        Me.lbl_musicposition.Text = "00:00:00 / 00:00:00"
        Me.lbl_musicposition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl_head
        '
        Me.pnl_head.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.pnl_head.Controls.Add(Me.btn_menu_kereses)
        Me.pnl_head.Controls.Add(Me.btn_menu_radiok)
        Me.pnl_head.Controls.Add(Me.btn_menu_lista)
        Me.pnl_head.Controls.Add(Me.btn_kismeret)
        Me.pnl_head.Controls.Add(Me.btn_bezaras)
        Me.pnl_head.Controls.Add(Me.btb_teljesmeret)
        Me.pnl_head.Controls.Add(Me.PictureBox2)
        Me.pnl_head.Controls.Add(Me.btn_stoprecord)
        Me.pnl_head.Controls.Add(Me.lbl_alvasido)
        Me.pnl_head.Controls.Add(Me.radiostream)
        Me.pnl_head.Controls.Add(Me.btn_frissites)
        Me.pnl_head.Controls.Add(Me.btn_beallitasok)
        Me.pnl_head.Controls.Add(Me.lbl_name)
        Me.pnl_head.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_head.Location = New System.Drawing.Point(0, 0)
        Me.pnl_head.Name = "pnl_head"
        Me.pnl_head.Size = New System.Drawing.Size(700, 40)
        Me.pnl_head.TabIndex = 1
        '
        'btn_menu_kereses
        '
        Me.btn_menu_kereses.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.btn_menu_kereses.ForeColor = System.Drawing.Color.White
        Me.btn_menu_kereses.Location = New System.Drawing.Point(280, 0)
        Me.btn_menu_kereses.Name = "btn_menu_kereses"
        Me.btn_menu_kereses.Size = New System.Drawing.Size(70, 40)
        Me.btn_menu_kereses.TabIndex = 242
        Me.btn_menu_kereses.Text = "Keresés"
        Me.btn_menu_kereses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_menu_radiok
        '
        Me.btn_menu_radiok.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.btn_menu_radiok.ForeColor = System.Drawing.Color.White
        Me.btn_menu_radiok.Location = New System.Drawing.Point(210, 0)
        Me.btn_menu_radiok.Name = "btn_menu_radiok"
        Me.btn_menu_radiok.Size = New System.Drawing.Size(70, 40)
        Me.btn_menu_radiok.TabIndex = 241
        Me.btn_menu_radiok.Text = "Rádiók"
        Me.btn_menu_radiok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_menu_lista
        '
        Me.btn_menu_lista.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_menu_lista.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.btn_menu_lista.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.btn_menu_lista.Location = New System.Drawing.Point(140, 0)
        Me.btn_menu_lista.Name = "btn_menu_lista"
        Me.btn_menu_lista.Size = New System.Drawing.Size(70, 40)
        Me.btn_menu_lista.TabIndex = 240
        Me.btn_menu_lista.Text = "Lista"
        Me.btn_menu_lista.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_kismeret
        '
        Me.btn_kismeret.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_kismeret.AutoSize = True
        Me.btn_kismeret.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_kismeret.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.5!)
        Me.btn_kismeret.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn_kismeret.Location = New System.Drawing.Point(619, 0)
        Me.btn_kismeret.Name = "btn_kismeret"
        Me.btn_kismeret.Size = New System.Drawing.Size(24, 26)
        Me.btn_kismeret.TabIndex = 236
        Me.btn_kismeret.Text = "_"
        '
        'btn_bezaras
        '
        Me.btn_bezaras.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_bezaras.AutoSize = True
        Me.btn_bezaras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_bezaras.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.5!)
        Me.btn_bezaras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn_bezaras.Location = New System.Drawing.Point(670, 3)
        Me.btn_bezaras.Name = "btn_bezaras"
        Me.btn_bezaras.Size = New System.Drawing.Size(27, 26)
        Me.btn_bezaras.TabIndex = 234
        Me.btn_bezaras.Text = "X"
        '
        'btb_teljesmeret
        '
        Me.btb_teljesmeret.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btb_teljesmeret.AutoSize = True
        Me.btb_teljesmeret.BackColor = System.Drawing.Color.Transparent
        Me.btb_teljesmeret.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btb_teljesmeret.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.0!)
        Me.btb_teljesmeret.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btb_teljesmeret.Location = New System.Drawing.Point(642, -3)
        Me.btb_teljesmeret.Name = "btb_teljesmeret"
        Me.btb_teljesmeret.Size = New System.Drawing.Size(32, 32)
        Me.btb_teljesmeret.TabIndex = 235
        Me.btb_teljesmeret.Text = "□"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.intoradio
        Me.PictureBox2.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 233
        Me.PictureBox2.TabStop = False
        '
        'btn_stoprecord
        '
        Me.btn_stoprecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_stoprecord.Location = New System.Drawing.Point(366, 10)
        Me.btn_stoprecord.Name = "btn_stoprecord"
        Me.btn_stoprecord.Size = New System.Drawing.Size(100, 23)
        Me.btn_stoprecord.TabIndex = 232
        Me.btn_stoprecord.Text = "Felvétel leállítása"
        Me.btn_stoprecord.UseVisualStyleBackColor = True
        Me.btn_stoprecord.Visible = False
        '
        'lbl_alvasido
        '
        Me.lbl_alvasido.AutoSize = True
        Me.lbl_alvasido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lbl_alvasido.Location = New System.Drawing.Point(497, 24)
        Me.lbl_alvasido.Name = "lbl_alvasido"
        Me.lbl_alvasido.Size = New System.Drawing.Size(39, 13)
        Me.lbl_alvasido.TabIndex = 231
        Me.lbl_alvasido.Text = "Alvás: "
        Me.lbl_alvasido.Visible = False
        '
        'radiostream
        '
        Me.radiostream.Enabled = True
        Me.radiostream.Location = New System.Drawing.Point(790, 34)
        Me.radiostream.Name = "radiostream"
        Me.radiostream.OcxState = CType(resources.GetObject("radiostream.OcxState"), System.Windows.Forms.AxHost.State)
        Me.radiostream.Size = New System.Drawing.Size(10, 10)
        Me.radiostream.TabIndex = 230
        Me.radiostream.Visible = False
        '
        'btn_frissites
        '
        Me.btn_frissites.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_frissites.AutoSize = True
        Me.btn_frissites.BackColor = System.Drawing.Color.Transparent
        Me.btn_frissites.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_frissites.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btn_frissites.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn_frissites.Location = New System.Drawing.Point(565, 7)
        Me.btn_frissites.Name = "btn_frissites"
        Me.btn_frissites.Size = New System.Drawing.Size(51, 15)
        Me.btn_frissites.TabIndex = 229
        Me.btn_frissites.Text = "Frissítés"
        '
        'btn_beallitasok
        '
        Me.btn_beallitasok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_beallitasok.AutoSize = True
        Me.btn_beallitasok.BackColor = System.Drawing.Color.Transparent
        Me.btn_beallitasok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_beallitasok.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btn_beallitasok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn_beallitasok.Location = New System.Drawing.Point(496, 7)
        Me.btn_beallitasok.Name = "btn_beallitasok"
        Me.btn_beallitasok.Size = New System.Drawing.Size(67, 15)
        Me.btn_beallitasok.TabIndex = 225
        Me.btn_beallitasok.Text = "Beállítások"
        '
        'lbl_name
        '
        Me.lbl_name.AutoSize = True
        Me.lbl_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lbl_name.ForeColor = System.Drawing.Color.White
        Me.lbl_name.Location = New System.Drawing.Point(37, 11)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(79, 20)
        Me.lbl_name.TabIndex = 0
        Me.lbl_name.Text = "IntoRadio"
        '
        'lbl_zenecim
        '
        Me.lbl_zenecim.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.lbl_zenecim.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_zenecim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_zenecim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lbl_zenecim.Location = New System.Drawing.Point(0, 370)
        Me.lbl_zenecim.Name = "lbl_zenecim"
        Me.lbl_zenecim.Size = New System.Drawing.Size(700, 26)
        Me.lbl_zenecim.TabIndex = 141
        Me.lbl_zenecim.Text = "Cím"
        Me.lbl_zenecim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Music_players
        '
        Me.Music_players.Enabled = True
        '
        'Ntf_notify
        '
        Me.Ntf_notify.ContextMenuStrip = Me.ctx_notif
        Me.Ntf_notify.Icon = CType(resources.GetObject("Ntf_notify.Icon"), System.Drawing.Icon)
        Me.Ntf_notify.Text = "IntoRadio"
        '
        'ctx_notif
        '
        Me.ctx_notif.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.show_form, Me.ToolStripMenuItem2, Me.nctx_settings, Me.ttip_frissites, Me.AlvásToolStripMenuItem, Me.ToolStripMenuItem6, Me.Exit_form})
        Me.ctx_notif.Name = "ContextMenuStrip1"
        Me.ctx_notif.Size = New System.Drawing.Size(131, 126)
        '
        'show_form
        '
        Me.show_form.Image = CType(resources.GetObject("show_form.Image"), System.Drawing.Image)
        Me.show_form.Name = "show_form"
        Me.show_form.Size = New System.Drawing.Size(130, 22)
        Me.show_form.Text = "Megnyitás"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(127, 6)
        '
        'nctx_settings
        '
        Me.nctx_settings.Image = CType(resources.GetObject("nctx_settings.Image"), System.Drawing.Image)
        Me.nctx_settings.Name = "nctx_settings"
        Me.nctx_settings.Size = New System.Drawing.Size(130, 22)
        Me.nctx_settings.Text = "Beállítások"
        '
        'ttip_frissites
        '
        Me.ttip_frissites.Image = CType(resources.GetObject("ttip_frissites.Image"), System.Drawing.Image)
        Me.ttip_frissites.Name = "ttip_frissites"
        Me.ttip_frissites.Size = New System.Drawing.Size(130, 22)
        Me.ttip_frissites.Text = "Frissítés"
        '
        'AlvásToolStripMenuItem
        '
        Me.AlvásToolStripMenuItem.Image = CType(resources.GetObject("AlvásToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlvásToolStripMenuItem.Name = "AlvásToolStripMenuItem"
        Me.AlvásToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.AlvásToolStripMenuItem.Text = "Alvás"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(127, 6)
        '
        'Exit_form
        '
        Me.Exit_form.Image = CType(resources.GetObject("Exit_form.Image"), System.Drawing.Image)
        Me.Exit_form.Name = "Exit_form"
        Me.Exit_form.Size = New System.Drawing.Size(130, 22)
        Me.Exit_form.Text = "Bezárás"
        '
        'ctx_zene
        '
        Me.ctx_zene.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HozzáadásToolStripMenuItem, Me.HozzáadásMappábólToolStripMenuItem, Me.URLHozzáadásToolStripMenuItem, Me.ZenecímHelySzerkesztéseToolStripMenuItem, Me.EltávolításToolStripMenuItem, Me.ListaTörléseToolStripMenuItem, Me.ToolStripMenuItem3, Me.ListaBetöltéseToolStripMenuItem, Me.ListaMentéseToolStripMenuItem1, Me.ToolStripMenuItem1, Me.KonvertálásToolStripMenuItem, Me.ToolStripMenuItem5, Me.CimkékSzerkesztéseToolStripMenuItem, Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem, Me.FájlTörléseToolStripMenuItem, Me.FájinformációToolStripMenuItem})
        Me.ctx_zene.Name = "ContextMenuStrip2"
        Me.ctx_zene.Size = New System.Drawing.Size(260, 308)
        '
        'HozzáadásToolStripMenuItem
        '
        Me.HozzáadásToolStripMenuItem.Image = CType(resources.GetObject("HozzáadásToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HozzáadásToolStripMenuItem.Name = "HozzáadásToolStripMenuItem"
        Me.HozzáadásToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.HozzáadásToolStripMenuItem.Text = "Hozzáadás"
        '
        'HozzáadásMappábólToolStripMenuItem
        '
        Me.HozzáadásMappábólToolStripMenuItem.Image = CType(resources.GetObject("HozzáadásMappábólToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HozzáadásMappábólToolStripMenuItem.Name = "HozzáadásMappábólToolStripMenuItem"
        Me.HozzáadásMappábólToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.HozzáadásMappábólToolStripMenuItem.Text = "Hozzáadás mappából"
        '
        'URLHozzáadásToolStripMenuItem
        '
        Me.URLHozzáadásToolStripMenuItem.Image = CType(resources.GetObject("URLHozzáadásToolStripMenuItem.Image"), System.Drawing.Image)
        Me.URLHozzáadásToolStripMenuItem.Name = "URLHozzáadásToolStripMenuItem"
        Me.URLHozzáadásToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.URLHozzáadásToolStripMenuItem.Text = "URL hozzáadás"
        '
        'ZenecímHelySzerkesztéseToolStripMenuItem
        '
        Me.ZenecímHelySzerkesztéseToolStripMenuItem.Image = CType(resources.GetObject("ZenecímHelySzerkesztéseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZenecímHelySzerkesztéseToolStripMenuItem.Name = "ZenecímHelySzerkesztéseToolStripMenuItem"
        Me.ZenecímHelySzerkesztéseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ZenecímHelySzerkesztéseToolStripMenuItem.Text = "Zene (cím, hely) szerkesztése"
        '
        'EltávolításToolStripMenuItem
        '
        Me.EltávolításToolStripMenuItem.Image = CType(resources.GetObject("EltávolításToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EltávolításToolStripMenuItem.Name = "EltávolításToolStripMenuItem"
        Me.EltávolításToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EltávolításToolStripMenuItem.Text = "Eltávolítás"
        '
        'ListaTörléseToolStripMenuItem
        '
        Me.ListaTörléseToolStripMenuItem.Image = CType(resources.GetObject("ListaTörléseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ListaTörléseToolStripMenuItem.Name = "ListaTörléseToolStripMenuItem"
        Me.ListaTörléseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ListaTörléseToolStripMenuItem.Text = "Lista törlése"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(256, 6)
        '
        'ListaBetöltéseToolStripMenuItem
        '
        Me.ListaBetöltéseToolStripMenuItem.Image = CType(resources.GetObject("ListaBetöltéseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ListaBetöltéseToolStripMenuItem.Name = "ListaBetöltéseToolStripMenuItem"
        Me.ListaBetöltéseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ListaBetöltéseToolStripMenuItem.Text = "Lista betöltése"
        '
        'ListaMentéseToolStripMenuItem1
        '
        Me.ListaMentéseToolStripMenuItem1.Image = CType(resources.GetObject("ListaMentéseToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ListaMentéseToolStripMenuItem1.Name = "ListaMentéseToolStripMenuItem1"
        Me.ListaMentéseToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.ListaMentéseToolStripMenuItem1.Text = "Lista mentése"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(256, 6)
        '
        'KonvertálásToolStripMenuItem
        '
        Me.KonvertálásToolStripMenuItem.Image = CType(resources.GetObject("KonvertálásToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KonvertálásToolStripMenuItem.Name = "KonvertálásToolStripMenuItem"
        Me.KonvertálásToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.KonvertálásToolStripMenuItem.Text = "Konvertálás"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(256, 6)
        '
        'CimkékSzerkesztéseToolStripMenuItem
        '
        Me.CimkékSzerkesztéseToolStripMenuItem.Image = CType(resources.GetObject("CimkékSzerkesztéseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CimkékSzerkesztéseToolStripMenuItem.Name = "CimkékSzerkesztéseToolStripMenuItem"
        Me.CimkékSzerkesztéseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CimkékSzerkesztéseToolStripMenuItem.Text = "Cimkék szerkesztése"
        '
        'FájltTartalmazóMappaMegnyitásaToolStripMenuItem
        '
        Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Image = CType(resources.GetObject("FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Name = "FájltTartalmazóMappaMegnyitásaToolStripMenuItem"
        Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.FájltTartalmazóMappaMegnyitásaToolStripMenuItem.Text = "Fájlt tartalmazó mappa megnyitása"
        '
        'FájlTörléseToolStripMenuItem
        '
        Me.FájlTörléseToolStripMenuItem.Image = CType(resources.GetObject("FájlTörléseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FájlTörléseToolStripMenuItem.Name = "FájlTörléseToolStripMenuItem"
        Me.FájlTörléseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.FájlTörléseToolStripMenuItem.Text = "Fájl törlése"
        '
        'FájinformációToolStripMenuItem
        '
        Me.FájinformációToolStripMenuItem.Image = CType(resources.GetObject("FájinformációToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FájinformációToolStripMenuItem.Name = "FájinformációToolStripMenuItem"
        Me.FájinformációToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.FájinformációToolStripMenuItem.Text = "Fájl-információ"
        '
        'ctx_radio
        '
        Me.ctx_radio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HozzáadásAListáhozToolStripMenuItem, Me.ToolStripMenuItem4, Me.RádióFelvételToolStripMenuItem})
        Me.ctx_radio.Name = "ContextMenuStrip3"
        Me.ctx_radio.Size = New System.Drawing.Size(183, 54)
        '
        'HozzáadásAListáhozToolStripMenuItem
        '
        Me.HozzáadásAListáhozToolStripMenuItem.Image = CType(resources.GetObject("HozzáadásAListáhozToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HozzáadásAListáhozToolStripMenuItem.Name = "HozzáadásAListáhozToolStripMenuItem"
        Me.HozzáadásAListáhozToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.HozzáadásAListáhozToolStripMenuItem.Text = "Hozzáadás a listához"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(179, 6)
        '
        'RádióFelvételToolStripMenuItem
        '
        Me.RádióFelvételToolStripMenuItem.Image = CType(resources.GetObject("RádióFelvételToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RádióFelvételToolStripMenuItem.Name = "RádióFelvételToolStripMenuItem"
        Me.RádióFelvételToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.RádióFelvételToolStripMenuItem.Text = "Rádió felvétel"
        '
        'ResizeBR
        '
        Me.ResizeBR.Interval = 1
        '
        'ctx_kereses
        '
        Me.ctx_kereses.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_kereses_hozzaadlista, Me.ToolStripSeparator1, Me.tsm_kereses_megnyitasweboldal, Me.LinkMásolásaToolStripMenuItem})
        Me.ctx_kereses.Name = "ContextMenuStrip3"
        Me.ctx_kereses.Size = New System.Drawing.Size(204, 76)
        '
        'tsm_kereses_hozzaadlista
        '
        Me.tsm_kereses_hozzaadlista.Image = CType(resources.GetObject("tsm_kereses_hozzaadlista.Image"), System.Drawing.Image)
        Me.tsm_kereses_hozzaadlista.Name = "tsm_kereses_hozzaadlista"
        Me.tsm_kereses_hozzaadlista.Size = New System.Drawing.Size(203, 22)
        Me.tsm_kereses_hozzaadlista.Text = "Hozzáadás a listához"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'tsm_kereses_megnyitasweboldal
        '
        Me.tsm_kereses_megnyitasweboldal.Image = CType(resources.GetObject("tsm_kereses_megnyitasweboldal.Image"), System.Drawing.Image)
        Me.tsm_kereses_megnyitasweboldal.Name = "tsm_kereses_megnyitasweboldal"
        Me.tsm_kereses_megnyitasweboldal.Size = New System.Drawing.Size(203, 22)
        Me.tsm_kereses_megnyitasweboldal.Text = "Megnyitás weboldalon"
        '
        'LinkMásolásaToolStripMenuItem
        '
        Me.LinkMásolásaToolStripMenuItem.Image = CType(resources.GetObject("LinkMásolásaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LinkMásolásaToolStripMenuItem.Name = "LinkMásolásaToolStripMenuItem"
        Me.LinkMásolásaToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.LinkMásolásaToolStripMenuItem.Text = "Link másolása vágólapra"
        '
        'TabControlClass1
        '
        Me.TabControlClass1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlClass1.Controls.Add(Me.TabPage1)
        Me.TabControlClass1.Controls.Add(Me.TabPage2)
        Me.TabControlClass1.Controls.Add(Me.TabPage3)
        Me.TabControlClass1.ItemSize = New System.Drawing.Size(100, 32)
        Me.TabControlClass1.Location = New System.Drawing.Point(0, 8)
        Me.TabControlClass1.Name = "TabControlClass1"
        Me.TabControlClass1.SelectedIndex = 0
        Me.TabControlClass1.Size = New System.Drawing.Size(700, 365)
        Me.TabControlClass1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlClass1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.lbox_zene)
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(692, 325)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Lista"
        '
        'lbox_zene
        '
        Me.lbox_zene.AllowDrop = True
        Me.lbox_zene.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbox_zene.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbox_zene.ContextMenuStrip = Me.ctx_zene
        Me.lbox_zene.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbox_zene.FormattingEnabled = True
        Me.lbox_zene.Location = New System.Drawing.Point(3, 3)
        Me.lbox_zene.Name = "lbox_zene"
        Me.lbox_zene.Size = New System.Drawing.Size(686, 319)
        Me.lbox_zene.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.lv_listorszag)
        Me.TabPage2.Controls.Add(Me.list_radioregiok)
        Me.TabPage2.Controls.Add(Me.list_radioorszagok)
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(692, 325)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Rádió"
        '
        'lv_listorszag
        '
        Me.lv_listorszag.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_listorszag.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch_nev, Me.ch_mufaj, Me.ch_kbps, Me.ch_url})
        Me.lv_listorszag.ContextMenuStrip = Me.ctx_radio
        Me.lv_listorszag.FullRowSelect = True
        Me.lv_listorszag.GridLines = True
        Me.lv_listorszag.Location = New System.Drawing.Point(186, 3)
        Me.lv_listorszag.MultiSelect = False
        Me.lv_listorszag.Name = "lv_listorszag"
        Me.lv_listorszag.Size = New System.Drawing.Size(503, 318)
        Me.lv_listorszag.TabIndex = 5
        Me.lv_listorszag.UseCompatibleStateImageBehavior = False
        Me.lv_listorszag.View = System.Windows.Forms.View.Details
        '
        'ch_nev
        '
        Me.ch_nev.Text = "Név"
        Me.ch_nev.Width = 190
        '
        'ch_mufaj
        '
        Me.ch_mufaj.Text = "Műfaj"
        Me.ch_mufaj.Width = 100
        '
        'ch_kbps
        '
        Me.ch_kbps.Text = "Minőség (Kbps)"
        Me.ch_kbps.Width = 90
        '
        'ch_url
        '
        Me.ch_url.Width = 0
        '
        'list_radioregiok
        '
        Me.list_radioregiok.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.list_radioregiok.FormattingEnabled = True
        Me.list_radioregiok.Items.AddRange(New Object() {"Afrika", "Ázsia", "Dél-Amerika", "Európa", "Észak-Amerika", "Indiai Óceán", "Karibiek", "Közép-Amerika", "Közép-Kelet", "Óceánia", "Egyéb területek"})
        Me.list_radioregiok.Location = New System.Drawing.Point(2, 4)
        Me.list_radioregiok.Name = "list_radioregiok"
        Me.list_radioregiok.Size = New System.Drawing.Size(180, 21)
        Me.list_radioregiok.TabIndex = 4
        '
        'list_radioorszagok
        '
        Me.list_radioorszagok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.list_radioorszagok.BackColor = System.Drawing.SystemColors.Control
        Me.list_radioorszagok.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.list_radioorszagok.FormattingEnabled = True
        Me.list_radioorszagok.Location = New System.Drawing.Point(2, 36)
        Me.list_radioorszagok.Name = "list_radioorszagok"
        Me.list_radioorszagok.Size = New System.Drawing.Size(180, 273)
        Me.list_radioorszagok.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.lbox_kereses)
        Me.TabPage3.Location = New System.Drawing.Point(4, 36)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(692, 325)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Keresés"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.btn_kerestovabb)
        Me.Panel3.Controls.Add(Me.txt_kereses)
        Me.Panel3.Controls.Add(Me.btn_kereses)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(686, 30)
        Me.Panel3.TabIndex = 3
        '
        'btn_kerestovabb
        '
        Me.btn_kerestovabb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_kerestovabb.Location = New System.Drawing.Point(604, 3)
        Me.btn_kerestovabb.Name = "btn_kerestovabb"
        Me.btn_kerestovabb.Size = New System.Drawing.Size(79, 23)
        Me.btn_kerestovabb.TabIndex = 2
        Me.btn_kerestovabb.Text = "Még több"
        Me.btn_kerestovabb.UseVisualStyleBackColor = True
        '
        'txt_kereses
        '
        Me.txt_kereses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_kereses.Location = New System.Drawing.Point(5, 5)
        Me.txt_kereses.Name = "txt_kereses"
        Me.txt_kereses.Size = New System.Drawing.Size(512, 20)
        Me.txt_kereses.TabIndex = 0
        '
        'btn_kereses
        '
        Me.btn_kereses.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_kereses.Location = New System.Drawing.Point(523, 3)
        Me.btn_kereses.Name = "btn_kereses"
        Me.btn_kereses.Size = New System.Drawing.Size(75, 23)
        Me.btn_kereses.TabIndex = 1
        Me.btn_kereses.Text = "Keresés"
        Me.btn_kereses.UseVisualStyleBackColor = True
        '
        'lbox_kereses
        '
        Me.lbox_kereses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbox_kereses.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbox_kereses.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbox_kereses.ContextMenuStrip = Me.ctx_kereses
        Me.lbox_kereses.FormattingEnabled = True
        Me.lbox_kereses.Location = New System.Drawing.Point(0, 36)
        Me.lbox_kereses.Name = "lbox_kereses"
        Me.lbox_kereses.Size = New System.Drawing.Size(692, 273)
        Me.lbox_kereses.TabIndex = 2
        '
        'trb_musicvolume
        '
        Me.trb_musicvolume.BackColor = System.Drawing.Color.Transparent
        Me.trb_musicvolume.Location = New System.Drawing.Point(160, 10)
        Me.trb_musicvolume.Maximum = 100
        Me.trb_musicvolume.Name = "trb_musicvolume"
        Me.trb_musicvolume.Size = New System.Drawing.Size(100, 23)
        Me.trb_musicvolume.TabIndex = 5
        Me.trb_musicvolume.Value = 0
        '
        'trb_musicposition
        '
        Me.trb_musicposition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trb_musicposition.BackColor = System.Drawing.Color.Transparent
        Me.trb_musicposition.Location = New System.Drawing.Point(266, 10)
        Me.trb_musicposition.Maximum = 1000
        Me.trb_musicposition.Name = "trb_musicposition"
        Me.trb_musicposition.Size = New System.Drawing.Size(311, 23)
        Me.trb_musicposition.TabIndex = 4
        Me.trb_musicposition.Value = 0
        '
        'btn_next
        '
        Me.btn_next.FlatStyle = Style.Standard
        Me.btn_next.Location = New System.Drawing.Point(102, 6)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(32, 32)
        Me.btn_next.TabIndex = 3
        Me.btn_next.Text = ">"
        '
        'btn_prev
        '
        Me.btn_prev.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btn_prev.FlatStyle = Style.Standard
        Me.btn_prev.Location = New System.Drawing.Point(20, 6)
        Me.btn_prev.Name = "btn_prev"
        Me.btn_prev.Size = New System.Drawing.Size(32, 32)
        Me.btn_prev.TabIndex = 2
        Me.btn_prev.Text = "<"
        '
        'btn_play
        '
        Me.btn_play.FlatStyle = Style.Standard
        Me.btn_play.Location = New System.Drawing.Point(57, 2)
        Me.btn_play.Name = "btn_play"
        Me.btn_play.Size = New System.Drawing.Size(40, 40)
        Me.btn_play.TabIndex = 1
        Me.btn_play.Text = "Play"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 440)
        Me.Controls.Add(Me.pnl_head)
        Me.Controls.Add(Me.lbl_zenecim)
        Me.Controls.Add(Me.TabControlClass1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntoRadio"
        Me.Panel1.ResumeLayout(False)
        CType(Me.ResizeBoxBR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_head.ResumeLayout(False)
        Me.pnl_head.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radiostream, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctx_notif.ResumeLayout(False)
        Me.ctx_zene.ResumeLayout(False)
        Me.ctx_radio.ResumeLayout(False)
        Me.ctx_kereses.ResumeLayout(False)
        Me.TabControlClass1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_next As EllipticalButton
    Friend WithEvents btn_prev As EllipticalButton
    Friend WithEvents btn_play As EllipticalButton
    Friend WithEvents lbl_musicposition As System.Windows.Forms.Label
    Friend WithEvents trb_musicposition As AresioTrackBar
    Friend WithEvents trb_musicvolume As AresioTrackBar
    Friend WithEvents pnl_head As System.Windows.Forms.Panel
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_zenecim As System.Windows.Forms.Label
    Friend WithEvents btn_frissites As System.Windows.Forms.Label
    Friend WithEvents btn_beallitasok As System.Windows.Forms.Label
    Friend WithEvents radiostream As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Music_players As System.Windows.Forms.Timer
    Friend WithEvents TabControlClass1 As TabControlClass
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Ntf_notify As System.Windows.Forms.NotifyIcon
    Friend WithEvents ctx_notif As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents show_form As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents nctx_settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttip_frissites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlvásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Exit_form As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbox_zene As System.Windows.Forms.ListBox
    Friend WithEvents ResizeBR As System.Windows.Forms.Timer
    Friend WithEvents ResizeBoxBR As System.Windows.Forms.PictureBox
    Friend WithEvents ctx_zene As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HozzáadásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HozzáadásMappábólToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZenecímHelySzerkesztéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EltávolításToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaBetöltéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaMentéseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KonvertálásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CimkékSzerkesztéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FájltTartalmazóMappaMegnyitásaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FájlTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FájinformációToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctx_radio As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RádióFelvételToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_alvasido As System.Windows.Forms.Label
    Friend WithEvents btn_stoprecord As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents list_radioregiok As System.Windows.Forms.ComboBox
    Friend WithEvents list_radioorszagok As System.Windows.Forms.ListBox
    Friend WithEvents lv_listorszag As System.Windows.Forms.ListView
    Friend WithEvents ch_nev As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch_mufaj As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch_kbps As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch_url As System.Windows.Forms.ColumnHeader
    Friend WithEvents URLHozzáadásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HozzáadásAListáhozToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btn_kereses As System.Windows.Forms.Button
    Friend WithEvents txt_kereses As System.Windows.Forms.TextBox
    Friend WithEvents lbox_kereses As System.Windows.Forms.ListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btn_kerestovabb As System.Windows.Forms.Button
    Friend WithEvents ctx_kereses As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsm_kereses_hozzaadlista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsm_kereses_megnyitasweboldal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkMásolásaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_kismeret As System.Windows.Forms.Label
    Friend WithEvents btn_bezaras As System.Windows.Forms.Label
    Friend WithEvents btb_teljesmeret As System.Windows.Forms.Label
    Friend WithEvents btn_menu_lista As System.Windows.Forms.Label
    Friend WithEvents btn_menu_kereses As System.Windows.Forms.Label
    Friend WithEvents btn_menu_radiok As System.Windows.Forms.Label
End Class
End Namespace
