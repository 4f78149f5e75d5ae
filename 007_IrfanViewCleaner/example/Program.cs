using System;
using System.IO;
using System.Windows.Forms;
using Irfan_View_Cleaner;

namespace ExampleHost
{
    /// <summary>
    /// Does the host's part for the plug-in: makes it with the folder that holds it and its
    /// config.ini, has it configured when it is not, then runs it.
    /// </summary>
    static class Program
    {
        [STAThread]
        static void Main()
        {
            var plugin = new iv_plugin(Path.GetDirectoryName(typeof(iv_plugin).Assembly.Location));
            if (!plugin.is_configured())
            {
                plugin.configure();
                Application.Run(Application.OpenForms[0]);
            }
            if (plugin.is_configured())
                plugin.run();
        }
    }
}
