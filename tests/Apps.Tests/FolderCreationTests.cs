/*
 * Exercises the date-based folder form end to end. The log file and base directory are picked
 * through their double-click dialogs, then a date range, weekdays and an exclusion are chosen, and
 * the folders and log are checked. Each test gets its own shown form and a temp folder holding an
 * empty base subfolder, and Dispose deletes both. Raise fakes double-clicks and key presses by
 * calling protected On* handlers. Create clicks Create and returns the one message box text.
 * Entries lists everything under the temp folder, relative and sorted, so the log file and base
 * folder are included.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FolderCreationApp;
using Xunit;

namespace Apps.Tests
{
    public class FolderCreationTests : IDisposable
    {
        readonly string folder = Path.Combine(Path.GetTempPath(), "Apps.Tests.folders." + Guid.NewGuid().ToString("N"));
        readonly string baseDirectory;
        readonly Form1 form = new Form1();

        public FolderCreationTests()
        {
            baseDirectory = Path.Combine(folder, "base");
            Directory.CreateDirectory(baseDirectory);
            form.Show();
        }

        public void Dispose()
        {
            form.Dispose();
            Directory.Delete(folder, true);
        }

        T Find<T>(string name) where T : Control
        {
            return Ui.Find<T>(form, name);
        }

        static void Raise(Control control, string handler, EventArgs e)
        {
            // The handler is looked up as a nonpublic instance method by name and exact argument
            // type, so OnKeyPress must be given KeyPressEventArgs; with no match the lookup yields
            // null and Invoke throws.
            control.GetType().GetMethod(handler, BindingFlags.NonPublic | BindingFlags.Instance, null, new[] { e.GetType() }, null).Invoke(control, new object[] { e });
        }

        /// <summary>Mondays, Wednesdays and Fridays of the range, named "p" + yyyy-MM-dd + "s" in the flat layout.</summary>
        void ChooseRange(DateTime start, DateTime end)
        {
            Find<DateTimePicker>("dtp_StartDate").Value = start;
            Find<DateTimePicker>("dtp_EndDate").Value = end;
            Find<CheckBox>("cb_Monday").Checked = true;
            Find<CheckBox>("cb_Wednesday").Checked = true;
            Find<CheckBox>("cb_Friday").Checked = true;
            Find<ComboBox>("cb_Format").SelectedItem = "yyyy-MM-dd";
            Find<TextBox>("tb_prepend").Text = "p";
            Find<TextBox>("tb_append").Text = "s";
        }

        string Create()
        {
            return Assert.Single(Ui.Run(() => Ui.Click(form, "bt_Create")));
        }

        string[] Entries()
        {
            // Substring(folder.Length + 1) removes the temp folder and its separator, so
            // folder/base/2026 becomes base/2026.
            return Directory.GetFileSystemEntries(folder, "*", SearchOption.AllDirectories)
                .Select(path => path.Substring(folder.Length + 1)).OrderBy(path => path).ToArray();
        }

        /// <summary>
        /// 28 Dec 2026 to 6 Jan 2027 holds the Mondays, Wednesdays and Fridays 28, 30, 1, 4 and 6.
        /// Excluding 4 January leaves four days. The flags choose the layout: flat uses the chosen
        /// format, months alone give yyyyMM/dd, years alone give yyyy/MMdd, and both give
        /// yyyy/MM/dd. In every layout p and s wrap only the last part.
        /// </summary>
        [Theory]
        [InlineData(false, false, "p2026-12-28s p2026-12-30s p2027-01-01s p2027-01-06s")]
        [InlineData(false, true, "202612 202612/p28s 202612/p30s 202701 202701/p01s 202701/p06s")]
        [InlineData(true, false, "2026 2026/p1228s 2026/p1230s 2027 2027/p0101s 2027/p0106s")]
        [InlineData(true, true, "2026 2026/12 2026/12/p28s 2026/12/p30s 2027 2027/01 2027/01/p01s 2027/01/p06s")]
        public void CreatesTheDaysFoldersInEachLayoutAndLogsThem(bool years, bool months, string expected)
        {
            string log = Path.Combine(folder, "log.txt");
            // Double-clicking opens a file dialog, and Answer picks log.txt as the log file.
            Ui.Run(() => Raise(Find<TextBox>("tb_LogFile"), "OnDoubleClick", EventArgs.Empty), Ui.Answer("FileName", log));
            Ui.Run(() => Raise(Find<TextBox>("tb_basedirectory"), "OnDoubleClick", EventArgs.Empty), Ui.Answer("SelectedPath", baseDirectory));
            Assert.Equal(baseDirectory, Find<TextBox>("tb_basedirectory").Text);
            ChooseRange(new DateTime(2026, 12, 28), new DateTime(2027, 1, 6));
            Find<CheckBox>("cb_YearFolders").Checked = years;
            Find<CheckBox>("cb_MonthFolders").Checked = months;
            Find<MonthCalendar>("mc_exclusions").SetDate(new DateTime(2027, 1, 4));
            Ui.Click(form, "bt_AddDate");
            // A folder of the same day without prepend and append, left by an earlier run.
            string plain = expected.Split(' ').First(path => path.Contains("p")).Replace("p", "").Replace("s", "");
            // For example, the flat case gives 2026-12-28 and the nested case gives 2026/12/28.
            // The later checks require this folder not to count as that day existing, and they
            // leave it out of the comparison.
            Directory.CreateDirectory(Path.Combine(baseDirectory, plain));

            Assert.Equal("Done!", Create());
            Assert.Equal(expected, string.Join(" ", Entries().Where(path => path.StartsWith("base/") && path != "base/" + plain).Select(path => path.Substring(5))));
            // Maximum is 4, the count of days actually made, not the 10 days of the range.
            Assert.Equal(4, Find<ProgressBar>("pb_Status").Maximum);
            // Entries give paths with '/', while the log writes them with backslashes, so the
            // expected day paths are converted before comparing.
            var days = expected.Split(' ').Where(path => path.Contains("p")).Select(path => path.Replace('/', '\\')).ToArray();
            string[] lines = File.ReadAllLines(log);
            // Header dates are written MM/dd/yyyy, and Total Days counts both ends: 28 Dec through
            // 6 Jan is 10 days.
            Assert.Equal(new[] { "Start Date  = 12/28/2026", "End Date    = 01/06/2027", "Format      = yyyy-MM-dd", "Total Days  = 10", "Actual Days = 4" }, lines.Take(5));
            // Skipped days are indented by four tabs and start with a weekday letter. The excluded
            // 4 January is logged exactly like the days of unticked weekdays.
            Assert.Equal(new[] { "T : 2026-12-29 - skipped", "T : 2026-12-31 - skipped", "S : 2027-01-02 - skipped", "S : 2027-01-03 - skipped", "M : 2027-01-04 - skipped", "T : 2027-01-05 - skipped" },
                lines.Where(line => line.StartsWith("\t\t\t\t")).Select(line => line.Substring(4)));
            // Day lines have no leading tab, and Substring(4) drops a four-character lead. Every
            // day must end in created, 28 December included despite the plain folder.
            Assert.Equal(days.Select(day => day + " - created"), lines.Where(line => line.Contains(" : ") && !line.StartsWith("\t")).Select(line => line.Substring(4)));
            Assert.Equal("Done!", lines.Last());

            // A second Create over the same folders must still succeed, rewrite the log, mark
            // every day as existed and add nothing; the count is the expected paths plus the plain
            // folder.
            Assert.Equal("Done!", Create());
            lines = File.ReadAllLines(log);
            // LastIndexOf(" - ") finds the status separator, so the text between index 4 and it is
            // the day's folder path.
            Assert.Equal(days, lines.Where(line => line.EndsWith("existed") && line.Contains(" : ")).Select(line => line.Substring(4, line.LastIndexOf(" - ") - 4)));
            Assert.DoesNotContain(lines, line => line.EndsWith("created"));
            Assert.Equal(expected.Split(' ').Length + 1, Entries().Count(path => path.StartsWith("base/")));
        }

        [Fact]
        public void MissingBasePathMakesNothing()
        {
            Find<TextBox>("tb_basedirectory").Text = Path.Combine(folder, "missing");
            ChooseRange(new DateTime(2026, 12, 28), new DateTime(2027, 1, 6));
            // Only base remains afterwards, so the missing base path itself is not created either.
            Assert.Equal("Specified Base Path Does Not Exist!", Create());
            Assert.Equal(new[] { "base" }, Entries());
        }

        [Fact]
        public void StartAfterEndMakesNothing()
        {
            Find<TextBox>("tb_basedirectory").Text = baseDirectory;
            ChooseRange(new DateTime(2027, 1, 6), new DateTime(2026, 12, 28));
            Assert.Equal("Start Date can not be after End Date", Create());
            Assert.Equal(new[] { "base" }, Entries());
        }

        [Fact]
        public void ExclusionsAreAddedOnceAndRemoved()
        {
            var calendar = Find<MonthCalendar>("mc_exclusions");
            var holidays = Find<ListBox>("lb_Holidays");
            // Adding 4 January twice and pressing space twice on 5 January leaves one entry each.
            // This shows that duplicates are dropped and that space on the calendar acts like the
            // add button. Entries are listed as MM/dd/yyyy.
            calendar.SetDate(new DateTime(2027, 1, 4));
            Ui.Click(form, "bt_AddDate");
            Ui.Click(form, "bt_AddDate");
            calendar.SetDate(new DateTime(2027, 1, 5));
            Raise(calendar, "OnKeyPress", new KeyPressEventArgs(' '));
            Raise(calendar, "OnKeyPress", new KeyPressEventArgs(' '));
            Assert.Equal(new[] { "01/04/2027", "01/05/2027" }, holidays.Items.Cast<string>());
            // Removal acts on the selected item, through bt_RemoveDate or a double-click on the
            // list.
            holidays.SelectedIndex = 0;
            Ui.Click(form, "bt_RemoveDate");
            Assert.Equal(new[] { "01/05/2027" }, holidays.Items.Cast<string>());
            holidays.SelectedIndex = 0;
            Raise(holidays, "OnDoubleClick", EventArgs.Empty);
            Assert.Empty(holidays.Items);
        }

        [Fact]
        public void LogThatCannotBeWrittenIsRefused()
        {
            // A log path inside a folder that does not exist is refused with one message, and the
            // box stays empty.
            var messages = Ui.Run(() => Raise(Find<TextBox>("tb_LogFile"), "OnDoubleClick", EventArgs.Empty), Ui.Answer("FileName", Path.Combine(folder, "missing", "log.txt")));
            Assert.Equal(new[] { "Invalid File Name" }, messages);
            Assert.Equal("", Find<TextBox>("tb_LogFile").Text);
        }

        [Fact]
        public void HelpOpensTheHelpWindow()
        {
            // The click returns without blocking, so the help window is shown modeless and can be
            // found among the open forms; disposing it closes it.
            Ui.Click(form, "bt_Help");
            using (var help = Application.OpenForms.OfType<HelpDialog>().Single())
            {
                Assert.Equal("Help", help.Text);
                Assert.Contains("double-click", Ui.Find<TextBox>(help, "tb_Help").Text);
            }
        }
    }
}
