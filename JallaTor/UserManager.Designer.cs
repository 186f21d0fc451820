namespace JallaTor
{
    partial class UserManager
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.listUsers = new System.Windows.Forms.ListBox();
            this.labelRole = new System.Windows.Forms.Label();
            this.comboRole = new System.Windows.Forms.ComboBox();
            this.groupPermissions = new System.Windows.Forms.GroupBox();
            this.checkSales = new System.Windows.Forms.CheckBox();
            this.checkAuthOnly = new System.Windows.Forms.CheckBox();
            this.checkCredit = new System.Windows.Forms.CheckBox();
            this.checkVoid = new System.Windows.Forms.CheckBox();
            this.checkPostAuth = new System.Windows.Forms.CheckBox();
            this.checkCapture = new System.Windows.Forms.CheckBox();
            this.checkCheck = new System.Windows.Forms.CheckBox();
            this.checkReports = new System.Windows.Forms.CheckBox();
            this.checkDeviceManager = new System.Windows.Forms.CheckBox();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.groupPermissions.SuspendLayout();
            this.SuspendLayout();
            this.listUsers.Location = new System.Drawing.Point(15, 15);
            this.listUsers.Name = "listUsers";
            this.listUsers.Size = new System.Drawing.Size(150, 225);
            this.listUsers.TabIndex = 0;
            this.listUsers.SelectedIndexChanged += new System.EventHandler(this.listUsers_SelectedIndexChanged);
            this.labelRole.AutoSize = true;
            this.labelRole.Location = new System.Drawing.Point(180, 18);
            this.labelRole.Name = "labelRole";
            this.labelRole.Text = "Role:";
            this.comboRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboRole.Items.AddRange(new object[] { "Administrator", "Local User" });
            this.comboRole.Location = new System.Drawing.Point(220, 15);
            this.comboRole.Name = "comboRole";
            this.comboRole.Size = new System.Drawing.Size(120, 21);
            this.comboRole.TabIndex = 1;
            this.groupPermissions.Controls.Add(this.checkSales);
            this.groupPermissions.Controls.Add(this.checkAuthOnly);
            this.groupPermissions.Controls.Add(this.checkCredit);
            this.groupPermissions.Controls.Add(this.checkVoid);
            this.groupPermissions.Controls.Add(this.checkPostAuth);
            this.groupPermissions.Controls.Add(this.checkCapture);
            this.groupPermissions.Controls.Add(this.checkCheck);
            this.groupPermissions.Controls.Add(this.checkReports);
            this.groupPermissions.Controls.Add(this.checkDeviceManager);
            this.groupPermissions.Location = new System.Drawing.Point(180, 48);
            this.groupPermissions.Name = "groupPermissions";
            this.groupPermissions.Size = new System.Drawing.Size(325, 110);
            this.groupPermissions.TabIndex = 2;
            this.groupPermissions.Text = "Permissions";
            this.checkSales.AutoSize = true;
            this.checkSales.Location = new System.Drawing.Point(10, 20);
            this.checkSales.Name = "checkSales";
            this.checkSales.TabIndex = 0;
            this.checkSales.Text = "Sale";
            this.checkAuthOnly.AutoSize = true;
            this.checkAuthOnly.Location = new System.Drawing.Point(105, 20);
            this.checkAuthOnly.Name = "checkAuthOnly";
            this.checkAuthOnly.TabIndex = 1;
            this.checkAuthOnly.Text = "Auth Only";
            this.checkCredit.AutoSize = true;
            this.checkCredit.Location = new System.Drawing.Point(200, 20);
            this.checkCredit.Name = "checkCredit";
            this.checkCredit.TabIndex = 2;
            this.checkCredit.Text = "Credit";
            this.checkVoid.AutoSize = true;
            this.checkVoid.Location = new System.Drawing.Point(10, 48);
            this.checkVoid.Name = "checkVoid";
            this.checkVoid.TabIndex = 3;
            this.checkVoid.Text = "Void";
            this.checkPostAuth.AutoSize = true;
            this.checkPostAuth.Location = new System.Drawing.Point(105, 48);
            this.checkPostAuth.Name = "checkPostAuth";
            this.checkPostAuth.TabIndex = 4;
            this.checkPostAuth.Text = "Post Auth";
            this.checkCapture.AutoSize = true;
            this.checkCapture.Location = new System.Drawing.Point(200, 48);
            this.checkCapture.Name = "checkCapture";
            this.checkCapture.TabIndex = 5;
            this.checkCapture.Text = "Capture";
            this.checkCheck.AutoSize = true;
            this.checkCheck.Location = new System.Drawing.Point(10, 76);
            this.checkCheck.Name = "checkCheck";
            this.checkCheck.TabIndex = 6;
            this.checkCheck.Text = "Check";
            this.checkReports.AutoSize = true;
            this.checkReports.Location = new System.Drawing.Point(105, 76);
            this.checkReports.Name = "checkReports";
            this.checkReports.TabIndex = 7;
            this.checkReports.Text = "Reports";
            this.checkDeviceManager.AutoSize = true;
            this.checkDeviceManager.Location = new System.Drawing.Point(200, 76);
            this.checkDeviceManager.Name = "checkDeviceManager";
            this.checkDeviceManager.TabIndex = 8;
            this.checkDeviceManager.Text = "Device Manager";
            this.btnSave.Location = new System.Drawing.Point(180, 170);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 3;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            this.btnDelete.Location = new System.Drawing.Point(261, 170);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(75, 23);
            this.btnDelete.TabIndex = 4;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            this.btnAdd.Location = new System.Drawing.Point(342, 170);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(75, 23);
            this.btnAdd.TabIndex = 5;
            this.btnAdd.Text = "Add User";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            this.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnClose.Location = new System.Drawing.Point(430, 217);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 6;
            this.btnClose.Text = "Close";
            this.CancelButton = this.btnClose;
            this.ClientSize = new System.Drawing.Size(520, 252);
            this.Controls.Add(this.listUsers);
            this.Controls.Add(this.labelRole);
            this.Controls.Add(this.comboRole);
            this.Controls.Add(this.groupPermissions);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.btnClose);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "UserManager";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "User Manager";
            this.Load += new System.EventHandler(this.UserManager_Load);
            this.groupPermissions.ResumeLayout(false);
            this.groupPermissions.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.ListBox listUsers;
        private System.Windows.Forms.Label labelRole;
        private System.Windows.Forms.ComboBox comboRole;
        private System.Windows.Forms.GroupBox groupPermissions;
        private System.Windows.Forms.CheckBox checkSales;
        private System.Windows.Forms.CheckBox checkAuthOnly;
        private System.Windows.Forms.CheckBox checkCredit;
        private System.Windows.Forms.CheckBox checkVoid;
        private System.Windows.Forms.CheckBox checkPostAuth;
        private System.Windows.Forms.CheckBox checkCapture;
        private System.Windows.Forms.CheckBox checkCheck;
        private System.Windows.Forms.CheckBox checkReports;
        private System.Windows.Forms.CheckBox checkDeviceManager;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnDelete;
        private System.Windows.Forms.Button btnAdd;
        private System.Windows.Forms.Button btnClose;
    }
}
