using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class PostAuthNew : Form
    {

        public PostAuthNew()
        {
            InitializeComponent();
        }
    }
}
