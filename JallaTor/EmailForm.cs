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
            // OK closes the dialog only with an address: Mono closes a modal form as soon as
            // its DialogResult is set, so it is set here rather than on the button.
            if (textEmail.Text.Trim().Length == 0)
                MessageBox.Show("Enter E-mail Address");
            else
            {
                emailAddress = textEmail.Text.Trim();
                DialogResult = DialogResult.OK;
            }
        }
    }
}
