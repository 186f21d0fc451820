/*
 * Shows nine public fields in checkboxes and text boxes when the dialog loads, and copies the
 * controls back into the same fields only when OK is clicked. Closing any other way leaves the
 * fields as they were passed in.
 */
using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Shows the receipt settings that MainForm sets before ShowDialog and returns them edited on
    /// OK; MainForm stores them.
    /// </summary>
    public partial class PrinterSettings : Form
    {
        public bool BMerchant, BCustomer, BFullPage;
        /// <summary>
        /// The size and logo dimensions stay raw strings. Nothing here parses them, so whatever was
        /// typed comes back unchecked.
        /// </summary>
        public String SFontFamily, SLogoURL, SFontSize, SLogoHeight, SLogoWidth;
        public PrinterSettings()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Runs when ShowDialog first shows the form, so the fields must be set before that call.
        /// </summary>
        private void PrinterSettings_Load(object sender, EventArgs e)
        {
            checkMerchant.Checked = BMerchant;
            checkCustomer.Checked = BCustomer;
            checkFullPage.Checked = BFullPage;
            textFont.Text = SFontFamily;
            textFontSize.Text = SFontSize;
            textLogoURL.Text = SLogoURL;
            textLogoHeight.Text = SLogoHeight;
            textLogoWidth.Text = SLogoWidth;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            BMerchant = checkMerchant.Checked;
            BCustomer = checkCustomer.Checked;
            BFullPage = checkFullPage.Checked;
            SFontFamily = textFont.Text;
            SFontSize = textFontSize.Text;
            SLogoURL = textLogoURL.Text;
            SLogoHeight = textLogoHeight.Text;
            SLogoWidth = textLogoWidth.Text;
            // Setting DialogResult on a modal form closes it, and ShowDialog then returns OK.
            DialogResult = DialogResult.OK;
        }
    }
}
