using System;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Lists the company's stored transactions. RefNum and Amount are the selected row's, "" when
    /// no row is selected; MainForm's Void and Capture buttons read them.
    /// </summary>
    public partial class Report : Form
    {
        public String RefNum = "", Amount = "";
        private MainForm frm;
        public Report()
        {
            InitializeComponent();
        }

        private void Report_Load(object sender, EventArgs e)
        {
            // Hosted as an MDI child of MainForm, like CheckForm.
            frm = (MainForm)this.Parent.Parent;
            ListTransactions();
        }

        /// <summary>
        /// Lists what is stored now; MainForm calls it again when it shows the reused window.
        /// </summary>
        public void ListTransactions()
        {
            dataGridView1.DataSource = frm.getCompanyDB().GetTransactions();
        }

        private void dataGridView1_SelectionChanged(object sender, EventArgs e)
        {
            RefNum = "";
            Amount = "";
            if (dataGridView1.SelectedRows.Count > 0)
            {
                RefNum = dataGridView1.SelectedRows[0].Cells["transId"].Value.ToString();
                Amount = dataGridView1.SelectedRows[0].Cells["amount"].Value.ToString();
            }
        }
    }
}
