namespace Meteo.Settings
{
    partial class LogSettings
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
            this.gvlGBox = new GroupBoxBorder();
            this.Splitting = new GroupBoxBorder();
            this.ByTime = new System.Windows.Forms.RadioButton();
            this.Disable = new System.Windows.Forms.RadioButton();
            this.fileSize = new System.Windows.Forms.MaskedTextBox();
            this.ByFileSize = new System.Windows.Forms.RadioButton();
            this.manualTime = new System.Windows.Forms.MaskedTextBox();
            this.ApplyButton = new System.Windows.Forms.Button();
            this.groupBox2 = new GroupBoxBorder();
            this.FileLoc = new System.Windows.Forms.TextBox();
            this.ChangeButton = new System.Windows.Forms.Button();
            this.dbGBox = new GroupBoxBorder();
            this.dbBtn = new System.Windows.Forms.Button();
            this.pwBox = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.portBox = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.dbBox = new System.Windows.Forms.TextBox();
            this.ipBox = new System.Windows.Forms.TextBox();
            this.userBox = new System.Windows.Forms.TextBox();
            this.gvlGBox.SuspendLayout();
            this.Splitting.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.dbGBox.SuspendLayout();
            this.SuspendLayout();
            // 
            // gvlGBox
            // 
            this.gvlGBox.BorderColor = System.Drawing.Color.Black;
            this.gvlGBox.CheckBox = false;
            this.gvlGBox.CheckBoxChecked = false;
            this.gvlGBox.Controls.Add(this.Splitting);
            this.gvlGBox.Controls.Add(this.groupBox2);
            this.gvlGBox.Location = new System.Drawing.Point(3, 3);
            this.gvlGBox.Name = "gvlGBox";
            this.gvlGBox.Size = new System.Drawing.Size(487, 389);
            this.gvlGBox.TabIndex = 25;
            this.gvlGBox.TabStop = false;
            this.gvlGBox.Text = "GVL File";
            // 
            // Splitting
            // 
            this.Splitting.BorderColor = System.Drawing.Color.Black;
            this.Splitting.CheckBox = false;
            this.Splitting.CheckBoxChecked = false;
            this.Splitting.Controls.Add(this.ByTime);
            this.Splitting.Controls.Add(this.Disable);
            this.Splitting.Controls.Add(this.fileSize);
            this.Splitting.Controls.Add(this.ByFileSize);
            this.Splitting.Controls.Add(this.manualTime);
            this.Splitting.Controls.Add(this.ApplyButton);
            this.Splitting.Location = new System.Drawing.Point(6, 37);
            this.Splitting.Name = "Splitting";
            this.Splitting.Size = new System.Drawing.Size(468, 241);
            this.Splitting.TabIndex = 22;
            this.Splitting.TabStop = false;
            this.Splitting.Text = "Splitting";
            // 
            // ByTime
            // 
            this.ByTime.AutoSize = true;
            this.ByTime.Checked = true;
            this.ByTime.Location = new System.Drawing.Point(11, 41);
            this.ByTime.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.ByTime.Name = "ByTime";
            this.ByTime.Size = new System.Drawing.Size(93, 17);
            this.ByTime.TabIndex = 12;
            this.ByTime.TabStop = true;
            this.ByTime.Text = "By time hh:mm";
            this.ByTime.UseVisualStyleBackColor = true;
            this.ByTime.CheckedChanged += new System.EventHandler(this.ByTime_CheckedChanged);
            this.ByTime.Paint += new System.Windows.Forms.PaintEventHandler(this.OnPaint);
            // 
            // Disable
            // 
            this.Disable.AutoSize = true;
            this.Disable.Location = new System.Drawing.Point(11, 139);
            this.Disable.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.Disable.Name = "Disable";
            this.Disable.Size = new System.Drawing.Size(114, 17);
            this.Disable.TabIndex = 13;
            this.Disable.Text = "Disable file splitting";
            this.Disable.UseVisualStyleBackColor = true;
            this.Disable.CheckedChanged += new System.EventHandler(this.Disable_CheckedChanged);
            this.Disable.Paint += new System.Windows.Forms.PaintEventHandler(this.OnPaint);
            // 
            // fileSize
            // 
            this.fileSize.Location = new System.Drawing.Point(275, 89);
            this.fileSize.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.fileSize.Mask = "0000 kbytes";
            this.fileSize.Name = "fileSize";
            this.fileSize.Size = new System.Drawing.Size(179, 38);
            this.fileSize.TabIndex = 21;
            this.fileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.fileSize.ValidatingType = typeof(System.DateTime);
            // 
            // ByFileSize
            // 
            this.ByFileSize.AutoSize = true;
            this.ByFileSize.Location = new System.Drawing.Point(11, 90);
            this.ByFileSize.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.ByFileSize.Name = "ByFileSize";
            this.ByFileSize.Size = new System.Drawing.Size(74, 17);
            this.ByFileSize.TabIndex = 14;
            this.ByFileSize.Text = "By file size";
            this.ByFileSize.UseVisualStyleBackColor = true;
            this.ByFileSize.CheckedChanged += new System.EventHandler(this.ByFileSize_CheckedChanged);
            this.ByFileSize.Paint += new System.Windows.Forms.PaintEventHandler(this.OnPaint);
            // 
            // manualTime
            // 
            this.manualTime.Location = new System.Drawing.Point(275, 40);
            this.manualTime.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.manualTime.Mask = "00:00";
            this.manualTime.Name = "manualTime";
            // Mono's MaskedTextBox raises no KeyPress, so there only the mask refuses a space.
            this.manualTime.ResetOnSpace = false;
            this.manualTime.Size = new System.Drawing.Size(179, 38);
            this.manualTime.TabIndex = 20;
            this.manualTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.manualTime.ValidatingType = typeof(System.DateTime);
            this.manualTime.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.checkKeyPress);
            // 
            // ApplyButton
            // 
            this.ApplyButton.Location = new System.Drawing.Point(275, 188);
            this.ApplyButton.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.ApplyButton.Name = "ApplyButton";
            this.ApplyButton.Size = new System.Drawing.Size(179, 43);
            this.ApplyButton.TabIndex = 15;
            this.ApplyButton.Text = "Apply";
            this.ApplyButton.UseVisualStyleBackColor = true;
            this.ApplyButton.Click += new System.EventHandler(this.ApplyButton_Click);
            // 
            // groupBox2
            // 
            this.groupBox2.BorderColor = System.Drawing.Color.Black;
            this.groupBox2.CheckBox = false;
            this.groupBox2.CheckBoxChecked = false;
            this.groupBox2.Controls.Add(this.FileLoc);
            this.groupBox2.Controls.Add(this.ChangeButton);
            this.groupBox2.Location = new System.Drawing.Point(6, 284);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(468, 92);
            this.groupBox2.TabIndex = 23;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Log location";
            // 
            // FileLoc
            // 
            this.FileLoc.Location = new System.Drawing.Point(11, 41);
            this.FileLoc.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.FileLoc.Name = "FileLoc";
            this.FileLoc.ReadOnly = true;
            this.FileLoc.Size = new System.Drawing.Size(300, 38);
            this.FileLoc.TabIndex = 17;
            // 
            // ChangeButton
            // 
            this.ChangeButton.Location = new System.Drawing.Point(320, 39);
            this.ChangeButton.Name = "ChangeButton";
            this.ChangeButton.Size = new System.Drawing.Size(134, 43);
            this.ChangeButton.TabIndex = 18;
            this.ChangeButton.Text = "Change";
            this.ChangeButton.UseVisualStyleBackColor = true;
            this.ChangeButton.Click += new System.EventHandler(this.ChangeButton_Click);
            // 
            // dbGBox
            // 
            this.dbGBox.BorderColor = System.Drawing.Color.Black;
            this.dbGBox.CheckBox = true;
            this.dbGBox.CheckBoxChecked = false;
            this.dbGBox.Controls.Add(this.dbBtn);
            this.dbGBox.Controls.Add(this.pwBox);
            this.dbGBox.Controls.Add(this.label2);
            this.dbGBox.Controls.Add(this.label3);
            this.dbGBox.Controls.Add(this.label4);
            this.dbGBox.Controls.Add(this.label5);
            this.dbGBox.Controls.Add(this.portBox);
            this.dbGBox.Controls.Add(this.label6);
            this.dbGBox.Controls.Add(this.dbBox);
            this.dbGBox.Controls.Add(this.ipBox);
            this.dbGBox.Controls.Add(this.userBox);
            this.dbGBox.Location = new System.Drawing.Point(496, 3);
            this.dbGBox.Name = "dbGBox";
            this.dbGBox.Size = new System.Drawing.Size(422, 389);
            this.dbGBox.TabIndex = 24;
            this.dbGBox.TabStop = false;
            this.dbGBox.Text = "Database";
            // 
            // dbBtn
            // 
            this.dbBtn.Location = new System.Drawing.Point(225, 285);
            this.dbBtn.Margin = new System.Windows.Forms.Padding(8, 7, 8, 7);
            this.dbBtn.Name = "dbBtn";
            this.dbBtn.Size = new System.Drawing.Size(179, 43);
            this.dbBtn.TabIndex = 20;
            this.dbBtn.Text = "Connect";
            this.dbBtn.UseVisualStyleBackColor = true;
            this.dbBtn.Click += new System.EventHandler(this.dbBtn_Click);
            // 
            // pwBox
            // 
            this.pwBox.Location = new System.Drawing.Point(225, 236);
            this.pwBox.Name = "pwBox";
            this.pwBox.Size = new System.Drawing.Size(179, 38);
            this.pwBox.TabIndex = 21;
            this.pwBox.UseSystemPasswordChar = true;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(6, 43);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(152, 31);
            this.label2.TabIndex = 12;
            this.label2.Text = "IP address:";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(6, 92);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(162, 31);
            this.label3.TabIndex = 13;
            this.label3.Text = "Login name:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(6, 141);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(213, 31);
            this.label4.TabIndex = 14;
            this.label4.Text = "Database name:";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(6, 190);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(72, 31);
            this.label5.TabIndex = 15;
            this.label5.Text = "Port:";
            // 
            // portBox
            // 
            this.portBox.Location = new System.Drawing.Point(225, 187);
            this.portBox.Name = "portBox";
            this.portBox.Size = new System.Drawing.Size(179, 38);
            this.portBox.TabIndex = 20;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(6, 239);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(142, 31);
            this.label6.TabIndex = 16;
            this.label6.Text = "Password:";
            // 
            // dbBox
            // 
            this.dbBox.Location = new System.Drawing.Point(225, 138);
            this.dbBox.Name = "dbBox";
            this.dbBox.Size = new System.Drawing.Size(179, 38);
            this.dbBox.TabIndex = 19;
            // 
            // ipBox
            // 
            this.ipBox.Location = new System.Drawing.Point(225, 40);
            this.ipBox.Name = "ipBox";
            this.ipBox.Size = new System.Drawing.Size(179, 38);
            this.ipBox.TabIndex = 17;
            // 
            // userBox
            // 
            this.userBox.Location = new System.Drawing.Point(225, 89);
            this.userBox.Name = "userBox";
            this.userBox.Size = new System.Drawing.Size(179, 38);
            this.userBox.TabIndex = 18;
            // 
            // LogSettings
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(16F, 31F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.CategoryPath = "Log ";
            this.Controls.Add(this.gvlGBox);
            this.Controls.Add(this.dbGBox);
            this.DisplayName = "Log Settings";
            this.HeightChange = 395;
            this.Location = new System.Drawing.Point(0, 0);
            this.Margin = new System.Windows.Forms.Padding(21, 17, 21, 17);
            this.Name = "LogSettings";
            this.Size = new System.Drawing.Size(921, 395);
            this.WidthChange = 921;
            this.gvlGBox.ResumeLayout(false);
            this.Splitting.ResumeLayout(false);
            this.Splitting.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.dbGBox.ResumeLayout(false);
            this.dbGBox.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.MaskedTextBox manualTime;
        private System.Windows.Forms.TextBox FileLoc;
        private System.Windows.Forms.Button ChangeButton;
        private System.Windows.Forms.Button ApplyButton;
        private System.Windows.Forms.RadioButton ByFileSize;
        private System.Windows.Forms.RadioButton Disable;
        private System.Windows.Forms.RadioButton ByTime;
        private System.Windows.Forms.MaskedTextBox fileSize;
        private GroupBoxBorder Splitting;
        private GroupBoxBorder groupBox2;
        private GroupBoxBorder dbGBox;
        private System.Windows.Forms.Button dbBtn;
        private System.Windows.Forms.TextBox pwBox;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox portBox;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox dbBox;
        private System.Windows.Forms.TextBox ipBox;
        private System.Windows.Forms.TextBox userBox;
        private GroupBoxBorder gvlGBox;
    }
}
