namespace JallaTor
{
    partial class CheckForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CheckForm));
            this.textRouting = new System.Windows.Forms.TextBox();
            this.textDLState = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.textDLNumber = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.textAccount = new System.Windows.Forms.TextBox();
            this.textHolder = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.lblCommand = new System.Windows.Forms.Label();
            this.textSubtotal = new System.Windows.Forms.TextBox();
            this.textTax = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.labelTotal = new System.Windows.Forms.Label();
            this.panel4 = new System.Windows.Forms.Panel();
            this.label21 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.textPonum = new System.Windows.Forms.TextBox();
            this.textDesc = new System.Windows.Forms.TextBox();
            this.textInvoice = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.textCustnum = new System.Windows.Forms.TextBox();
            this.textOrder = new System.Windows.Forms.TextBox();
            this.label14 = new System.Windows.Forms.Label();
            this.label15 = new System.Windows.Forms.Label();
            this.label16 = new System.Windows.Forms.Label();
            this.textNotes = new System.Windows.Forms.TextBox();
            this.lblBorder = new System.Windows.Forms.Label();
            this.textPhone = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.textCheck = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.label19 = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.comboBox2 = new System.Windows.Forms.ComboBox();
            this.lblProcess = new System.Windows.Forms.Label();
            this.panel3 = new System.Windows.Forms.Panel();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnEmail = new System.Windows.Forms.Button();
            this.lblCvvResult = new System.Windows.Forms.Label();
            this.label28 = new System.Windows.Forms.Label();
            this.lblTranAvsResult = new System.Windows.Forms.Label();
            this.label26 = new System.Windows.Forms.Label();
            this.lblTranAuthCode = new System.Windows.Forms.Label();
            this.label24 = new System.Windows.Forms.Label();
            this.lblTranStatus = new System.Windows.Forms.Label();
            this.label22 = new System.Windows.Forms.Label();
            this.lblTranType = new System.Windows.Forms.Label();
            this.label20 = new System.Windows.Forms.Label();
            this.lblTranid = new System.Windows.Forms.Label();
            this.label18 = new System.Windows.Forms.Label();
            this.lblTranResult = new System.Windows.Forms.Label();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.checkProcessPanel = new System.Windows.Forms.Panel();
            this.checkScannerAnim = new System.Windows.Forms.PictureBox();
            this.button1 = new System.Windows.Forms.Button();
            this.checkProcessLabel = new System.Windows.Forms.Label();
            this.checkAccountValue = new System.Windows.Forms.TextBox();
            this.scanCheck = new System.Windows.Forms.Button();
            this.checkBackImg = new System.Windows.Forms.PictureBox();
            this.checkFrontImg = new System.Windows.Forms.PictureBox();
            this.btnReset = new System.Windows.Forms.Button();
            this.pictureBox2 = new System.Windows.Forms.PictureBox();
            this.btnProcess = new System.Windows.Forms.Button();
            this.pictNotes = new System.Windows.Forms.PictureBox();
            this.panel4.SuspendLayout();
            this.panel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.checkProcessPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.checkScannerAnim)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkBackImg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkFrontImg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictNotes)).BeginInit();
            this.SuspendLayout();
            // 
            // textRouting
            // 
            this.textRouting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textRouting.Location = new System.Drawing.Point(305, 291);
            this.textRouting.Margin = new System.Windows.Forms.Padding(4);
            this.textRouting.Name = "textRouting";
            this.textRouting.Size = new System.Drawing.Size(128, 22);
            this.textRouting.TabIndex = 2;
            this.textRouting.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textRouting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            this.textRouting.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textDLState
            // 
            this.textDLState.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textDLState.Location = new System.Drawing.Point(264, 398);
            this.textDLState.Margin = new System.Windows.Forms.Padding(4);
            this.textDLState.Name = "textDLState";
            this.textDLState.Size = new System.Drawing.Size(35, 22);
            this.textDLState.TabIndex = 6;
            this.textDLState.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textDLState.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textDLState_KeyDown);
            this.textDLState.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label10.Location = new System.Drawing.Point(167, 401);
            this.label10.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(92, 16);
            this.label10.TabIndex = 17;
            this.label10.Text = "License State:";
            // 
            // textDLNumber
            // 
            this.textDLNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textDLNumber.Location = new System.Drawing.Point(305, 372);
            this.textDLNumber.Margin = new System.Windows.Forms.Padding(4);
            this.textDLNumber.Name = "textDLNumber";
            this.textDLNumber.Size = new System.Drawing.Size(128, 22);
            this.textDLNumber.TabIndex = 5;
            this.textDLNumber.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textDLNumber.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textDLNumber_KeyDown);
            this.textDLNumber.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label9.Location = new System.Drawing.Point(185, 375);
            this.label9.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(114, 16);
            this.label9.TabIndex = 15;
            this.label9.Text = "Drivers License #:";
            // 
            // textAccount
            // 
            this.textAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textAccount.Location = new System.Drawing.Point(305, 318);
            this.textAccount.Margin = new System.Windows.Forms.Padding(4);
            this.textAccount.Name = "textAccount";
            this.textAccount.Size = new System.Drawing.Size(128, 22);
            this.textAccount.TabIndex = 3;
            this.textAccount.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            this.textAccount.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textHolder
            // 
            this.textHolder.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textHolder.Location = new System.Drawing.Point(246, 264);
            this.textHolder.Margin = new System.Windows.Forms.Padding(4);
            this.textHolder.Name = "textHolder";
            this.textHolder.Size = new System.Drawing.Size(187, 22);
            this.textHolder.TabIndex = 1;
            this.textHolder.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textHolder.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textHolder_KeyDown);
            this.textHolder.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(230, 321);
            this.label3.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(69, 16);
            this.label3.TabIndex = 11;
            this.label3.Text = "Account #:";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label6.Location = new System.Drawing.Point(198, 294);
            this.label6.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(101, 16);
            this.label6.TabIndex = 10;
            this.label6.Text = "Bank Routing #:";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new System.Drawing.Point(175, 267);
            this.label7.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(68, 16);
            this.label7.TabIndex = 7;
            this.label7.Text = "Customer:";
            // 
            // lblCommand
            // 
            this.lblCommand.AutoSize = true;
            this.lblCommand.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCommand.Location = new System.Drawing.Point(174, 215);
            this.lblCommand.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblCommand.Name = "lblCommand";
            this.lblCommand.Size = new System.Drawing.Size(59, 20);
            this.lblCommand.TabIndex = 57;
            this.lblCommand.Text = "Check";
            // 
            // textSubtotal
            // 
            this.textSubtotal.Location = new System.Drawing.Point(544, 333);
            this.textSubtotal.Margin = new System.Windows.Forms.Padding(4);
            this.textSubtotal.Name = "textSubtotal";
            this.textSubtotal.Size = new System.Drawing.Size(121, 22);
            this.textSubtotal.TabIndex = 10;
            this.textSubtotal.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textSubtotal.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textSubtotal_KeyDown);
            this.textSubtotal.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textSubtotal_KeyPress);
            this.textSubtotal.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textTax
            // 
            this.textTax.Location = new System.Drawing.Point(544, 360);
            this.textTax.Margin = new System.Windows.Forms.Padding(4);
            this.textTax.Name = "textTax";
            this.textTax.Size = new System.Drawing.Size(121, 22);
            this.textTax.TabIndex = 11;
            this.textTax.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textTax.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textTax_KeyDown);
            this.textTax.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textSubtotal_KeyPress);
            this.textTax.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(501, 363);
            this.label12.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(34, 16);
            this.label12.TabIndex = 63;
            this.label12.Text = "Tax:";
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(465, 336);
            this.label11.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(70, 16);
            this.label11.TabIndex = 62;
            this.label11.Text = "Sub-Total:";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label13.Location = new System.Drawing.Point(490, 398);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(45, 18);
            this.label13.TabIndex = 64;
            this.label13.Text = "Total:";
            // 
            // labelTotal
            // 
            this.labelTotal.AutoSize = true;
            this.labelTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelTotal.Location = new System.Drawing.Point(572, 398);
            this.labelTotal.Name = "labelTotal";
            this.labelTotal.Size = new System.Drawing.Size(0, 18);
            this.labelTotal.TabIndex = 65;
            // 
            // panel4
            // 
            this.panel4.Controls.Add(this.label21);
            this.panel4.Controls.Add(this.label5);
            this.panel4.Controls.Add(this.label4);
            this.panel4.Controls.Add(this.label1);
            this.panel4.Controls.Add(this.textPonum);
            this.panel4.Controls.Add(this.textDesc);
            this.panel4.Controls.Add(this.textInvoice);
            this.panel4.Controls.Add(this.label8);
            this.panel4.Controls.Add(this.textCustnum);
            this.panel4.Controls.Add(this.textOrder);
            this.panel4.Controls.Add(this.label14);
            this.panel4.Location = new System.Drawing.Point(170, 461);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(482, 110);
            this.panel4.TabIndex = 12;
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(161, 268);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(41, 13);
            this.label21.TabIndex = 16;
            this.label21.Text = "label21";
            this.label21.Visible = false;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(29, 48);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(64, 16);
            this.label5.TabIndex = 5;
            this.label5.Text = "Invoice #:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(14, 17);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(79, 16);
            this.label4.TabIndex = 4;
            this.label4.Text = "Description:";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(38, 78);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(55, 16);
            this.label1.TabIndex = 6;
            this.label1.Text = "Order #:";
            // 
            // textPonum
            // 
            this.textPonum.Location = new System.Drawing.Point(305, 45);
            this.textPonum.Name = "textPonum";
            this.textPonum.Size = new System.Drawing.Size(134, 22);
            this.textPonum.TabIndex = 10;
            this.textPonum.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textPonum.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textDesc
            // 
            this.textDesc.Location = new System.Drawing.Point(99, 14);
            this.textDesc.Name = "textDesc";
            this.textDesc.Size = new System.Drawing.Size(340, 22);
            this.textDesc.TabIndex = 8;
            this.textDesc.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textDesc.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textInvoice
            // 
            this.textInvoice.Location = new System.Drawing.Point(99, 45);
            this.textInvoice.Name = "textInvoice";
            this.textInvoice.Size = new System.Drawing.Size(123, 22);
            this.textInvoice.TabIndex = 9;
            this.textInvoice.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textInvoice.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(259, 48);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(40, 16);
            this.label8.TabIndex = 7;
            this.label8.Text = "PO #:";
            // 
            // textCustnum
            // 
            this.textCustnum.Location = new System.Drawing.Point(305, 73);
            this.textCustnum.Name = "textCustnum";
            this.textCustnum.Size = new System.Drawing.Size(134, 22);
            this.textCustnum.TabIndex = 12;
            this.textCustnum.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textCustnum.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // textOrder
            // 
            this.textOrder.Location = new System.Drawing.Point(99, 75);
            this.textOrder.Name = "textOrder";
            this.textOrder.Size = new System.Drawing.Size(123, 22);
            this.textOrder.TabIndex = 11;
            this.textOrder.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textOrder.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(252, 78);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(47, 16);
            this.label14.TabIndex = 8;
            this.label14.Text = "Cust #:";
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(185, 442);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(124, 16);
            this.label15.TabIndex = 66;
            this.label15.Text = "Transaction Details";
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Location = new System.Drawing.Point(188, 581);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(44, 16);
            this.label16.TabIndex = 67;
            this.label16.Text = "Notes";
            // 
            // textNotes
            // 
            this.textNotes.Location = new System.Drawing.Point(204, 602);
            this.textNotes.Multiline = true;
            this.textNotes.Name = "textNotes";
            this.textNotes.Size = new System.Drawing.Size(461, 86);
            this.textNotes.TabIndex = 13;
            this.textNotes.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textNotes.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // lblBorder
            // 
            this.lblBorder.BackColor = System.Drawing.Color.DarkGreen;
            this.lblBorder.Location = new System.Drawing.Point(500, 442);
            this.lblBorder.Name = "lblBorder";
            this.lblBorder.Size = new System.Drawing.Size(0, 16);
            this.lblBorder.TabIndex = 69;
            // 
            // textPhone
            // 
            this.textPhone.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textPhone.Location = new System.Drawing.Point(305, 345);
            this.textPhone.Margin = new System.Windows.Forms.Padding(4);
            this.textPhone.Name = "textPhone";
            this.textPhone.Size = new System.Drawing.Size(128, 22);
            this.textPhone.TabIndex = 4;
            this.textPhone.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textPhone.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textPhone_KeyDown);
            this.textPhone.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(239, 348);
            this.label2.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(60, 16);
            this.label2.TabIndex = 78;
            this.label2.Text = "Phone #:";
            // 
            // textCheck
            // 
            this.textCheck.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textCheck.Location = new System.Drawing.Point(370, 398);
            this.textCheck.Margin = new System.Windows.Forms.Padding(4);
            this.textCheck.Name = "textCheck";
            this.textCheck.Size = new System.Drawing.Size(63, 22);
            this.textCheck.TabIndex = 7;
            this.textCheck.GotFocus += new System.EventHandler(this.textField_gotFocus);
            this.textCheck.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textNumber_KeyPress);
            this.textCheck.LostFocus += new System.EventHandler(this.textField_lostFocus);
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label17.Location = new System.Drawing.Point(305, 401);
            this.label17.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(59, 16);
            this.label17.TabIndex = 80;
            this.label17.Text = "Check #:";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Items.AddRange(new object[] {
            "Checking",
            "Savings"});
            this.comboBox1.Location = new System.Drawing.Point(544, 264);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(121, 24);
            this.comboBox1.TabIndex = 8;
            // 
            // label19
            // 
            this.label19.AutoSize = true;
            this.label19.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label19.Location = new System.Drawing.Point(441, 267);
            this.label19.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(94, 16);
            this.label19.TabIndex = 83;
            this.label19.Text = "Account Type:";
            // 
            // label23
            // 
            this.label23.AutoSize = true;
            this.label23.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label23.Location = new System.Drawing.Point(482, 294);
            this.label23.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(53, 16);
            this.label23.TabIndex = 85;
            this.label23.Text = "Format:";
            // 
            // comboBox2
            // 
            this.comboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox2.FormattingEnabled = true;
            this.comboBox2.Items.AddRange(new object[] {
            "-Default-",
            "PPD",
            "CCD",
            "POP"});
            this.comboBox2.Location = new System.Drawing.Point(544, 291);
            this.comboBox2.Name = "comboBox2";
            this.comboBox2.Size = new System.Drawing.Size(121, 24);
            this.comboBox2.TabIndex = 9;
            // 
            // lblProcess
            // 
            this.lblProcess.AutoSize = true;
            this.lblProcess.Location = new System.Drawing.Point(807, 680);
            this.lblProcess.Name = "lblProcess";
            this.lblProcess.Size = new System.Drawing.Size(85, 16);
            this.lblProcess.TabIndex = 75;
            this.lblProcess.Text = "Processing...";
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.btnNew);
            this.panel3.Controls.Add(this.btnPrint);
            this.panel3.Controls.Add(this.btnEmail);
            this.panel3.Controls.Add(this.lblCvvResult);
            this.panel3.Controls.Add(this.label28);
            this.panel3.Controls.Add(this.lblTranAvsResult);
            this.panel3.Controls.Add(this.label26);
            this.panel3.Controls.Add(this.lblTranAuthCode);
            this.panel3.Controls.Add(this.label24);
            this.panel3.Controls.Add(this.lblTranStatus);
            this.panel3.Controls.Add(this.label22);
            this.panel3.Controls.Add(this.lblTranType);
            this.panel3.Controls.Add(this.label20);
            this.panel3.Controls.Add(this.lblTranid);
            this.panel3.Controls.Add(this.label18);
            this.panel3.Controls.Add(this.lblTranResult);
            this.panel3.Controls.Add(this.pictureBox1);
            this.panel3.Location = new System.Drawing.Point(26, 12);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(974, 730);
            this.panel3.TabIndex = 93;
            // 
            // btnNew
            // 
            this.btnNew.BackgroundImage = global::JallaTor.Properties.Resources.green_nb;
            this.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.btnNew.Location = new System.Drawing.Point(452, 620);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(107, 33);
            this.btnNew.TabIndex = 20;
            this.btnNew.Text = "&New";
            this.btnNew.UseVisualStyleBackColor = true;
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.BackgroundImage = global::JallaTor.Properties.Resources.ylw_1;
            this.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.btnPrint.Location = new System.Drawing.Point(339, 620);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(107, 33);
            this.btnPrint.TabIndex = 19;
            this.btnPrint.Text = "Print &Receipt";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnEmail
            // 
            this.btnEmail.BackgroundImage = global::JallaTor.Properties.Resources.blue_1;
            this.btnEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.btnEmail.Location = new System.Drawing.Point(226, 620);
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(107, 33);
            this.btnEmail.TabIndex = 18;
            this.btnEmail.Text = "&Email Receipt";
            this.btnEmail.UseVisualStyleBackColor = true;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // lblCvvResult
            // 
            this.lblCvvResult.AutoSize = true;
            this.lblCvvResult.Location = new System.Drawing.Point(348, 598);
            this.lblCvvResult.Name = "lblCvvResult";
            this.lblCvvResult.Size = new System.Drawing.Size(0, 16);
            this.lblCvvResult.TabIndex = 13;
            // 
            // label28
            // 
            this.label28.AutoSize = true;
            this.label28.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label28.Location = new System.Drawing.Point(205, 598);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(98, 16);
            this.label28.TabIndex = 12;
            this.label28.Text = "CVV2 Result:";
            // 
            // lblTranAvsResult
            // 
            this.lblTranAvsResult.AutoSize = true;
            this.lblTranAvsResult.Location = new System.Drawing.Point(348, 568);
            this.lblTranAvsResult.Name = "lblTranAvsResult";
            this.lblTranAvsResult.Size = new System.Drawing.Size(0, 16);
            this.lblTranAvsResult.TabIndex = 11;
            // 
            // label26
            // 
            this.label26.AutoSize = true;
            this.label26.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label26.Location = new System.Drawing.Point(205, 568);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(90, 16);
            this.label26.TabIndex = 10;
            this.label26.Text = "AVS Result:";
            // 
            // lblTranAuthCode
            // 
            this.lblTranAuthCode.AutoSize = true;
            this.lblTranAuthCode.Location = new System.Drawing.Point(348, 536);
            this.lblTranAuthCode.Name = "lblTranAuthCode";
            this.lblTranAuthCode.Size = new System.Drawing.Size(0, 16);
            this.lblTranAuthCode.TabIndex = 9;
            // 
            // label24
            // 
            this.label24.AutoSize = true;
            this.label24.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label24.Location = new System.Drawing.Point(205, 536);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(83, 16);
            this.label24.TabIndex = 8;
            this.label24.Text = "Auth Code:";
            // 
            // lblTranStatus
            // 
            this.lblTranStatus.AutoSize = true;
            this.lblTranStatus.Location = new System.Drawing.Point(348, 504);
            this.lblTranStatus.Name = "lblTranStatus";
            this.lblTranStatus.Size = new System.Drawing.Size(0, 16);
            this.lblTranStatus.TabIndex = 7;
            // 
            // label22
            // 
            this.label22.AutoSize = true;
            this.label22.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label22.Location = new System.Drawing.Point(205, 504);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(55, 16);
            this.label22.TabIndex = 6;
            this.label22.Text = "Status:";
            // 
            // lblTranType
            // 
            this.lblTranType.AutoSize = true;
            this.lblTranType.Location = new System.Drawing.Point(348, 474);
            this.lblTranType.Name = "lblTranType";
            this.lblTranType.Size = new System.Drawing.Size(0, 16);
            this.lblTranType.TabIndex = 5;
            // 
            // label20
            // 
            this.label20.AutoSize = true;
            this.label20.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label20.Location = new System.Drawing.Point(205, 474);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(48, 16);
            this.label20.TabIndex = 4;
            this.label20.Text = "Type:";
            // 
            // lblTranid
            // 
            this.lblTranid.AutoSize = true;
            this.lblTranid.Location = new System.Drawing.Point(348, 445);
            this.lblTranid.Name = "lblTranid";
            this.lblTranid.Size = new System.Drawing.Size(0, 16);
            this.lblTranid.TabIndex = 3;
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label18.Location = new System.Drawing.Point(205, 445);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(113, 16);
            this.label18.TabIndex = 2;
            this.label18.Text = "Transaction ID:";
            // 
            // lblTranResult
            // 
            this.lblTranResult.AutoSize = true;
            this.lblTranResult.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTranResult.Location = new System.Drawing.Point(279, 51);
            this.lblTranResult.Name = "lblTranResult";
            this.lblTranResult.Size = new System.Drawing.Size(162, 16);
            this.lblTranResult.TabIndex = 1;
            this.lblTranResult.Text = "Transaction Approved";
            // 
            // pictureBox1
            // 
            this.pictureBox1.Image = global::JallaTor.Properties.Resources.responseDeclined;
            this.pictureBox1.Location = new System.Drawing.Point(199, 27);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(74, 68);
            this.pictureBox1.TabIndex = 0;
            this.pictureBox1.TabStop = false;
            // 
            // checkProcessPanel
            // 
            this.checkProcessPanel.BackColor = System.Drawing.Color.Black;
            this.checkProcessPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.checkProcessPanel.Controls.Add(this.checkScannerAnim);
            this.checkProcessPanel.Controls.Add(this.button1);
            this.checkProcessPanel.Controls.Add(this.checkProcessLabel);
            this.checkProcessPanel.Location = new System.Drawing.Point(13, 12);
            this.checkProcessPanel.Name = "checkProcessPanel";
            this.checkProcessPanel.Size = new System.Drawing.Size(983, 733);
            this.checkProcessPanel.TabIndex = 94;
            this.checkProcessPanel.Visible = false;
            // 
            // checkScannerAnim
            // 
            this.checkScannerAnim.Image = global::JallaTor.Properties.Resources.micrKeyboard;
            this.checkScannerAnim.Location = new System.Drawing.Point(319, 110);
            this.checkScannerAnim.Name = "checkScannerAnim";
            this.checkScannerAnim.Size = new System.Drawing.Size(300, 160);
            this.checkScannerAnim.TabIndex = 90;
            this.checkScannerAnim.TabStop = false;
            // 
            // button1
            // 
            this.button1.BackgroundImage = global::JallaTor.Properties.Resources.green_nb;
            this.button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.button1.Font = new System.Drawing.Font("Microsoft Sans Serif", 22.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button1.Location = new System.Drawing.Point(678, 560);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(226, 78);
            this.button1.TabIndex = 89;
            this.button1.TabStop = false;
            this.button1.Text = "Cancel";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // checkProcessLabel
            // 
            this.checkProcessLabel.AutoSize = true;
            this.checkProcessLabel.BackColor = System.Drawing.Color.Black;
            this.checkProcessLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.checkProcessLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 19.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkProcessLabel.ForeColor = System.Drawing.SystemColors.ButtonHighlight;
            this.checkProcessLabel.Location = new System.Drawing.Point(319, 404);
            this.checkProcessLabel.Name = "checkProcessLabel";
            this.checkProcessLabel.Size = new System.Drawing.Size(276, 33);
            this.checkProcessLabel.TabIndex = 0;
            this.checkProcessLabel.Text = "Please insert check...";
            this.checkProcessLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // checkAccountValue
            // 
            this.checkAccountValue.Location = new System.Drawing.Point(1031, 761);
            this.checkAccountValue.Name = "checkAccountValue";
            this.checkAccountValue.Size = new System.Drawing.Size(1, 22);
            this.checkAccountValue.TabIndex = 95;
            // 
            // scanCheck
            // 
            this.scanCheck.BackgroundImage = global::JallaTor.Properties.Resources.green_nb;
            this.scanCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.scanCheck.Location = new System.Drawing.Point(810, 197);
            this.scanCheck.Name = "scanCheck";
            this.scanCheck.Size = new System.Drawing.Size(135, 59);
            this.scanCheck.TabIndex = 88;
            this.scanCheck.TabStop = false;
            this.scanCheck.Text = "Scan Check";
            this.scanCheck.UseVisualStyleBackColor = true;
            this.scanCheck.Click += new System.EventHandler(this.scanCheck_Click);
            // 
            // checkBackImg
            // 
            this.checkBackImg.Location = new System.Drawing.Point(518, 19);
            this.checkBackImg.Name = "checkBackImg";
            this.checkBackImg.Size = new System.Drawing.Size(419, 164);
            this.checkBackImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.checkBackImg.TabIndex = 91;
            this.checkBackImg.TabStop = false;
            // 
            // checkFrontImg
            // 
            this.checkFrontImg.Location = new System.Drawing.Point(76, 21);
            this.checkFrontImg.Name = "checkFrontImg";
            this.checkFrontImg.Size = new System.Drawing.Size(419, 164);
            this.checkFrontImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.checkFrontImg.TabIndex = 90;
            this.checkFrontImg.TabStop = false;
            // 
            // btnReset
            // 
            this.btnReset.BackgroundImage = global::JallaTor.Properties.Resources.blue_1;
            this.btnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.btnReset.Location = new System.Drawing.Point(784, 584);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(135, 59);
            this.btnReset.TabIndex = 87;
            this.btnReset.TabStop = false;
            this.btnReset.Text = "Re&set";
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // pictureBox2
            // 
            this.pictureBox2.Image = global::JallaTor.Properties.Resources.arrow_down_gray;
            this.pictureBox2.Location = new System.Drawing.Point(170, 442);
            this.pictureBox2.Name = "pictureBox2";
            this.pictureBox2.Size = new System.Drawing.Size(19, 19);
            this.pictureBox2.TabIndex = 86;
            this.pictureBox2.TabStop = false;
            this.pictureBox2.Click += new System.EventHandler(this.pictureBox2_Click);
            // 
            // btnProcess
            // 
            this.btnProcess.BackgroundImage = global::JallaTor.Properties.Resources.green_nb;
            this.btnProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.btnProcess.Location = new System.Drawing.Point(784, 659);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(135, 59);
            this.btnProcess.TabIndex = 73;
            this.btnProcess.TabStop = false;
            this.btnProcess.Text = "Process Sale";
            this.btnProcess.UseVisualStyleBackColor = true;
            this.btnProcess.Click += new System.EventHandler(this.btnProcess_Click);
            // 
            // pictNotes
            // 
            this.pictNotes.Image = global::JallaTor.Properties.Resources.arrow_down_gray;
            this.pictNotes.Location = new System.Drawing.Point(170, 581);
            this.pictNotes.Name = "pictNotes";
            this.pictNotes.Size = new System.Drawing.Size(19, 19);
            this.pictNotes.TabIndex = 71;
            this.pictNotes.TabStop = false;
            this.pictNotes.Click += new System.EventHandler(this.pictNotes_Click);
            // 
            // CheckForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(8F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1024, 783);
            this.Controls.Add(this.checkAccountValue);
            this.Controls.Add(this.checkProcessPanel);
            this.Controls.Add(this.panel3);
            this.Controls.Add(this.scanCheck);
            this.Controls.Add(this.checkBackImg);
            this.Controls.Add(this.checkFrontImg);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.pictureBox2);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.comboBox2);
            this.Controls.Add(this.label19);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.textCheck);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.textPhone);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.lblProcess);
            this.Controls.Add(this.btnProcess);
            this.Controls.Add(this.panel4);
            this.Controls.Add(this.pictNotes);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.label16);
            this.Controls.Add(this.textNotes);
            this.Controls.Add(this.lblBorder);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.labelTotal);
            this.Controls.Add(this.textSubtotal);
            this.Controls.Add(this.textTax);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.textRouting);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.textHolder);
            this.Controls.Add(this.textDLState);
            this.Controls.Add(this.textAccount);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.textDLNumber);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.lblCommand);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Margin = new System.Windows.Forms.Padding(4);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "CheckForm";
            this.Text = "Check";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.CheckForm_FormClosing);
            this.Load += new System.EventHandler(this.CheckForm_Load);
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.checkProcessPanel.ResumeLayout(false);
            this.checkProcessPanel.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.checkScannerAnim)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkBackImg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkFrontImg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictNotes)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.TextBox textDLState;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox textDLNumber;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox textAccount;
        private System.Windows.Forms.TextBox textRouting;
        private System.Windows.Forms.TextBox textHolder;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label lblCommand;
        private System.Windows.Forms.TextBox textSubtotal;
        private System.Windows.Forms.TextBox textTax;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label labelTotal;
        private System.Windows.Forms.Panel panel4;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox textPonum;
        private System.Windows.Forms.TextBox textDesc;
        private System.Windows.Forms.TextBox textInvoice;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox textCustnum;
        private System.Windows.Forms.TextBox textOrder;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.PictureBox pictNotes;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.TextBox textNotes;
        private System.Windows.Forms.Label lblBorder;
        private System.Windows.Forms.Button btnProcess;
        private System.Windows.Forms.TextBox textPhone;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox textCheck;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.ComboBox comboBox1;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.ComboBox comboBox2;
        private System.Windows.Forms.PictureBox pictureBox2;
        private System.Windows.Forms.Button btnReset;
        private System.Windows.Forms.PictureBox checkFrontImg;
        private System.Windows.Forms.PictureBox checkBackImg;
        private System.Windows.Forms.Label lblProcess;
        private System.Windows.Forms.Button scanCheck;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.Button btnNew;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnEmail;
        private System.Windows.Forms.Label lblCvvResult;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label lblTranAvsResult;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Label lblTranAuthCode;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label lblTranStatus;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label lblTranType;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label lblTranid;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label lblTranResult;
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.Panel checkProcessPanel;
        private System.Windows.Forms.Label checkProcessLabel;
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.TextBox checkAccountValue;
        private System.Windows.Forms.PictureBox checkScannerAnim;
    }
}
