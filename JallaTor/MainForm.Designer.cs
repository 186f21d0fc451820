namespace JallaTor
{
    partial class MainForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.fileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.logOutToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.exitToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.menuStrip1 = new System.Windows.Forms.MenuStrip();
            this.transactionsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.saleToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.authOnlyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.creditToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.voidToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.postAuthorizationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.captureToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.electronicCheckToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.settingsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.companySettingsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.printerSettingsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.passwordResetToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.userManagerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.clearDatabaseToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.deviceManagerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.reportsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.viewReportsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.aboutToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.checkForUpdateToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStrip2 = new System.Windows.Forms.ToolStrip();
            this.saleButton = new System.Windows.Forms.ToolStripButton();
            this.authButton = new System.Windows.Forms.ToolStripButton();
            this.creditButton = new System.Windows.Forms.ToolStripButton();
            this.VoidButton = new System.Windows.Forms.ToolStripButton();
            this.PostButton = new System.Windows.Forms.ToolStripButton();
            this.captureButton = new System.Windows.Forms.ToolStripButton();
            this.CheckButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.menuStrip1.SuspendLayout();
            this.toolStrip2.SuspendLayout();
            this.SuspendLayout();
            // 
            // fileToolStripMenuItem
            // 
            this.fileToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.logOutToolStripMenuItem,
            this.exitToolStripMenuItem});
            this.fileToolStripMenuItem.Name = "fileToolStripMenuItem";
            this.fileToolStripMenuItem.Size = new System.Drawing.Size(37, 20);
            this.fileToolStripMenuItem.Text = "File";
            // 
            // logOutToolStripMenuItem
            // 
            this.logOutToolStripMenuItem.Name = "logOutToolStripMenuItem";
            this.logOutToolStripMenuItem.Size = new System.Drawing.Size(134, 22);
            this.logOutToolStripMenuItem.Text = "Log Out";
            this.logOutToolStripMenuItem.Click += new System.EventHandler(this.logOutToolStripMenuItem_Click);
            // 
            // exitToolStripMenuItem
            // 
            this.exitToolStripMenuItem.Name = "exitToolStripMenuItem";
            this.exitToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.F4)));
            this.exitToolStripMenuItem.Size = new System.Drawing.Size(134, 22);
            this.exitToolStripMenuItem.Text = "Exit";
            this.exitToolStripMenuItem.Click += new System.EventHandler(this.exitToolStripMenuItem_Click);
            // 
            // menuStrip1
            // 
            this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.fileToolStripMenuItem,
            this.transactionsToolStripMenuItem,
            this.settingsToolStripMenuItem,
            this.reportsToolStripMenuItem,
            this.helpToolStripMenuItem});
            this.menuStrip1.Location = new System.Drawing.Point(0, 0);
            this.menuStrip1.Name = "menuStrip1";
            this.menuStrip1.Size = new System.Drawing.Size(749, 24);
            this.menuStrip1.TabIndex = 1;
            this.menuStrip1.Text = "menuStrip1";
            // 
            // transactionsToolStripMenuItem
            // 
            this.transactionsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.saleToolStripMenuItem,
            this.authOnlyToolStripMenuItem,
            this.creditToolStripMenuItem,
            this.voidToolStripMenuItem,
            this.postAuthorizationToolStripMenuItem,
            this.captureToolStripMenuItem,
            this.electronicCheckToolStripMenuItem});
            this.transactionsToolStripMenuItem.Name = "transactionsToolStripMenuItem";
            this.transactionsToolStripMenuItem.Size = new System.Drawing.Size(86, 20);
            this.transactionsToolStripMenuItem.Text = "Transactions";
            // 
            // saleToolStripMenuItem
            // 
            this.saleToolStripMenuItem.Name = "saleToolStripMenuItem";
            this.saleToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F1)));
            this.saleToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.saleToolStripMenuItem.Text = "Sale";
            this.saleToolStripMenuItem.Click += new System.EventHandler(this.saleToolStripMenuItem_Click);
            // 
            // authOnlyToolStripMenuItem
            // 
            this.authOnlyToolStripMenuItem.Name = "authOnlyToolStripMenuItem";
            this.authOnlyToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F2)));
            this.authOnlyToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.authOnlyToolStripMenuItem.Text = "Auth Only";
            this.authOnlyToolStripMenuItem.Click += new System.EventHandler(this.authOnlyToolStripMenuItem_Click);
            // 
            // creditToolStripMenuItem
            // 
            this.creditToolStripMenuItem.Name = "creditToolStripMenuItem";
            this.creditToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F3)));
            this.creditToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.creditToolStripMenuItem.Text = "Credit";
            this.creditToolStripMenuItem.Click += new System.EventHandler(this.creditToolStripMenuItem_Click);
            // 
            // voidToolStripMenuItem
            // 
            this.voidToolStripMenuItem.Name = "voidToolStripMenuItem";
            this.voidToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F4)));
            this.voidToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.voidToolStripMenuItem.Text = "Void";
            this.voidToolStripMenuItem.Click += new System.EventHandler(this.voidToolStripMenuItem_Click);
            // 
            // postAuthorizationToolStripMenuItem
            // 
            this.postAuthorizationToolStripMenuItem.Name = "postAuthorizationToolStripMenuItem";
            this.postAuthorizationToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F5)));
            this.postAuthorizationToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.postAuthorizationToolStripMenuItem.Text = "Post Authorization";
            this.postAuthorizationToolStripMenuItem.Click += new System.EventHandler(this.postAuthorizationToolStripMenuItem_Click);
            // 
            // captureToolStripMenuItem
            // 
            this.captureToolStripMenuItem.Name = "captureToolStripMenuItem";
            this.captureToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F6)));
            this.captureToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.captureToolStripMenuItem.Text = "Capture";
            this.captureToolStripMenuItem.Click += new System.EventHandler(this.captureToolStripMenuItem_Click);
            // 
            // electronicCheckToolStripMenuItem
            // 
            this.electronicCheckToolStripMenuItem.Name = "electronicCheckToolStripMenuItem";
            this.electronicCheckToolStripMenuItem.ShortcutKeys = ((System.Windows.Forms.Keys)((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.F7)));
            this.electronicCheckToolStripMenuItem.Size = new System.Drawing.Size(218, 22);
            this.electronicCheckToolStripMenuItem.Text = "Check";
            this.electronicCheckToolStripMenuItem.Click += new System.EventHandler(this.electronicCheckToolStripMenuItem_Click);
            // 
            // settingsToolStripMenuItem
            // 
            this.settingsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.companySettingsToolStripMenuItem,
            this.printerSettingsToolStripMenuItem,
            this.passwordResetToolStripMenuItem,
            this.userManagerToolStripMenuItem,
            this.clearDatabaseToolStripMenuItem,
            this.deviceManagerToolStripMenuItem});
            this.settingsToolStripMenuItem.Name = "settingsToolStripMenuItem";
            this.settingsToolStripMenuItem.Size = new System.Drawing.Size(61, 20);
            this.settingsToolStripMenuItem.Text = "Settings";
            // 
            // companySettingsToolStripMenuItem
            // 
            this.companySettingsToolStripMenuItem.Name = "companySettingsToolStripMenuItem";
            this.companySettingsToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.companySettingsToolStripMenuItem.Text = "Company Settings";
            this.companySettingsToolStripMenuItem.Click += new System.EventHandler(this.companySettingsToolStripMenuItem_Click);
            // 
            // printerSettingsToolStripMenuItem
            // 
            this.printerSettingsToolStripMenuItem.Name = "printerSettingsToolStripMenuItem";
            this.printerSettingsToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.printerSettingsToolStripMenuItem.Text = "Printer Settings";
            this.printerSettingsToolStripMenuItem.Click += new System.EventHandler(this.printerSettingsToolStripMenuItem_Click);
            // 
            // passwordResetToolStripMenuItem
            // 
            this.passwordResetToolStripMenuItem.Name = "passwordResetToolStripMenuItem";
            this.passwordResetToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.passwordResetToolStripMenuItem.Text = "Password Reset";
            this.passwordResetToolStripMenuItem.Click += new System.EventHandler(this.passwordResetToolStripMenuItem_Click);
            // 
            // userManagerToolStripMenuItem
            // 
            this.userManagerToolStripMenuItem.Name = "userManagerToolStripMenuItem";
            this.userManagerToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.userManagerToolStripMenuItem.Text = "User Manager";
            this.userManagerToolStripMenuItem.Click += new System.EventHandler(this.userManagerToolStripMenuItem_Click);
            // 
            // clearDatabaseToolStripMenuItem
            // 
            this.clearDatabaseToolStripMenuItem.Name = "clearDatabaseToolStripMenuItem";
            this.clearDatabaseToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.clearDatabaseToolStripMenuItem.Text = "Clear Database";
            this.clearDatabaseToolStripMenuItem.Click += new System.EventHandler(this.clearDatabaseToolStripMenuItem_Click);
            // 
            // deviceManagerToolStripMenuItem
            // 
            this.deviceManagerToolStripMenuItem.Name = "deviceManagerToolStripMenuItem";
            this.deviceManagerToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.deviceManagerToolStripMenuItem.Text = "Device Manager";
            this.deviceManagerToolStripMenuItem.Click += new System.EventHandler(this.deviceManagerToolStripMenuItem_Click);
            // 
            // reportsToolStripMenuItem
            // 
            this.reportsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.viewReportsToolStripMenuItem});
            this.reportsToolStripMenuItem.Name = "reportsToolStripMenuItem";
            this.reportsToolStripMenuItem.Size = new System.Drawing.Size(59, 20);
            this.reportsToolStripMenuItem.Text = "Reports";
            // 
            // viewReportsToolStripMenuItem
            // 
            this.viewReportsToolStripMenuItem.Name = "viewReportsToolStripMenuItem";
            this.viewReportsToolStripMenuItem.Size = new System.Drawing.Size(142, 22);
            this.viewReportsToolStripMenuItem.Text = "View Reports";
            this.viewReportsToolStripMenuItem.Click += new System.EventHandler(this.viewReportsToolStripMenuItem_Click);
            // 
            // helpToolStripMenuItem
            // 
            this.helpToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.aboutToolStripMenuItem,
            this.checkForUpdateToolStripMenuItem});
            this.helpToolStripMenuItem.Name = "helpToolStripMenuItem";
            this.helpToolStripMenuItem.Size = new System.Drawing.Size(44, 20);
            this.helpToolStripMenuItem.Text = "Help";
            // 
            // aboutToolStripMenuItem
            // 
            this.aboutToolStripMenuItem.Name = "aboutToolStripMenuItem";
            this.aboutToolStripMenuItem.Size = new System.Drawing.Size(177, 22);
            this.aboutToolStripMenuItem.Text = "About";
            this.aboutToolStripMenuItem.Click += new System.EventHandler(this.aboutToolStripMenuItem_Click);
            // 
            // checkForUpdateToolStripMenuItem
            // 
            this.checkForUpdateToolStripMenuItem.Name = "checkForUpdateToolStripMenuItem";
            this.checkForUpdateToolStripMenuItem.Size = new System.Drawing.Size(177, 22);
            this.checkForUpdateToolStripMenuItem.Text = "Check For Update...";
            this.checkForUpdateToolStripMenuItem.Click += new System.EventHandler(this.checkForUpdateToolStripMenuItem_Click);
            // 
            // toolStrip2
            // 
            this.toolStrip2.AutoSize = false;
            this.toolStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.saleButton,
            this.authButton,
            this.creditButton,
            this.VoidButton,
            this.PostButton,
            this.captureButton,
            this.CheckButton,
            this.toolStripSeparator1});
            this.toolStrip2.Location = new System.Drawing.Point(0, 24);
            this.toolStrip2.Name = "toolStrip2";
            this.toolStrip2.Size = new System.Drawing.Size(749, 75);
            this.toolStrip2.TabIndex = 6;
            this.toolStrip2.Text = "toolStrip2";
            // 
            // saleButton
            // 
            this.saleButton.AutoSize = false;
            this.saleButton.Image = global::JallaTor.Properties.Resources.menu_sale;
            this.saleButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.saleButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.saleButton.Name = "saleButton";
            this.saleButton.Size = new System.Drawing.Size(65, 72);
            this.saleButton.Text = "Sale";
            this.saleButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.saleButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.saleButton.Click += new System.EventHandler(this.saleButton_Click);
            // 
            // authButton
            // 
            this.authButton.AutoSize = false;
            this.authButton.Image = global::JallaTor.Properties.Resources.menu_authonly;
            this.authButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.authButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.authButton.Name = "authButton";
            this.authButton.Size = new System.Drawing.Size(65, 72);
            this.authButton.Text = "AuthOnly";
            this.authButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.authButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.authButton.Click += new System.EventHandler(this.authButton_Click);
            // 
            // creditButton
            // 
            this.creditButton.AutoSize = false;
            this.creditButton.Image = global::JallaTor.Properties.Resources.menu_credit;
            this.creditButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.creditButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.creditButton.Name = "creditButton";
            this.creditButton.Size = new System.Drawing.Size(65, 72);
            this.creditButton.Text = "Credit";
            this.creditButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.creditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.creditButton.Click += new System.EventHandler(this.creditButton_Click);
            // 
            // VoidButton
            // 
            this.VoidButton.AutoSize = false;
            this.VoidButton.Image = global::JallaTor.Properties.Resources.menu_void;
            this.VoidButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.VoidButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.VoidButton.Name = "VoidButton";
            this.VoidButton.Size = new System.Drawing.Size(65, 72);
            this.VoidButton.Text = "Void";
            this.VoidButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.VoidButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.VoidButton.Click += new System.EventHandler(this.VoidButton_Click);
            // 
            // PostButton
            // 
            this.PostButton.AutoSize = false;
            this.PostButton.Image = global::JallaTor.Properties.Resources.menu_postauth;
            this.PostButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.PostButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PostButton.Name = "PostButton";
            this.PostButton.Size = new System.Drawing.Size(65, 72);
            this.PostButton.Text = "Post Auth";
            this.PostButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.PostButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.PostButton.Click += new System.EventHandler(this.PostButton_Click);
            // 
            // captureButton
            // 
            this.captureButton.AutoSize = false;
            this.captureButton.Image = global::JallaTor.Properties.Resources.menu_capture;
            this.captureButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.captureButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.captureButton.Name = "captureButton";
            this.captureButton.Size = new System.Drawing.Size(65, 72);
            this.captureButton.Text = "Capture";
            this.captureButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.captureButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.captureButton.Click += new System.EventHandler(this.captureButton_Click);
            // 
            // CheckButton
            // 
            this.CheckButton.AutoSize = false;
            this.CheckButton.Image = global::JallaTor.Properties.Resources.menu_check;
            this.CheckButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.CheckButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.CheckButton.Name = "CheckButton";
            this.CheckButton.Size = new System.Drawing.Size(65, 72);
            this.CheckButton.Text = "Check";
            this.CheckButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.CheckButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.CheckButton.Click += new System.EventHandler(this.CheckButton_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 75);
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            // 
            // MainForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.ClientSize = new System.Drawing.Size(749, 712);
            this.Controls.Add(this.toolStrip2);
            this.Controls.Add(this.menuStrip1);
            this.ForeColor = System.Drawing.SystemColors.ControlText;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.IsMdiContainer = true;
            this.MainMenuStrip = this.menuStrip1;
            this.MinimumSize = new System.Drawing.Size(765, 750);
            this.Name = "MainForm";
            this.ShowIcon = false;
            this.Text = "JallaTor - ePay Charge";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.MainForm_FormClosing);
            this.Load += new System.EventHandler(this.MainForm_Load);
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.toolStrip2.ResumeLayout(false);
            this.toolStrip2.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.ToolStripMenuItem fileToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem logOutToolStripMenuItem;
        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem exitToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem transactionsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem saleToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem creditToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem settingsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem authOnlyToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem postAuthorizationToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem voidToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem captureToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem electronicCheckToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem companySettingsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem printerSettingsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem helpToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem aboutToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem reportsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem viewReportsToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem deviceManagerToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem clearDatabaseToolStripMenuItem;
        private System.Windows.Forms.ToolStrip toolStrip2;
        private System.Windows.Forms.ToolStripButton saleButton;
        private System.Windows.Forms.ToolStripButton creditButton;
        private System.Windows.Forms.ToolStripButton authButton;
        private System.Windows.Forms.ToolStripButton PostButton;
        private System.Windows.Forms.ToolStripButton VoidButton;
        private System.Windows.Forms.ToolStripButton captureButton;
        private System.Windows.Forms.ToolStripButton CheckButton;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripMenuItem checkForUpdateToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem userManagerToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem passwordResetToolStripMenuItem;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
    }
}
