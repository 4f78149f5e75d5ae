namespace WindowsFormsApplication1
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
            this.fldrSet = new System.Windows.Forms.FolderBrowserDialog();
            this.cmdSetStart = new System.Windows.Forms.Button();
            this.lblCurPath = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.chkEnablePre = new System.Windows.Forms.CheckBox();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.txtExt = new System.Windows.Forms.TextBox();
            this.lblFileExt = new System.Windows.Forms.Label();
            this.chkFiles = new System.Windows.Forms.CheckBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.txtEndNum = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtStartNum = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.txtSuf = new System.Windows.Forms.TextBox();
            this.chkEnableSuf = new System.Windows.Forms.CheckBox();
            this.txtPre = new System.Windows.Forms.TextBox();
            this.cmdStart = new System.Windows.Forms.Button();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.SuspendLayout();
            // 
            // fldrSet
            // 
            this.fldrSet.Description = "Select a folder to place new files/folders within.";
            // 
            // cmdSetStart
            // 
            this.cmdSetStart.Location = new System.Drawing.Point(12, 12);
            this.cmdSetStart.Name = "cmdSetStart";
            this.cmdSetStart.Size = new System.Drawing.Size(100, 23);
            this.cmdSetStart.TabIndex = 0;
            this.cmdSetStart.Text = "&Set starting folder";
            this.cmdSetStart.UseVisualStyleBackColor = true;
            this.cmdSetStart.Click += new System.EventHandler(this.cmdSetStart_Click);
            // 
            // lblCurPath
            // 
            this.lblCurPath.AutoSize = true;
            this.lblCurPath.Location = new System.Drawing.Point(185, 17);
            this.lblCurPath.Name = "lblCurPath";
            this.lblCurPath.Size = new System.Drawing.Size(67, 13);
            this.lblCurPath.TabIndex = 1;
            this.lblCurPath.Text = "Not selected";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(118, 17);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(69, 13);
            this.label2.TabIndex = 2;
            this.label2.Text = "Current Path:";
            // 
            // chkEnablePre
            // 
            this.chkEnablePre.AutoSize = true;
            this.chkEnablePre.Location = new System.Drawing.Point(142, 19);
            this.chkEnablePre.Name = "chkEnablePre";
            this.chkEnablePre.Size = new System.Drawing.Size(87, 17);
            this.chkEnablePre.TabIndex = 6;
            this.chkEnablePre.Text = "Enable &prefix";
            this.chkEnablePre.UseVisualStyleBackColor = true;
            this.chkEnablePre.CheckedChanged += new System.EventHandler(this.chkEnablePre_CheckedChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.txtExt);
            this.groupBox2.Controls.Add(this.lblFileExt);
            this.groupBox2.Controls.Add(this.chkFiles);
            this.groupBox2.Controls.Add(this.groupBox3);
            this.groupBox2.Controls.Add(this.txtSuf);
            this.groupBox2.Controls.Add(this.chkEnableSuf);
            this.groupBox2.Controls.Add(this.txtPre);
            this.groupBox2.Controls.Add(this.chkEnablePre);
            this.groupBox2.Location = new System.Drawing.Point(121, 41);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(342, 152);
            this.groupBox2.TabIndex = 7;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Options";
            // 
            // txtExt
            // 
            this.txtExt.Location = new System.Drawing.Point(6, 57);
            this.txtExt.Name = "txtExt";
            this.txtExt.Size = new System.Drawing.Size(100, 20);
            this.txtExt.TabIndex = 13;
            this.txtExt.Visible = false;
            // 
            // lblFileExt
            // 
            this.lblFileExt.AutoSize = true;
            this.lblFileExt.Location = new System.Drawing.Point(6, 41);
            this.lblFileExt.Name = "lblFileExt";
            this.lblFileExt.Size = new System.Drawing.Size(71, 13);
            this.lblFileExt.TabIndex = 4;
            this.lblFileExt.Text = "File extension";
            this.lblFileExt.Visible = false;
            // 
            // chkFiles
            // 
            this.chkFiles.AutoSize = true;
            this.chkFiles.Location = new System.Drawing.Point(6, 20);
            this.chkFiles.Name = "chkFiles";
            this.chkFiles.Size = new System.Drawing.Size(81, 17);
            this.chkFiles.TabIndex = 12;
            this.chkFiles.Text = "Create &Files";
            this.chkFiles.UseVisualStyleBackColor = true;
            this.chkFiles.CheckedChanged += new System.EventHandler(this.chkFiles_CheckedChanged);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.txtEndNum);
            this.groupBox3.Controls.Add(this.label4);
            this.groupBox3.Controls.Add(this.txtStartNum);
            this.groupBox3.Controls.Add(this.label3);
            this.groupBox3.Location = new System.Drawing.Point(142, 66);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(129, 79);
            this.groupBox3.TabIndex = 11;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "Sequence";
            // 
            // txtEndNum
            // 
            this.txtEndNum.Location = new System.Drawing.Point(79, 48);
            this.txtEndNum.Name = "txtEndNum";
            this.txtEndNum.Size = new System.Drawing.Size(33, 20);
            this.txtEndNum.TabIndex = 3;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(6, 51);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(64, 13);
            this.label4.TabIndex = 2;
            this.label4.Text = "End number";
            // 
            // txtStartNum
            // 
            this.txtStartNum.Location = new System.Drawing.Point(79, 22);
            this.txtStartNum.Name = "txtStartNum";
            this.txtStartNum.Size = new System.Drawing.Size(33, 20);
            this.txtStartNum.TabIndex = 1;
            this.txtStartNum.UseWaitCursor = true;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(6, 25);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(67, 13);
            this.label3.TabIndex = 0;
            this.label3.Text = "Start number";
            // 
            // txtSuf
            // 
            this.txtSuf.Location = new System.Drawing.Point(234, 40);
            this.txtSuf.Name = "txtSuf";
            this.txtSuf.Size = new System.Drawing.Size(100, 20);
            this.txtSuf.TabIndex = 9;
            // 
            // chkEnableSuf
            // 
            this.chkEnableSuf.AutoSize = true;
            this.chkEnableSuf.Location = new System.Drawing.Point(142, 42);
            this.chkEnableSuf.Name = "chkEnableSuf";
            this.chkEnableSuf.Size = new System.Drawing.Size(86, 17);
            this.chkEnableSuf.TabIndex = 8;
            this.chkEnableSuf.Text = "Enable &suffix";
            this.chkEnableSuf.UseVisualStyleBackColor = true;
            this.chkEnableSuf.CheckedChanged += new System.EventHandler(this.chkEnableSuf_CheckedChanged);
            // 
            // txtPre
            // 
            this.txtPre.Location = new System.Drawing.Point(234, 17);
            this.txtPre.Name = "txtPre";
            this.txtPre.Size = new System.Drawing.Size(100, 20);
            this.txtPre.TabIndex = 7;
            // 
            // cmdStart
            // 
            this.cmdStart.Location = new System.Drawing.Point(12, 65);
            this.cmdStart.Name = "cmdStart";
            this.cmdStart.Size = new System.Drawing.Size(100, 96);
            this.cmdStart.TabIndex = 8;
            this.cmdStart.Text = "&Create";
            this.cmdStart.UseVisualStyleBackColor = true;
            this.cmdStart.Click += new System.EventHandler(this.cmdStart_Click);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(475, 199);
            this.Controls.Add(this.cmdStart);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.lblCurPath);
            this.Controls.Add(this.cmdSetStart);
            this.Name = "Form1";
            this.Text = "Batch File/Folder Creator";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.FolderBrowserDialog fldrSet;
        private System.Windows.Forms.Button cmdSetStart;
        private System.Windows.Forms.Label lblCurPath;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.CheckBox chkEnablePre;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.TextBox txtPre;
        private System.Windows.Forms.TextBox txtSuf;
        private System.Windows.Forms.CheckBox chkEnableSuf;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtStartNum;
        private System.Windows.Forms.TextBox txtEndNum;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Button cmdStart;
        private System.Windows.Forms.TextBox txtExt;
        private System.Windows.Forms.Label lblFileExt;
        private System.Windows.Forms.CheckBox chkFiles;
    }
}
