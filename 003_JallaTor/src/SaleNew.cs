using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class SaleNew : Form
    {
        public String Command;
        public SaleNew()
        {
            InitializeComponent();
        }
    }
}
