/*
 * Hosts the application's main MDI window. It builds the device wrappers from stored settings,
 * runs the login flow, and opens transaction, report and settings windows as child forms or modal
 * dialogs. mainDB is created in the constructor and holds machine-wide settings: the logged-in
 * flag, the current user, the privilege, device names and the company list. companyDB is created
 * anew in InitUser from the MERCHANTDB setting and holds per-company settings, workers and
 * permissions. Every successful login ends in InitUser, which gates menus and toolbar buttons and
 * starts an update check on the background worker.
 */
using System;
using System.Windows;
using System.Windows.Forms;
using System.ComponentModel;
using System.Data.SqlServerCe;
using System.Linq;
using System.Reflection;
using System.Net.NetworkInformation;
using System.Deployment.Application;
using StarIO;

namespace JallaTor
{
    public partial class MainForm : System.Windows.Forms.Form
    {
        /// <summary>
        /// The device wrappers are null until MainForm_Load creates them, so reading these
        /// properties before Load returns null. A setter replaces the instance, and it keeps
        /// whatever values it carries until the matching Set method writes into it again.
        /// </summary>
        public MySwiper MySwiper
        {
            get { return mySwiper; }
            set { mySwiper = value; }
        }
        /// <summary>
        /// Holds the contactless reader whose serial settings SetVivoContactLess fills from the
        /// stored device record.
        /// </summary>
        public VivoPayContactless VivoContactLess
        {
            get { return vivoContactLess; }
            set { vivoContactLess = value; }
        }
        public MyPrinter MyPrinter
        {
            get { return myPrinter; }
            set { myPrinter = value; }
        }
        public MyCheckScanner MyCheckScanner
        {
            get { return myCheckScanner; }
            set { myCheckScanner = value; }
        }

        public MyPinPad MyPinPad
        {
            get { return myPinPad; }
            set { myPinPad = value; }
        }

        /// <summary>
        /// Created in the constructor so that Load can read the logged-in flag before anything else
        /// runs.
        /// </summary>
        private DBCenter mainDB;//Main Database
        public DBCenter getDB()
        {
            return mainDB;
        }

        /// <summary>
        /// Stays null until InitUser runs. Handlers that read it, such as Company Settings, Printer
        /// Settings and Clear Database, depend on a completed login.
        /// </summary>
        private DBCompany companyDB;//Company Database
        public DBCompany getCompanyDB()
        {
            return companyDB;
        }

        /// <summary>
        /// A new login dialog is built each time one is needed: at Load, at Log Out and after Clear
        /// Database.
        /// </summary>
        private LoginForm frmLogin;
        /// <summary>
        /// The single reused report window. The Void and Capture toolbar buttons also read its
        /// selected reference number and amount.
        /// </summary>
        private Report frmchildReport;
        /// <summary>
        /// Set by CheckUpdate from the assembly version, or from the deployment version when the
        /// app is network-deployed. CheckUpdate may run on the worker thread, so these fields can
        /// be written off the UI thread.
        /// </summary>
        public System.Version CurrentVersion;
        public System.Version AvailableVersion;
        private MySwiper mySwiper;
        private VivoPayContactless vivoContactLess;
        private MyPrinter myPrinter;
        private MyCheckScanner myCheckScanner;
        private MyPinPad myPinPad;

        /// <summary>
        /// Only the designer controls and the settings store are built here. Devices are built in
        /// Load and the company store in InitUser.
        /// </summary>
        public MainForm()
        {
            InitializeComponent();

            mainDB = new DBCenter();
        }

        /// <summary>
        /// Opens a new non-modal child on every click. The Command string tells the shared SaleNew
        /// form which operation to run, and the toolbar buttons use the same strings: "Sale",
        /// "Credit" and "Auth".
        /// </summary>
        private void saleToolStripMenuItem_Click(object sender, EventArgs e)
        {
            SaleNew frmSale = new SaleNew();
            frmSale.Command = "Sale";
            frmSale.MdiParent = this;
            frmSale.Show();
        }

        private void creditToolStripMenuItem_Click(object sender, EventArgs e)
        {
            SaleNew frmSale = new SaleNew();
            frmSale.Command = "Credit";
            frmSale.MdiParent = this;
            frmSale.Show();
        }

        private void authOnlyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            SaleNew frmSale = new SaleNew();
            frmSale.Command = "Auth";
            frmSale.MdiParent = this;
            frmSale.Show();
        }

        /// <summary>
        /// Void and Capture share VoidForm and differ only in Command. Unlike the toolbar buttons,
        /// these menu items prefill nothing from the report window.
        /// </summary>
        private void voidToolStripMenuItem_Click(object sender, EventArgs e)
        {
            VoidForm frmVoid = new VoidForm();
            frmVoid.Command = "Void";
            frmVoid.MdiParent = this;
            frmVoid.Show();
        }

        private void captureToolStripMenuItem_Click(object sender, EventArgs e)
        {
            VoidForm frmVoid = new VoidForm();
            frmVoid.Command = "Capture";
            frmVoid.MdiParent = this;
            frmVoid.Show();
        }

