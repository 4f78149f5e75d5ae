using System;
using System.Linq;
using System.Windows.Forms;
using System.IO;

namespace FolderCreationApp
{
    public partial class Form1 : Form
    {
        private string app_basepath = "";
        private string app_logfilename = "";
        private string app_format = "";

        public Form1()
        {
            InitializeComponent();
        }

        private void tb_LogFile_DoubleClick(object sender, EventArgs e)
        {
            // A new dialog is made on each double-click, so the filter is set here every time.
            sfd_LogFile = new SaveFileDialog();
            sfd_LogFile.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*";
            DialogResult dr = sfd_LogFile.ShowDialog();
            if (dr.Equals(DialogResult.OK))
            {
                app_logfilename = sfd_LogFile.FileName;
                tb_LogFile.Text = app_logfilename;
                try
                {
                    // Opening and closing a writer creates or empties the file. This proves the
                    // path is writable, and it makes File.Exists true for bt_Create. On failure
                    // the name is cleared, so logging stays off.
                    StreamWriter sw = new StreamWriter(app_logfilename);
                    sw.Close();
                }
                catch
                {
                    app_logfilename = "";
                    tb_LogFile.Text = "";
                    MessageBox.Show("Invalid File Name");
                }
            }
        }

        private void tb_basedirectory_DoubleClick(object sender, EventArgs e)
        {
            fbd_BaseDirectory = new FolderBrowserDialog();
            DialogResult dr;
            // The dialog starts at the current folder only when that folder still exists.
            if (!tb_basedirectory.Text.Equals("") && Directory.Exists(tb_basedirectory.Text))
            {
                fbd_BaseDirectory.SelectedPath = tb_basedirectory.Text;
            }
            dr = fbd_BaseDirectory.ShowDialog();
            if (dr.Equals(DialogResult.OK))
            {
                app_basepath = fbd_BaseDirectory.SelectedPath;
                tb_basedirectory.Text = app_basepath;
            }
        }

        private void bt_AddDate_Click(object sender, EventArgs e)
        {
            // Exclusions are stored as "MM/dd/yyyy" strings. bt_Create compares against the same
            // format, so the two must change together. "/" is the current culture's date
            // separator.
            DateTime dt = mc_exclusions.SelectionStart;
            // The Contains check keeps the list free of duplicates when a date is added more than
            // once.
            if (!lb_Holidays.Items.Contains(dt.ToString("MM/dd/yyyy")))
            {
                lb_Holidays.Items.Add(dt.ToString("MM/dd/yyyy"));
            }
        }

        private void bt_RemoveDate_Click(object sender, EventArgs e)
        {
            // SelectedIndex is -1 when nothing is selected, and RemoveAt would throw on it.
            if (lb_Holidays.SelectedIndex >= 0)
            {
                lb_Holidays.Items.RemoveAt(lb_Holidays.SelectedIndex);
            }
        }

        private void lb_Holidays_DoubleClick(object sender, EventArgs e)
        {
            // Double-clicking removes the selected date, as the ">" button does. The same guard
            // applies.
            if (lb_Holidays.SelectedIndex >= 0)
            {
                lb_Holidays.Items.RemoveAt(lb_Holidays.SelectedIndex);
            }
        }

        private void mc_exclusions_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The space key adds the selected date, as the "<" button does. MaxSelectionCount is
            // 1, so SelectionStart is the single selected day.
            if (e.KeyChar.Equals(' '))
            {
                DateTime dt = mc_exclusions.SelectionStart;
                if (!lb_Holidays.Items.Contains(dt.ToString("MM/dd/yyyy")))
                {
                    lb_Holidays.Items.Add(dt.ToString("MM/dd/yyyy"));
                }
            }
        }

