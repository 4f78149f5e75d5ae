/*
 * Provides a small window for choosing the path of the ini file that the plugin cleans. On load it
 * shows the path held in iv_plugin.iv_ini_file, and the browse button replaces the text with a
 * picked file. OK copies the text back into that shared static field, writes it as a single
 * "file_location = path" line to the config file given to the constructor, and closes the window.
 */
using System;
using System.Windows.Forms;

namespace Irfan_View_Cleaner
{
    public class config_form: Form
    {
        public config_form(string config_file)
        {
            config_file_path = config_file;
            InitializeComponent();
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private System.ComponentModel.IContainer components;

        
        private void InitializeComponent()
        {
            this.button_confirm = new System.Windows.Forms.Button();
            this.textBox_ini_location = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.button_browse = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // button_confirm
            // 
            this.button_confirm.Location = new System.Drawing.Point(15, 51);
            this.button_confirm.Name = "button_confirm";
            this.button_confirm.Size = new System.Drawing.Size(75, 23);
            this.button_confirm.TabIndex = 0;
            this.button_confirm.Text = "OK";
            this.button_confirm.UseVisualStyleBackColor = true;
            this.button_confirm.Click += new System.EventHandler(button_confirm_Click);
            // 
            // textBox_ini_location
            // 
            this.textBox_ini_location.Location = new System.Drawing.Point(15, 25);
            this.textBox_ini_location.Name = "textBox_ini_location";
            this.textBox_ini_location.Size = new System.Drawing.Size(162, 20);
            this.textBox_ini_location.TabIndex = 1;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(12, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(86, 13);
            this.label1.TabIndex = 2;
            this.label1.Text = "Irfan View ini-file:";
            // 
            // button_browse
            // 
            this.button_browse.Location = new System.Drawing.Point(183, 25);
            this.button_browse.Name = "button_browse";
            this.button_browse.Size = new System.Drawing.Size(22, 23);
            this.button_browse.TabIndex = 3;
            this.button_browse.Text = "...";
            this.button_browse.UseVisualStyleBackColor = true;
            this.button_browse.Click += new System.EventHandler(button_browse_Click);
            // 
            // config_form
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(213, 81);
            this.Controls.Add(this.button_browse);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textBox_ini_location);
            this.Controls.Add(this.button_confirm);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.Name = "config_form";
            this.Text = "IV-Cleaner Config";
            this.TopMost = true;
            this.Load += new System.EventHandler(config_form_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        private Button button_confirm;
        private TextBox textBox_ini_location;
        private Label label1;
        private Button button_browse;
        /// <summary>
        /// Target of the OK write, set by the constructor before InitializeComponent runs.
        /// </summary>
        private string config_file_path;

        private void config_form_Load(object sender, EventArgs e)
        {
            textBox_ini_location.Text = iv_plugin.iv_ini_file;
        }

        private void button_browse_Click(object sender, EventArgs e)
        {
            System.Windows.Forms.OpenFileDialog file_browser = new System.Windows.Forms.OpenFileDialog();
            if (file_browser.ShowDialog() == DialogResult.OK)
            {
                textBox_ini_location.Text = file_browser.FileName;
            }
        }

        private void button_confirm_Click(object sender, EventArgs e)
        {
            try
            {
                // The shared field is set before the write, so it keeps the new path even if the
                // write below throws.
                iv_plugin.iv_ini_file = textBox_ini_location.Text;
                System.IO.StreamWriter outfile = new System.IO.StreamWriter(config_file_path);
                outfile.Write("file_location = " + iv_plugin.iv_ini_file);
                outfile.Close();
            }
            catch (Exception error)
            {

                throw new Exception("error writing the config file, error message: " + error.Message);
            }
            this.Close();
        }
    }
}
