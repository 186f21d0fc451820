using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class Browser : Form
    {
        public Company Company;
        public Transaction Transaction;
        public bool Merchant, Customer;
        public String SFont, SFontSize, SLogo, sLogoHeight, sLogoWidth;
        public Browser()
        {
            InitializeComponent();
        }
    }
}
