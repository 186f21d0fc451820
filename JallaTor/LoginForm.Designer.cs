namespace JallaTor
{
    partial class LoginForm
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
            this.tabControl1 = new System.Windows.Forms.TabControl();
            this.tabLocal = new System.Windows.Forms.TabPage();
            this.labelCompany = new System.Windows.Forms.Label();
            this.comboCompany = new System.Windows.Forms.ComboBox();
            this.labelUser = new System.Windows.Forms.Label();
            this.textUser = new System.Windows.Forms.TextBox();
            this.labelPassword = new System.Windows.Forms.Label();
            this.textPassword = new System.Windows.Forms.TextBox();
            this.tabPortal = new System.Windows.Forms.TabPage();
            this.labelPortalUser = new System.Windows.Forms.Label();
            this.textPortalUser = new System.Windows.Forms.TextBox();
            this.labelPortalPassword = new System.Windows.Forms.Label();
            this.textPortalPassword = new System.Windows.Forms.TextBox();
            this.labelSourceKey = new System.Windows.Forms.Label();
            this.textSourceKey = new System.Windows.Forms.TextBox();
            this.labelPin = new System.Windows.Forms.Label();
            this.textPin = new System.Windows.Forms.TextBox();
            this.checkSandbox = new System.Windows.Forms.CheckBox();
            this.btnOK = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.tabControl1.SuspendLayout();
            this.tabLocal.SuspendLayout();
            this.tabPortal.SuspendLayout();
            this.SuspendLayout();
            this.tabControl1.Controls.Add(this.tabLocal);
            this.tabControl1.Controls.Add(this.tabPortal);
            this.tabControl1.Location = new System.Drawing.Point(12, 12);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.Size = new System.Drawing.Size(316, 190);
            this.tabControl1.TabIndex = 0;
            this.tabLocal.Controls.Add(this.labelCompany);
            this.tabLocal.Controls.Add(this.comboCompany);
            this.tabLocal.Controls.Add(this.labelUser);
            this.tabLocal.Controls.Add(this.textUser);
            this.tabLocal.Controls.Add(this.labelPassword);
            this.tabLocal.Controls.Add(this.textPassword);
            this.tabLocal.Name = "tabLocal";
            this.tabLocal.TabIndex = 0;
            this.tabLocal.Text = "Local User";
            this.labelCompany.AutoSize = true;
            this.labelCompany.Location = new System.Drawing.Point(15, 18);
            this.labelCompany.Name = "labelCompany";
            this.labelCompany.Text = "Company:";
            this.comboCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboCompany.Location = new System.Drawing.Point(120, 15);
            this.comboCompany.Name = "comboCompany";
            this.comboCompany.Size = new System.Drawing.Size(170, 21);
            this.comboCompany.TabIndex = 0;
            this.labelUser.AutoSize = true;
            this.labelUser.Location = new System.Drawing.Point(15, 48);
            this.labelUser.Name = "labelUser";
            this.labelUser.Text = "User Name:";
            this.textUser.Location = new System.Drawing.Point(120, 45);
            this.textUser.Name = "textUser";
            this.textUser.Size = new System.Drawing.Size(170, 20);
            this.textUser.TabIndex = 1;
            this.labelPassword.AutoSize = true;
            this.labelPassword.Location = new System.Drawing.Point(15, 78);
            this.labelPassword.Name = "labelPassword";
            this.labelPassword.Text = "Password:";
            this.textPassword.Location = new System.Drawing.Point(120, 75);
            this.textPassword.Name = "textPassword";
            this.textPassword.PasswordChar = '*';
            this.textPassword.Size = new System.Drawing.Size(170, 20);
            this.textPassword.TabIndex = 2;
            this.tabPortal.Controls.Add(this.labelPortalUser);
            this.tabPortal.Controls.Add(this.textPortalUser);
            this.tabPortal.Controls.Add(this.labelPortalPassword);
            this.tabPortal.Controls.Add(this.textPortalPassword);
            this.tabPortal.Controls.Add(this.labelSourceKey);
            this.tabPortal.Controls.Add(this.textSourceKey);
            this.tabPortal.Controls.Add(this.labelPin);
            this.tabPortal.Controls.Add(this.textPin);
            this.tabPortal.Controls.Add(this.checkSandbox);
            this.tabPortal.Name = "tabPortal";
            this.tabPortal.TabIndex = 1;
            this.tabPortal.Text = "Merchant Login";
            this.labelPortalUser.AutoSize = true;
            this.labelPortalUser.Location = new System.Drawing.Point(15, 18);
            this.labelPortalUser.Name = "labelPortalUser";
            this.labelPortalUser.Text = "Portal User Name:";
            this.textPortalUser.Location = new System.Drawing.Point(120, 15);
            this.textPortalUser.Name = "textPortalUser";
            this.textPortalUser.Size = new System.Drawing.Size(170, 20);
            this.textPortalUser.TabIndex = 0;
            this.labelPortalPassword.AutoSize = true;
            this.labelPortalPassword.Location = new System.Drawing.Point(15, 44);
            this.labelPortalPassword.Name = "labelPortalPassword";
            this.labelPortalPassword.Text = "Portal Password:";
            this.textPortalPassword.Location = new System.Drawing.Point(120, 41);
            this.textPortalPassword.Name = "textPortalPassword";
            this.textPortalPassword.PasswordChar = '*';
            this.textPortalPassword.Size = new System.Drawing.Size(170, 20);
            this.textPortalPassword.TabIndex = 1;
            this.labelSourceKey.AutoSize = true;
            this.labelSourceKey.Location = new System.Drawing.Point(15, 70);
            this.labelSourceKey.Name = "labelSourceKey";
            this.labelSourceKey.Text = "Source Key:";
            this.textSourceKey.Location = new System.Drawing.Point(120, 67);
            this.textSourceKey.Name = "textSourceKey";
            this.textSourceKey.Size = new System.Drawing.Size(170, 20);
            this.textSourceKey.TabIndex = 2;
            this.labelPin.AutoSize = true;
            this.labelPin.Location = new System.Drawing.Point(15, 96);
            this.labelPin.Name = "labelPin";
            this.labelPin.Text = "PIN:";
            this.textPin.Location = new System.Drawing.Point(120, 93);
            this.textPin.Name = "textPin";
            this.textPin.PasswordChar = '*';
            this.textPin.Size = new System.Drawing.Size(170, 20);
            this.textPin.TabIndex = 3;
            this.checkSandbox.AutoSize = true;
            this.checkSandbox.Location = new System.Drawing.Point(120, 122);
            this.checkSandbox.Name = "checkSandbox";
            this.checkSandbox.TabIndex = 4;
            this.checkSandbox.Text = "Sandbox";
            this.btnOK.Location = new System.Drawing.Point(172, 212);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(75, 23);
            this.btnOK.TabIndex = 1;
            this.btnOK.Text = "OK";
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(253, 212);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 2;
            this.btnCancel.Text = "Cancel";
            this.AcceptButton = this.btnOK;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(340, 247);
            this.Controls.Add(this.tabControl1);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "LoginForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Login";
            this.Load += new System.EventHandler(this.LoginForm_Load);
            this.tabControl1.ResumeLayout(false);
            this.tabLocal.ResumeLayout(false);
            this.tabLocal.PerformLayout();
            this.tabPortal.ResumeLayout(false);
            this.tabPortal.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.TabControl tabControl1;
        private System.Windows.Forms.TabPage tabLocal;
        private System.Windows.Forms.Label labelCompany;
        private System.Windows.Forms.ComboBox comboCompany;
        private System.Windows.Forms.Label labelUser;
        private System.Windows.Forms.TextBox textUser;
        private System.Windows.Forms.Label labelPassword;
        private System.Windows.Forms.TextBox textPassword;
        private System.Windows.Forms.TabPage tabPortal;
        private System.Windows.Forms.Label labelPortalUser;
        private System.Windows.Forms.TextBox textPortalUser;
        private System.Windows.Forms.Label labelPortalPassword;
        private System.Windows.Forms.TextBox textPortalPassword;
        private System.Windows.Forms.Label labelSourceKey;
        private System.Windows.Forms.TextBox textSourceKey;
        private System.Windows.Forms.Label labelPin;
        private System.Windows.Forms.TextBox textPin;
        private System.Windows.Forms.CheckBox checkSandbox;
        private System.Windows.Forms.Button btnOK;
        private System.Windows.Forms.Button btnCancel;
    }
}
