using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class aboutForm : Form
    {

        public aboutForm()
        {
            InitializeComponent();
        }
    }
}