        /// <summary>
        /// Devices must be created before the Set calls, because each Set method writes into an
        /// existing wrapper. Login handling comes after the devices are set up.
        /// </summary>
        private void MainForm_Load(object sender, EventArgs e)
        {
            myPrinter = new MyPrinter();
            mySwiper = new MySwiper();
            myPinPad = new MyPinPad();
            myCheckScanner = new MyCheckScanner();
            vivoContactLess = new VivoPayContactless();
            // Each Set method reads a device name from mainDB and looks up its Devc record. If no
            // record matches, the names and ports become empty strings.
            SetSwiper();
            SetPrinter();
            SetPinPad();
            SetCheckScanner();
            SetVivoContactLess();

            // A stored "true" resumes the saved user: the login dialog is skipped and InitUser
            // applies that user's menus straight away.
            if (mainDB.getSetting(JallaTor.DBCenter.ISLOGGED).Equals("true"))
            {
                InitUser();
            }
            else
            {
                // read users from the registry only until the first check is done
                String regChecked = mainDB.getSetting(JallaTor.DBCenter.REGISTRYCHECKED);
                // An empty value counts the same as "no", so a fresh settings store triggers the
                // registry import once. After the flag becomes "yes", it is never tried again.
                if (regChecked.Equals("no") || regChecked.Equals(""))
                    registryCheck();

                frmLogin = new LoginForm(this);

                // Any result other than OK closes the main window, so the application cannot be
                // used without logging in.
                if (frmLogin.ShowDialog(this) == DialogResult.OK)
                {
                    InitUser();

                    // BLocal marks a login by an existing local user. Any other login falls
                    // through to setting up the merchant's administrator account.
                    if (frmLogin.BLocal)
                        return; // a local user has logged in

                    //Create the Administrator account for the merchant
                    AddUser frmAdd = new AddUser(this);
                    // companyDB exists here because InitUser has just run. The stored portal user
                    // name seeds the setup dialog.
                    String cuser = companyDB.getSetting(JallaTor.DBCompany.USERNAME);
                    frmAdd.SUser = cuser;
                    frmAdd.BSetup = true;
                    // If the setup dialog is not confirmed, an administrator is still created from
                    // the stored portal name and password with AddHashedWorker, and that name
                    // becomes the current user. Either way the merchant ends up with a local
                    // administrator.
                    if (frmAdd.ShowDialog(this) != DialogResult.OK)
                    {
                        //Create user based on portal login
                        companyDB.AddHashedWorker(cuser, companyDB.getSetting(JallaTor.DBCompany.PASSWORD), "Administrator");
                        mainDB.setSetting(JallaTor.DBCenter.USER, cuser);
                    }
                }
                else
                {
                    Close();
                }
            }
        }

        /// <summary>
        /// Opens the company store named by MERCHANTDB and then applies the privilege rules. It
        /// must run after each login, because companyDB belongs to the company selected at that
        /// login.
        /// </summary>
        private void InitUser()
        {
            String mdb = mainDB.getSetting(JallaTor.DBCenter.MERCHANTDB);

            // Replaces any earlier company store, so after Log Out the next user works against the
            // company chosen at the new login.
            companyDB = new DBCompany(mdb);
            companyDB.Initialize();

            //Check privilege
            String privilege = mainDB.getSetting(JallaTor.DBCenter.PRIVILEGE);
            // Only the exact string "Administrator" gets every item. Any other value, including an
            // empty one, falls through to the per-permission checks.
            if (privilege.Equals("Administrator"))
            {
                clearDatabaseToolStripMenuItem.Enabled = true;
                userManagerToolStripMenuItem.Enabled = true;
                saleToolStripMenuItem.Enabled = true;
                saleButton.Visible = true;
                authOnlyToolStripMenuItem.Enabled = true;
                authButton.Visible = true;
                creditToolStripMenuItem.Enabled = true;
                creditButton.Visible = true;
                voidToolStripMenuItem.Enabled = true;
                VoidButton.Visible = true;
                postAuthorizationToolStripMenuItem.Enabled = true;
                PostButton.Visible = true;
                captureToolStripMenuItem.Enabled = true;
                captureButton.Visible = true;
                electronicCheckToolStripMenuItem.Enabled = true;
                CheckButton.Visible = true;
                reportsToolStripMenuItem.Enabled = true;
                deviceManagerToolStripMenuItem.Enabled = true;
            }
            else
            {
                // Non-administrators never get Clear Database or User Manager, whatever their
                // stored permissions. Company Settings, Printer Settings and Password Reset are
                // not gated here for anyone.
                clearDatabaseToolStripMenuItem.Enabled = false;
                userManagerToolStripMenuItem.Enabled = false;

                // Each permission is read for the current USER under the key strings below, and
                // only the exact value "yes" enables it. A missing value or a different case, such
                // as "Yes", disables it. Menu items are disabled, while toolbar buttons are
                // hidden.
                String user = mainDB.getSetting(JallaTor.DBCenter.USER);
                saleToolStripMenuItem.Enabled = companyDB.getPermission(user, "sales").Equals("yes");
                saleButton.Visible = companyDB.getPermission(user, "sales").Equals("yes");
                authOnlyToolStripMenuItem.Enabled = companyDB.getPermission(user, "authonly").Equals("yes");
                authButton.Visible = companyDB.getPermission(user, "authonly").Equals("yes");
                creditToolStripMenuItem.Enabled = companyDB.getPermission(user, "credit").Equals("yes");
                creditButton.Visible = companyDB.getPermission(user, "credit").Equals("yes");
                voidToolStripMenuItem.Enabled = companyDB.getPermission(user, "void").Equals("yes");
                VoidButton.Visible = companyDB.getPermission(user, "void").Equals("yes");
                postAuthorizationToolStripMenuItem.Enabled = companyDB.getPermission(user, "postauth").Equals("yes");
                PostButton.Visible = companyDB.getPermission(user, "postauth").Equals("yes");
                captureToolStripMenuItem.Enabled = companyDB.getPermission(user, "capture").Equals("yes");
                captureButton.Visible = companyDB.getPermission(user, "capture").Equals("yes");
                electronicCheckToolStripMenuItem.Enabled = companyDB.getPermission(user, "echeck").Equals("yes");
                CheckButton.Visible = companyDB.getPermission(user, "echeck").Equals("yes");
                reportsToolStripMenuItem.Enabled = companyDB.getPermission(user, "reports").Equals("yes");
                deviceManagerToolStripMenuItem.Enabled = companyDB.getPermission(user, "devicemanager").Equals("yes");
            }
            // Runs CheckUpdate off the UI thread. A later login that comes while the previous run
            // is still busy starts no second one.
            if (!backgroundWorker1.IsBusy)
                backgroundWorker1.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on a thread-pool thread. No RunWorkerCompleted handler is attached, so an exception
        /// thrown by CheckUpdate is captured by the worker and not shown.
        /// </summary>
        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            CheckUpdate();
        }

