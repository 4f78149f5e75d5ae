using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Apps.Tests
{
    /// <summary>Runs a user action that may open modal windows, and answers them.</summary>
    static class Ui
    {
        /// <summary>
        /// Runs act; each message box it opens is read and closed, any other new window is
        /// handed to answer. Returns the message boxes' texts.
        /// </summary>
        public static List<string> Run(Action act, Action<Form> answer = null)
        {
            var messages = new List<string>();
            var before = Application.OpenForms.Cast<Form>().ToList();
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
                {
                    if (before.Contains(f) || !f.Visible)
                        continue;
                    if (f.GetType().Name == "MessageBoxForm")
                    {
                        messages.Add((string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
                        f.Close();
                    }
                    else if (answer != null)
                    {
                        answer(f);
                    }
                }
            };
            timer.Start();
            try { act(); }
            finally { timer.Dispose(); }
            return messages;
        }

        /// <summary>
        /// Answers a common dialog OK with value in its property of that name, as a user's pick
        /// and OK would.
        /// </summary>
        public static Action<Form> Answer(string property, object value)
        {
            return dialog =>
            {
                var owner = dialog.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance);
                if (owner == null)
                    return;
                object common = owner.GetValue(dialog);
                common.GetType().GetProperty(property).SetValue(common, value);
                // Mono's file dialog takes any close but its own OK button's for Cancel; that
                // button marks the close as its own with this field.
                if (common is FileDialog)
                    typeof(FileDialog).GetField("disable_form_closed_event", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(common, true);
                dialog.DialogResult = DialogResult.OK;
            };
        }

        /// <summary>The checkout's root, where Apps.sln is.</summary>
        public static string Root
        {
            get
            {
                var dir = new System.IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
                while (!System.IO.File.Exists(System.IO.Path.Combine(dir.FullName, "Apps.sln")))
                    dir = dir.Parent;
                return dir.FullName;
            }
        }

        public static T Find<T>(Control parent, string name) where T : Control
        {
            return (T)parent.Controls.Find(name, true).Single();
        }

        public static void Click(Control parent, string name)
        {
            Find<Button>(parent, name).PerformClick();
        }
    }
}