        /// <summary>
        /// The run checks the log and base path, validates the range, counts the days, then walks
        /// the range again to create the folders. Any early return happens before a folder is made.
        /// The log may already have been emptied by then.
        /// </summary>
        private void bt_Create_Click(object sender, EventArgs e)
        {
            string prepend = tb_prepend.Text;
            string append = tb_append.Text;
            bool yf = cb_YearFolders.Checked;
            bool mf = cb_MonthFolders.Checked;
            string pathstring = "";
            bool writetolog = false;
            StreamWriter sw;
            int numdays = 0;
            DateTime StartDate;
            DateTime EndDate;
            DateTime MarchingDate;
            bool valid = false;
            TimeSpan TS;

            // Logging is on only when the log file exists. tb_LogFile_DoubleClick creates it, and
            // an empty name never exists, so no log is written if none was chosen.
            if (File.Exists(app_logfilename)) // Make sure the specified log file exists
            {
                writetolog = true; // Yes it exists, we're going to log
            }

            if (writetolog) // Log Exists
            {
                // This empties the log so each run starts fresh. WriteToLog only appends, so
                // without this step runs would pile up in one file.
                sw = new StreamWriter(app_logfilename); // Truncate the file
                sw.Close(); // Close the file
            }

            // Make sure the base directory is valid

            if (!Directory.Exists(app_basepath))
            {
                MessageBox.Show("Specified Base Path Does Not Exist!");
                return; // We're done
            }
            else // Base path is valid, do the work
            {

                // First we determine the number of directories to create
                // this will be used for the progress bar

                numdays = 0;
                // The pickers show only a date, so parsing their text gives midnight. That lets
                // the <= in the loops include EndDate itself. Parse uses the current culture, the
                // same one that formats the text.
                StartDate = DateTime.Parse(dtp_StartDate.Text);
                EndDate = DateTime.Parse(dtp_EndDate.Text);
                if (StartDate > EndDate)
                {
                    MessageBox.Show("Start Date can not be after End Date");
                    return;
                }

                // This first pass only counts the days to create, for the progress bar. Its
                // selection rules must match the second loop exactly, or the number of PerformStep
                // calls will not equal pb_Status.Maximum.
                for (MarchingDate = StartDate; MarchingDate <= EndDate; MarchingDate = MarchingDate.AddDays(+1))
                {
                    valid = false;
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Sunday) && cb_Sunday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Monday) && cb_Monday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Tuesday) && cb_Tuesday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Wednesday) && cb_Wednesday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Thursday) && cb_Thursday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Friday) && cb_Friday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Saturday) && cb_Saturday.Checked)
                    {
                        valid = true;
                    }
                    // The exclusion check runs after the weekday checks so that a listed date is
                    // dropped even when its weekday is ticked. The list holds "MM/dd/yyyy"
                    // strings, so this format must match the one used when dates are added.
                    if (lb_Holidays.Items.Contains(MarchingDate.ToString("MM/dd/yyyy")))
                    {
                        valid = false;
                    }
                    if (valid)
                    {
                        numdays++;
                    }
                }

                TS = EndDate - StartDate;

                if (writetolog)
                {
                    WriteToLog("Start Date  = " + StartDate.ToString("MM/dd/yyyy"));
                    WriteToLog("End Date    = " + EndDate.ToString("MM/dd/yyyy"));
                    WriteToLog("Format      = " + app_format);
                    // Both ends of the range are included, hence the + 1. A start and end on the
                    // same day give 0 + 1 = 1; Monday to the following Sunday gives 6 + 1 = 7.
                    WriteToLog("Total Days  = " + ((TS.Days + 1).ToString()));
                    WriteToLog("Actual Days = " + numdays.ToString());
                }

                pb_Status.Step = 1; // Increment By One
                // numdays is 0 when no weekday is ticked or every day is excluded. The bar then
                // has an empty range and no steps are taken.
                pb_Status.Maximum = numdays; // Total Number of Days to Create
                pb_Status.Minimum = 0;
                pb_Status.Value = 0;

                // Now we create the directories

                for (MarchingDate = StartDate; MarchingDate <= EndDate; MarchingDate = MarchingDate.AddDays(+1))
                {
                    valid = false;
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Sunday) && cb_Sunday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Monday) && cb_Monday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Tuesday) && cb_Tuesday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Wednesday) && cb_Wednesday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Thursday) && cb_Thursday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Friday) && cb_Friday.Checked)
                    {
                        valid = true;
                    }
                    if (MarchingDate.DayOfWeek.Equals(DayOfWeek.Saturday) && cb_Saturday.Checked)
                    {
                        valid = true;
                    }
                    if (lb_Holidays.Items.Contains(MarchingDate.ToString("MM/dd/yyyy")))
                    {
                        valid = false;
                    }
                    if (valid) // Days to create 
                    {
                        // There are four layouts, chosen by the year and month boxes. With
                        // neither, the folder is base\prefix+date+suffix, using app_format. With
                        // month only, it is base\yyyyMM\prefix+dd+suffix. With year only, it is
                        // base\yyyy\prefix+MMdd+suffix. With both, it is
                        // base\yyyy\MM\prefix+dd+suffix. app_format is used only in the first
                        // layout and in the skip lines. For example, with both boxes ticked,
                        // prefix "p", suffix "s" and the 7th of a month, the last part is "p07s".
                        if (!yf && !mf) // Both yf and mf unchecked
                        {
                            pathstring = app_basepath + "\\" + prepend + MarchingDate.ToString(app_format) + append;
                            if (!Directory.Exists(pathstring))
                            {
                                // CreateDirectory also builds any missing parent folders. Here the
                                // only parent is the base path, which has already been checked to
                                // exist.
                                Directory.CreateDirectory(pathstring);
                                if (writetolog)
                                {
                                    // Only the first letter of the English weekday name is logged.
                                    // Saturday and Sunday both show as "S", and Tuesday and
                                    // Thursday both show as "T".
                                    WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + prepend + MarchingDate.ToString(app_format) + append + " - created");
                                }
                            }
                            else
                            {
                                if (writetolog)
                                {
                                    WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + prepend + MarchingDate.ToString(app_format) + append + " - already existed");
                                }
                            }
                        }
                        else if (!yf && mf) // Only mf is checked
                        {
                            // The month folder is created on its own first, so that its "created"
                            // line appears in the log before the day's line.
                            if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyyMM")))
                            {
                                Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyyMM"));
                                if (writetolog)
                                {
                                    WriteToLog(MarchingDate.ToString("yyyyMM") + " - created");
                                }
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                    }
                                }
                                else
                                {
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                    }
                                }
                            }
                            else
                            {
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                    }
                                }
                                else
                                {
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyyMM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                    }
                                }
                            }
                        }
                        else if (yf && !mf)
                        {
                            // The year folder is created on its own first, so that its "created"
                            // line appears in the log before the day's line.
                            if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy")))
                            {
                                Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy"));
                                if (writetolog)
                                {
                                    WriteToLog(MarchingDate.ToString("yyyy") + " - created");
                                }
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append);
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append + " - created");
                                    }
                                }
                                else
                                {
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append + " - existed");
                                    }
                                }
                            }
                            else
                            {
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append);
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append + " - created");
                                    }
                                }
                                else
                                {
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + prepend + MarchingDate.ToString("MMdd") + append + " - existed");
                                    }
                                }
                            }
                        }
                        else if (yf && mf)
                        {
                            // The year folder, then the month folder, is created before the day.
                            // Each level gets its own created or existed line in the log.
                            if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy")))
                            {
                                Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy"));
                                if (writetolog)
                                {
                                    WriteToLog(MarchingDate.ToString("yyyy") + " - created");
                                }
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM")))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM"));
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + " - created");
                                    }
                                    if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                    {
                                        Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                        }
                                    }
                                    else
                                    {
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                        }
                                    }
                                }
                                else
                                {
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + " - existed");
                                    }
                                    if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                    {
                                        Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                        }
                                    }
                                    else
                                    {
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                        }
                                    }
                                }
                            }
                            else
                            {
                                if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM")))
                                {
                                    Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM"));
                                    if (writetolog)
                                    {
                                        WriteToLog(MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + " - created");
                                    }
                                    if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                    {
                                        Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                        }
                                    }
                                    else
                                    {
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                        }
                                    }
                                }
                                else
                                {
                                    if (!Directory.Exists(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append))
                                    {
                                        Directory.CreateDirectory(app_basepath + "\\" + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append);
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - created");
                                        }
                                    }
                                    else
                                    {
                                        if (writetolog)
                                        {
                                            WriteToLog(MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString("yyyy") + "\\" + MarchingDate.ToString("MM") + "\\" + prepend + MarchingDate.ToString("dd") + append + " - existed");
                                        }
                                    }
                                }
                            }
                        }
                        // The bar advances once per day selected in this loop, whether its folder
                        // was created or already existed. This matches the days counted into
                        // numdays.
                        pb_Status.PerformStep(); // Increment the progress bar
                    }
                    else // Skip date
                    {
                        if (writetolog)
                        {
                            // Skipped days are indented with tabs so they stand apart from the
                            // created and existed lines.
                            WriteToLog("\t\t\t\t" + MarchingDate.DayOfWeek.ToString().Substring(0, 1) + " : " + MarchingDate.ToString(app_format) + " - skipped");
                        }
                    }
                }
                // The bar is reset once all days are done, so the next run starts from empty.
                pb_Status.Value = 0; // Reset the progress bar
                if (writetolog)
                {
                    WriteToLog("Done!");
                }
                MessageBox.Show("Done!");
            }
        }

        private void cb_Format_SelectedIndexChanged(object sender, EventArgs e)
        {
            // cb_Format is a DropDownList, so Text is always one of its listed formats. app_format
            // changes only when a selection is made.
            app_format = cb_Format.Text;
        }

        private void tb_basedirectory_TextChanged(object sender, EventArgs e)
        {
            // This keeps app_basepath equal to whatever is typed, not only to folders picked in
            // the dialog. Setting Text from the dialog also lands here.
            app_basepath = tb_basedirectory.Text;
        }

        private void ll_website_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // Process.Start with a web address opens it in the system's default handler.
            System.Diagnostics.Process.Start(ll_website.Text);
        }

        /// <summary>
        /// Each line opens the file for append, writes and closes it, so every line reaches disk at
        /// once. The cost is one open per line. Emptying the file is left to bt_Create.
        /// </summary>
        private void WriteToLog(string line)
        {
            StreamWriter sw = new StreamWriter(app_logfilename, true);
            sw.WriteLine(line);
            sw.Close();
        }

        private void bt_Help_Click(object sender, EventArgs e)
        {
            // Show rather than ShowDialog leaves the main form usable while help is open.
            HelpDialog hd = new HelpDialog();
            hd.Show();
        }
    }
}
