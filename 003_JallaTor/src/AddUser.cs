using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class AddUser : Form
    {
        public String SUser;
        public bool BSetup;
        public AddUser(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
