/*
 * Tests the ini cleaner plug-in against a temp folder holding its config.ini and an i_view32.ini.
 * iv_plugin.iv_ini_file is static and outlives instances, so it is cleared before each test and
 * before each fresh load whose result must come from config.ini alone. Load writes config.ini with
 * the given text and builds a plugin over the folder.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Irfan_View_Cleaner;
using Xunit;

namespace Apps.Tests
{
    public class IrfanViewCleanerTests : IDisposable
    {
        readonly string folder = Path.Combine(Path.GetTempPath(), "Apps.Tests.plugin." + Guid.NewGuid().ToString("N"));
        readonly string ini;

        public IrfanViewCleanerTests()
        {
            Directory.CreateDirectory(folder);
            ini = Path.Combine(folder, "i_view32.ini");
            iv_plugin.iv_ini_file = "";
        }

        public void Dispose()
        {
            Directory.Delete(folder, true);
        }

        iv_plugin Load(string config)
        {
            File.WriteAllText(Path.Combine(folder, "config.ini"), config);
            return new iv_plugin(folder);
        }

        [Fact]
        public void IsConfiguredWhenTheNamedIniExists()
        {
            File.WriteAllText(ini, "");
            Assert.True(Load("file_location = " + ini).is_configured());
            // A file_location naming a missing file, an empty config and, below, no config at all
            // are each reported as not configured.
            Assert.False(Load("file_location = " + ini + ".missing").is_configured());
            Assert.False(Load("").is_configured());
            File.Delete(Path.Combine(folder, "config.ini"));
            iv_plugin.iv_ini_file = "";
            Assert.False(new iv_plugin(folder).is_configured());
        }

        [Fact]
        public void ConfigWindowWritesThePathThatTheNextLoadReads()
        {
            File.WriteAllText(ini, "");
            // The config starts at a .old path so the window can be seen loading it and then
            // replacing it with the browsed file.
            var plugin = Load("file_location = " + ini + ".old");
            // configure opens the window without blocking, so the window is then taken from the
            // open forms.
            plugin.configure();
            using (var config = Application.OpenForms.OfType<config_form>().Single())
            {
                Assert.Equal("IV-Cleaner Config", config.Text);
                var location = Ui.Find<TextBox>(config, "textBox_ini_location");
                Assert.Equal(ini + ".old", location.Text);
                Ui.Run(() => Ui.Click(config, "button_browse"), Ui.Answer("FileName", ini));
                Assert.Equal(ini, location.Text);
                Ui.Click(config, "button_confirm");
            }
            // Confirm writes config.ini as "file_location = " plus the path with no line break,
            // and a new plugin reads that back into the static iv_ini_file.
            Assert.Equal("file_location = " + ini, File.ReadAllText(Path.Combine(folder, "config.ini")));
            iv_plugin.iv_ini_file = "";
            Assert.True(new iv_plugin(folder).is_configured());
            Assert.Equal(ini, iv_plugin.iv_ini_file);
        }

        /// <summary>
        /// print_log writes to standard output, so the console is redirected to capture it and is
        /// always restored. Stripping \r lets the check hold under either newline convention.
        /// </summary>
        string Run(string contents)
        {
            File.WriteAllText(ini, contents);
            var log = new StringWriter();
            var output = Console.Out;
            Console.SetOut(log);
            try { Load("file_location = " + ini).run(); }
            finally { Console.SetOut(output); }
            Assert.Equal("cleaning Irfan-View ini file...\ndone.\n", log.ToString().Replace("\r", ""));
            return File.ReadAllText(ini);
        }

        [Fact]
        public void RunEmptiesOpenMrudAndSlideshowOnly()
        {
            // MRUD, Open and Slideshow keep their headers but lose every key; the other sections
            // and the \r\n endings stay unchanged.
            Assert.Equal("[Main]\r\nA=1\r\n[MRUD]\r\n[Open]\r\n[Other]\r\nB=2\r\n[Slideshow]\r\n",
                Run("[Main]\r\nA=1\r\n[MRUD]\r\nDir0=/x\r\nDir1=/y\r\n[Open]\r\nFile=z\r\n[Other]\r\nB=2\r\n[Slideshow]\r\nS=1\r\n"));
        }

        [Fact]
        public void RunLeavesAnIniWithoutThoseSectionsAsItWas()
        {
            const string contents = "[Main]\r\nA=1\r\n[Other]\r\nB=2\r\n";
            Run(contents);
            // Bytes are compared, so an ini without those sections must keep its exact encoding
            // and line endings.
            Assert.Equal(System.Text.Encoding.ASCII.GetBytes(contents), File.ReadAllBytes(ini));
        }
    }
}
