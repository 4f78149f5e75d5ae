/*
 * Creates a numbered run of folders, or of empty files, inside a folder the user picks. Picking
 * the folder makes it the process's current directory, so the relative names built on Create land
 * there. The Create Files box sets the flag that chooses folders or files, and the two enable
 * boxes decide whether the prefix and suffix are used.
 */
using System;
using System.Windows.Forms;
using System.IO;

namespace WindowsFormsApplication1
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Set only by chkFiles_CheckedChanged. It starts false, so folders are the default.
        /// </summary>
        private bool createfiles;
        /// <summary>
        /// Counts from the start number up. After the loop it holds endnum + 1, and the completion
        /// message uses that to work out how many items were made.
        /// </summary>
        private long count;
        private int endnum;
        public Form1()
        {
            InitializeComponent();
            // The prefix and suffix boxes stay disabled until their checkboxes are ticked.
            txtPre.Enabled = false;
            txtSuf.Enabled = false;
        }

        private void Form1_Load(object sender, EventArgs e)
        {

        }

        private void cmdSetStart_Click(object sender, EventArgs e)
        {
            if (fldrSet.ShowDialog() != DialogResult.OK)
                return;
            lblCurPath.Text = fldrSet.SelectedPath;
            // The create loop uses relative paths, so they resolve against this directory.
            Directory.SetCurrentDirectory(fldrSet.SelectedPath);
        }

        private void chkEnablePre_CheckedChanged(object sender, EventArgs e)
        {
            if (chkEnablePre.Checked == true)
            {
                txtPre.Enabled = true;
            }
            else
            {
                txtPre.Enabled = false;
            }
        }

        private void chkEnableSuf_CheckedChanged(object sender, EventArgs e)
        {
            if (chkEnableSuf.Checked == true)
            {
                txtSuf.Enabled = true;
            }
            else
            {
                txtSuf.Enabled = false;
            }
        }

        private void cmdStart_Click(object sender, EventArgs e)
        {
            // Tests against the label's designer default text to tell whether a folder has been
            // picked.
            if (lblCurPath.Text == "Not selected")
            {
                MessageBox.Show("Please select a starting folder.", "Error");
                return;
            }
            try
            {
                count = Convert.ToInt32(txtStartNum.Text);
                endnum = Convert.ToInt32(txtEndNum.Text);
            }
            catch(Exception ex) when (ex is FormatException || ex is OverflowException)
            {
                MessageBox.Show("Please enter integers only for the start and end numbers.", "Error");
                return;
            }
            // An unticked prefix or suffix is left out, whatever its disabled box still holds.
            string prefix = chkEnablePre.Checked ? txtPre.Text : "";
            string suffix = chkEnableSuf.Checked ? txtSuf.Text : "";
            try
            {
                // With start 3, end 5, prefix "a" and suffix "b", this makes a3b, a4b and a5b, and
                // count ends at 6. If start is greater than end, nothing is made and 0 is
                // reported.
                while (count <= endnum)
                {
                    if (!createfiles)
                    {
                        Directory.CreateDirectory(prefix + count + suffix);
                        count += 1;
                    }
                    else
                    {
                        string fileToWrite = prefix + count + suffix + "." + txtExt.Text;
                        // Close releases the handle that File.Create opens.
                        File.Create(fileToWrite).Close();
                        count += 1;
                    }
                }
            }
            catch(Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException || ex is NotSupportedException)
            {
                // Items made before the failure remain on disk.
                MessageBox.Show(ex.Message, "Error");
                return;
            }
            if (!createfiles)
                MessageBox.Show("Operation Complete\r\n" + (count - Convert.ToInt32(txtStartNum.Text)) + " folders created.", "Complete");
            else
                MessageBox.Show("Operation Complete\r\n" + (count - Convert.ToInt32(txtStartNum.Text)) + " " + txtExt.Text + " files created.", "Complete");
        }

        private void chkFiles_CheckedChanged(object sender, EventArgs e)
        {
            if (chkFiles.Checked == true)
            {
                lblFileExt.Visible = true;
                txtExt.Visible = true;
                createfiles = true;
            }
            else
            {
                lblFileExt.Visible = false;
                txtExt.Visible = false;
                createfiles = false;
            }
        }
    }
}
