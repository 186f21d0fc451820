using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class Question : Form
    {
        public String MessageText;
        public Question()
        {
            InitializeComponent();
        }
    }
}