        /// <summary>
        /// The flag is cleared before the new login dialog opens, so if the program stops during
        /// re-login, the next start asks for a login.
        /// </summary>
        private void logOutToolStripMenuItem_Click(object sender, EventArgs e)
        {
            mainDB.setSetting(JallaTor.DBCenter.ISLOGGED, "false");
            // MdiChildren returns a fresh array on each read and a closed child drops out of it,
            // so repeatedly closing index 0 empties the list.
            while (MdiChildren.Length != 0)
            {
                MdiChildren[0].Close();
            }
            frmLogin = new LoginForm(this);

            if (frmLogin.ShowDialog(this) == DialogResult.OK)
            {
                InitUser();

                // Same post-login path as MainForm_Load, except that a portal login here also goes
                // on to the company settings dialog below.
                if (frmLogin.BLocal)
                    return; // a local user has logged in

                //Create the Administrator account for the merchant
                AddUser frmAdd = new AddUser(this);
                String cuser = companyDB.getSetting(JallaTor.DBCompany.USERNAME);
                frmAdd.SUser = cuser;
                frmAdd.BSetup = true;
                if (frmAdd.ShowDialog(this) != DialogResult.OK)
                {
                    //Create user based on portal login
                    companyDB.AddHashedWorker(cuser, companyDB.getSetting(JallaTor.DBCompany.PASSWORD), "Administrator");
                    mainDB.setSetting(JallaTor.DBCenter.USER, cuser);
                }
                //Update company name
                CompanyForm frmCom = new CompanyForm();
                frmCom.Comp = companyDB.getCompany();
                // The company ID is looked up by the old name before the dialog can change it, so
                // the rename is applied to the existing record.
                string compId = mainDB.getCompanyID(frmCom.Comp.Name);
                if (frmCom.ShowDialog(this) == DialogResult.OK)
                {
                    companyDB.setCompany(frmCom.Comp);
                    // An empty name is still saved into companyDB, but it is not copied to
                    // mainDB's company list or to COMPANYNAME.
                    if (!frmCom.Comp.Name.Equals(""))
                    {
                        mainDB.setCompanyName(compId, frmCom.Comp.Name);
                        mainDB.setSetting(JallaTor.DBCenter.COMPANYNAME, frmCom.Comp.Name);
                    }
                }
            }
            else
            {
                Close();
            }
        }

