using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class Report : Form
    {
        public String RefNum = "", Amount = "";
        public Report()
        {
            InitializeComponent();
        }
    }
}
