using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Edits the company record that receipts print and the company's tax, which CheckForm reads.
    /// MainForm sets Comp before ShowDialog(this) and saves it on OK; the tax is stored here in
    /// the owner's company database.
    /// </summary>
    public partial class CompanyForm : Form
    {
        public Company Comp;
        public CompanyForm()
        {
            InitializeComponent();
        }

        private void CompanyForm_Load(object sender, EventArgs e)
        {
            textName.Text = Comp.Name;
            textAddress.Text = Comp.Address;
            textCity.Text = Comp.City;
            textState.Text = Comp.State;
            textZip.Text = Comp.Zip;
            textPhone.Text = Comp.Phone;

            DBCompany companyDB = ((MainForm)Owner).getCompanyDB();
            textTax.Text = companyDB.getSetting(DBCompany.COMPANYTAX);
            // CheckForm takes "%" as a percentage of the subtotal and anything else as a fixed amount.
            comboTaxType.SelectedIndex = companyDB.getSetting(DBCompany.COMPANYTAXTYPE).Equals("$") ? 1 : 0;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            Comp.Name = textName.Text;
            Comp.Address = textAddress.Text;
            Comp.City = textCity.Text;
            Comp.State = textState.Text;
            Comp.Zip = textZip.Text;
            Comp.Phone = textPhone.Text;

            DBCompany companyDB = ((MainForm)Owner).getCompanyDB();
            companyDB.setSetting(DBCompany.COMPANYTAX, textTax.Text);
            companyDB.setSetting(DBCompany.COMPANYTAXTYPE, comboTaxType.Text);
            DialogResult = DialogResult.OK;
        }
    }
}
