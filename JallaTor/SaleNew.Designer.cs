namespace JallaTor
{
    partial class SaleNew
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
            this.panelResult = new System.Windows.Forms.Panel();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.lblTranResult = new System.Windows.Forms.Label();
            this.lblTranDetails = new System.Windows.Forms.Label();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnEmail = new System.Windows.Forms.Button();
            this.lblCommand = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.textCard = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.textExp = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.textCode = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.textHolder = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.textStreet = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.textZip = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.textSubtotal = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.textTax = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.labelTotal = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.textDesc = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.textInvoice = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.textPonum = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.textOrder = new System.Windows.Forms.TextBox();
            this.label14 = new System.Windows.Forms.Label();
            this.textCustnum = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.textNotes = new System.Windows.Forms.TextBox();
            this.btnProcess = new System.Windows.Forms.Button();
            this.btnReset = new System.Windows.Forms.Button();
            this.lblProcess = new System.Windows.Forms.Label();
            this.panelResult.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // panelResult
            // 
            this.panelResult.Controls.Add(this.pictureBox1);
            this.panelResult.Controls.Add(this.lblTranResult);
            this.panelResult.Controls.Add(this.lblTranDetails);
            this.panelResult.Controls.Add(this.btnNew);
            this.panelResult.Controls.Add(this.btnPrint);
            this.panelResult.Controls.Add(this.btnEmail);
            this.panelResult.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelResult.Name = "panelResult";
            this.panelResult.TabIndex = 0;
            this.panelResult.Visible = false;
            // 
            // pictureBox1
            // 
            this.pictureBox1.Location = new System.Drawing.Point(20, 20);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(48, 48);
            this.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox1.TabIndex = 1;
            this.pictureBox1.TabStop = false;
            // 
            // lblTranResult
            // 
            this.lblTranResult.AutoSize = true;
            this.lblTranResult.Location = new System.Drawing.Point(80, 30);
            this.lblTranResult.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Bold);
            this.lblTranResult.Name = "lblTranResult";
            this.lblTranResult.TabIndex = 2;
            this.lblTranResult.Text = "";
            // 
            // lblTranDetails
            // 
            this.lblTranDetails.Location = new System.Drawing.Point(20, 90);
            this.lblTranDetails.Name = "lblTranDetails";
            this.lblTranDetails.Size = new System.Drawing.Size(500, 150);
            this.lblTranDetails.TabIndex = 3;
            this.lblTranDetails.Text = "";
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(20, 260);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(100, 30);
            this.btnNew.TabIndex = 4;
            this.btnNew.Text = "&New";
            this.btnNew.UseVisualStyleBackColor = true;
            this.btnNew.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(130, 260);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(100, 30);
            this.btnPrint.TabIndex = 5;
            this.btnPrint.Text = "&Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnEmail
            // 
            this.btnEmail.Location = new System.Drawing.Point(240, 260);
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(100, 30);
            this.btnEmail.TabIndex = 6;
            this.btnEmail.Text = "&Email";
            this.btnEmail.UseVisualStyleBackColor = true;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // lblCommand
            // 
            this.lblCommand.AutoSize = true;
            this.lblCommand.Location = new System.Drawing.Point(20, 15);
            this.lblCommand.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Bold);
            this.lblCommand.Name = "lblCommand";
            this.lblCommand.TabIndex = 7;
            this.lblCommand.Text = "Sale";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(20, 58);
            this.label1.Name = "label1";
            this.label1.TabIndex = 8;
            this.label1.Text = "Card Number";
            // 
            // textCard
            // 
            this.textCard.Location = new System.Drawing.Point(150, 55);
            this.textCard.Name = "textCard";
            this.textCard.Size = new System.Drawing.Size(200, 20);
            this.textCard.MaxLength = 19;
            this.textCard.TabIndex = 9;
            this.textCard.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(20, 88);
            this.label2.Name = "label2";
            this.label2.TabIndex = 10;
            this.label2.Text = "Expiration (MMYY)";
            // 
            // textExp
            // 
            this.textExp.Location = new System.Drawing.Point(150, 85);
            this.textExp.Name = "textExp";
            this.textExp.Size = new System.Drawing.Size(60, 20);
            this.textExp.MaxLength = 4;
            this.textExp.TabIndex = 11;
            this.textExp.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(230, 88);
            this.label3.Name = "label3";
            this.label3.TabIndex = 12;
            this.label3.Text = "Card Code";
            // 
            // textCode
            // 
            this.textCode.Location = new System.Drawing.Point(310, 85);
            this.textCode.Name = "textCode";
            this.textCode.Size = new System.Drawing.Size(40, 20);
            this.textCode.MaxLength = 4;
            this.textCode.TabIndex = 13;
            this.textCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(20, 118);
            this.label4.Name = "label4";
            this.label4.TabIndex = 14;
            this.label4.Text = "Card Holder";
            // 
            // textHolder
            // 
            this.textHolder.Location = new System.Drawing.Point(150, 115);
            this.textHolder.Name = "textHolder";
            this.textHolder.Size = new System.Drawing.Size(200, 20);
            this.textHolder.TabIndex = 15;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(20, 148);
            this.label5.Name = "label5";
            this.label5.TabIndex = 16;
            this.label5.Text = "Street";
            // 
            // textStreet
            // 
            this.textStreet.Location = new System.Drawing.Point(150, 145);
            this.textStreet.Name = "textStreet";
            this.textStreet.Size = new System.Drawing.Size(200, 20);
            this.textStreet.TabIndex = 17;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(20, 178);
            this.label6.Name = "label6";
            this.label6.TabIndex = 18;
            this.label6.Text = "Zip";
            // 
            // textZip
            // 
            this.textZip.Location = new System.Drawing.Point(150, 175);
            this.textZip.Name = "textZip";
            this.textZip.Size = new System.Drawing.Size(80, 20);
            this.textZip.TabIndex = 19;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(20, 218);
            this.label7.Name = "label7";
            this.label7.TabIndex = 20;
            this.label7.Text = "Subtotal";
            // 
            // textSubtotal
            // 
            this.textSubtotal.Location = new System.Drawing.Point(150, 215);
            this.textSubtotal.Name = "textSubtotal";
            this.textSubtotal.Size = new System.Drawing.Size(100, 20);
            this.textSubtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.textSubtotal.TabIndex = 21;
            this.textSubtotal.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textSubtotal_KeyDown);
            this.textSubtotal.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textAmount_KeyPress);
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(20, 248);
            this.label8.Name = "label8";
            this.label8.TabIndex = 22;
            this.label8.Text = "Tax";
            // 
            // textTax
            // 
            this.textTax.Location = new System.Drawing.Point(150, 245);
            this.textTax.Name = "textTax";
            this.textTax.Size = new System.Drawing.Size(100, 20);
            this.textTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.textTax.TabIndex = 23;
            this.textTax.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textTax_KeyDown);
            this.textTax.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textAmount_KeyPress);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(20, 278);
            this.label9.Name = "label9";
            this.label9.TabIndex = 24;
            this.label9.Text = "Total";
            // 
            // labelTotal
            // 
            this.labelTotal.AutoSize = true;
            this.labelTotal.Location = new System.Drawing.Point(150, 278);
            this.labelTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
            this.labelTotal.Name = "labelTotal";
            this.labelTotal.TabIndex = 25;
            this.labelTotal.Text = "";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(20, 318);
            this.label10.Name = "label10";
            this.label10.TabIndex = 26;
            this.label10.Text = "Description";
            // 
            // textDesc
            // 
            this.textDesc.Location = new System.Drawing.Point(150, 315);
            this.textDesc.Name = "textDesc";
            this.textDesc.Size = new System.Drawing.Size(370, 20);
            this.textDesc.TabIndex = 27;
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(20, 348);
            this.label11.Name = "label11";
            this.label11.TabIndex = 28;
            this.label11.Text = "Invoice";
            // 
            // textInvoice
            // 
            this.textInvoice.Location = new System.Drawing.Point(150, 345);
            this.textInvoice.Name = "textInvoice";
            this.textInvoice.Size = new System.Drawing.Size(120, 20);
            this.textInvoice.TabIndex = 29;
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(300, 348);
            this.label12.Name = "label12";
            this.label12.TabIndex = 30;
            this.label12.Text = "PO Number";
            // 
            // textPonum
            // 
            this.textPonum.Location = new System.Drawing.Point(400, 345);
            this.textPonum.Name = "textPonum";
            this.textPonum.Size = new System.Drawing.Size(120, 20);
            this.textPonum.TabIndex = 31;
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(20, 378);
            this.label13.Name = "label13";
            this.label13.TabIndex = 32;
            this.label13.Text = "Order ID";
            // 
            // textOrder
            // 
            this.textOrder.Location = new System.Drawing.Point(150, 375);
            this.textOrder.Name = "textOrder";
            this.textOrder.Size = new System.Drawing.Size(120, 20);
            this.textOrder.TabIndex = 33;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(300, 378);
            this.label14.Name = "label14";
            this.label14.TabIndex = 34;
            this.label14.Text = "Customer ID";
            // 
            // textCustnum
            // 
            this.textCustnum.Location = new System.Drawing.Point(400, 375);
            this.textCustnum.Name = "textCustnum";
            this.textCustnum.Size = new System.Drawing.Size(120, 20);
            this.textCustnum.TabIndex = 35;
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(20, 408);
            this.label15.Name = "label15";
            this.label15.TabIndex = 36;
            this.label15.Text = "Notes";
            // 
            // textNotes
            // 
            this.textNotes.Location = new System.Drawing.Point(150, 405);
            this.textNotes.Multiline = true;
            this.textNotes.Name = "textNotes";
            this.textNotes.Size = new System.Drawing.Size(370, 60);
            this.textNotes.TabIndex = 37;
            // 
            // btnProcess
            // 
            this.btnProcess.Location = new System.Drawing.Point(150, 485);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(100, 30);
            this.btnProcess.TabIndex = 38;
            this.btnProcess.Text = "&Process";
            this.btnProcess.UseVisualStyleBackColor = true;
            this.btnProcess.Click += new System.EventHandler(this.btnProcess_Click);
            // 
            // btnReset
            // 
            this.btnReset.Location = new System.Drawing.Point(270, 485);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(100, 30);
            this.btnReset.TabIndex = 39;
            this.btnReset.Text = "&Reset";
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // lblProcess
            // 
            this.lblProcess.AutoSize = true;
            this.lblProcess.Location = new System.Drawing.Point(390, 493);
            this.lblProcess.Name = "lblProcess";
            this.lblProcess.TabIndex = 40;
            this.lblProcess.Text = "Processing...";
            // 
            // SaleNew
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(550, 535);
            this.Controls.Add(this.panelResult);
            this.Controls.Add(this.lblCommand);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textCard);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textExp);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.textCode);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textHolder);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.textStreet);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.textZip);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.textSubtotal);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.textTax);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.labelTotal);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.textDesc);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.textInvoice);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.textPonum);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.textOrder);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.textCustnum);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.textNotes);
            this.Controls.Add(this.btnProcess);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.lblProcess);
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.SaleNew_KeyPress);
            this.Load += new System.EventHandler(this.SaleNew_Load);
            this.Name = "SaleNew";
            this.Text = "Sale";
            this.panelResult.ResumeLayout(false);
            this.panelResult.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Panel panelResult;
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.Label lblTranResult;
        private System.Windows.Forms.Label lblTranDetails;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnEmail;
        private System.Windows.Forms.Label lblCommand;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox textCard;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox textExp;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox textCode;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox textHolder;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox textStreet;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox textZip;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox textSubtotal;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox textTax;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label labelTotal;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox textDesc;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.TextBox textInvoice;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.TextBox textPonum;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.TextBox textOrder;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.TextBox textCustnum;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox textNotes;
        private System.Windows.Forms.Button btnProcess;
        private System.Windows.Forms.Button btnReset;
        private System.Windows.Forms.Label lblProcess;
    }
}
