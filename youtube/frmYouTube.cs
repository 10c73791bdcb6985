/*
 * Searches the YouTube video feed for a typed query, fills a paged list with the results, and
 * hands a picked video to a hidden web page that turns it into an audio link. Clicking a row
 * previews the video and fills the URL box. Double-clicking the row or pressing Button1 starts
 * Timer1, whose ticks advance the progress bar and, at fixed values, step the hidden browser
 * through loading, submitting and reading the result. Depending on ProgramSettings.YoutubeKliens,
 * the found link is either streamed by the main form at once or saved to disk through letolto,
 * whose completion handler then plays and lists the file. Button1 and TextBox1 being disabled
 * marks a run in progress, and each ending path re-enables them and sets the bar back to zero.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml;

namespace intoradio
{
	[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public class frmYouTube : Form
	{
		/// <summary>
		/// The WebClient is assigned through the letolto property so its setter hooks
		/// DownloadFileCompleted; creating it before InitializeComponent makes it ready before any
		/// control event can fire.
		/// </summary>
		public frmYouTube()
		{
			Load += frmYouTube_Load;
			letolto = new System.Net.WebClient();
			InitializeComponent();
		}
		
		/// <summary>
		/// components owns Timer1, which was created with it, so disposing components also disposes
		/// the timer. base.Dispose sits in finally so it runs even if that call throws.
		/// </summary>
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if ((disposing && components != null))
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
		
		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;
		
		/// <summary>
		/// Backing fields for the properties below. InitializeComponent writes these fields
		/// directly and then attaches event handlers through the property getters.
		/// </summary>
		[AccessedThroughProperty("PictureBox1")]
		private System.Windows.Forms.PictureBox _PictureBox1;
		[AccessedThroughProperty("WebBrowser2")]
		private System.Windows.Forms.WebBrowser _WebBrowser2;
		[AccessedThroughProperty("TextBox2")]
		private System.Windows.Forms.TextBox _TextBox2;
		[AccessedThroughProperty("GroupBox2")]
		private System.Windows.Forms.GroupBox _GroupBox2;
		[AccessedThroughProperty("Button1")]
		private System.Windows.Forms.Button _Button1;
		[AccessedThroughProperty("TextBox1")]
		private System.Windows.Forms.TextBox _TextBox1;
		[AccessedThroughProperty("Button2")]
		private System.Windows.Forms.Button _Button2;
		[AccessedThroughProperty("ListView1")]
		private System.Windows.Forms.ListView _ListView1;
		[AccessedThroughProperty("cim")]
		private System.Windows.Forms.ColumnHeader _cim;
		[AccessedThroughProperty("hossz")]
		private System.Windows.Forms.ColumnHeader _hossz;
		[AccessedThroughProperty("hely")]
		private System.Windows.Forms.ColumnHeader _hely;
		[AccessedThroughProperty("Timer1")]
		private System.Windows.Forms.Timer _Timer1;
		[AccessedThroughProperty("ProgressBar1")]
		private System.Windows.Forms.ProgressBar _ProgressBar1;
		[AccessedThroughProperty("WebBrowser1")]
		private System.Windows.Forms.WebBrowser _WebBrowser1;
		[AccessedThroughProperty("GroupBox1")]
		private System.Windows.Forms.GroupBox _GroupBox1;
		[AccessedThroughProperty("Button3")]
		private System.Windows.Forms.Button _Button3;
		[AccessedThroughProperty("Button4")]
		private System.Windows.Forms.Button _Button4;
		[AccessedThroughProperty("Label1")]
		private System.Windows.Forms.Label _Label1;
		[AccessedThroughProperty("letolto")]
		private System.Net.WebClient _letolto;
		
		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmYouTube));
			this._PictureBox1 = new System.Windows.Forms.PictureBox();
			this._WebBrowser2 = new System.Windows.Forms.WebBrowser();
			this._TextBox2 = new System.Windows.Forms.TextBox();
			this._GroupBox2 = new System.Windows.Forms.GroupBox();
			this._Button1 = new System.Windows.Forms.Button();
			this._TextBox1 = new System.Windows.Forms.TextBox();
			this._Button2 = new System.Windows.Forms.Button();
			this._ListView1 = new System.Windows.Forms.ListView();
			this._cim = new System.Windows.Forms.ColumnHeader();
			this._hossz = new System.Windows.Forms.ColumnHeader();
			this._hely = new System.Windows.Forms.ColumnHeader();
			this._Timer1 = new System.Windows.Forms.Timer(this.components);
			this._ProgressBar1 = new System.Windows.Forms.ProgressBar();
			this._WebBrowser1 = new System.Windows.Forms.WebBrowser();
			this._GroupBox1 = new System.Windows.Forms.GroupBox();
			this._Button3 = new System.Windows.Forms.Button();
			this._Button4 = new System.Windows.Forms.Button();
			this._Label1 = new System.Windows.Forms.Label();
			((System.ComponentModel.ISupportInitialize) this.PictureBox1).BeginInit();
			this.GroupBox2.SuspendLayout();
			this.GroupBox1.SuspendLayout();
			this.SuspendLayout();
			// 
			// PictureBox1
			// 
			this.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.PictureBox1.Location = new System.Drawing.Point(84, 19);
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.Size = new System.Drawing.Size(69, 69);
			this.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
			this.PictureBox1.TabIndex = 43;
			this.PictureBox1.TabStop = false;
			// 
			// WebBrowser2
			// 
			this.WebBrowser2.IsWebBrowserContextMenuEnabled = false;
			this.WebBrowser2.Location = new System.Drawing.Point(433, 251);
			this.WebBrowser2.MinimumSize = new System.Drawing.Size(20, 20);
			this.WebBrowser2.Name = "WebBrowser2";
			this.WebBrowser2.ScrollBarsEnabled = false;
			this.WebBrowser2.Size = new System.Drawing.Size(247, 158);
			this.WebBrowser2.TabIndex = 45;
			// 
			// TextBox2
			// 
			this.TextBox2.Location = new System.Drawing.Point(6, 19);
			this.TextBox2.Name = "TextBox2";
			this.TextBox2.Size = new System.Drawing.Size(235, 20);
			this.TextBox2.TabIndex = 41;
            this.TextBox2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TextBox2_KeyPress);
            // 
            // GroupBox2
            // 
            this.GroupBox2.Controls.Add(this._Button1);
			this.GroupBox2.Controls.Add(this._TextBox1);
			this.GroupBox2.Controls.Add(this.PictureBox1);
			this.GroupBox2.Location = new System.Drawing.Point(433, 96);
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.Size = new System.Drawing.Size(247, 149);
			this.GroupBox2.TabIndex = 44;
			this.GroupBox2.TabStop = false;
			this.GroupBox2.Text = "URL/Letöltés";
			// 
			// Button1
			// 
			this.Button1.Location = new System.Drawing.Point(6, 120);
			this.Button1.Name = "Button1";
			this.Button1.Size = new System.Drawing.Size(235, 23);
			this.Button1.TabIndex = 1;
			this.Button1.Text = "Letöltés és lejátszás";
			this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            // 
            // TextBox1
            // 
            this.TextBox1.Location = new System.Drawing.Point(6, 94);
			this.TextBox1.Name = "TextBox1";
			this.TextBox1.Size = new System.Drawing.Size(235, 20);
			this.TextBox1.TabIndex = 0;
			// 
			// Button2
			// 
			this.Button2.Location = new System.Drawing.Point(6, 45);
			this.Button2.Name = "Button2";
			this.Button2.Size = new System.Drawing.Size(235, 23);
			this.Button2.TabIndex = 40;
			this.Button2.Text = "Keresés";
			this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            // 
            // ListView1
            // 
            this.ListView1.Anchor = (System.Windows.Forms.AnchorStyles) (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			this.ListView1.BackColor = System.Drawing.SystemColors.Window;
			this.ListView1.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {this._cim, this._hossz, this._hely});
			this.ListView1.FullRowSelect = true;
			this.ListView1.GridLines = true;
			this.ListView1.Location = new System.Drawing.Point(12, 12);
			this.ListView1.MultiSelect = false;
			this.ListView1.Name = "ListView1";
			this.ListView1.Size = new System.Drawing.Size(415, 368);
			this.ListView1.TabIndex = 42;
			this.ListView1.UseCompatibleStateImageBehavior = false;
			this.ListView1.View = System.Windows.Forms.View.Details;
            this.ListView1.MouseClick += new System.Windows.Forms.MouseEventHandler(this.ListView1_MouseClick);
            this.ListView1.MouseDoubleClick += new System.Windows.Forms.MouseEventHandler(this.ListView1_MouseDoubleClick);
            // 
            // cim
            // 
            this.cim.Text = "Cím";
			this.cim.Width = 300;
			// 
			// hossz
			// 
			this.hossz.Text = "Feltöltve";
			this.hossz.Width = 80;
			// 
			// hely
			// 
			this.hely.Text = "ID";
			this.hely.Width = 0;
			// 
			// Timer1
			// 
			this.Timer1.Interval = 160;
            this.Timer1.Tick += new System.EventHandler(this.Timer1_Tick);
            // 
            // ProgressBar1
            // 
            this.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.ProgressBar1.Location = new System.Drawing.Point(0, 417);
			this.ProgressBar1.Name = "ProgressBar1";
			this.ProgressBar1.Size = new System.Drawing.Size(692, 10);
			this.ProgressBar1.TabIndex = 46;
			this.ProgressBar1.Visible = false;
			// 
			// WebBrowser1
			// 
			this.WebBrowser1.Location = new System.Drawing.Point(893, 425);
			this.WebBrowser1.MinimumSize = new System.Drawing.Size(20, 20);
			this.WebBrowser1.Name = "WebBrowser1";
			this.WebBrowser1.Size = new System.Drawing.Size(29, 30);
			this.WebBrowser1.TabIndex = 47;
			this.WebBrowser1.Visible = false;
			// 
			// GroupBox1
			// 
			this.GroupBox1.Controls.Add(this.TextBox2);
			this.GroupBox1.Controls.Add(this._Button2);
			this.GroupBox1.Location = new System.Drawing.Point(433, 12);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.Size = new System.Drawing.Size(247, 78);
			this.GroupBox1.TabIndex = 48;
			this.GroupBox1.TabStop = false;
			this.GroupBox1.Text = "Keresés";
			// 
			// Button3
			// 
			this.Button3.Location = new System.Drawing.Point(308, 386);
			this.Button3.Name = "Button3";
			this.Button3.Size = new System.Drawing.Size(119, 23);
			this.Button3.TabIndex = 49;
			this.Button3.Text = "Következő lap";
			this.Button3.UseVisualStyleBackColor = true;
            this.Button3.Click += new System.EventHandler(this.Button3_Click);
            // 
            // Button4
            // 
            this.Button4.Location = new System.Drawing.Point(12, 386);
			this.Button4.Name = "Button4";
			this.Button4.Size = new System.Drawing.Size(119, 23);
			this.Button4.TabIndex = 50;
			this.Button4.Text = "Előző lap";
			this.Button4.UseVisualStyleBackColor = true;
            this.Button4.Click += new System.EventHandler(this.Button4_Click);
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
			this.Label1.Location = new System.Drawing.Point(199, 391);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(33, 13);
			this.Label1.TabIndex = 51;
			this.Label1.Text = "0. lap";
			// 
			// frmYouTube
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(692, 427);
			this.Controls.Add(this.Label1);
			this.Controls.Add(this.Button4);
			this.Controls.Add(this.Button3);
			this.Controls.Add(this.GroupBox1);
			this.Controls.Add(this.WebBrowser1);
			this.Controls.Add(this.ProgressBar1);
			this.Controls.Add(this.WebBrowser2);
			this.Controls.Add(this.GroupBox2);
			this.Controls.Add(this.ListView1);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon) (resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.Name = "frmYouTube";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "YouTubeKliens";
			((System.ComponentModel.ISupportInitialize) this.PictureBox1).EndInit();
			this.GroupBox2.ResumeLayout(false);
			this.GroupBox2.PerformLayout();
			this.GroupBox1.ResumeLayout(false);
			this.GroupBox1.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
		internal virtual System.Windows.Forms.PictureBox PictureBox1
		{
			get
			{
				return this._PictureBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._PictureBox1 = value;
			}
		}
		internal virtual System.Windows.Forms.WebBrowser WebBrowser2
		{
			get
			{
				return this._WebBrowser2;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._WebBrowser2 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox2
		{
			get
			{
				return this._TextBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A replaced control loses the handler before the field changes and the new one
				// gains it, so a discarded box keeps no KeyPress link to this form. The other
				// handler-carrying setters below work the same way.
				KeyPressEventHandler obj = this.TextBox2_KeyPress;
				if (this._TextBox2 != null)
				{
					this._TextBox2.KeyPress -= obj;
				}
				this._TextBox2 = value;
				if (this._TextBox2 != null)
				{
					this._TextBox2.KeyPress += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.GroupBox GroupBox2
		{
			get
			{
				return this._GroupBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._GroupBox2 = value;
			}
		}
		internal virtual System.Windows.Forms.Button Button1
		{
			get
			{
				return this._Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.Button1_Click;
				if (this._Button1 != null)
				{
					this._Button1.Click -= obj;
				}
				this._Button1 = value;
				if (this._Button1 != null)
				{
					this._Button1.Click += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox1
		{
			get
			{
				return this._TextBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TextBox1 = value;
			}
		}
		internal virtual System.Windows.Forms.Button Button2
		{
			get
			{
				return this._Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.Button2_Click;
				if (this._Button2 != null)
				{
					this._Button2.Click -= obj;
				}
				this._Button2 = value;
				if (this._Button2 != null)
				{
					this._Button2.Click += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.ListView ListView1
		{
			get
			{
				return this._ListView1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both mouse handlers move together, so the preview and start behaviour always
				// stay on the same list control.
				MouseEventHandler obj = this.ListView1_MouseDoubleClick;
				MouseEventHandler obj2 = this.ListView1_MouseClick;
				if (this._ListView1 != null)
				{
					this._ListView1.MouseDoubleClick -= obj;
					this._ListView1.MouseClick -= obj2;
				}
				this._ListView1 = value;
				if (this._ListView1 != null)
				{
					this._ListView1.MouseDoubleClick += obj;
					this._ListView1.MouseClick += obj2;
				}
			}
		}
		internal virtual System.Windows.Forms.ColumnHeader cim
		{
			get
			{
				return this._cim;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cim = value;
			}
		}
		internal virtual System.Windows.Forms.ColumnHeader hossz
		{
			get
			{
				return this._hossz;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._hossz = value;
			}
		}
		internal virtual System.Windows.Forms.ColumnHeader hely
		{
			get
			{
				return this._hely;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._hely = value;
			}
		}
		internal virtual System.Windows.Forms.Timer Timer1
		{
			get
			{
				return this._Timer1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Moving Tick with the timer keeps the conversion steps tied to whichever timer is
				// stored here.
				EventHandler obj = this.Timer1_Tick;
				if (this._Timer1 != null)
				{
					this._Timer1.Tick -= obj;
				}
				this._Timer1 = value;
				if (this._Timer1 != null)
				{
					this._Timer1.Tick += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.ProgressBar ProgressBar1
		{
			get
			{
				return this._ProgressBar1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._ProgressBar1 = value;
			}
		}
		internal virtual System.Windows.Forms.WebBrowser WebBrowser1
		{
			get
			{
				return this._WebBrowser1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._WebBrowser1 = value;
			}
		}
		internal virtual System.Windows.Forms.GroupBox GroupBox1
		{
			get
			{
				return this._GroupBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._GroupBox1 = value;
			}
		}
		internal virtual System.Windows.Forms.Button Button3
		{
			get
			{
				return this._Button3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.Button3_Click;
				if (this._Button3 != null)
				{
					this._Button3.Click -= obj;
				}
				this._Button3 = value;
				if (this._Button3 != null)
				{
					this._Button3.Click += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.Button Button4
		{
			get
			{
				return this._Button4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.Button4_Click;
				if (this._Button4 != null)
				{
					this._Button4.Click -= obj;
				}
				this._Button4 = value;
				if (this._Button4 != null)
				{
					this._Button4.Click += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label1
		{
			get
			{
				return this._Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label1 = value;
			}
		}
		/// <summary>
		/// Starts a conversion run for whatever URL is in TextBox1. Value is not reset here; it
		/// relies on each earlier run having ended with Value at 0, so the tick checks fire again.
		/// </summary>
		private void Button1_Click(System.Object sender, System.EventArgs e)
		{
			Timer1.Start();
			Button1.Enabled = false;
			TextBox1.Enabled = false;
			ProgressBar1.Visible = true;
		}
		
		/// <summary>
		/// Audio link found on the converter page during the current run.
		/// </summary>
		private string hanglink = "";
		/// <summary>
		/// Video title read from the page, later replaced by its file-name-safe form when saving.
		/// </summary>
		private string zenecim = "";
		/// <summary>
		/// Save folder copied from the settings; the completion handler rebuilds the file path from
		/// it.
		/// </summary>
		private string lhelye = "";
		/// <summary>
		/// Brings the form to its idle state: bar hidden and at 0, URL box empty, run controls
		/// enabled.
		/// </summary>
		private void frmYouTube_Load(System.Object sender, System.EventArgs e)
		{
			ProgressBar1.Value = 0;
			ProgressBar1.Style = ProgressBarStyle.Blocks;
			hanglink = "";
			zenecim = "";
			TextBox1.Text = "";
			Button1.Enabled = true;
			TextBox1.Enabled = true;
			ProgressBar1.Visible = false;
		}
		
		/// <summary>
		/// Current result page, counted from 1. Button4 never lets it drop below 1.
		/// </summary>
		private int lap = 1;
		
		/// <summary>
		/// The bar goes up by 1 per 160 ms tick, and each step tests for an exact value, so it runs
		/// once per run. Value 2 arrives about 0.3 s after Start, 40 about 6.4 s, 96 about 15.4 s
		/// and 98 about 15.7 s. The page must load and answer within those gaps.
		/// </summary>
		private void Timer1_Tick(System.Object sender, System.EventArgs e)
		{
			try
			{
				ProgressBar1.Increment(1);
				if ((ProgressBar1.Value == 2))
				{
					// The hidden browser gets from value 2 to value 40 (38 ticks, about 6 s) to
					// finish loading before the form is filled.
					WebBrowser1.Navigate("http://www.youtube-mp3.org/");
				}
				if ((ProgressBar1.Value == 40))
				{
					// If the page has not loaded, GetElementById returns null and the call throws.
					// The catch below then ends the run.
					WebBrowser1.Document.GetElementById("youtube-url").SetAttribute("Value", TextBox1.Text);
					WebBrowser1.Document.GetElementById("submit").InvokeMember("Click");
				}
				if ((ProgressBar1.Value == 96))
				{
					// Strips the label from the title text, so "Title: Song" becomes "Song".
					zenecim = WebBrowser1.Document.GetElementById("title").InnerText.Replace("Title: ", "");
				}
				if ((ProgressBar1.Value == 98))
				{
					// The first link whose href is longer than 100 characters is taken as the
					// audio link, and the loop stops there. With no such link the timer still
					// runs, and the throw below resets the form through the catch.
					foreach (HtmlElement link in WebBrowser1.Document.Links)
					{
						var href = link.GetAttribute("href");
						if (href.Length > 100)
						{
							hanglink = href;
							// The setting picks between saving the file first and streaming the
							// link directly.
							if (ProgramSettings.YoutubeKliens)
							{
								// ha le akarjuk tölteni
								lhelye = ProgramSettings.YoutubeSaveFolder;
								// The folder is created on demand, so a configured but absent path
								// does not make the download fail.
								if (!Directory.Exists(lhelye))
								{
									Directory.CreateDirectory(lhelye);
								}
								// The title is cleaned before the download starts so the
								// completion handler, which reads zenecim and lhelye again, builds
								// the same path that was written.
								zenecim = ToFileName(zenecim);
								// Asynchronous, so the form stays busy until
								// letolto_DownloadFileCompleted runs; Button1 and TextBox1 stay
								// disabled until then, which keeps lhelye and zenecim from changing
								// mid-download.
								letolto.DownloadFileAsync(new Uri(hanglink), lhelye + @"\" + zenecim + ".mp3");
								// Marquee replaces the stopped counting bar while the download
								// runs. The bar stays visible until the completion handler hides
								// it.
								ProgressBar1.Style = ProgressBarStyle.Marquee;
							}
							else
							{
								//ha nem akarjuk letölteni
								My.MyProject.Forms.frmMain.radiostream.URL = hanglink;
								// Each run appends one entry to both lists: the link goes to
								// zenelistbox2, reached through the frmMain type, and the title to
								// lbox_zene on the form instance.
								frmMain.zenelistbox2.Items.Add(hanglink);
								My.MyProject.Forms.frmMain.lbox_zene.Items.Add(zenecim);
								Button1.Enabled = true;
								TextBox1.Enabled = true;
								ProgressBar1.Style = ProgressBarStyle.Blocks;
								ProgressBar1.Visible = false;
								ProgressBar1.Value = 0;
							}
							// Stopping here is what the check after the loop reads to tell success
							// from no link found.
							Timer1.Stop();
							ProgressBar1.Value = 0;
							break;
						}
					}
					// The timer is still enabled only when the loop ended without a match.
					if (Timer1.Enabled)
					{
						throw new Exception("A konvertáló oldal nem adott letöltési linket.");
					}
				}
			}
			catch (Exception ex)
			{
				// Any failure in a step, including a page element missing at its tick, lands here.
				// The run is stopped and the form goes back to its idle state.
				MessageBox.Show("Maximum 8perces zene tölthető le, ellenkező esetben váratlan hiba történt! Oka: " + ex.Message, "IntoKliens", MessageBoxButtons.OK, MessageBoxIcon.Error);
				Timer1.Stop();
				Button1.Enabled = true;
				TextBox1.Enabled = true;
				ProgressBar1.Style = ProgressBarStyle.Blocks;
				ProgressBar1.Visible = false;
				ProgressBar1.Value = 0;
			}
		}
		/// <summary>
		/// The setter attaches the completion handler, which is why the constructor assigns a new
		/// WebClient through this property rather than the field.
		/// </summary>
		public virtual System.Net.WebClient letolto
		{
			get
			{
				return this._letolto;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AsyncCompletedEventHandler obj = this.letolto_DownloadFileCompleted;
				if (this._letolto != null)
				{
					this._letolto.DownloadFileCompleted -= obj;
				}
				this._letolto = value;
				if (this._letolto != null)
				{
					this._letolto.DownloadFileCompleted += obj;
				}
			}
		}
		
		/// <summary>
		/// Replaces each character that is illegal in a Windows file name with '_', keeping the
		/// length. For example, "AC/DC: Hit?" becomes "AC_DC_ Hit_".
		/// </summary>
		private static string ToFileName(string name)
		{
			char[] invalid = Path.GetInvalidFileNameChars();
			char[] chars = name.ToCharArray();
			for (int i = 0; i < chars.Length; i++)
			{
				if (Array.IndexOf(invalid, chars[i]) >= 0)
				{
					chars[i] = '_';
				}
			}
			return new string(chars);
		}
		
		/// <summary>
		/// Runs when the saved file is complete; the path must match the one passed to
		/// DownloadFileAsync, built from the same lhelye and zenecim. A failed download shows its
		/// error instead of playing and listing the file.
		/// </summary>
		private void letolto_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
		{
			// WebClient raises this event through the synchronization context captured when the
			// download started. The handler therefore runs on the UI thread and can touch the
			// controls directly.
			if (e.Error != null)
			{
				MessageBox.Show("Maximum 8perces zene tölthető le, ellenkező esetben váratlan hiba történt! Oka: " + e.Error.Message, "IntoKliens", MessageBoxButtons.OK, MessageBoxIcon.Error);
			}
			else
			{
				// Plays the saved file from its full path. Lists get the full path and the bare
				// file name, in parallel with the streaming branch.
				My.MyProject.Forms.frmMain.radiostream.URL = lhelye + @"\" + zenecim + ".mp3";
				frmMain.zenelistbox2.Items.Add(lhelye + @"\" + zenecim + ".mp3");
				My.MyProject.Forms.frmMain.lbox_zene.Items.Add(zenecim + ".mp3");
			}
			// Runs on both success and error, so the form never stays locked after a download
			// ends.
			Button1.Enabled = true;
			TextBox1.Enabled = true;
			ProgressBar1.Style = ProgressBarStyle.Blocks;
			ProgressBar1.Visible = false;
			ProgressBar1.Value = 0;
		}
		
		/// <summary>
		/// A new search always starts from the first page.
		/// </summary>
		private void Button2_Click(System.Object sender, System.EventArgs e)
		{
			lap = 1;
			laps();
		}
		
		/// <summary>
		/// Reads one row per feed entry. If an entry lacks a title, published or id element,
		/// Item(0) returns null and the exception goes up to the caller of laps.
		/// </summary>
		private void LoopThroughXmlDoc(XmlNodeList nodeList)
		{
			foreach (XmlElement val in nodeList)
			{
				var lvl = new ListViewItem(val.GetElementsByTagName("title").Item(0).InnerText.Trim());
				// Keeps only the date part of the timestamp, so "2012-05-01T10:00:00.000Z" shows
				// as "2012-05-01".
				lvl.SubItems.Add(val.GetElementsByTagName("published").Item(0).InnerText.Trim().Split('T')[0]);
				
				// Strips the feed prefix from the id URL, leaving the bare video id that the
				// hidden width-0 third column holds.
				string id = val.GetElementsByTagName("id").Item(0).InnerText.Trim().Replace("http://gdata.youtube.com/feeds/api/videos/", "");
				lvl.SubItems.Add(id);
				ListView1.Items.Add(lvl);
			}
		}
		
		private void ListView1_MouseClick(object sender, MouseEventArgs e)
		{
			if ((ListView1.SelectedItems.Count == 0))
			{
				return;
			}
			int selidx = ListView1.SelectedIndices[0];
			// The URL box and thumbnail only change when no run is active, because the running
			// tick reads TextBox1.Text at value 40.
			if (Button1.Enabled == true)
			{
				PictureBox1.ImageLocation = "http://i.ytimg.com/vi/" + ListView1.Items[selidx].SubItems[2].Text + "/0.jpg";
				TextBox1.Text = "https://youtube.com/watch?v=" + ListView1.Items[selidx].SubItems[2].Text;
			}
			// The preview loads whether or not a run is active.
			WebBrowser2.Navigate("https://youtube.com/v/" + ListView1.Items[selidx].SubItems[2].Text);
		}
		
		/// <summary>
		/// A double-click normally follows a single click on the same row, so the preview is
		/// already loading. This handler adds the start of a run, or refuses while one is active.
		/// </summary>
		private void ListView1_MouseDoubleClick(object sender, MouseEventArgs e)
		{
			if ((ListView1.SelectedItems.Count == 0))
			{
				return;
			}
			int selidx = ListView1.SelectedIndices[0];
			if (Button1.Enabled == true)
			{
				PictureBox1.ImageLocation = "http://i.ytimg.com/vi/" + ListView1.Items[selidx].SubItems[2].Text + "/0.jpg";
				TextBox1.Text = "https://youtube.com/watch?v=" + ListView1.Items[selidx].SubItems[2].Text;
				Timer1.Start();
				Button1.Enabled = false;
				TextBox1.Enabled = false;
				ProgressBar1.Visible = true;
			}
			else
			{
				MessageBox.Show("Fut egy letöltés, kérlek várj amíg végez és ismételd meg a műveletet!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}
		
		/// <summary>
		/// Enter in the search box acts like the search button and resets to the first page.
		/// </summary>
		private void TextBox2_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// 13 = ENTER
			if (e.KeyChar == '\r')
			{
				lap = 1;
				laps();
			}
		}
		/// <summary>
		/// There is no upper bound: a page past the end loads an empty list while the label still
		/// shows the new number.
		/// </summary>
		private void Button3_Click(System.Object sender, System.EventArgs e)
		{
			lap++;
			laps();
		}
		/// <summary>
		/// Clears the list first so pages do not pile up. The feed gives 25 entries a page when no
		/// max-results is sent, so page lap starts at entry (lap - 1) * 25 + 1.
		/// </summary>
		public void laps()
		{
			// The list is cleared before the request, so a failed load leaves it empty rather than
			// showing the old page.
			ListView1.Items.Clear();
			
			XmlDocument objDoc = new XmlDocument();
			XmlReaderSettings readerSettings = new XmlReaderSettings();
			// With the default Prohibit setting, a DTD in the response would make the load throw.
			// Ignore skips the DTD instead.
			readerSettings.DtdProcessing = DtdProcessing.Ignore;
			// The query is escaped, so spaces become %20. Page 3 asks for start-index 51. Network
			// or XML errors are not caught here.
			using (XmlReader reader = XmlReader.Create("http://gdata.youtube.com/feeds/api/videos/?q=" + Uri.EscapeDataString(TextBox2.Text) + "&start-index=" + ((lap - 1) * 25 + 1).ToString(), readerSettings))
			{
				objDoc.Load(reader);
			}
			// Every entry element in the document is taken, wherever it sits in the feed.
			XmlNodeList nodeList = objDoc.GetElementsByTagName("entry");
			LoopThroughXmlDoc(nodeList);
			// The label is updated only after a successful load, so it matches the rows shown.
			Label1.Text = lap + ". lap";
		}
		
		private void Button4_Click(System.Object sender, System.EventArgs e)
		{
			// Going back from page 1 only shows a message, keeping lap at 1 or above.
			if (lap > 1)
			{
				lap--;
				laps();
			}
			else
			{
				MessageBox.Show("Nincs kisebb lap!", "IntoRadio", MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}
	}
	
}
