using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class LoginForm : Form
    {
        public bool BLocal;
        public LoginForm(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
