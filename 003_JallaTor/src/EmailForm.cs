using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Asks for the address a receipt is e-mailed to; OK returns it in emailAddress.
    /// </summary>
    public partial class EmailForm : Form
    {
        public String emailAddress;
        public EmailForm()
        {
            InitializeComponent();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            if (textEmail.Text.Trim().Length == 0)
            {
                MessageBox.Show("Enter E-mail Address");
                DialogResult = DialogResult.None;
            }
            else emailAddress = textEmail.Text.Trim();
        }
    }
}
