namespace XW107_demo
{
    partial class Form1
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
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.ckbReverse = new System.Windows.Forms.CheckBox();
            this.checkBox7 = new System.Windows.Forms.CheckBox();
            this.checkBox6 = new System.Windows.Forms.CheckBox();
            this.checkBox5 = new System.Windows.Forms.CheckBox();
            this.checkBox4 = new System.Windows.Forms.CheckBox();
            this.checkBox3 = new System.Windows.Forms.CheckBox();
            this.checkBox2 = new System.Windows.Forms.CheckBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.txtBDoValue = new System.Windows.Forms.TextBox();
            this.textBox1 = new System.Windows.Forms.TextBox();
            this.checkBox0 = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            this.btnWriteDO = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // ckbReverse
            // 
            this.ckbReverse.Location = new System.Drawing.Point(9, 175);
            this.ckbReverse.Name = "ckbReverse";
            this.ckbReverse.Size = new System.Drawing.Size(85, 25);
            this.ckbReverse.TabIndex = 59;
            this.ckbReverse.Text = "DI Reverse";
            // 
            // checkBox7
            // 
            this.checkBox7.Location = new System.Drawing.Point(177, 105);
            this.checkBox7.Name = "checkBox7";
            this.checkBox7.Size = new System.Drawing.Size(50, 21);
            this.checkBox7.TabIndex = 58;
            this.checkBox7.Text = "ch7";
            this.checkBox7.CheckStateChanged += new System.EventHandler(this.checkBox7_CheckStateChanged);
            // 
            // checkBox6
            // 
            this.checkBox6.Location = new System.Drawing.Point(121, 105);
            this.checkBox6.Name = "checkBox6";
            this.checkBox6.Size = new System.Drawing.Size(50, 21);
            this.checkBox6.TabIndex = 57;
            this.checkBox6.Text = "ch6";
            this.checkBox6.CheckStateChanged += new System.EventHandler(this.checkBox6_CheckStateChanged);
            // 
            // checkBox5
            // 
            this.checkBox5.Location = new System.Drawing.Point(65, 105);
            this.checkBox5.Name = "checkBox5";
            this.checkBox5.Size = new System.Drawing.Size(50, 21);
            this.checkBox5.TabIndex = 56;
            this.checkBox5.Text = "ch5";
            this.checkBox5.CheckStateChanged += new System.EventHandler(this.checkBox5_CheckStateChanged);
            // 
            // checkBox4
            // 
            this.checkBox4.Location = new System.Drawing.Point(9, 105);
            this.checkBox4.Name = "checkBox4";
            this.checkBox4.Size = new System.Drawing.Size(50, 21);
            this.checkBox4.TabIndex = 55;
            this.checkBox4.Text = "ch4";
            this.checkBox4.CheckStateChanged += new System.EventHandler(this.checkBox4_CheckStateChanged);
            // 
            // checkBox3
            // 
            this.checkBox3.Location = new System.Drawing.Point(177, 78);
            this.checkBox3.Name = "checkBox3";
            this.checkBox3.Size = new System.Drawing.Size(50, 21);
            this.checkBox3.TabIndex = 54;
            this.checkBox3.Text = "ch3";
            this.checkBox3.CheckStateChanged += new System.EventHandler(this.checkBox3_CheckStateChanged);
            // 
            // checkBox2
            // 
            this.checkBox2.Location = new System.Drawing.Point(121, 78);
            this.checkBox2.Name = "checkBox2";
            this.checkBox2.Size = new System.Drawing.Size(50, 21);
            this.checkBox2.TabIndex = 53;
            this.checkBox2.Text = "ch2";
            this.checkBox2.CheckStateChanged += new System.EventHandler(this.checkBox2_CheckStateChanged);
            // 
            // checkBox1
            // 
            this.checkBox1.Location = new System.Drawing.Point(65, 78);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new System.Drawing.Size(50, 21);
            this.checkBox1.TabIndex = 52;
            this.checkBox1.Text = "ch1";
            this.checkBox1.CheckStateChanged += new System.EventHandler(this.checkBox1_CheckStateChanged);
            // 
            // txtBDoValue
            // 
            this.txtBDoValue.Location = new System.Drawing.Point(112, 27);
            this.txtBDoValue.Name = "txtBDoValue";
            this.txtBDoValue.Size = new System.Drawing.Size(134, 23);
            this.txtBDoValue.TabIndex = 51;
            this.txtBDoValue.Text = "0xFF";
            // 
            // textBox1
            // 
            this.textBox1.Location = new System.Drawing.Point(9, 146);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new System.Drawing.Size(277, 23);
            this.textBox1.TabIndex = 50;
            // 
            // checkBox0
            // 
            this.checkBox0.Location = new System.Drawing.Point(9, 78);
            this.checkBox0.Name = "checkBox0";
            this.checkBox0.Size = new System.Drawing.Size(50, 21);
            this.checkBox0.TabIndex = 49;
            this.checkBox0.Text = "ch0";
            this.checkBox0.CheckStateChanged += new System.EventHandler(this.checkBox0_CheckStateChanged);
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(9, 53);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(97, 22);
            this.label1.Text = "Single channel";
            // 
            // btnWriteDO
            // 
            this.btnWriteDO.Location = new System.Drawing.Point(9, 5);
            this.btnWriteDO.Name = "btnWriteDO";
            this.btnWriteDO.Size = new System.Drawing.Size(97, 45);
            this.btnWriteDO.TabIndex = 48;
            this.btnWriteDO.Text = "Write DO";
            this.btnWriteDO.Click += new System.EventHandler(this.btnWriteDO_Click);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(299, 203);
            this.Controls.Add(this.ckbReverse);
            this.Controls.Add(this.checkBox7);
            this.Controls.Add(this.checkBox6);
            this.Controls.Add(this.checkBox5);
            this.Controls.Add(this.checkBox4);
            this.Controls.Add(this.checkBox3);
            this.Controls.Add(this.checkBox2);
            this.Controls.Add(this.checkBox1);
            this.Controls.Add(this.txtBDoValue);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.checkBox0);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.btnWriteDO);
            this.Name = "Form1";
            this.Text = "XW107_DIO_demo";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.CheckBox ckbReverse;
        private System.Windows.Forms.CheckBox checkBox7;
        private System.Windows.Forms.CheckBox checkBox6;
        private System.Windows.Forms.CheckBox checkBox5;
        private System.Windows.Forms.CheckBox checkBox4;
        private System.Windows.Forms.CheckBox checkBox3;
        private System.Windows.Forms.CheckBox checkBox2;
        private System.Windows.Forms.CheckBox checkBox1;
        private System.Windows.Forms.TextBox txtBDoValue;
        private System.Windows.Forms.TextBox textBox1;
        private System.Windows.Forms.CheckBox checkBox0;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button btnWriteDO;
    }
}
