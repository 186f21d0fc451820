using System;
using System.Data;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class LoginForm : Form
    {
        /// <summary>
        /// True when a local user logged in; false after a merchant's portal login, which
        /// MainForm follows with the administrator setup.
        /// </summary>
        public bool BLocal;
        private DBCenter mainDB;

        public LoginForm(MainForm frm)
        {
            InitializeComponent();
            mainDB = frm.getDB();
        }

        private void LoginForm_Load(object sender, EventArgs e)
        {
            comboCompany.DisplayMember = "companyName";
            comboCompany.DataSource = mainDB.GetCompanyNames();
            // The last company is offered first; without any company only the portal login can
            // succeed, so it is shown.
            int i = comboCompany.FindStringExact(mainDB.getSetting(DBCenter.COMPANYNAME));
            if (i >= 0)
                comboCompany.SelectedIndex = i;
            if (comboCompany.Items.Count == 0)
                tabControl1.SelectedTab = tabPortal;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            BLocal = tabControl1.SelectedTab == tabLocal;
            if (BLocal)
                LoginLocal();
            else
                LoginPortal();
        }

        private void LoginLocal()
        {
            String company = comboCompany.Text;
            String user = textUser.Text;
            String mdb = mainDB.getCompanyID(company);
            if (!mdb.Equals(""))
            {
                DBCompany companyDB = new DBCompany(mdb);
                companyDB.Initialize();
                if (companyDB.CheckPassword(user, textPassword.Text))
                {
                    SetLogin(mdb, company, user, companyDB.getRole(user), mainDB.getSandboxStatus(company));
                    return;
                }
            }
            MessageBox.Show("Wrong user name or password.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Error);
        }

        /// <summary>
        /// The gateway checks the source key and PIN; the portal user name and password are kept
        /// as the merchant's administrator account.
        /// </summary>
        private void LoginPortal()
        {
            String user = textPortalUser.Text;
            bool sandbox = checkSandbox.Checked;
            if (user.Equals(""))
            {
                MessageBox.Show("Please enter the portal user name.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            try
            {
                CyvaDex.JallaTor.GetService(sandbox).getAccountDetails(CyvaDex.JallaTor.GetToken(textSourceKey.Text, textPin.Text));
            }
            catch (Exception ex)
            {
                MessageBox.Show("Wrong source key or PIN.\n" + ex.Message, "Login", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // A returning merchant's company is found by the user name kept in its database, as
            // it may have been renamed since.
            String company = "";
            String mdb = "";
            DBCompany companyDB = null;
            if (mainDB.CheckUserName(user))
            {
                foreach (DataRow row in mainDB.GetCompanyNames().Rows)
                {
                    String id = mainDB.getCompanyID(row["companyName"].ToString());
                    DBCompany db = new DBCompany(id);
                    db.Initialize();
                    if (db.getSetting(DBCompany.USERNAME).Equals(user))
                    {
                        company = row["companyName"].ToString();
                        mdb = id;
                        companyDB = db;
                    }
                }
            }
            if (companyDB == null)
            {
                company = user;
                mainDB.AddCompany(company, user, sandbox ? "true" : "false");
                mdb = mainDB.getCompanyID(company);
                companyDB = new DBCompany(mdb);
                companyDB.Initialize();
                companyDB.setSetting(DBCompany.COMPANYNAME, company);
                companyDB.setSetting(DBCompany.USERNAME, user);
                companyDB.setSetting(DBCompany.INCINVOICE, "true");
                companyDB.setSetting(DBCompany.INVOICE, "1001");
            }
            companyDB.setSetting(DBCompany.PASSWORD, DBCompany.HashPassword(textPortalPassword.Text));
            companyDB.setSetting(DBCompany.SOURCEKEY, textSourceKey.Text);
            companyDB.setSetting(DBCompany.SOURCEPIN, textPin.Text);
            SetLogin(mdb, company, user, "Administrator", sandbox ? "true" : "false");
        }

        /// <summary>
        /// Stores what MainForm.InitUser and the transaction screens read, and closes with OK.
        /// </summary>
        private void SetLogin(String mdb, String company, String user, String privilege, String sandbox)
        {
            mainDB.setSetting(DBCenter.MERCHANTDB, mdb);
            mainDB.setSetting(DBCenter.COMPANYNAME, company);
            mainDB.setSetting(DBCenter.USER, user);
            mainDB.setSetting(DBCenter.PRIVILEGE, privilege);
            mainDB.setSetting(DBCenter.SANDBOX, sandbox);
            mainDB.setSetting(DBCenter.ISLOGGED, "true");
            DialogResult = DialogResult.OK;
        }
    }
}
