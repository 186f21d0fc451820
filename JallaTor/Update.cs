using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Offers an optional update: OK to update, Cancel not to. MainForm does the update.
    /// </summary>
    public partial class Update : Form
    {

        public Update(MainForm frm)
        {
            InitializeComponent();
            labelCurrent.Text = "Current version: " + frm.CurrentVersion;
            labelAvailable.Text = "Available version: " + frm.AvailableVersion;
        }
    }
}
