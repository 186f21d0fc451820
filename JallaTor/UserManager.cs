/*
 * Lets an operator view, edit, delete and add the workers of the company database through a list
 * bound to the table that GetWorkers returns. Selecting a row copies its role and nine yes/no
 * permission columns into a combo box and check boxes. Save writes them back into the bound row
 * and through UpdateWorker. Delete removes the worker by name and rebinds the list, and Add
 * rebinds only when the AddUser dialog returns OK. PERMISSIONS and Permissions() must keep the
 * same length and order, because each index pairs a column with a box and UpdateWorker receives
 * the values by position.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace JallaTor
{
    public partial class UserManager : Form
    {
        private MainForm frm;
        /// <summary>
        /// The Workers columns behind the permission check boxes, in the order of Permissions().
        /// </summary>
        private static String[] PERMISSIONS = { "sales", "authonly", "credit", "void", "postauth", "capture", "echeck", "reports", "devicemanager" };

        public UserManager(MainForm frm)
        {
            InitializeComponent();
            this.frm = frm;
        }

        private CheckBox[] Permissions()
        {
            return new CheckBox[] { checkSales, checkAuthOnly, checkCredit, checkVoid, checkPostAuth, checkCapture, checkCheck, checkReports, checkDeviceManager };
        }

        private void UserManager_Load(object sender, EventArgs e)
        {
            LoadUsers();
        }

        private void LoadUsers()
        {
            listUsers.DisplayMember = "name";
            listUsers.DataSource = frm.getCompanyDB().GetWorkers();
            // The handler is called directly so the boxes show the selected row after each load;
            // with an empty table SelectedItem is null and the boxes keep whatever they showed
            // before.
            listUsers_SelectedIndexChanged(null, null);
        }

        private void listUsers_SelectedIndexChanged(object sender, EventArgs e)
        {
            DataRowView row = listUsers.SelectedItem as DataRowView;
            if (row == null)
                return;
            // IndexOf gives -1 when the stored role is not among the combo items, which leaves no
            // role selected.
            comboRole.SelectedIndex = comboRole.Items.IndexOf(row["role"].ToString());
            CheckBox[] boxes = Permissions();
            // Only the exact, case-sensitive text "yes" checks a box; "no", "Yes" or any other
            // value clears it.
            for (int i = 0; i < boxes.Length; i++)
                boxes[i].Checked = row[PERMISSIONS[i]].ToString().Equals("yes");
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            DataRowView row = listUsers.SelectedItem as DataRowView;
            if (row == null)
                return;
            String[] values = new String[PERMISSIONS.Length];
            CheckBox[] boxes = Permissions();
            for (int i = 0; i < boxes.Length; i++)
            {
                values[i] = boxes[i].Checked ? "yes" : "no";
                // The bound row is updated too, so the list shows the new values without a reload.
                row[PERMISSIONS[i]] = values[i];
            }
            row["role"] = comboRole.Text;
            // The worker is matched by name, and values[0] to values[8] follow PERMISSIONS, from
            // sales to devicemanager.
            frm.getCompanyDB().UpdateWorker(row["name"].ToString(), comboRole.Text, values[0], values[1], values[2], values[3], values[4], values[5], values[6], values[7], values[8]);
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            DataRowView row = listUsers.SelectedItem as DataRowView;
            if (row == null)
                return;
            frm.getCompanyDB().RemoveWorker(row["name"].ToString());
            // Reloading rebinds the whole table, so the selection moves back to the first
            // remaining worker.
            LoadUsers();
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            AddUser frmAdd = new AddUser(frm);
            frmAdd.BSetup = false;
            if (frmAdd.ShowDialog(this) == DialogResult.OK)
                LoadUsers();
        }
    }
}
