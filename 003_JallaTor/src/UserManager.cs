using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class UserManager : Form
    {

        public UserManager(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
