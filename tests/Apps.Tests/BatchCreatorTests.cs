/*
 * Drives the numbered batch-creator form through its own buttons and checks what it makes in a
 * fresh temp folder. Each test gets a new shown form and a unique folder, and Dispose removes both
 * and restores the working directory, which one test changes. ChooseFolder answers the folder
 * picker. Affix switches on prefix and suffix. Create fills the two numbers, clicks Start and
 * returns the text of the one message box that the click must open.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using WindowsFormsApplication1;
using Xunit;

namespace Apps.Tests
{
    public class BatchCreatorTests : IDisposable
    {
        /// <summary>
        /// Saved because NoFolderChosenMakesNothing moves the working directory into folder;
        /// Dispose sets it back before deleting folder.
        /// </summary>
        readonly string cwd = Directory.GetCurrentDirectory();
        readonly string folder = Path.Combine(Path.GetTempPath(), "Apps.Tests.batch." + Guid.NewGuid().ToString("N"));
        readonly Form1 form = new Form1();

        public BatchCreatorTests()
        {
            Directory.CreateDirectory(folder);
            // PerformClick only raises Click on a button that can be selected, and that needs the
            // form to be shown.
            form.Show();
        }

        public void Dispose()
        {
            form.Dispose();
            Directory.SetCurrentDirectory(cwd);
            Directory.Delete(folder, true);
        }

        void ChooseFolder()
        {
            // The click opens a folder picker. Answer puts folder in its SelectedPath and closes
            // it with OK, and the label must then show that path.
            Ui.Run(() => Ui.Click(form, "cmdSetStart"), Ui.Answer("SelectedPath", folder));
            Assert.Equal(folder, Ui.Find<Label>(form, "lblCurPath").Text);
        }

        string Create(string start, string end)
        {
            Ui.Find<TextBox>(form, "txtStartNum").Text = start;
            Ui.Find<TextBox>(form, "txtEndNum").Text = end;
            // Assert.Single fails unless exactly one message box appeared, so success and every
            // error each report through a single box.
            return Assert.Single(Ui.Run(() => Ui.Click(form, "cmdStart")));
        }

        void Affix(string prefix, string suffix)
        {
            // The prefix box starts disabled, and checking chkEnablePre is what enables it.
            Assert.False(Ui.Find<TextBox>(form, "txtPre").Enabled);
            Ui.Find<CheckBox>(form, "chkEnablePre").Checked = true;
            Ui.Find<CheckBox>(form, "chkEnableSuf").Checked = true;
            Assert.True(Ui.Find<TextBox>(form, "txtPre").Enabled);
            Assert.True(Ui.Find<TextBox>(form, "txtSuf").Enabled);
            Ui.Find<TextBox>(form, "txtPre").Text = prefix;
            Ui.Find<TextBox>(form, "txtSuf").Text = suffix;
        }

        [Fact]
        public void CreatesNumberedFoldersInTheChosenFolder()
        {
            ChooseFolder();
            Affix("a", "b");
            // 3 to 7 inclusive gives five folders, each named prefix + number + suffix, from a3b
            // to a7b.
            Assert.Equal("Operation Complete\r\n5 folders created.", Create("3", "7"));
            Assert.Equal(new[] { "a3b", "a4b", "a5b", "a6b", "a7b" }, Directory.GetDirectories(folder).Select(Path.GetFileName).OrderBy(name => name));
            // Unchecking the prefix drops it from later names even though txtPre still holds "a",
            // so 8 becomes 8b.
            Ui.Find<CheckBox>(form, "chkEnablePre").Checked = false;
            Assert.False(Ui.Find<TextBox>(form, "txtPre").Enabled);
            Assert.Equal("Operation Complete\r\n1 folders created.", Create("8", "8"));
            Assert.True(Directory.Exists(Path.Combine(folder, "8b")));
        }

        [Fact]
        public void CreatesEmptyFilesWithTheExtension()
        {
            ChooseFolder();
            Affix("a", "b");
            Ui.Find<CheckBox>(form, "chkFiles").Checked = true;
            Ui.Find<TextBox>(form, "txtExt").Text = "txt";
            // With chkFiles set, each item is an empty file named prefix + number + suffix + "." +
            // extension, and the count message names the extension.
            Assert.Equal("Operation Complete\r\n2 txt files created.", Create("1", "2"));
            Assert.Equal(0, new FileInfo(Path.Combine(folder, "a1b.txt")).Length);
            Assert.Equal(0, new FileInfo(Path.Combine(folder, "a2b.txt")).Length);
        }

        [Fact]
        public void NoFolderChosenMakesNothing()
        {
            // No folder is chosen, and the working directory is set to folder so that anything
            // made relative to it would appear there; the folder must stay empty.
            Directory.SetCurrentDirectory(folder);
            Assert.Equal("Please select a starting folder.", Create("1", "2"));
            Assert.Empty(Directory.GetFileSystemEntries(folder));
        }

        [Fact]
        public void StartOrEndThatIsNoIntegerIsRefused()
        {
            ChooseFolder();
            Assert.Equal("Please enter integers only for the start and end numbers.", Create("x", "2"));
            Assert.Equal("Please enter integers only for the start and end numbers.", Create("1", "2.5"));
            // 2147483648 is one more than int.MaxValue, so it fails an int parse and is refused
            // like plain text.
            Assert.Equal("Please enter integers only for the start and end numbers.", Create("1", "2147483648"));
            Assert.Empty(Directory.GetFileSystemEntries(folder));
        }

        [Fact]
        public void NameThatCannotBeMadeIsReported()
        {
            ChooseFolder();
            // A plain file named 2 blocks the folder 2. The message must name that path, 1 must
            // already exist and 3 must not, so creation stops at the first failure.
            File.WriteAllText(Path.Combine(folder, "2"), "");
            Assert.Contains(Path.Combine(folder, "2"), Create("1", "3"));
            Assert.True(Directory.Exists(Path.Combine(folder, "1")));
            Assert.False(Directory.Exists(Path.Combine(folder, "3")));
        }

        [Fact]
        public void StartAboveEndMakesNothing()
        {
            ChooseFolder();
            // Start above end means zero iterations, not an error and not a reversed range.
            Assert.Equal("Operation Complete\r\n0 folders created.", Create("9", "3"));
            Assert.Empty(Directory.GetFileSystemEntries(folder));
        }
    }
}
