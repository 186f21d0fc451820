namespace JallaTor
{
    partial class PrinterSettings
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
            this.checkMerchant = new System.Windows.Forms.CheckBox();
            this.checkCustomer = new System.Windows.Forms.CheckBox();
            this.checkFullPage = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            this.textFont = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.textFontSize = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.textLogoURL = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.textLogoHeight = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.textLogoWidth = new System.Windows.Forms.TextBox();
            this.btnOK = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // checkMerchant
            // 
            this.checkMerchant.AutoSize = true;
            this.checkMerchant.Location = new System.Drawing.Point(15, 12);
            this.checkMerchant.Name = "checkMerchant";
            this.checkMerchant.Size = new System.Drawing.Size(134, 17);
            this.checkMerchant.TabIndex = 0;
            this.checkMerchant.Text = "Print merchant copy";
            this.checkMerchant.UseVisualStyleBackColor = true;
            // 
            // checkCustomer
            // 
            this.checkCustomer.AutoSize = true;
            this.checkCustomer.Location = new System.Drawing.Point(15, 35);
            this.checkCustomer.Name = "checkCustomer";
            this.checkCustomer.Size = new System.Drawing.Size(133, 17);
            this.checkCustomer.TabIndex = 1;
            this.checkCustomer.Text = "Print customer copy";
            this.checkCustomer.UseVisualStyleBackColor = true;
            // 
            // checkFullPage
            // 
            this.checkFullPage.AutoSize = true;
            this.checkFullPage.Location = new System.Drawing.Point(15, 58);
            this.checkFullPage.Name = "checkFullPage";
            this.checkFullPage.Size = new System.Drawing.Size(107, 17);
            this.checkFullPage.TabIndex = 2;
            this.checkFullPage.Text = "Print full page";
            this.checkFullPage.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(12, 90);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(31, 13);
            this.label1.TabIndex = 3;
            this.label1.Text = "Font:";
            // 
            // textFont
            // 
            this.textFont.Location = new System.Drawing.Point(100, 87);
            this.textFont.Name = "textFont";
            this.textFont.Size = new System.Drawing.Size(160, 20);
            this.textFont.TabIndex = 4;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(12, 116);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(52, 13);
            this.label2.TabIndex = 5;
            this.label2.Text = "Font size:";
            // 
            // textFontSize
            // 
            this.textFontSize.Location = new System.Drawing.Point(100, 113);
            this.textFontSize.Name = "textFontSize";
            this.textFontSize.Size = new System.Drawing.Size(60, 20);
            this.textFontSize.TabIndex = 6;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(12, 142);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(59, 13);
            this.label3.TabIndex = 7;
            this.label3.Text = "Logo URL:";
            // 
            // textLogoURL
            // 
            this.textLogoURL.Location = new System.Drawing.Point(100, 139);
            this.textLogoURL.Name = "textLogoURL";
            this.textLogoURL.Size = new System.Drawing.Size(230, 20);
            this.textLogoURL.TabIndex = 8;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(12, 168);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(67, 13);
            this.label4.TabIndex = 9;
            this.label4.Text = "Logo height:";
            // 
            // textLogoHeight
            // 
            this.textLogoHeight.Location = new System.Drawing.Point(100, 165);
            this.textLogoHeight.Name = "textLogoHeight";
            this.textLogoHeight.Size = new System.Drawing.Size(60, 20);
            this.textLogoHeight.TabIndex = 10;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(12, 194);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(63, 13);
            this.label5.TabIndex = 11;
            this.label5.Text = "Logo width:";
            // 
            // textLogoWidth
            // 
            this.textLogoWidth.Location = new System.Drawing.Point(100, 191);
            this.textLogoWidth.Name = "textLogoWidth";
            this.textLogoWidth.Size = new System.Drawing.Size(60, 20);
            this.textLogoWidth.TabIndex = 12;
            // 
            // btnOK
            // 
            this.btnOK.Location = new System.Drawing.Point(174, 225);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(75, 23);
            this.btnOK.TabIndex = 13;
            this.btnOK.Text = "OK";
            this.btnOK.UseVisualStyleBackColor = true;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(255, 225);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 14;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            // 
            // PrinterSettings
            // 
            this.AcceptButton = this.btnOK;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(344, 260);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.textLogoWidth);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.textLogoHeight);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textLogoURL);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.textFontSize);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textFont);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.checkFullPage);
            this.Controls.Add(this.checkCustomer);
            this.Controls.Add(this.checkMerchant);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "PrinterSettings";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Printer Settings";
            this.Load += new System.EventHandler(this.PrinterSettings_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.CheckBox checkMerchant;
        private System.Windows.Forms.CheckBox checkCustomer;
        private System.Windows.Forms.CheckBox checkFullPage;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox textFont;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox textFontSize;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox textLogoURL;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox textLogoHeight;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox textLogoWidth;
        private System.Windows.Forms.Button btnOK;
        private System.Windows.Forms.Button btnCancel;
    }
}
