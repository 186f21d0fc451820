using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class VoidForm : Form
    {
        public String Command, RefNum = "", Amount = "";
        public VoidForm()
        {
            InitializeComponent();
        }
    }
}
