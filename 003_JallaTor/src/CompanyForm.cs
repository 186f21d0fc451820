using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class CompanyForm : Form
    {
        public Company Comp;
        public CompanyForm()
        {
            InitializeComponent();
        }
    }
}
