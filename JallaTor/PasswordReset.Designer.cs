namespace JallaTor
{
    partial class PasswordReset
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
            this.labelUser = new System.Windows.Forms.Label();
            this.lblUser = new System.Windows.Forms.Label();
            this.labelCurrent = new System.Windows.Forms.Label();
            this.textCurrent = new System.Windows.Forms.TextBox();
            this.labelQuestion = new System.Windows.Forms.Label();
            this.lblQuestion = new System.Windows.Forms.Label();
            this.labelAnswer = new System.Windows.Forms.Label();
            this.textAnswer = new System.Windows.Forms.TextBox();
            this.labelNew = new System.Windows.Forms.Label();
            this.textNew = new System.Windows.Forms.TextBox();
            this.labelConfirm = new System.Windows.Forms.Label();
            this.textConfirm = new System.Windows.Forms.TextBox();
            this.btnOK = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.SuspendLayout();
            this.labelUser.AutoSize = true;
            this.labelUser.Location = new System.Drawing.Point(15, 18);
            this.labelUser.Name = "labelUser";
            this.labelUser.Text = "User Name:";
            this.lblUser.AutoSize = true;
            this.lblUser.Location = new System.Drawing.Point(140, 18);
            this.lblUser.Name = "lblUser";
            this.lblUser.Text = "";
            this.labelCurrent.AutoSize = true;
            this.labelCurrent.Location = new System.Drawing.Point(15, 44);
            this.labelCurrent.Name = "labelCurrent";
            this.labelCurrent.Text = "Current Password:";
            this.textCurrent.Location = new System.Drawing.Point(140, 41);
            this.textCurrent.Name = "textCurrent";
            this.textCurrent.PasswordChar = '*';
            this.textCurrent.Size = new System.Drawing.Size(170, 20);
            this.textCurrent.TabIndex = 0;
            this.labelQuestion.AutoSize = true;
            this.labelQuestion.Location = new System.Drawing.Point(15, 70);
            this.labelQuestion.Name = "labelQuestion";
            this.labelQuestion.Text = "Security Question:";
            this.lblQuestion.AutoSize = true;
            this.lblQuestion.Location = new System.Drawing.Point(140, 70);
            this.lblQuestion.Name = "lblQuestion";
            this.lblQuestion.Text = "";
            this.labelAnswer.AutoSize = true;
            this.labelAnswer.Location = new System.Drawing.Point(15, 96);
            this.labelAnswer.Name = "labelAnswer";
            this.labelAnswer.Text = "Answer:";
            this.textAnswer.Location = new System.Drawing.Point(140, 93);
            this.textAnswer.Name = "textAnswer";
            this.textAnswer.Size = new System.Drawing.Size(170, 20);
            this.textAnswer.TabIndex = 1;
            this.labelNew.AutoSize = true;
            this.labelNew.Location = new System.Drawing.Point(15, 122);
            this.labelNew.Name = "labelNew";
            this.labelNew.Text = "New Password:";
            this.textNew.Location = new System.Drawing.Point(140, 119);
            this.textNew.Name = "textNew";
            this.textNew.PasswordChar = '*';
            this.textNew.Size = new System.Drawing.Size(170, 20);
            this.textNew.TabIndex = 2;
            this.labelConfirm.AutoSize = true;
            this.labelConfirm.Location = new System.Drawing.Point(15, 148);
            this.labelConfirm.Name = "labelConfirm";
            this.labelConfirm.Text = "Confirm Password:";
            this.textConfirm.Location = new System.Drawing.Point(140, 145);
            this.textConfirm.Name = "textConfirm";
            this.textConfirm.PasswordChar = '*';
            this.textConfirm.Size = new System.Drawing.Size(170, 20);
            this.textConfirm.TabIndex = 3;
            this.btnOK.Location = new System.Drawing.Point(184, 180);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(75, 23);
            this.btnOK.TabIndex = 4;
            this.btnOK.Text = "OK";
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(265, 180);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "Cancel";
            this.AcceptButton = this.btnOK;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(355, 215);
            this.Controls.Add(this.labelUser);
            this.Controls.Add(this.lblUser);
            this.Controls.Add(this.labelCurrent);
            this.Controls.Add(this.textCurrent);
            this.Controls.Add(this.labelQuestion);
            this.Controls.Add(this.lblQuestion);
            this.Controls.Add(this.labelAnswer);
            this.Controls.Add(this.textAnswer);
            this.Controls.Add(this.labelNew);
            this.Controls.Add(this.textNew);
            this.Controls.Add(this.labelConfirm);
            this.Controls.Add(this.textConfirm);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "PasswordReset";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Password Reset";
            this.Load += new System.EventHandler(this.PasswordReset_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label labelUser;
        private System.Windows.Forms.Label lblUser;
        private System.Windows.Forms.Label labelCurrent;
        private System.Windows.Forms.TextBox textCurrent;
        private System.Windows.Forms.Label labelQuestion;
        private System.Windows.Forms.Label lblQuestion;
        private System.Windows.Forms.Label labelAnswer;
        private System.Windows.Forms.TextBox textAnswer;
        private System.Windows.Forms.Label labelNew;
        private System.Windows.Forms.TextBox textNew;
        private System.Windows.Forms.Label labelConfirm;
        private System.Windows.Forms.TextBox textConfirm;
        private System.Windows.Forms.Button btnOK;
        private System.Windows.Forms.Button btnCancel;
    }
}
