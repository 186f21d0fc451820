using System;
using System.Deployment.Application;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// A card sale, auth only or credit (Command "Sale", "Auth" or "Credit"). Amounts are typed as
    /// in CheckForm; a keyboard-wedge swipe in the card number box fills number, holder and
    /// expiration.
    /// </summary>
    public partial class SaleNew : Form
    {
        public String Command;
        private MainForm frm;
        private DBCompany userDB;
        private MyPrinter myPrinter;
        private Transaction transTemp;
        private String strAmount = "";
        private String strTax = "";
        private String magswipe = "";
        private bool swiping;

        public SaleNew()
        {
            InitializeComponent();
            KeyPreview = true;
        }

        private void SaleNew_Load(object sender, EventArgs e)
        {
            frm = (MainForm)this.Parent.Parent;
            userDB = frm.getCompanyDB();
            myPrinter = frm.MyPrinter;
            lblCommand.Text = Command.Equals("Auth") ? "Auth Only" : Command;
            Text = lblCommand.Text;
            Reset();
        }

        /// <summary>
        /// A keyboard-wedge reader types its track data and Enter. Its start sentinel ('%' for
        /// track 1, ';' for track 2) typed into the card number box starts collecting the keys,
        /// which never reach the boxes; Enter ends the swipe.
        /// </summary>
        private void SaleNew_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!swiping && textCard.Focused && (e.KeyChar == '%' || e.KeyChar == ';'))
            {
                swiping = true;
                magswipe = "";
            }
            if (!swiping)
                return;
            e.Handled = true;
            if (e.KeyChar == '\r')
            {
                swiping = false;
                Swipe(magswipe);
            }
            else magswipe += e.KeyChar;
        }

        /// <summary>
        /// Fills the card from track 1 (%B number ^ LAST/FIRST ^ YYMM ...) or, without it, track 2
        /// (;number=YYMM...). The expiration is shown as MMYY, the holder as "FIRST LAST". The
        /// track data is kept and sent with the transaction.
        /// </summary>
        public void Swipe(String track)
        {
            Match t1 = Regex.Match(track, @"%B(\d{12,19})\^([^\^]*)\^(\d{2})(\d{2})");
            Match t2 = Regex.Match(track, @";(\d{12,19})=(\d{2})(\d{2})");
            if (!t1.Success && !t2.Success)
            {
                magswipe = "";
                MessageBox.Show("Card could not be read, swipe again");
                return;
            }
            Match m = t1.Success ? t1 : t2;
            int year = m.Groups.Count - 2;
            textCard.Text = m.Groups[1].Value;
            textExp.Text = m.Groups[year + 1].Value + m.Groups[year].Value;
            if (t1.Success)
            {
                String[] name = m.Groups[2].Value.Split('/');
                textHolder.Text = (name.Length > 1 ? name[1].Trim() + " " + name[0].Trim() : name[0].Trim());
            }
            magswipe = track;
        }

        private void textNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if ((e.KeyChar < 48 || e.KeyChar > 57) && e.KeyChar != 8)
                e.Handled = true;
        }

        private void textAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            e.Handled = true;
        }

        private void textSubtotal_KeyDown(object sender, KeyEventArgs e)
        {
            textSubtotal.Text = AmountKey(ref strAmount, e);
            updateTax();
            updateAmount();
        }

        private void textTax_KeyDown(object sender, KeyEventArgs e)
        {
            textTax.Text = AmountKey(ref strTax, e);
            updateAmount();
        }

        /// <summary>
        /// Cash-register entry as in CheckForm: a digit key (top row or numpad) is added to the
        /// buffer, Backspace or Delete drops the last digit, and the text shows the buffer as
        /// cents: 1, 2, 3, 4 gives "12.34"; a single 5 gives "0.05"; an empty buffer gives "".
        /// </summary>
        private static String AmountKey(ref String buffer, KeyEventArgs e)
        {
            int i = e.KeyValue;
            e.Handled = true;
            if (i >= 96 && i <= 105) i -= 48;
            if (i >= 48 && i <= 57) buffer += (char)i;
            else if ((i == 8 || i == 46) && buffer.Length > 0) buffer = buffer.Substring(0, buffer.Length - 1);
            if (buffer.Length == 0) return "";
            String cents = buffer.PadLeft(3, '0');
            return cents.Substring(0, cents.Length - 2) + "." + cents.Substring(cents.Length - 2);
        }

        /// <summary>
        /// A "%" company tax is that percentage of the subtotal; a fixed tax stays as typed.
        /// </summary>
        private void updateTax()
        {
            String companyTax = userDB.getSetting(DBCompany.COMPANYTAX);
            if (!companyTax.Equals("") && userDB.getSetting(DBCompany.COMPANYTAXTYPE).Equals("%"))
                textTax.Text = String.Format("{0:0.00}", Number(textSubtotal.Text) * Number(companyTax) / 100);
        }

        private void updateAmount()
        {
            labelTotal.Text = "$" + String.Format("{0:0.00}", Number(textSubtotal.Text) + Number(textTax.Text));
        }

        private static double Number(String text)
        {
            double d;
            return double.TryParse(text, out d) ? d : 0.00;
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            if (textCard.Text.Length == 0)
            {
                MessageBox.Show("Enter Card Number");
            }
            else if (textExp.Text.Length == 0)
            {
                MessageBox.Show("Enter Expiration Date");
            }
            else if (labelTotal.Text.Length == 0 || labelTotal.Text.Equals("$0.00"))
            {
                MessageBox.Show("Specify the amount");
            }
            else
            {
                lblProcess.Visible = true;
                btnProcess.Visible = false;
                btnReset.Visible = false;

                CyvaDex.JallaTor u = NewJallaTor(frm);
                u.Amount = Decimal.Parse(labelTotal.Text.Substring(1));
                u.Tax = (Decimal)Number(textTax.Text);
                u.CardNumber = textCard.Text;
                u.CardExp = textExp.Text;
                u.CardCode = textCode.Text;
                u.CardHolder = textHolder.Text;
                u.MagStripe = magswipe;
                u.Street = textStreet.Text;
                u.Zip = textZip.Text;
                u.Description = textDesc.Text;
                u.Invoice = textInvoice.Text;
                u.PoNum = textPonum.Text;
                u.OrderID = textOrder.Text;
                u.CustID = textCustnum.Text;
                u.Comments = textNotes.Text;

                RunGateway(this, delegate
                {
                    if (Command.Equals("Auth")) u.AuthOnly();
                    else if (Command.Equals("Credit")) u.Credit();
                    else u.Sale();
                }, delegate(String error) { ShowResult(u, error); });
            }
        }

        /// <summary>
        /// Shows the result as CheckForm does and stores a transaction the gateway numbered; an
        /// approved one moves the company's invoice number on when INCINVOICE is "true".
        /// </summary>
        private void ShowResult(CyvaDex.JallaTor u, String error)
        {
            pictureBox1.Image = u.ResultCode == "A" ? JallaTor.Properties.Resources.responseApproved : JallaTor.Properties.Resources.responseDeclined;
            lblTranResult.Text = ResultText(u, error);
            lblTranDetails.Text = Details(u, Command, error);
            lblProcess.Visible = false;
            btnPrint.Visible = myPrinter.PrinterName.Length > 0;
            btnEmail.Visible = !userDB.getSetting(DBCompany.SOURCEPIN).Equals("");
            panelResult.Visible = true;

            if (u.ResultRefNum != null)
            {
                transTemp = Record(u, u.ResultRefNum, u.CardNumber, Command, userDB);
                long invoice;
                if (u.ResultCode == "A" && userDB.getSetting(DBCompany.INCINVOICE).Equals("true")
                    && long.TryParse(userDB.getSetting(DBCompany.INVOICE), out invoice))
                    userDB.setSetting(DBCompany.INVOICE, (invoice + 1).ToString());
            }
        }

        /// <summary>
        /// The gateway client for the company's merchant on the gateway the SANDBOX setting picks
        /// (only "true" is the sandbox), with the clerk and software CheckForm sends.
        /// </summary>
        internal static CyvaDex.JallaTor NewJallaTor(MainForm frm)
        {
            CyvaDex.JallaTor u = new CyvaDex.JallaTor();
            u.SourceKey = frm.getCompanyDB().getSetting(DBCompany.SOURCEKEY);
            u.Pin = frm.getCompanyDB().getSetting(DBCompany.SOURCEPIN);
            u.UseSandbox = frm.getDB().getSetting(DBCenter.SANDBOX).Equals("true");
            u.Clerk = frm.getDB().getSetting(DBCenter.USER);
            String sVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString();
            if (ApplicationDeployment.IsNetworkDeployed)
            {
                sVersion = ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString();
            }
            u.Software = @"EPayCharge Win " + sVersion;
            return u;
        }

        /// <summary>
        /// Runs a gateway call on its own thread, as CheckForm does, then hands the exception's
        /// message (null when the gateway answered) to done on the owner's thread.
        /// </summary>
        internal static void RunGateway(Control owner, ThreadStart call, Action<String> done)
        {
            Thread salethread = new Thread(delegate()
            {
                String error = null;
                try
                {
                    call();
                }
                catch (Exception e)
                {
                    error = e.Message;
                }
                owner.Invoke(done, new object[] { error });
            });
            salethread.Name = "salethread";
            salethread.Start();
        }

        /// <summary>
        /// "A" is approved, "D" declined, any other code an error; a call that threw shows its
        /// message alone.
        /// </summary>
        internal static String ResultText(CyvaDex.JallaTor u, String error)
        {
            if (error != null) return "";
            if (u.ResultCode == "A") return "Transaction Approved";
            if (u.ResultCode == "D") return "Transaction Declined";
            return "Transaction Error";
        }

        internal static String Details(CyvaDex.JallaTor u, String command, String error)
        {
            String status = error != null ? error : u.ResultCode == "A" ? "Authorized" : u.ErrorMesg;
            return "Status: " + status + "\nReference: " + (u.ResultRefNum ?? u.RefNum) + "\nType: " + command
                + "\nAuth Code: " + u.AuthCode + "\nAVS Result: " + u.AvsResult + "\nCVV2 Result: " + u.Cvv2Result;
        }

        /// <summary>
        /// Stores the gateway's answer as CheckForm's PostProcess does; the card number as given.
        /// </summary>
        internal static Transaction Record(CyvaDex.JallaTor u, String transId, String cardNum, String command, DBCompany userDB)
        {
            Transaction transaction = new Transaction(transId, u.Amount.ToString(), u.AuthCode, u.AvsResult, u.AvsResultCode,
                u.Batch, cardNum, u.CardHolder, u.Cvv2Result, u.Cvv2ResultCode, u.ErrorCode, u.ErrorMesg, u.Invoice,
                u.OrderID, u.PoNum, u.Result, u.Tax.ToString(), "", DateTime.Now.ToString("G"), u.Description, command,
                userDB.getSetting(DBCompany.USERNAME));
            userDB.AddTransaction(transaction);
            return transaction;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (transTemp != null)
            {
                if (myPrinter.PrinterName.StartsWith("System") && userDB.getSetting(DBCompany.PRINTFULLPAGE).Equals("True"))
                {
                    Browser brwFull = new Browser();
                    brwFull.Company = userDB.getCompany();
                    brwFull.Transaction = transTemp;
                    brwFull.Merchant = myPrinter.PrintMerchant;
                    brwFull.Customer = myPrinter.PrintCustomer;
                    brwFull.SFont = userDB.getSetting(DBCompany.PRINTFONT);
                    brwFull.SFontSize = userDB.getSetting(DBCompany.PRINTFONTSIZE);
                    brwFull.SLogo = userDB.getSetting(DBCompany.PRINTLOGOURL);
                    brwFull.sLogoHeight = userDB.getSetting(DBCompany.PRINTLOGOHEIGHT);
                    brwFull.sLogoWidth = userDB.getSetting(DBCompany.PRINTLOGOWIDTH);
                    brwFull.Show();
                }
                else
                {
                    myPrinter.Transaction = transTemp;
                    myPrinter.Company = userDB.getCompany();
                    Thread printThread = new Thread(new ThreadStart(myPrinter.printReceipts));
                    printThread.Name = "salethread";
                    printThread.Start();
                }
            }
        }

        private void btnEmail_Click(object sender, EventArgs e)
        {
            if (transTemp != null)
            {
                EmailForm f = new EmailForm();
                if (f.ShowDialog(this) == DialogResult.OK)
                {
                    try
                    {
                        bool result = CyvaDex.JallaTor.GetService(frm.getDB().getSetting(DBCenter.SANDBOX).Equals("true")).emailTransactionReceiptByName(
                            CyvaDex.JallaTor.GetToken(userDB.getSetting(DBCompany.SOURCEKEY), userDB.getSetting(DBCompany.SOURCEPIN)),
                            transTemp.TransID, "vterm_customer", f.emailAddress);
                        MessageBox.Show(result ? "Receipt was sent successfully" : "Receipt was not sent");
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                    }
                }
            }
        }

        private void btnReset_Click(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Clears the card and order, starts the tax as CheckForm does (0.00 for a "%" company tax,
        /// else the fixed amount) and takes the invoice from the company's INVOICE.
        /// </summary>
        private void Reset()
        {
            String companyTax = userDB.getSetting(DBCompany.COMPANYTAX);
            if (companyTax.Equals("")) textTax.Text = "";
            else textTax.Text = userDB.getSetting(DBCompany.COMPANYTAXTYPE).Equals("%") ? "0.00" : companyTax;

            transTemp = null;
            strAmount = "";
            strTax = "";
            magswipe = "";
            swiping = false;
            textCard.Text = "";
            textExp.Text = "";
            textCode.Text = "";
            textHolder.Text = "";
            textStreet.Text = "";
            textZip.Text = "";
            textSubtotal.Text = "";
            textDesc.Text = "";
            textInvoice.Text = userDB.getSetting(DBCompany.INVOICE);
            textPonum.Text = "";
            textOrder.Text = "";
            textCustnum.Text = "";
            textNotes.Text = "";
            updateAmount();
            panelResult.Visible = false;
            lblProcess.Visible = false;
            btnProcess.Visible = true;
            btnReset.Visible = true;
            textCard.Focus();
        }
    }
}
