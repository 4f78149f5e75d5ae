namespace FolderCreationApp
{
    partial class HelpDialog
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
            this.tb_Help = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // tb_Help
            // 
            this.tb_Help.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tb_Help.Multiline = true;
            this.tb_Help.Name = "tb_Help";
            this.tb_Help.ReadOnly = true;
            this.tb_Help.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.tb_Help.TabIndex = 0;
            this.tb_Help.Text = "Log File: double-click the box to choose a log file. It is rewritten on each Create.\r\n\r\n" +
                "Base Directory: type the folder, or double-click the box to browse for it.\r\n\r\n" +
                "Format: names the day folders when no year or month folders are used.\r\n\r\n" +
                "Prepend and Append: text put before and after the date part of each folder name.\r\n\r\n" +
                "Date Range and Days to Include: choose the days that get a folder.\r\n\r\n" +
                "Separate Year Folders and Separate Month Folders: choose the layout: yyyy\\MMdd, yyyyMM\\dd or yyyy\\MM\\dd under the base directory.\r\n\r\n" +
                "Additional Exclusions: pick a day in the calendar and press \"<\" or the space bar to exclude it; select a listed day and press \">\" or double-click it to remove it.\r\n\r\n" +
                "Create: makes the folders.";
            // 
            // HelpDialog
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(400, 300);
            this.Controls.Add(this.tb_Help);
            this.Name = "HelpDialog";
            this.Text = "Help";
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.TextBox tb_Help;
    }
}
