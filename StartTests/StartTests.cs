/*
 * Tests starting the program without the ProgramRun base. Each test builds its own central and
 * company data, then creates and shows a MainForm, so login, the first-start import, the update
 * check and menu rights run as on a real start. Seed and StoreLogin prepare a company and, when
 * wanted, a stored login. Close and WaitForUpdateCheck end a run, and PortalLogin and LocalLogin
 * fill the two tabs of the login dialog. The asserts then read the settings and users these paths
 * leave in the databases.
 */
using System;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;

namespace JallaTor.Tests
{
    /// <summary>
    /// The start, login and user jobs, run through MainForm and its dialogs as a user runs them.
    /// </summary>
    public class StartTests
    {
        /// <summary>
        /// Registry path under HKEY_LOCAL_MACHINE that the first-start import reads; only the
        /// import test writes it and deletes it.
        /// </summary>
        private const string RegistryKey = "SOFTWARE\\JavaSoft\\Prefs\\belrolix\\jallator\\epay/J/Charge";

        /// <summary>
        /// A company "Shop" with one user (password "pw", answer "rex"), the import marked done.
        /// </summary>
        private static DBCompany Seed(DBCenter db, string user, string role, string sales)
        {
            // Marked done so the registry import does not run at start; the import test leaves it
            // unset and gets the import question.
            db.setSetting(DBCenter.REGISTRYCHECKED, "yes");
            db.AddCompany("Shop", "", "no");
            DBCompany company = new DBCompany(db.getCompanyID("Shop"));
            company.Initialize();
            company.setSetting(DBCompany.COMPANYNAME, "Shop");
            // The fifth argument is the answer "rex" that the password reset test expects. The
            // sixth is the sales right that getPermission("sales") reads back, and the remaining
            // eight are "no".
            company.AddWorker(user, "pw", role, "Pet?", "rex", sales, "no", "no", "no", "no", "no", "no", "no", "no");
            return company;
        }

        private static void StoreLogin(DBCenter db, string user, string role)
        {
            // These are the settings a login leaves, so MainForm starts already logged in with
            // this user and role.
            db.setSetting(DBCenter.MERCHANTDB, db.getCompanyID("Shop"));
            db.setSetting(DBCenter.COMPANYNAME, "Shop");
            db.setSetting(DBCenter.USER, user);
            db.setSetting(DBCenter.PRIVILEGE, role);
            db.setSetting(DBCenter.ISLOGGED, "true");
        }

        /// <summary>
        /// Closes the main window without the exit prompt.
        /// </summary>
        private static void Close(MainForm main)
        {
            // Logged out first; with ISLOGGED still "true", closing asks, as ExitAsksFirst shows.
            main.getDB().setSetting(DBCenter.ISLOGGED, "false");
            main.Close();
        }

