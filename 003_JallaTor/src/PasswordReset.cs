using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class PasswordReset : Form
    {
        public String SUser;
        public PasswordReset(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
