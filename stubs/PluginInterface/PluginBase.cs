// Stand-in for the plug-in interface of the cleaner program that hosts iv_plugin; the host is not
// to be had here. It holds only the members that iv_plugin uses, and print_log writes each line to
// standard output as the host's log.
using System;

namespace PluginInterface
{
    public abstract class PluginBase
    {
        public string Name { get; set; }
        public string Directory { get; set; }
        public string Version { get; set; }
        public string Target { get; set; }
        public string Type { get; set; }
        public string description_url { get; set; }

        public void print_log(string line)
        {
            Console.WriteLine(line);
        }

        public abstract void configure();
        public abstract bool is_configured();
        public abstract void run();
    }
}