        private void exitToolStripMenuItem_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void viewReportsToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // One report window is reused. Closing an MDI child disposes it, so a new one is
            // created after that; a reused one lists the current transactions and comes to the front.
            if (frmchildReport == null)
            {
                frmchildReport = new Report();
            }
            else if (frmchildReport.IsDisposed)
                frmchildReport = new Report();
            else
                frmchildReport.ListTransactions();
            frmchildReport.MdiParent = this;
            frmchildReport.Show();
            frmchildReport.Activate();
        }

        /// <summary>
        /// Follows the same save rules as the step after a portal login in Log Out. The ID is
        /// looked up before editing, and an empty name stays in companyDB only.
        /// </summary>
        private void companySettingsToolStripMenuItem_Click(object sender, EventArgs e)
        {
            CompanyForm frmCom = new CompanyForm();
            frmCom.Comp = companyDB.getCompany();
            string compId = mainDB.getCompanyID(frmCom.Comp.Name);
            if (frmCom.ShowDialog(this) == DialogResult.OK)
            {
                companyDB.setCompany(frmCom.Comp);
                if (!frmCom.Comp.Name.Equals(""))
                {
                    mainDB.setCompanyName(compId, frmCom.Comp.Name);
                    mainDB.setSetting(JallaTor.DBCenter.COMPANYNAME, frmCom.Comp.Name);
                }
            }
        }

        /// <summary>
        /// Nothing changes unless the dialog returns OK. Then each chosen name is stored before its
        /// Set method runs, because the Set methods read the name back from mainDB. The contactless
        /// reader is refreshed together with the swiper.
        /// </summary>
        private void deviceManagerToolStripMenuItem_Click(object sender, EventArgs e)
        {
            CustomDeviceManager frmDevice = new CustomDeviceManager(this);
            if (frmDevice.ShowDialog(this) == DialogResult.OK)
            {
                mainDB.setSetting(JallaTor.DBCenter.SWIPERNAME, frmDevice.MySwiper);
                SetSwiper();
                SetVivoContactLess();

                mainDB.setSetting(JallaTor.DBCenter.PRINTERNAME, frmDevice.MyPrinter);
                SetPrinter();

                mainDB.setSetting(JallaTor.DBCenter.PINPAD, frmDevice.MyPinPad);
                SetPinPad();

                mainDB.setSetting(JallaTor.DBCenter.CHECKSCANNERNAME, frmDevice.MyCheckScanner);
                SetCheckScanner();
            }
        }

        /// <summary>
        /// Maps the stored printer name to its device record. A printer whose name contains "tsp"
        /// in any case is addressed by the record's IP address instead of its port. With no record,
        /// both the name and the port are empty.
        /// </summary>
        private void SetPrinter()
        {
            String printer = mainDB.getSetting(JallaTor.DBCenter.PRINTERNAME);
            Devc selected = mainDB.GetDevice(printer);
            myPrinter.PrinterName = selected != null ? selected.deviceName : "";
            myPrinter.PortName = selected != null ? selected.portName : "";

            if ((myPrinter.PrinterName != null) && (myPrinter.PrinterName.ToLower().Contains("tsp")))
            {
                myPrinter.PortName = selected != null ? selected.ipAddressValue : "";
            }

            // bool.Parse throws on empty or non-boolean text, and the catch then skips whatever is
            // left. For example, a merchant value of "True" and an empty customer value set
            // PrintMerchant to true and leave PrintCustomer at its previous value.
            try
            {
                myPrinter.PrintMerchant = bool.Parse(mainDB.getSetting(JallaTor.DBCenter.PRINTERMERCHANT));
                myPrinter.PrintCustomer = bool.Parse(mainDB.getSetting(JallaTor.DBCenter.PRINTERCUSTOMER));
            }
            catch (Exception)
            {
                //Ignore
            }

        }
        /// <summary>
        /// The check scanner gets only a name, with no port.
        /// </summary>
        private void SetCheckScanner()
        {
            String checkScanner = mainDB.getSetting(JallaTor.DBCenter.CHECKSCANNERNAME);
            Devc selected = mainDB.GetDevice(checkScanner);
            myCheckScanner.CheckScannerName = selected != null ? selected.deviceName : "";
        }

        /// <summary>
        /// The pin pad gets a name and a port from its record, or empty strings if none is found.
        /// </summary>
        private void SetPinPad()
        {
            String pinpad = mainDB.getSetting(JallaTor.DBCenter.PINPAD);
            Devc selected = mainDB.GetDevice(pinpad);
            myPinPad.PinPadName = selected != null ? selected.deviceName : "";
            myPinPad.PortName = selected != null ? selected.portName : "";
        }

        private void SetSwiper()
        {
            String swiper = mainDB.getSetting(JallaTor.DBCenter.SWIPERNAME);
            Devc selected = mainDB.GetDevice(swiper);
            mySwiper.SwiperName = selected != null ? selected.deviceName : "";
            mySwiper.PortName = selected != null ? selected.portName : "";
        }

        /// <summary>
        /// The contactless record is always looked up under the fixed name DBCenter.VIVOName,
        /// separately from the stored swiper name. All five serial settings fall back to empty
        /// strings when no record exists.
        /// </summary>
        private void SetVivoContactLess()
        {
            String swiper = mainDB.getSetting(JallaTor.DBCenter.SWIPERNAME);
            if (swiper.Contains("VIVO"))
            {
                swiper = "Swiper";
            }
            Devc selected = mainDB.GetDevice(JallaTor.DBCenter.VIVOName);
            vivoContactLess.PortName = selected != null ? selected.portName : "";
            vivoContactLess.BaudRate = selected != null ? selected.baudRate : "";
            vivoContactLess.DataBits = selected != null ? selected.dataBits : "";
            vivoContactLess.StopBits = selected != null ? selected.stopBits : "";
            vivoContactLess.Parity = selected != null ? selected.parity : "";
        }

        private void printerSettingsToolStripMenuItem_Click(object sender, EventArgs e)
        {
            bool bMerch = false, bCust = false, bFPage = false;
            String sFont = "", sLogoURL = "", sFontSize = "", sLogoHeight = "", sLogoWidth = "";
            // An empty or unreadable flag reads as false. One try covers all reads, so a failed
            // read leaves it and every later value at the defaults declared above.
            try
            {
                bool.TryParse(mainDB.getSetting(JallaTor.DBCenter.PRINTERMERCHANT), out bMerch);
                bool.TryParse(mainDB.getSetting(JallaTor.DBCenter.PRINTERCUSTOMER), out bCust);
                bool.TryParse(companyDB.getSetting(JallaTor.DBCompany.PRINTFULLPAGE), out bFPage);
                sFont = companyDB.getSetting(JallaTor.DBCompany.PRINTFONT);
                sLogoURL = companyDB.getSetting(JallaTor.DBCompany.PRINTLOGOURL);
                sFontSize = companyDB.getSetting(JallaTor.DBCompany.PRINTFONTSIZE);
                sLogoHeight = companyDB.getSetting(JallaTor.DBCompany.PRINTLOGOHEIGHT);
                sLogoWidth = companyDB.getSetting(JallaTor.DBCompany.PRINTLOGOWIDTH);
            }
            catch (Exception)
            {
                //Ignore
            }
            // The merchant and customer copy flags go to mainDB, while the layout, font and logo
            // settings go to companyDB. Switching company therefore keeps the copy flags but
            // changes the layout.
            PrinterSettings frmSettings = new PrinterSettings();
            frmSettings.BMerchant = bMerch;
            frmSettings.BCustomer = bCust;
            frmSettings.BFullPage = bFPage;
            frmSettings.SFontFamily = sFont;
            frmSettings.SLogoURL = sLogoURL;
            frmSettings.SFontSize = sFontSize;
            frmSettings.SLogoHeight = sLogoHeight;
            frmSettings.SLogoWidth = sLogoWidth;
            if (frmSettings.ShowDialog(this) == DialogResult.OK)
            {
                mainDB.setSetting(JallaTor.DBCenter.PRINTERCUSTOMER, frmSettings.BCustomer.ToString());
                mainDB.setSetting(JallaTor.DBCenter.PRINTERMERCHANT, frmSettings.BMerchant.ToString());
                companyDB.setSetting(JallaTor.DBCompany.PRINTFULLPAGE, frmSettings.BFullPage.ToString());
                companyDB.setSetting(JallaTor.DBCompany.PRINTFONT, frmSettings.SFontFamily);
                companyDB.setSetting(JallaTor.DBCompany.PRINTLOGOURL, frmSettings.SLogoURL);
                companyDB.setSetting(JallaTor.DBCompany.PRINTFONTSIZE, frmSettings.SFontSize);
                companyDB.setSetting(JallaTor.DBCompany.PRINTLOGOHEIGHT, frmSettings.SLogoHeight);
                companyDB.setSetting(JallaTor.DBCompany.PRINTLOGOWIDTH, frmSettings.SLogoWidth);
                // Re-reads the flags just saved into the printer wrapper. Font and logo values are
                // not applied here.
                SetPrinter();
            }
        }

        /// <summary>
        /// Yes removes the company named by COMPANYNAME from mainDB and calls RemoveDatabase on
        /// companyDB. It then stores the "&lt;Add Company&gt;" marker as the company name and
        /// forces a new login. No does nothing.
        /// </summary>
        private void clearDatabaseToolStripMenuItem_Click(object sender, EventArgs e)
        {
            switch (MessageBox.Show("Are you sure you want to delete all the records for this company?", "Clear Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            {
                case DialogResult.Yes:
                    mainDB.removeCompany(mainDB.getSetting(JallaTor.DBCenter.COMPANYNAME));
                    companyDB.RemoveDatabase();
                    mainDB.setSetting(JallaTor.DBCenter.COMPANYNAME, "<Add Company>");
                    mainDB.setSetting(JallaTor.DBCenter.ISLOGGED, "false");

                    frmLogin = new LoginForm(this);

                    // Unlike Load and Log Out, no administrator setup follows a portal login here.
                    // A cancelled login closes the window.
                    if (frmLogin.ShowDialog(this) == DialogResult.OK)
                    {
                        InitUser();
                    }
                    else
                    {
                        Close();
                    }
                    break;

                case DialogResult.No:
                    break;
            }
        }

        /// <summary>
        /// On Yes, calls RemoveUsers on the current company store. No leaves everything as it is.
        /// </summary>
        private void deleteUsersToolStripMenuItem_Click(object sender, EventArgs e)
        {
            switch (MessageBox.Show("Are you sure you delete all local users?", "Clear Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            {
                case DialogResult.Yes:
                    companyDB.RemoveUsers();
                    break;

                case DialogResult.No:
                    break;
            }
        }

        /// <summary>
        /// BSetup false opens AddUser in normal mode, not in the setup mode used after a portal
        /// login. The dialog result is ignored.
        /// </summary>
        private void addUserToolStripMenuItem_Click(object sender, EventArgs e)
        {
            AddUser frmAddUser = new AddUser(this);
            frmAddUser.BSetup = false;
            frmAddUser.ShowDialog(this);
        }

        /// <summary>
        /// An OutOfMemoryException while the form is built or shown is swallowed, so the click then
        /// does nothing. The other buttons have no such catch.
        /// </summary>
        private void saleButton_Click(object sender, EventArgs e)
        {
            try
            {
                SaleNew frmSale = new SaleNew();
                frmSale.Command = "Sale";
                frmSale.MdiParent = this;
                frmSale.Show();
            }
            catch (OutOfMemoryException) { }
        }

        private void creditButton_Click(object sender, EventArgs e)
        {
            SaleNew frmSale = new SaleNew();
            frmSale.Command = "Credit";
            frmSale.MdiParent = this;
            frmSale.Show();
        }

        private void authButton_Click(object sender, EventArgs e)
        {
            SaleNew frmSale = new SaleNew();
            frmSale.Command = "Auth";
            frmSale.MdiParent = this;
            frmSale.Show();
        }

        /// <summary>
        /// Prefills the reference number only when the report window exists, is not disposed and is
        /// visible. The nested checks run in that order, so IsDisposed and Visible are never read
        /// on a null report. An empty RefNum keeps the form's own value.
        /// </summary>
        private void VoidButton_Click(object sender, EventArgs e)
        {
            VoidForm frmVoid = new VoidForm();
            frmVoid.Command = "Void";
            frmVoid.MdiParent = this;

            if (frmchildReport != null)
                if (!frmchildReport.IsDisposed)
                    if (frmchildReport.Visible)
                    {
                        if (!frmchildReport.RefNum.Equals(""))
                            frmVoid.RefNum = frmchildReport.RefNum;
                    }
            frmVoid.Show();
        }

        /// <summary>
        /// Works like the Void button but also prefills the amount. Each value is copied only when
        /// it is non-empty.
        /// </summary>
        private void captureButton_Click(object sender, EventArgs e)
        {
            VoidForm frmVoid = new VoidForm();
            frmVoid.Command = "Capture";
            frmVoid.MdiParent = this;

            if (frmchildReport != null)
                if (!frmchildReport.IsDisposed)
                    if (frmchildReport.Visible)
                    {
                        if (!frmchildReport.RefNum.Equals(""))
                            frmVoid.RefNum = frmchildReport.RefNum;
                        if (!frmchildReport.Amount.Equals(""))
                            frmVoid.Amount = frmchildReport.Amount;
                    }
            frmVoid.Show();
        }

        private void postAuthorizationToolStripMenuItem_Click(object sender, EventArgs e)
        {
            PostAuthNew frmPostAuthorization = new PostAuthNew();
            frmPostAuthorization.MdiParent = this;
            frmPostAuthorization.Show();
        }

        /// <summary>
        /// Only a logged-in session asks for confirmation. Yes clears the flag so the next start
        /// shows the login dialog, and No cancels the close. When the flag is not "true", the
        /// window closes without asking.
        /// </summary>
        private void MainForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (mainDB.getSetting(JallaTor.DBCenter.ISLOGGED).Equals("true"))
            {
                switch (MessageBox.Show("Are you sure you to want to exit?", "ePay Charge", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
                {
                    case DialogResult.Yes:
                        mainDB.setSetting(JallaTor.DBCenter.ISLOGGED, "false");
                        break;

                    case DialogResult.No:
                        e.Cancel = true;
                        break;
                }
            }
        }

        private void PostButton_Click(object sender, EventArgs e)
        {
            PostAuthNew frmPost = new PostAuthNew();
            frmPost.MdiParent = this;
            frmPost.Show();
        }

        private void CheckButton_Click(object sender, EventArgs e)
        {
            CheckForm frmCheck = new CheckForm();
            frmCheck.MdiParent = this;
            frmCheck.Show();
        }

        private void electronicCheckToolStripMenuItem_Click(object sender, EventArgs e)
        {
            CheckForm frmCheck = new CheckForm();
            frmCheck.MdiParent = this;
            frmCheck.Show();
        }

        private void aboutToolStripMenuItem_Click(object sender, EventArgs e)
        {
            aboutForm frmAbout = new aboutForm();
            frmAbout.MdiParent = this;
            frmAbout.Show();
        }

        /// <summary>
        /// Runs the check on the UI thread. InitUser runs the same method on the background worker.
        /// </summary>
        private void checkForUpdateToolStripMenuItem_Click(object sender, EventArgs e)
        {
            CheckUpdate();
        }

        /// <summary>
        /// Does nothing beyond setting CurrentVersion unless the app is network-deployed through
        /// ClickOnce. In that case the deployment version replaces the assembly version, and the
        /// update check follows.
        /// </summary>
        private void CheckUpdate()
        {
            UpdateCheckInfo info = null;
            CurrentVersion = Assembly.GetExecutingAssembly().GetName().Version;
            if (ApplicationDeployment.IsNetworkDeployed)
            {
                CurrentVersion = ApplicationDeployment.CurrentDeployment.CurrentVersion;
            }

            if (ApplicationDeployment.IsNetworkDeployed)
            {
                ApplicationDeployment ad = ApplicationDeployment.CurrentDeployment;

                try
                {
                    // Each failure of the check shows its own message and returns, so info is
                    // non-null when it is read below.
                    info = ad.CheckForDetailedUpdate();
                }
                catch (DeploymentDownloadException dde)
                {
                    MessageBox.Show("The new version of the application cannot be downloaded at this time. \n\nPlease check your network connection, or try again later. Error: " + dde.Message);
                    return;
                }
                catch (InvalidDeploymentException ide)
                {
                    MessageBox.Show("Cannot check for a new version of the application. The ClickOnce deployment is corrupt. Please redeploy the application and try again. Error: " + ide.Message);
                    return;
                }
                catch (InvalidOperationException ioe)
                {
                    MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " + ioe.Message);
                    return;
                }

                if (info.UpdateAvailable)
                {
                    Boolean doUpdate = true;
                    AvailableVersion = info.AvailableVersion;

                    // An optional update is offered only when it is newer than the running
                    // version, and the Update dialog, shown on the UI thread also when the check
                    // runs on the worker, must return OK. A required update is installed without
                    // asking.
                    if (!info.IsUpdateRequired)
                    {
                        if (CurrentVersion < AvailableVersion)
                        {
                            Update update = new Update(this);
                            DialogResult dr = (DialogResult)Invoke(new Func<DialogResult>(() => update.ShowDialog(this)));
                            if (!(DialogResult.OK == dr))
                                doUpdate = false;
                        }
                        else
                            doUpdate = false;
                    }
                    else
                    {
                        // Display a message that the app MUST reboot. Display the minimum required version.
                        MessageBox.Show("This application has detected a mandatory update from your current " + "version to version " + info.MinimumRequiredVersion.ToString() +
                            ". The application will now install the update and restart.",
                            "Update Available", MessageBoxButtons.OK,
                            MessageBoxIcon.Information);

                    }

                    if (doUpdate)
                    {
                        // Download and Install the latest version of the application
                        try
                        {
                            // Only download failures are caught here, and their message includes
                            // the whole exception text, not just Message. On success the
                            // application restarts after the notice is shown.
                            ad.Update();
                            MessageBox.Show("The application has been upgraded, and will now restart.");
                            System.Windows.Forms.Application.Restart();
                        }
                        catch (DeploymentDownloadException dde)
                        {
                            MessageBox.Show("Cannot install the latest version of the application. \n\nPlease check your network connection, or try again later. Error: " + dde);
                            return;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Opens modally, and the result is ignored.
        /// </summary>
        private void userManagerToolStripMenuItem_Click(object sender, EventArgs e)
        {
            UserManager frmUser = new UserManager(this);
            frmUser.ShowDialog(this);
        }

        /// <summary>
        /// Resets the password of the user saved as USER in mainDB.
        /// </summary>
        private void passwordResetToolStripMenuItem_Click(object sender, EventArgs e)
        {
            PasswordReset frmPassword = new PasswordReset(this);
            frmPassword.SUser = mainDB.getSetting(JallaTor.DBCenter.USER);
            frmPassword.ShowDialog(this);
        }

        /// <summary>
        /// Opens the fixed import key read-only under LocalMachine. If the key is absent or access
        /// is denied, the flag is set to "yes" so the import is not attempted again. If the key is
        /// present, GetUsersFromRegistry decides whether the flag gets set.
        /// </summary>
        private void registryCheck()
        {
            try
            {
                Microsoft.Win32.RegistryKey masterKey =
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\JavaSoft\\Prefs\\belrolix\\jallator\\epay/J/Charge");
                if (masterKey != null)
                    GetUsersFromRegistry(masterKey);
                else
                    mainDB.setSetting(JallaTor.DBCenter.REGISTRYCHECKED, "yes");

                // The key is closed only after GetUsersFromRegistry returns, because that method
                // reads values from it throughout, including after its dialog.
                if (masterKey != null)
                    masterKey.Close();
            }
            catch (UnauthorizedAccessException)
            {
                mainDB.setSetting(JallaTor.DBCenter.REGISTRYCHECKED, "yes");
            }
        }

        /// <summary>
        /// Splits a comma-separated value and strips every "/" from each part. For example,
        /// "ab/c,d/e" gives "abc" and "de". Empty parts are kept, so "a,,b" yields three entries,
        /// one of them empty.
        /// </summary>
        private String[] getArrayFromRegistry(String valueString)
        {
            String[] valueSplit = valueString.Split(new Char[] { ',' });
            for (int i = 0; i < valueSplit.Length; i++)
            {
                if (valueSplit[i].Contains("/"))
                    valueSplit[i] = valueSplit[i].Replace("/", "");
            }
            return valueSplit;
        }

        /// <summary>
        /// Imports without asking. Each user is matched to companies by install key, and each match
        /// adds the company if it is missing and adds a worker with a fixed temporary password and
        /// every permission. Companies are named by their position in the installkey list, so the
        /// second key becomes "Restored Company_2".
        /// </summary>
        private void ReadingRegistry(Microsoft.Win32.RegistryKey masterKey)
        {
            Object oJchargeusers = masterKey.GetValue("jchargeusers");
            String valueString = oJchargeusers != null ? oJchargeusers.ToString() : "";
            if (valueString.Length <= 0)
                return;

            String[] valueSplit = getArrayFromRegistry(valueString);

            Object oIK = masterKey.GetValue("installkey");
            String keyString = oIK != null ? oIK.ToString() : "";
            if (keyString.Length <= 0)
                return;

            String[] keySplit = getArrayFromRegistry(keyString);

            String[] companyNames = new String[keySplit.Length];
            for (int j = 0; j < keySplit.Length; j++)
            {
                companyNames[j] = "Restored Company_" + (j + 1);
            }

            String sMessage = "";
            foreach (String user in valueSplit)
            {
                String ik = masterKey.GetValue(user + "_installkey") == null ? "" : masterKey.GetValue(user + "_installkey").ToString().Replace("/", "");
                String sk = masterKey.GetValue(user + "_sourcekey") == null ? "" : masterKey.GetValue(user + "_sourcekey").ToString().Replace("/", "");
                // The role is Administrator when the user has no _permissions value at all, and
                // Local User otherwise. The value itself is never read.
                String role = masterKey.GetValue(user + "_permissions") == null ? "Administrator" : "Local User";
                String cpName = "";
                // A user whose install key appears more than once in the list is added once for
                // each matching entry.
                for (int j = 0; j < keySplit.Length; j++)
                {
                    if (keySplit[j] == ik)
                    {
                        cpName = companyNames[j];
                        if (!mainDB.CheckCompanyName(cpName))
                        {
                            mainDB.AddCompany(cpName, String.Empty, "no");
                            sMessage += "Adding new company: " + cpName + "\n";
                        }

                        String mdb = mainDB.getCompanyID(cpName);

                        // This local variable shadows the companyDB field, so the current
                        // company's store is left untouched.
                        DBCompany companyDB = new DBCompany(mdb);
                        companyDB.Initialize();
                        // These company settings are rewritten for every user added to the
                        // company. Invoicing restarts at 1001 with incrementing on, the PIN is
                        // cleared, and the keys come from that user's values, so the last user
                        // added decides them.
                        companyDB.setSetting(JallaTor.DBCompany.INCINVOICE, "true");
                        companyDB.setSetting(JallaTor.DBCompany.INVOICE, "1001");
                        companyDB.setSetting(JallaTor.DBCompany.COMPANYNAME, cpName);
                        companyDB.setSetting(JallaTor.DBCompany.SOURCEKEY, sk);
                        companyDB.setSetting(JallaTor.DBCompany.SOURCEPIN, "");
                        companyDB.setSetting(JallaTor.DBCompany.SWKEY, ik);
                        String permission = "yes";
                        companyDB.AddWorker(user, "1234changeme", role, "", "", permission, permission, permission, permission, permission, permission, permission, permission, permission);
                        sMessage += "Adding new user: " + user + " to the company " + cpName + "\n";
                    }
                }
            }

            // And final notification...
            sMessage += "\nAll available information is imported. \nNew temporary password for all users is '1234changeme'. Please, reset the password and security questions for all restored users.";
            sMessage += "\nYou also can change the company name in Company Settings.";
            sMessage += " Note, all local users are given permissions to run any types of transaction. The administrator can change the permissions in User Manager";
            MessageBox.Show(sMessage, "Notification");
        }

        /// <summary>
        /// Imports in two passes. First it collects, for each user, the name, install key, source
        /// key, role and company name into registryUsers, columns 0 to 4, resolving company names.
        /// Then it asks the user and writes the data only on Yes. If either list value is missing
        /// or empty, it returns early and leaves the flag unset, so the import is attempted again
        /// on the next start.
        /// </summary>
        private void GetUsersFromRegistry(Microsoft.Win32.RegistryKey masterKey)
        {
            Object oJchargeusers = masterKey.GetValue("jchargeusers");
            String valueString = oJchargeusers != null ? oJchargeusers.ToString() : "";
            if (valueString.Length <= 0)
                return;

            String[] valueSplit = getArrayFromRegistry(valueString);

            Object oIK = masterKey.GetValue("installkey");
            String keyString = oIK != null ? oIK.ToString() : "";
            if (keyString.Length <= 0)
                return;

            String[] keySplit = getArrayFromRegistry(keyString);

            String[] companyNames = new String[keySplit.Length];
            for (int j = 0; j < keySplit.Length; j++)
            {
                companyNames[j] = "Restored Company_" + (j + 1);
            }

            String[,] registryUsers = new String[valueSplit.Length, 5];

            for (int i = 0; i < valueSplit.Length; i++)
            {
                String ik = masterKey.GetValue(valueSplit[i] + "_installkey") == null ? "" : masterKey.GetValue(valueSplit[i] + "_installkey").ToString().Replace("/", "");
                String sk = masterKey.GetValue(valueSplit[i] + "_sourcekey") == null ? "" : masterKey.GetValue(valueSplit[i] + "_sourcekey").ToString().Replace("/", "");
                String role = masterKey.GetValue(valueSplit[i] + "_permissions") == null ? "Administrator" : "Local User";
                // Reads the user's own company name, with every "/" removed. An empty result means
                // the user inherits a name through its install key.
                String cpName = masterKey.GetValue(valueSplit[i] + "_company/Name") == null ? "" : masterKey.GetValue(valueSplit[i] + "_company/Name").ToString().Replace("/", "");
                if (cpName.Length > 0)
                {
                    // A named user also renames earlier users that share its install key. For
                    // example, if A has key K and no name and B has key K and the name "Shop", A
                    // first gets "Restored Company_n", where n is K's position, and B's pass then
                    // overwrites A's name with "Shop".
                    for (int j = 0; j < i; j++)
                    {
                        if (registryUsers[j, 1] == ik)
                        {
                            registryUsers[j, 4] = cpName;
                        }
                    }

                    // Updating companyNames makes later users with the same key and no name of their
                    // own pick up this name in the else branch below.
                    for (int j = 0; j < keySplit.Length; j++)
                    {
                        if (keySplit[j] == ik)
                            companyNames[j] = cpName;
                    }
                }
                else
                {
                    // A user without a name of its own takes the name currently held for its key.
                    // If its key is not in the installkey list, cpName stays empty.
                    for (int j = 0; j < keySplit.Length; j++)
                    {
                        if (keySplit[j] == ik)
                            cpName = companyNames[j];
                    }
                }
                registryUsers[i, 0] = valueSplit[i];
                registryUsers[i, 1] = ik;
                registryUsers[i, 2] = sk;
                registryUsers[i, 3] = role;
                registryUsers[i, 4] = cpName;
            }
            
            // companyNames.Length counts entries in the installkey list, not distinct company names.
            // Two keys renamed to the same name are still counted twice.
            String message = "There are " + companyNames.Length + " companies and " + registryUsers.GetLength(0) + " users found in the registry.";
            Question frmStart = new Question();
            frmStart.MessageText = message;
            // The Question dialog's result decides everything: Yes imports, No skips for good, and
            // Cancel defers the choice to the next start.
            DialogResult dr = frmStart.ShowDialog();

            if (DialogResult.Yes == dr)
            {
                String sMessage = "";
                // The first password of every imported user is the program's setting
                // ImportedUserPassword (App.config), as the older version kept none. It is read
                // from the file: on Mono, AppSettings is empty once a gateway call is made.
                String firstPassword = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None).AppSettings.Settings["ImportedUserPassword"].Value;
                for (int i = 0; i < valueSplit.Length; i++)
                {
                    String user = registryUsers[i, 0];
                    String ik = registryUsers[i, 1];
                    String sk = registryUsers[i, 2];
                    String role = registryUsers[i, 3];
                    String cpName = registryUsers[i, 4];

                    // Users with the same company name share one company record. The first adds it
                    // and later ones find it.
                    if (!mainDB.CheckCompanyName(cpName))
                    {
                        mainDB.AddCompany(cpName, String.Empty, "no");
                        sMessage += "Adding new company: " + cpName + "\n";
                    }

                    String mdb = mainDB.getCompanyID(cpName);

                    DBCompany companyDB = new DBCompany(mdb);
                    companyDB.Initialize();
                    companyDB.setSetting(JallaTor.DBCompany.INCINVOICE, "true");
                    companyDB.setSetting(JallaTor.DBCompany.INVOICE, "1001");
                    companyDB.setSetting(JallaTor.DBCompany.COMPANYNAME, cpName);
                    companyDB.setSetting(JallaTor.DBCompany.SOURCEKEY, sk);
                    companyDB.setSetting(JallaTor.DBCompany.SOURCEPIN, "");
                    companyDB.setSetting(JallaTor.DBCompany.SWKEY, ik);
                    String permission = "yes";
                    // Every imported user gets all nine permissions set to "yes", whatever its
                    // role.
                    companyDB.AddWorker(user, firstPassword, role, "", "", permission, permission, permission, permission, permission, permission, permission, permission, permission);
                    sMessage += "Adding new user: " + user + " to the company " + cpName + "\n";

                }
                // The flag is set only after the loop finishes. An exception part way through
                // leaves it unset, so the import is offered again and companies already added are
                // found by CheckCompanyName.
                mainDB.setSetting(JallaTor.DBCenter.REGISTRYCHECKED, "yes");
                MessageBox.Show(sMessage);

            }
            else if (DialogResult.Cancel == dr)
            {
                // Cancel leaves the flag unset, so the registry import is offered again at the
                // next start without a stored login.
                return;
            }
            else if (DialogResult.No == dr)
            {
                // No sets the flag, so the import is not offered again and no registry data is
                // written.
                mainDB.setSetting(JallaTor.DBCenter.REGISTRYCHECKED, "yes");
            }


        }
    }
}
