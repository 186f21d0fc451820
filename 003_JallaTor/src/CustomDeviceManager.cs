using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class CustomDeviceManager : Form
    {
        public String MySwiper, MyPrinter, MyPinPad, MyCheckScanner;
        public CustomDeviceManager(MainForm frm)
        {
            InitializeComponent();
        }
    }
}