        /// <summary>
        /// Lets the update check that each login starts finish, as it has by the time a user logs
        /// out (InitUser starts no second one while it runs).
        /// </summary>
        private static void WaitForUpdateCheck(MainForm main)
        {
            System.ComponentModel.BackgroundWorker worker = (System.ComponentModel.BackgroundWorker)typeof(MainForm).GetField("backgroundWorker1", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(main);
            // The worker's completion is posted to this UI thread, so messages are pumped until
            // IsBusy clears.
            while (worker.IsBusy)
                Application.DoEvents();
        }

        private static void PortalLogin(Form login, string user, string key, string pin)
        {
            // Index 1 is the portal tab. The sandbox box is checked, and the first-start test
            // expects SANDBOX "true" afterwards.
            Ui.Get<TabControl>(login, "tabControl1").SelectedIndex = 1;
            Ui.Type(login, "textPortalUser", user);
            Ui.Type(login, "textPortalPassword", "portalpw");
            Ui.Type(login, "textSourceKey", key);
            Ui.Type(login, "textPin", pin);
            Ui.Get<CheckBox>(login, "checkSandbox").Checked = true;
            Ui.Click(login, "btnOK");
        }

        private static void LocalLogin(Form login, string user, string password)
        {
            Ui.Type(login, "textUser", user);
            Ui.Type(login, "textPassword", password);
            Ui.Click(login, "btnOK");
        }

        [Theory]
        [InlineData(true)]
        [InlineData(false)]
        public void FirstStartPortalLoginThenAdministratorSetup(bool setup)
        {
            Ui.Run(() =>
            {
                MainForm main = new MainForm();
                Ui.When("LoginForm", f => PortalLogin(f, "merchant1", "_SandboxTestKey1", "1234"));
                Ui.When("AddUser", f =>
                {
                    Ui.Type(f, "textPassword", "adminpw");
                    Ui.Type(f, "textConfirm", "adminpw");
                    Ui.Click(f, setup ? "btnOK" : "btnCancel");
                });
                main.Show();

                DBCenter db = main.getDB();
                Assert.Equal("true", db.getSetting(DBCenter.ISLOGGED));
                Assert.Equal("Administrator", db.getSetting(DBCenter.PRIVILEGE));
                Assert.Equal("true", db.getSetting(DBCenter.SANDBOX));
                Assert.Equal("merchant1", db.getSetting(DBCenter.USER));
                // A portal login with no stored company creates one named after the portal user,
                // merchant1, holding the source key, with that user as its administrator.
                Assert.Equal(db.getCompanyID("merchant1"), db.getSetting(DBCenter.MERCHANTDB));
                DBCompany company = main.getCompanyDB();
                Assert.Equal("_SandboxTestKey1", company.getSetting(DBCompany.SOURCEKEY));
                Assert.Equal("Administrator", company.getRole("merchant1"));
                // Without the setup the portal password becomes the administrator's.
                Assert.True(company.CheckPassword("merchant1", setup ? "adminpw" : "portalpw"));
                Close(main);
            });
        }

        /// <summary>
        /// The update check that the login starts in the background offers a newer version in a
        /// dialog on the UI thread.
        /// </summary>
        [Fact]
        public void StoredLoginIsReused()
        {
            // The deployment file offers an optional newer version, so the update check started by
            // the stored login has something to show.
            string deployment = System.IO.Path.GetTempFileName();
            System.IO.File.WriteAllText(deployment, "current=1.0.0.0\navailable=1.1.0.0\nrequired=false\n");
            Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", deployment);
            // finally clears the variable and deletes the file even when the run fails, since the
            // variable is process-wide.
            try
            {
                Ui.Run(() =>
                {
                    DBCenter db = new DBCenter();
                    Seed(db, "ann", "Administrator", "no");
                    StoreLogin(db, "ann", "Administrator");
                    MainForm main = new MainForm();
                    int shownOn = 0;
                    Ui.When("Update", f => { shownOn = System.Threading.Thread.CurrentThread.ManagedThreadId; Ui.Click(f, "btnCancel"); });
                    main.Show();
                    WaitForUpdateCheck(main);

                    // The update dialog ran on the test's own thread, not on the worker's.
                    Assert.Equal(System.Threading.Thread.CurrentThread.ManagedThreadId, shownOn);
                    Assert.NotNull(main.getCompanyDB());
                    // The stored administrator login enables the user manager and shows the sale
                    // button.
                    Assert.True(Ui.Item(main, "userManagerToolStripMenuItem").Enabled);
                    Assert.True(Ui.Item(main, "saleButton").Visible);
                    Close(main);
                });
            }
            finally
            {
                Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", null);
                System.IO.File.Delete(deployment);
            }
        }

        [Fact]
        public void LocalUserWithoutARightHasItDisabled()
        {
            Ui.Run(() =>
            {
                Seed(new DBCenter(), "clerk", "Local User", "yes");
                MainForm main = new MainForm();
                Ui.When("LoginForm", f => LocalLogin(f, "clerk", "pw"));
                main.Show();

                // The seeded clerk has the sales right only, so sale is offered and credit is not;
                // a Local User has no user manager.
                Assert.Equal("Local User", main.getDB().getSetting(DBCenter.PRIVILEGE));
                Assert.True(Ui.Item(main, "saleToolStripMenuItem").Enabled);
                Assert.True(Ui.Item(main, "saleButton").Visible);
                Assert.False(Ui.Item(main, "creditToolStripMenuItem").Enabled);
                Assert.False(Ui.Item(main, "creditButton").Visible);
                Assert.False(Ui.Item(main, "userManagerToolStripMenuItem").Enabled);
                Close(main);
            });
        }

        [Theory]
        [InlineData(true)]
        [InlineData(false)]
        public void WrongPasswordOrKeyKeepsTheLoginOpen(bool local)
        {
            Ui.Run(() =>
            {
                Seed(new DBCenter(), "clerk", "Local User", "yes");
                MainForm main = new MainForm();
                bool told = false;
                Ui.When("LoginForm", f =>
                {
                    // The wrong try is either a bad password for the local user or a PIN other
                    // than the 1234 used by the successful portal logins.
                    if (local) LocalLogin(f, "clerk", "wrong");
                    else PortalLogin(f, "merchant1", "_SandboxTestKey1", "9999");
                });
                Ui.When("MessageBoxForm", f => { told = true; f.DialogResult = DialogResult.OK; });
                Ui.When("LoginForm", f => Ui.Click(f, "btnCancel"));
                // After the failed try a message appears and the login dialog is shown again;
                // cancelling it closes the program, so the form ends disposed.
                main.Show();

                Assert.True(told);
                Assert.True(main.IsDisposed);
                // A fresh DBCenter reads the stored settings: ISLOGGED is empty, not "false",
                // because no login was ever recorded.
                Assert.Equal("", new DBCenter().getSetting(DBCenter.ISLOGGED));
            });
        }

        [Fact]
        public void FirstStartImportsRegistryUsersGroupedIntoCompanies()
        {
            // Three users whose install keys put them into two companies: ann and bob share one
            // and cy has the other. bob also has a permissions value and a company name of his
            // own.
            RegistryKey key = Registry.LocalMachine.CreateSubKey(RegistryKey);
            key.SetValue("jchargeusers", "ann,bob,cy");
            key.SetValue("installkey", "K/1,K2");
            key.SetValue("ann_installkey", "K1");
            key.SetValue("ann_sourcekey", "SK1");
            key.SetValue("bob_installkey", "K1");
            key.SetValue("bob_sourcekey", "SK1");
            key.SetValue("bob_permissions", "x");
            key.SetValue("bob_company/Name", "Bob/s Shop");
            key.SetValue("cy_installkey", "K2");
            key.SetValue("cy_sourcekey", "SK2");
            key.Close();
            try
            {
                Ui.Run(() =>
                {
                    MainForm main = new MainForm();
                    string question = null;
                    Ui.When("Question", f => { question = Ui.Get<Label>(f, "lblMessage").Text; Ui.Click(f, "btnYes"); });
                    Ui.When("MessageBoxForm", f => f.DialogResult = DialogResult.OK);
                    // The first password is the setting ImportedUserPassword of this app.config.
                    Ui.When("LoginForm", f => LocalLogin(f, "bob", "first-pw"));
                    main.Show();

                    Assert.Equal("There are 2 companies and 3 users found in the registry.", question);
                    DBCenter db = main.getDB();
                    Assert.Equal("yes", db.getSetting(DBCenter.REGISTRYCHECKED));
                    // ann had no company name of her own; bob's name renames ann's company too.
                    Assert.False(db.CheckCompanyName("Restored Company_1"));
                    // The slash in the stored company name is gone from the name the program
                    // keeps.
                    Assert.Equal("Bobs Shop", db.getSetting(DBCenter.COMPANYNAME));
                    // bob logged in as a Local User; ann is administrator of the same company, and
                    // cy belongs only to the second one.
                    Assert.Equal("Local User", db.getSetting(DBCenter.PRIVILEGE));
                    DBCompany shop = main.getCompanyDB();
                    Assert.Equal("Administrator", shop.getRole("ann"));
                    Assert.Equal("", shop.getRole("cy"));
                    Assert.Equal("SK1", shop.getSetting(DBCompany.SOURCEKEY));
                    // The second company keeps its generated name and has cy as administrator.
                    DBCompany second = new DBCompany(db.getCompanyID("Restored Company_2"));
                    Assert.Equal("Administrator", second.getRole("cy"));
                    Close(main);
                });
            }
            finally
            {
                // Deleted even when the run fails, so the key does not outlive the test.
                Registry.LocalMachine.DeleteSubKeyTree(RegistryKey);
            }
        }

        [Fact]
        public void LogOutAndPortalLoginAgainRenamesTheCompany()
        {
            Ui.Run(() =>
            {
                DBCenter db = new DBCenter();
                // Marked done so the first start goes straight to the login instead of the
                // registry import.
                db.setSetting(DBCenter.REGISTRYCHECKED, "yes");
                MainForm main = new MainForm();
                Ui.When("LoginForm", f => PortalLogin(f, "merchant1", "_SandboxTestKey1", "1234"));
                Ui.When("AddUser", f => Ui.Click(f, "btnCancel"));
                main.Show();
                // The ID of the company the first portal login created, compared after each later
                // login.
                string id = db.getSetting(DBCenter.MERCHANTDB);
                WaitForUpdateCheck(main);

                Ui.When("LoginForm", f => PortalLogin(f, "merchant1", "_SandboxTestKey1", "1234"));
                Ui.When("AddUser", f => Ui.Click(f, "btnCancel"));
                // On the second login the company dialog appears; giving it a new name renames the
                // existing company, which keeps its ID.
                Ui.When("CompanyForm", f => { ((CompanyForm)f).Comp.Name = "Corner Shop"; f.DialogResult = DialogResult.OK; });
                Ui.Item(main, "logOutToolStripMenuItem").PerformClick(); // the item "Log Out"
                // Logging out leads straight into the next login, so these settings already
                // reflect the second login.
                Assert.Equal("Corner Shop", db.getSetting(DBCenter.COMPANYNAME));
                Assert.Equal(id, db.getCompanyID("Corner Shop"));
                WaitForUpdateCheck(main);

                // The renamed company is found again by its portal user name.
                Ui.When("LoginForm", f => PortalLogin(f, "merchant1", "_SandboxTestKey1", "1234"));
                Ui.When("AddUser", f => Ui.Click(f, "btnCancel"));
                // Cancelling the company dialog this time keeps the name Corner Shop.
                Ui.When("CompanyForm", f => f.DialogResult = DialogResult.Cancel);
                Ui.Item(main, "logOutToolStripMenuItem").PerformClick();
                // An unchanged MERCHANTDB and a single company row mean the third login added no
                // company.
                Assert.Equal(id, db.getSetting(DBCenter.MERCHANTDB));
                Assert.Equal(1, db.GetCompanyNames().Rows.Count);
                Close(main);
            });
        }

        [Fact]
        public void ExitAsksFirst()
        {
            Ui.Run(() =>
            {
                DBCenter db = new DBCenter();
                Seed(db, "ann", "Administrator", "no");
                StoreLogin(db, "ann", "Administrator");
                MainForm main = new MainForm();
                main.Show();
                ToolStripItem exit = Ui.Item(main, "exitToolStripMenuItem"); // the item "Exit"

                // No keeps the program open; Yes closes it and records the logout as "false".
                Ui.When("MessageBoxForm", f => f.DialogResult = DialogResult.No);
                exit.PerformClick();
                Assert.False(main.IsDisposed);

                Ui.When("MessageBoxForm", f => f.DialogResult = DialogResult.Yes);
                exit.PerformClick();
                Assert.True(main.IsDisposed);
                Assert.Equal("false", db.getSetting(DBCenter.ISLOGGED));
            });
        }

        [Fact]
        public void ClearDatabaseRemovesTheCompany()
        {
            Ui.Run(() =>
            {
                DBCenter db = new DBCenter();
                Seed(db, "ann", "Administrator", "no");
                StoreLogin(db, "ann", "Administrator");
                MainForm main = new MainForm();
                main.Show();

                // Yes confirms the clearing, which removes the company and leads to a login;
                // cancelling that login closes the program.
                Ui.When("MessageBoxForm", f => f.DialogResult = DialogResult.Yes);
                Ui.When("LoginForm", f => Ui.Click(f, "btnCancel"));
                Ui.Item(main, "clearDatabaseToolStripMenuItem").PerformClick();
                Assert.True(main.IsDisposed);
                Assert.False(db.CheckCompanyName("Shop"));
                // With no company left, the stored company name falls back to "<Add Company>".
                Assert.Equal("<Add Company>", db.getSetting(DBCenter.COMPANYNAME));
            });
        }

        [Fact]
        public void UserManagerChangesAddsAndDeletesUsers()
        {
            Ui.Run(() =>
            {
                DBCenter db = new DBCenter();
                DBCompany company = Seed(db, "ann", "Administrator", "no");
                company.AddWorker("clerk", "pw", "Local User", "", "", "yes", "no", "no", "no", "no", "no", "no", "no", "no");
                StoreLogin(db, "ann", "Administrator");
                MainForm main = new MainForm();
                main.Show();

                Ui.When("UserManager", f =>
                {
                    Ui.Get<ListBox>(f, "listUsers").SelectedIndex = 1; // ann, clerk
                    Ui.Get<CheckBox>(f, "checkCredit").Checked = true;
                    Ui.Click(f, "btnSave");
                    // The credit right is saved before btnAdd opens the add-user dialog for temp.
                    Ui.Click(f, "btnAdd");
                });
                Ui.When("AddUser", f =>
                {
                    Ui.Type(f, "textUser", "temp");
                    Ui.Type(f, "textPassword", "tpw");
                    Ui.Type(f, "textConfirm", "tpw");
                    Ui.Click(f, "btnOK");
                });
                bool added = false;
                Ui.When("UserManager", f =>
                {
                    ListBox users = Ui.Get<ListBox>(f, "listUsers");
                    // Three users means temp was added. Deleting it leaves getRole("temp") empty,
                    // as for any user not in the company.
                    added = users.Items.Count == 3;
                    users.SelectedIndex = 2; // ann, clerk, temp
                    Ui.Click(f, "btnDelete");
                    Ui.Click(f, "btnClose");
                });
                Ui.Item(main, "userManagerToolStripMenuItem").PerformClick();

                Assert.True(added);
                Assert.Equal("yes", company.getPermission("clerk", "credit"));
                // The credit right was added without losing the seeded sales right.
                Assert.Equal("yes", company.getPermission("clerk", "sales"));
                Assert.Equal("", company.getRole("temp"));
                Close(main);
            });
        }

        [Fact]
        public void PasswordResetNeedsTheRightAnswer()
        {
            Ui.Run(() =>
            {
                DBCenter db = new DBCenter();
                DBCompany company = Seed(db, "clerk", "Local User", "yes");
                StoreLogin(db, "clerk", "Local User");
                MainForm main = new MainForm();
                main.Show();

                Ui.When("PasswordReset", f =>
                {
                    // "cat" is not the seeded answer "rex", so this try only brings a message and
                    // the password stays "pw".
                    Ui.Type(f, "textAnswer", "cat");
                    Ui.Type(f, "textNew", "new");
                    Ui.Type(f, "textConfirm", "new");
                    Ui.Click(f, "btnOK");
                });
                Ui.When("MessageBoxForm", f => f.DialogResult = DialogResult.OK);
                Ui.When("PasswordReset", f =>
                {
                    Assert.True(company.CheckPassword("clerk", "pw"));
                    // Only the answer is typed again; the new password entered in the first try is
                    // what ends up stored.
                    Ui.Type(f, "textAnswer", "rex");
                    Ui.Click(f, "btnOK");
                });
                Ui.Item(main, "passwordResetToolStripMenuItem").PerformClick();

                Assert.True(company.CheckPassword("clerk", "new"));
                Close(main);
            });
        }
    }
}
