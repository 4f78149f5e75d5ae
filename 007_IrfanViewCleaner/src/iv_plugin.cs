/*
 * Plugin that empties the entries of three sections in a chosen ini file. The constructor reads
 * that file's path from config.ini in the plugin directory into the static iv_ini_file, which
 * config_form also reads and updates. is_configured reports whether that path names an existing
 * file, and run rewrites the file in place.
 */
using System;
using System.Collections.Generic;
using PluginInterface;
using System.IO;

namespace Irfan_View_Cleaner
{
    public class iv_plugin: PluginBase 
    {
        /// <summary>
        /// Shared by every instance and by config_form, and empty until config.ini is read or the
        /// form is confirmed.
        /// </summary>
        public static string iv_ini_file = "";

        public override void configure()
        {
            config_form config = new config_form(Directory + "\\config.ini");
            config.Show();
        }

        public override bool is_configured()
        {
            if (File.Exists(iv_ini_file))
            {
                return true;
            }
            return false;
        }
        public iv_plugin (string path_name)
        {
            Name = "Irfan View Cleaner";
            Directory = path_name;
            Version = "1.0";
            Target = "Irfan View";
            Type = "ini-cleaner";
            this.description_url = "http://www.plugins.example/plugin_info.php?id=1";
            // Before the first save there is no config.ini, and nothing is configured yet.
            if (!File.Exists(Directory + "\\config.ini"))
            {
                return;
            }
            System.IO.StreamReader config = new System.IO.StreamReader(Directory + "\\config.ini");
            string line = "";
            string config_var = "";
            string config_val = "";
            try
            {
                // Reading ends only by an exception: at end of file ReadLine returns null and
                // Substring on it throws, which the empty catch swallows; a line with no space
                // ends reading the same way.
                while (true)
                {
                    line = config.ReadLine();

                    // The name is the text before the first space and the value is the text after
                    // "= ", so "file_location = x.ini" gives "file_location" and "x.ini".
                    config_var = line.Substring(0, line.IndexOf(" "));
                    config_val = line.Substring(line.IndexOf("=") + 2,
                        line.Length - (line.IndexOf("=") + 2));
                    switch (config_var)
                    {
                        case "file_location":
                            iv_ini_file = config_val;
                            break;
                    }
                }
            }
            catch (Exception)
            {
            }
            config.Close();
        }
        public override void run()
        {
            string[] keys = { "[Open]", "[MRUD]", "[Slideshow]" };

            string iv_ini_contents = "";
            print_log("cleaning Irfan-View ini file...");
            System.IO.StreamReader iv_ini_reader = new System.IO.StreamReader(iv_ini_file);
            iv_ini_contents = iv_ini_reader.ReadToEnd();
            iv_ini_reader.Close();
            foreach (string key in keys)
            {
                // Only the first occurrence of each header is cleaned.
                int key_index = iv_ini_contents.IndexOf(key);
                if (key_index == -1)
                {
                    continue;
                }

                // Skip the header and a two-character CRLF so only the entries are removed:
                // "[MRUD]\r\nFile0=x\r\n[Open]" keeps "[MRUD]\r\n" and drops "File0=x\r\n".
                // A header at the very end of the file has nothing after it to skip.
                int start = Math.Min(key_index + key.Length + 2, iv_ini_contents.Length);
                int end = 0;

                // A section's entries run up to the next "[" or to the end of the file.
                if (iv_ini_contents.IndexOf("[", start) != -1)
                {
                    end = iv_ini_contents.IndexOf("[", start);
                }
                else
                {
                    end = iv_ini_contents.Length;
                }
                iv_ini_contents = iv_ini_contents.Remove(start, end - start);
            }
            // The cleaned text replaces the whole file.
            System.IO.StreamWriter iv_ini_writer = new System.IO.StreamWriter(iv_ini_file);
            iv_ini_writer.Write(iv_ini_contents);
            iv_ini_writer.Close();
            print_log("done.");
        }
    }
}
