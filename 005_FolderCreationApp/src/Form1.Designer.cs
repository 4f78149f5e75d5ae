namespace FolderCreationApp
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            this.dtp_StartDate = new System.Windows.Forms.DateTimePicker();
            this.label1 = new System.Windows.Forms.Label();
            this.tb_basedirectory = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.dtp_EndDate = new System.Windows.Forms.DateTimePicker();
            this.fbd_BaseDirectory = new System.Windows.Forms.FolderBrowserDialog();
            this.lb_Holidays = new System.Windows.Forms.ListBox();
            this.mc_exclusions = new System.Windows.Forms.MonthCalendar();
            this.cb_Monday = new System.Windows.Forms.CheckBox();
            this.cb_Tuesday = new System.Windows.Forms.CheckBox();
            this.cb_Wednesday = new System.Windows.Forms.CheckBox();
            this.cb_Thursday = new System.Windows.Forms.CheckBox();
            this.cb_Friday = new System.Windows.Forms.CheckBox();
            this.cb_Saturday = new System.Windows.Forms.CheckBox();
            this.cb_Sunday = new System.Windows.Forms.CheckBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.bt_Create = new System.Windows.Forms.Button();
            this.pb_Status = new System.Windows.Forms.ProgressBar();
            this.tb_LogFile = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.sfd_LogFile = new System.Windows.Forms.SaveFileDialog();
            this.bt_AddDate = new System.Windows.Forms.Button();
            this.bt_RemoveDate = new System.Windows.Forms.Button();
            this.cb_Format = new System.Windows.Forms.ComboBox();
            this.label6 = new System.Windows.Forms.Label();
            this.cb_YearFolders = new System.Windows.Forms.CheckBox();
            this.cb_MonthFolders = new System.Windows.Forms.CheckBox();
            this.label7 = new System.Windows.Forms.Label();
            this.tb_prepend = new System.Windows.Forms.TextBox();
            this.tb_append = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.ll_website = new System.Windows.Forms.LinkLabel();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.bt_Help = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // dtp_StartDate
            // 
            this.dtp_StartDate.Location = new System.Drawing.Point(145, 93);
            this.dtp_StartDate.Name = "dtp_StartDate";
            this.dtp_StartDate.Size = new System.Drawing.Size(211, 20);
            this.dtp_StartDate.TabIndex = 0;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(9, 43);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(76, 13);
            this.label1.TabIndex = 1;
            this.label1.Text = "Base Directory";
            // 
            // tb_basedirectory
            // 
            this.tb_basedirectory.Location = new System.Drawing.Point(145, 40);
            this.tb_basedirectory.Name = "tb_basedirectory";
            this.tb_basedirectory.Size = new System.Drawing.Size(495, 20);
            this.tb_basedirectory.TabIndex = 2;
            this.tb_basedirectory.DoubleClick += new System.EventHandler(this.tb_basedirectory_DoubleClick);
            this.tb_basedirectory.TextChanged += new System.EventHandler(this.tb_basedirectory_TextChanged);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(12, 97);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(65, 13);
            this.label2.TabIndex = 3;
            this.label2.Text = "Date Range";
            // 
            // dtp_EndDate
            // 
            this.dtp_EndDate.Location = new System.Drawing.Point(429, 92);
            this.dtp_EndDate.Name = "dtp_EndDate";
            this.dtp_EndDate.Size = new System.Drawing.Size(211, 20);
            this.dtp_EndDate.TabIndex = 4;
            // 
            // lb_Holidays
            // 
            this.lb_Holidays.FormattingEnabled = true;
            this.lb_Holidays.Location = new System.Drawing.Point(15, 219);
            this.lb_Holidays.Name = "lb_Holidays";
            this.lb_Holidays.Size = new System.Drawing.Size(328, 264);
            this.lb_Holidays.TabIndex = 5;
            this.lb_Holidays.DoubleClick += new System.EventHandler(this.lb_Holidays_DoubleClick);
            // 
            // mc_exclusions
            // 
            this.mc_exclusions.Location = new System.Drawing.Point(458, 219);
            this.mc_exclusions.MaxSelectionCount = 1;
            this.mc_exclusions.Name = "mc_exclusions";
            this.mc_exclusions.TabIndex = 6;
            this.mc_exclusions.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.mc_exclusions_KeyPress);
            // 
            // cb_Monday
            // 
            this.cb_Monday.AutoSize = true;
            this.cb_Monday.Location = new System.Drawing.Point(183, 123);
            this.cb_Monday.Name = "cb_Monday";
            this.cb_Monday.Size = new System.Drawing.Size(35, 17);
            this.cb_Monday.TabIndex = 7;
            this.cb_Monday.Text = "M";
            this.cb_Monday.UseVisualStyleBackColor = true;
            // 
            // cb_Tuesday
            // 
            this.cb_Tuesday.AutoSize = true;
            this.cb_Tuesday.Location = new System.Drawing.Point(224, 123);
            this.cb_Tuesday.Name = "cb_Tuesday";
            this.cb_Tuesday.Size = new System.Drawing.Size(33, 17);
            this.cb_Tuesday.TabIndex = 8;
            this.cb_Tuesday.Text = "T";
            this.cb_Tuesday.UseVisualStyleBackColor = true;
            // 
            // cb_Wednesday
            // 
            this.cb_Wednesday.AutoSize = true;
            this.cb_Wednesday.Location = new System.Drawing.Point(263, 123);
            this.cb_Wednesday.Name = "cb_Wednesday";
            this.cb_Wednesday.Size = new System.Drawing.Size(37, 17);
            this.cb_Wednesday.TabIndex = 9;
            this.cb_Wednesday.Text = "W";
            this.cb_Wednesday.UseVisualStyleBackColor = true;
            // 
            // cb_Thursday
            // 
            this.cb_Thursday.AutoSize = true;
            this.cb_Thursday.Location = new System.Drawing.Point(302, 123);
            this.cb_Thursday.Name = "cb_Thursday";
            this.cb_Thursday.Size = new System.Drawing.Size(33, 17);
            this.cb_Thursday.TabIndex = 10;
            this.cb_Thursday.Text = "T";
            this.cb_Thursday.UseVisualStyleBackColor = true;
            // 
            // cb_Friday
            // 
            this.cb_Friday.AutoSize = true;
            this.cb_Friday.Location = new System.Drawing.Point(341, 123);
            this.cb_Friday.Name = "cb_Friday";
            this.cb_Friday.Size = new System.Drawing.Size(32, 17);
            this.cb_Friday.TabIndex = 11;
            this.cb_Friday.Text = "F";
            this.cb_Friday.UseVisualStyleBackColor = true;
            // 
            // cb_Saturday
            // 
            this.cb_Saturday.AutoSize = true;
            this.cb_Saturday.Location = new System.Drawing.Point(380, 123);
            this.cb_Saturday.Name = "cb_Saturday";
            this.cb_Saturday.Size = new System.Drawing.Size(33, 17);
            this.cb_Saturday.TabIndex = 12;
            this.cb_Saturday.Text = "S";
            this.cb_Saturday.UseVisualStyleBackColor = true;
            // 
            // cb_Sunday
            // 
            this.cb_Sunday.AutoSize = true;
            this.cb_Sunday.Location = new System.Drawing.Point(144, 123);
            this.cb_Sunday.Name = "cb_Sunday";
            this.cb_Sunday.Size = new System.Drawing.Size(33, 17);
            this.cb_Sunday.TabIndex = 13;
            this.cb_Sunday.Text = "S";
            this.cb_Sunday.UseVisualStyleBackColor = true;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(11, 127);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(81, 13);
            this.label3.TabIndex = 14;
            this.label3.Text = "Days to Include";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(14, 198);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(106, 13);
            this.label4.TabIndex = 15;
            this.label4.Text = "Additional Exclusions";
            // 
            // bt_Create
            // 
            this.bt_Create.BackColor = System.Drawing.Color.White;
            this.bt_Create.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.bt_Create.Location = new System.Drawing.Point(449, 442);
            this.bt_Create.Name = "bt_Create";
            this.bt_Create.Size = new System.Drawing.Size(108, 41);
            this.bt_Create.TabIndex = 16;
            this.bt_Create.Text = "Create";
            this.bt_Create.UseVisualStyleBackColor = false;
            this.bt_Create.Click += new System.EventHandler(this.bt_Create_Click);
            // 
            // pb_Status
            // 
            this.pb_Status.Location = new System.Drawing.Point(14, 489);
            this.pb_Status.Name = "pb_Status";
            this.pb_Status.Size = new System.Drawing.Size(626, 23);
            this.pb_Status.TabIndex = 17;
            // 
            // tb_LogFile
            // 
            this.tb_LogFile.Location = new System.Drawing.Point(145, 14);
            this.tb_LogFile.Name = "tb_LogFile";
            this.tb_LogFile.Size = new System.Drawing.Size(495, 20);
            this.tb_LogFile.TabIndex = 18;
            this.tb_LogFile.DoubleClick += new System.EventHandler(this.tb_LogFile_DoubleClick);
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(9, 17);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(44, 13);
            this.label5.TabIndex = 19;
            this.label5.Text = "Log File";
            // 
            // bt_AddDate
            // 
            this.bt_AddDate.Location = new System.Drawing.Point(371, 219);
            this.bt_AddDate.Name = "bt_AddDate";
            this.bt_AddDate.Size = new System.Drawing.Size(75, 23);
            this.bt_AddDate.TabIndex = 20;
            this.bt_AddDate.Text = "<";
            this.bt_AddDate.UseVisualStyleBackColor = true;
            this.bt_AddDate.Click += new System.EventHandler(this.bt_AddDate_Click);
            // 
            // bt_RemoveDate
            // 
            this.bt_RemoveDate.Location = new System.Drawing.Point(371, 351);
            this.bt_RemoveDate.Name = "bt_RemoveDate";
            this.bt_RemoveDate.Size = new System.Drawing.Size(75, 23);
            this.bt_RemoveDate.TabIndex = 21;
            this.bt_RemoveDate.Text = ">";
            this.bt_RemoveDate.UseVisualStyleBackColor = true;
            this.bt_RemoveDate.Click += new System.EventHandler(this.bt_RemoveDate_Click);
            // 
            // cb_Format
            // 
            this.cb_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cb_Format.FormattingEnabled = true;
            this.cb_Format.Items.AddRange(new object[] {
            "yyyyMMdd",
            "MMddyyyy",
            "MM-dd-yyyy",
            "MM.dd.yyyy",
            "yyyy.MM.dd",
            "yyyy-MM-dd"});
            this.cb_Format.Location = new System.Drawing.Point(341, 66);
            this.cb_Format.Name = "cb_Format";
            this.cb_Format.Size = new System.Drawing.Size(121, 21);
            this.cb_Format.TabIndex = 22;
            this.cb_Format.SelectedIndexChanged += new System.EventHandler(this.cb_Format_SelectedIndexChanged);
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(296, 69);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(39, 13);
            this.label6.TabIndex = 23;
            this.label6.Text = "Format";
            // 
            // cb_YearFolders
            // 
            this.cb_YearFolders.AutoSize = true;
            this.cb_YearFolders.Location = new System.Drawing.Point(144, 146);
            this.cb_YearFolders.Name = "cb_YearFolders";
            this.cb_YearFolders.Size = new System.Drawing.Size(131, 17);
            this.cb_YearFolders.TabIndex = 24;
            this.cb_YearFolders.Text = "Separate Year Folders";
            this.cb_YearFolders.UseVisualStyleBackColor = true;
            // 
            // cb_MonthFolders
            // 
            this.cb_MonthFolders.AutoSize = true;
            this.cb_MonthFolders.Location = new System.Drawing.Point(144, 169);
            this.cb_MonthFolders.Name = "cb_MonthFolders";
            this.cb_MonthFolders.Size = new System.Drawing.Size(139, 17);
            this.cb_MonthFolders.TabIndex = 25;
            this.cb_MonthFolders.Text = "Separate Month Folders";
            this.cb_MonthFolders.UseVisualStyleBackColor = true;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(92, 69);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(47, 13);
            this.label7.TabIndex = 26;
            this.label7.Text = "Prepend";
            // 
            // tb_prepend
            // 
            this.tb_prepend.Location = new System.Drawing.Point(145, 66);
            this.tb_prepend.Name = "tb_prepend";
            this.tb_prepend.Size = new System.Drawing.Size(100, 20);
            this.tb_prepend.TabIndex = 27;
            // 
            // tb_append
            // 
            this.tb_append.Location = new System.Drawing.Point(540, 66);
            this.tb_append.Name = "tb_append";
            this.tb_append.Size = new System.Drawing.Size(100, 20);
            this.tb_append.TabIndex = 29;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(481, 69);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(44, 13);
            this.label8.TabIndex = 28;
            this.label8.Text = "Append";
            // 
            // ll_website
            // 
            this.ll_website.AutoSize = true;
            this.ll_website.Location = new System.Drawing.Point(70, 665);
            this.ll_website.Name = "ll_website";
            this.ll_website.Size = new System.Drawing.Size(132, 13);
            this.ll_website.TabIndex = 30;
            this.ll_website.TabStop = true;
            this.ll_website.Text = "http://www.brightfield-works.example";
            this.ll_website.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.ll_website_LinkClicked);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(377, 665);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(318, 13);
            this.label9.TabIndex = 31;
            this.label9.Text = "Copyright 2009 Brightfield Works, All Rights Reserved";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(9, 643);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(278, 13);
            this.label10.TabIndex = 32;
            this.label10.Text = "If you find this software useful, please purchase a license.";
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label11.Location = new System.Drawing.Point(303, 653);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(53, 25);
            this.label11.TabIndex = 33;
            this.label11.Text = "BFW";
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(456, 643);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(154, 13);
            this.label12.TabIndex = 34;
            this.label12.Text = "Feel free to share this software.";
            // 
            // bt_Help
            // 
            this.bt_Help.Location = new System.Drawing.Point(655, 7);
            this.bt_Help.Name = "bt_Help";
            this.bt_Help.Size = new System.Drawing.Size(40, 23);
            this.bt_Help.TabIndex = 35;
            this.bt_Help.Text = "?";
            this.bt_Help.UseVisualStyleBackColor = true;
            this.bt_Help.Click += new System.EventHandler(this.bt_Help_Click);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.GhostWhite;
            this.ClientSize = new System.Drawing.Size(701, 687);
            this.Controls.Add(this.bt_Help);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.ll_website);
            this.Controls.Add(this.tb_append);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.tb_prepend);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.cb_MonthFolders);
            this.Controls.Add(this.cb_YearFolders);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.cb_Format);
            this.Controls.Add(this.bt_RemoveDate);
            this.Controls.Add(this.bt_AddDate);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.tb_LogFile);
            this.Controls.Add(this.pb_Status);
            this.Controls.Add(this.bt_Create);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.cb_Sunday);
            this.Controls.Add(this.cb_Saturday);
            this.Controls.Add(this.cb_Friday);
            this.Controls.Add(this.cb_Thursday);
            this.Controls.Add(this.cb_Wednesday);
            this.Controls.Add(this.cb_Tuesday);
            this.Controls.Add(this.cb_Monday);
            this.Controls.Add(this.mc_exclusions);
            this.Controls.Add(this.lb_Holidays);
            this.Controls.Add(this.dtp_EndDate);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.tb_basedirectory);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.dtp_StartDate);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "Form1";
            this.Text = "Folder Creation App";
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.DateTimePicker dtp_StartDate;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox tb_basedirectory;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.DateTimePicker dtp_EndDate;
        private System.Windows.Forms.FolderBrowserDialog fbd_BaseDirectory;
        private System.Windows.Forms.ListBox lb_Holidays;
        private System.Windows.Forms.MonthCalendar mc_exclusions;
        private System.Windows.Forms.CheckBox cb_Monday;
        private System.Windows.Forms.CheckBox cb_Tuesday;
        private System.Windows.Forms.CheckBox cb_Wednesday;
        private System.Windows.Forms.CheckBox cb_Thursday;
        private System.Windows.Forms.CheckBox cb_Friday;
        private System.Windows.Forms.CheckBox cb_Saturday;
        private System.Windows.Forms.CheckBox cb_Sunday;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Button bt_Create;
        private System.Windows.Forms.ProgressBar pb_Status;
        private System.Windows.Forms.TextBox tb_LogFile;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.SaveFileDialog sfd_LogFile;
        private System.Windows.Forms.Button bt_AddDate;
        private System.Windows.Forms.Button bt_RemoveDate;
        private System.Windows.Forms.ComboBox cb_Format;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.CheckBox cb_YearFolders;
        private System.Windows.Forms.CheckBox cb_MonthFolders;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox tb_prepend;
        private System.Windows.Forms.TextBox tb_append;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.LinkLabel ll_website;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Button bt_Help;
    }
}
