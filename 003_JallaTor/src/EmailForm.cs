using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class EmailForm : Form
    {
        public String emailAddress;
        public EmailForm()
        {
            InitializeComponent();
        }
    }
}
