using System;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class AddUser : Form
    {
        public String SUser;
        /// <summary>
        /// True for the merchant's administrator account after a portal login: SUser is the
        /// name, the role is Administrator and the user becomes the stored USER.
        /// </summary>
        public bool BSetup;
        private MainForm frm;

        public AddUser(MainForm frm)
        {
            InitializeComponent();
            this.frm = frm;
        }

        private void AddUser_Load(object sender, EventArgs e)
        {
            comboRole.SelectedIndex = 1;
            if (BSetup)
            {
                textUser.Text = SUser;
                textUser.ReadOnly = true;
                comboRole.SelectedIndex = 0;
                comboRole.Enabled = false;
            }
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            DBCompany companyDB = frm.getCompanyDB();
            String user = textUser.Text;
            if (user.Equals("") || textPassword.Text.Equals("") || !textPassword.Text.Equals(textConfirm.Text))
            {
                MessageBox.Show("Please enter a user name and the same password twice.", "Add User", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // A returning merchant's administrator account is made anew; any other name must be
            // new to the company.
            if (BSetup)
                companyDB.RemoveWorker(user);
            else if (!companyDB.getRole(user).Equals(""))
            {
                MessageBox.Show("The user " + user + " already exists.", "Add User", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            companyDB.AddWorker(user, textPassword.Text, comboRole.Text, textQuestion.Text, textAnswer.Text, YesNo(checkSales), YesNo(checkAuthOnly), YesNo(checkCredit),
                YesNo(checkVoid), YesNo(checkPostAuth), YesNo(checkCapture), YesNo(checkCheck), YesNo(checkReports), YesNo(checkDeviceManager));
            if (BSetup)
                frm.getDB().setSetting(JallaTor.DBCenter.USER, user);
            DialogResult = DialogResult.OK;
        }

        private static String YesNo(CheckBox box)
        {
            return box.Checked ? "yes" : "no";
        }
    }
}
