using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Shows MessageText with Yes, No and Cancel; ShowDialog returns the button's DialogResult.
    /// </summary>
    public partial class Question : Form
    {
        public String MessageText;
        public Question()
        {
            InitializeComponent();
        }

        private void Question_Load(object sender, EventArgs e)
        {
            lblMessage.Text = MessageText;
        }
    }
}
