// Example: starts the player's main form as the program does, then opens the YouTube form over it.
using System;
using System.Windows.Forms;

static class Program
{
	[STAThread]
	static void Main()
	{
		Application.EnableVisualStyles();
		My.MyProject.Forms.frmMain.Show();
		Application.Run(new intoradio.frmYouTube());
	}
}
