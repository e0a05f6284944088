using System;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;
using AxMOVIEPLAYERLib;
using AxSCROLLLib;

namespace PlayerExample
{
    /// <summary>
    /// Plays the file given on the command line, scrolls its name in the ticker and writes the
    /// player's position to the console. It needs Windows with both ActiveX controls registered.
    /// </summary>
    public static class Program
    {
        [STAThread]
        public static int Main(string[] args)
        {
            if (args.Length != 1)
            {
                Console.Error.WriteLine("usage: PlayerExample <movie file>");
                return 2;
            }
            Form form = new Form();
            form.Text = "PlayerExample";
            form.ClientSize = new System.Drawing.Size(640, 420);
            AxMoviePlayer player = new AxMoviePlayer();
            AxScroll ticker = new AxScroll();
            // As the designer does it: EndInit creates each control once it has a parent.
            ((ISupportInitialize)player).BeginInit();
            ((ISupportInitialize)ticker).BeginInit();
            player.Dock = DockStyle.Fill;
            ticker.Dock = DockStyle.Bottom;
            ticker.Height = 30;
            form.Controls.Add(player);
            form.Controls.Add(ticker);
            ((ISupportInitialize)player).EndInit();
            ((ISupportInitialize)ticker).EndInit();

            player.OnPlaying += (sender, e) => Console.WriteLine("{0} {1}", e.iCurrent, e.strTime);
            form.Load += (sender, e) =>
            {
                player.FileName = args[0];
                player.Play();
                ticker.ScrollText = Path.GetFileName(args[0]);
                ticker.Start();
            };
            Application.Run(form);
            return 0;
        }
    }
}
