namespace JallaTor
{
    partial class PostAuthNew
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblCommand = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.textCard = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.textExp = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.textHolder = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.textAuthCode = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.textAmount = new System.Windows.Forms.TextBox();
            this.btnProcess = new System.Windows.Forms.Button();
            this.lblResult = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // lblCommand
            // 
            this.lblCommand.AutoSize = true;
            this.lblCommand.Location = new System.Drawing.Point(20, 15);
            this.lblCommand.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Bold);
            this.lblCommand.Name = "lblCommand";
            this.lblCommand.TabIndex = 0;
            this.lblCommand.Text = "Post Authorization";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(20, 58);
            this.label1.Name = "label1";
            this.label1.TabIndex = 1;
            this.label1.Text = "Card Number";
            // 
            // textCard
            // 
            this.textCard.Location = new System.Drawing.Point(150, 55);
            this.textCard.Name = "textCard";
            this.textCard.Size = new System.Drawing.Size(200, 20);
            this.textCard.MaxLength = 19;
            this.textCard.TabIndex = 2;
            this.textCard.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(20, 88);
            this.label2.Name = "label2";
            this.label2.TabIndex = 3;
            this.label2.Text = "Expiration (MMYY)";
            // 
            // textExp
            // 
            this.textExp.Location = new System.Drawing.Point(150, 85);
            this.textExp.Name = "textExp";
            this.textExp.Size = new System.Drawing.Size(60, 20);
            this.textExp.MaxLength = 4;
            this.textExp.TabIndex = 4;
            this.textExp.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(20, 118);
            this.label3.Name = "label3";
            this.label3.TabIndex = 5;
            this.label3.Text = "Card Holder";
            // 
            // textHolder
            // 
            this.textHolder.Location = new System.Drawing.Point(150, 115);
            this.textHolder.Name = "textHolder";
            this.textHolder.Size = new System.Drawing.Size(200, 20);
            this.textHolder.TabIndex = 6;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(20, 148);
            this.label4.Name = "label4";
            this.label4.TabIndex = 7;
            this.label4.Text = "Authorization Code";
            // 
            // textAuthCode
            // 
            this.textAuthCode.Location = new System.Drawing.Point(150, 145);
            this.textAuthCode.Name = "textAuthCode";
            this.textAuthCode.Size = new System.Drawing.Size(100, 20);
            this.textAuthCode.TabIndex = 8;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(20, 178);
            this.label5.Name = "label5";
            this.label5.TabIndex = 9;
            this.label5.Text = "Amount";
            // 
            // textAmount
            // 
            this.textAmount.Location = new System.Drawing.Point(150, 175);
            this.textAmount.Name = "textAmount";
            this.textAmount.Size = new System.Drawing.Size(100, 20);
            this.textAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.textAmount.TabIndex = 10;
            // 
            // btnProcess
            // 
            this.btnProcess.Location = new System.Drawing.Point(150, 210);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(100, 30);
            this.btnProcess.TabIndex = 11;
            this.btnProcess.Text = "&Process";
            this.btnProcess.UseVisualStyleBackColor = true;
            this.btnProcess.Click += new System.EventHandler(this.btnProcess_Click);
            // 
            // lblResult
            // 
            this.lblResult.Location = new System.Drawing.Point(20, 255);
            this.lblResult.Name = "lblResult";
            this.lblResult.Size = new System.Drawing.Size(400, 130);
            this.lblResult.TabIndex = 12;
            this.lblResult.Text = "";
            // 
            // PostAuthNew
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(440, 400);
            this.Controls.Add(this.lblCommand);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textCard);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textExp);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.textHolder);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textAuthCode);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.textAmount);
            this.Controls.Add(this.btnProcess);
            this.Controls.Add(this.lblResult);
            this.Load += new System.EventHandler(this.PostAuthNew_Load);
            this.Name = "PostAuthNew";
            this.Text = "Post Authorization";
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label lblCommand;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox textCard;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox textExp;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox textHolder;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox textAuthCode;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox textAmount;
        private System.Windows.Forms.Button btnProcess;
        private System.Windows.Forms.Label lblResult;
    }
}
