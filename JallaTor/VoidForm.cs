using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Voids (Command "Void") or captures for an amount (Command "Capture") the gateway
    /// transaction with reference number RefNum. MainForm fills RefNum and Amount from an open
    /// report window.
    /// </summary>
    public partial class VoidForm : Form
    {
        public String Command, RefNum = "", Amount = "";
        private MainForm frm;

        public VoidForm()
        {
            InitializeComponent();
        }

        private void VoidForm_Load(object sender, EventArgs e)
        {
            frm = (MainForm)this.Parent.Parent;
            lblCommand.Text = Command;
            Text = Command;
            textRefNum.Text = RefNum;
            textAmount.Text = Amount;
            label2.Visible = Command.Equals("Capture");
            textAmount.Visible = Command.Equals("Capture");
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            decimal amount = 0.0M;
            if (textRefNum.Text.Length == 0)
            {
                MessageBox.Show("Enter Reference Number");
            }
            else if (Command.Equals("Capture") && (!Decimal.TryParse(textAmount.Text, out amount) || amount == 0.0M))
            {
                MessageBox.Show("Specify the amount");
            }
            else
            {
                btnProcess.Visible = false;
                lblResult.Text = "Processing...";
                CyvaDex.JallaTor u = SaleNew.NewJallaTor(frm);
                u.RefNum = textRefNum.Text;
                u.Amount = amount;
                SaleNew.RunGateway(this, delegate
                {
                    if (Command.Equals("Capture")) u.Capture();
                    else u.VoidTransaction();
                }, delegate(String error)
                {
                    // A void is answered without a reference number of its own, so it is stored
                    // under the voided transaction's.
                    lblResult.Text = SaleNew.ResultText(u, error) + "\n" + SaleNew.Details(u, Command, error);
                    if (error == null)
                        SaleNew.Record(u, u.ResultRefNum != null ? u.ResultRefNum : u.RefNum, "", Command, frm.getCompanyDB());
                    btnProcess.Visible = true;
                });
            }
        }
    }
}
