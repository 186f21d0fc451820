using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class Update : Form
    {

        public Update(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
