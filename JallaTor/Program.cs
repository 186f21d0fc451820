using System;
using System.Windows.Forms;

namespace JallaTor
{
    static class Program
    {
        /// <summary>
        /// The program's start: the main window runs the login and every job.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new MainForm());
        }
    }
}
