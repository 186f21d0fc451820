using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class PrinterSettings : Form
    {
        public bool BMerchant, BCustomer, BFullPage;
        public String SFontFamily, SLogoURL, SFontSize, SLogoHeight, SLogoWidth;
        public PrinterSettings()
        {
            InitializeComponent();
        }
    }
}
